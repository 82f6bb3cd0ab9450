#!/usr/bin/env bash
# Builds the program and starts it under the current DISPLAY, with the stand-in web service.
set -euo pipefail
cd "$(dirname "$0")"
# Printing needs the print service; the program starts without it (not root, or no CUPS).
lpstat -r 2>/dev/null | grep -q "is running" || cupsd || true
dotnet build src/BriteVo.vbproj -c Release -nologo -v q
export MONO_IOMAP=all LANG=en_US.UTF-8
# The stand-in opener only where the desktop has no opener of its own.
command -v xdg-open >/dev/null || export PATH="$PWD/stubs/bin:$PATH"
port=${PORTAL_PORT:-8642}
mono stubs/PortalServer/bin/Release/PortalServer.exe "$port" src/bin/Release/functions.dll &
trap "kill $!" EXIT
cd src/bin/Release
sed -i "s#<value>http[^<]*/connect</value>#<value>http://127.0.0.1:$port/connect</value>#" BriteVo.exe.config
mono BriteVo.exe "$@"
