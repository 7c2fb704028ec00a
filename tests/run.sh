#!/bin/bash
# Builds everything (program, stubs, native library, instrument stand-in, tests) and runs the
# tests under Mono and Xvfb with the stand-ins up. Ends with "N passed, N failed".
set -e
top=$(cd "$(dirname "$0")/.." && pwd)
dotnet build "$top/tests" -nologo -v q && dotnet build "$top/stubs/Instrument" -nologo -v q
source "$top/stubs/standins.sh"
cd "$top/tests/bin/Debug"
# The runner is copied beside the program: the program finds its files beside the entry assembly.
cp ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit* .
set +e
mono xunit.console.exe Tests.dll -noappdomain -parallel none -xml results.xml "$@"
rc=$?
total=$(grep -o 'total="[0-9]*"' results.xml | head -1 | tr -dc 0-9)
failed=$(grep -o 'failed="[0-9]*"' results.xml | head -1 | tr -dc 0-9)
echo "$((total - failed)) passed, ${failed:-0} failed"
exit $rc
