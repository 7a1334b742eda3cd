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
rm -f results.xml
set +e
bash "$root/start.sh" xvfb mono "$runner" VeldeRix.Tests.dll -noappdomain -parallel none -xml results.xml "$@"
[ -f results.xml ] || exit 1
python3 - <<'PY'
import xml.etree.ElementTree as E
a = E.parse('results.xml').getroot().find('assembly')
failed = int(a.get('failed')) + int(a.get('errors') or 0)
print(f"{a.get('passed')} passed, {failed} failed")
raise SystemExit(1 if failed else 0)
PY
