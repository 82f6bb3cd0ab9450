#!/usr/bin/env bash
# Builds the program and starts it under the current DISPLAY.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src/BriteVo.vbproj -c Release -nologo -v q
export MONO_IOMAP=all LANG=en_US.UTF-8 PATH="$PWD/stubs/bin:$PATH"
cd src/bin/Release
exec mono BriteVo.exe "$@"
