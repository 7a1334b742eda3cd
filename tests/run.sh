#!/usr/bin/env bash
# Builds the program, the SQL Server stand-in and the tests, starts the services on a fresh
# database (velderix_test), runs the tests on Mono under Xvfb and prints 'N passed, N failed'.
set -eo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
dotnet build -v q -nologo "$root/tests/VeldeRix.Tests" -o "$root/tests/bin" | grep -E " error |rror\(s\)" | sort -u
bash "$root/start.sh" services velderix_test 14331 "$root/tests/bin"
cd "$root/tests/bin"
export LANG=en_IN.UTF-8
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
runner="$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
# Xvfb on a free display, which it writes to fd 3 once it takes connections. (xvfb-run ran the
# tests with no X server at all when Xvfb would not start; this stops and shows Xvfb's own log.)
rm -f xvfb.display
Xvfb -displayfd 3 -screen 0 1400x900x24 -nolisten tcp 3>xvfb.display 2>xvfb.log &
xvfb=$!
trap 'kill $xvfb 2>/dev/null' EXIT
for _ in $(seq 100); do [ -s xvfb.display ] || ! kill -0 $xvfb 2>/dev/null && break; sleep 0.1; done
[ -s xvfb.display ] || { cat xvfb.log; echo "Xvfb did not start"; exit 1; }
export DISPLAY=:$(cat xvfb.display)
set +e
mono "$runner" VeldeRix.Tests.dll -noappdomain -parallel none -xml results.xml "$@"
python3 - <<'PY'
import xml.etree.ElementTree as E
a = E.parse('results.xml').getroot().find('assembly')
failed = int(a.get('failed')) + int(a.get('errors') or 0)
print(f"{a.get('passed')} passed, {failed} failed")
raise SystemExit(1 if failed else 0)
PY
