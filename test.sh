#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Mono inside a virtual X display.
# The outcome is read from the runner's report, which it writes once every test has run.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/BriteVo.Tests.vbproj -c Release -nologo -v q
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
export MONO_IOMAP=all LANG=en_US.UTF-8 PATH="$PWD/stubs/bin:$PATH"
run_tests() {
  export HOME="$(mktemp -d)"
  rm -f tests/bin/results.xml tests/bin/run.log
  setsid timeout 1800 xvfb-run -a -s "-screen 0 1280x1024x24" \
    mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    tests/bin/Release/BriteVo.Tests.dll -parallel none -noappdomain -xml tests/bin/results.xml "$@" > >(tee tests/bin/run.log) 2>&1 &
  runner=$!
  # Mono (libgdiplus) can abort while freeing memory and then hang in its crash report:
  # once the report is written, or the crash is printed, the run is given a short while to end, then stopped.
  while kill -0 "$runner" 2>/dev/null && [ ! -s tests/bin/results.xml ] && ! grep -q "Native stacktrace" tests/bin/run.log 2>/dev/null; do sleep 1; done
  for _ in $(seq 20); do kill -0 "$runner" 2>/dev/null || break; sleep 1; done
  kill -KILL -- "-$runner" 2>/dev/null || true
  wait "$runner" || true
}
run_tests "$@"
# A run that such a crash ended before its report is run once more.
[ -s tests/bin/results.xml ] || { echo "The test run ended without its report: running it again."; run_tests "$@"; }
python3 - <<'PY'
import xml.etree.ElementTree as ET
a = ET.parse("tests/bin/results.xml").getroot().find("assembly")
failed = int(a.get('failed')) + int(a.get('errors', 0))
print(f"{int(a.get('passed'))} passed, {failed} failed, {a.get('skipped')} skipped")
raise SystemExit(1 if failed or int(a.get('total')) == 0 else 0)
PY
