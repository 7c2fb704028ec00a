#!/bin/bash
# Builds everything (program, stubs, native library, instrument stand-in, tests) and runs the
# tests under Mono and Xvfb with the stand-ins up. Ends with "N passed, N failed".
set -e
top=$(cd "$(dirname "$0")/.." && pwd)
dotnet build "$top/tests" -nologo -v q && dotnet build "$top/stubs/Instrument" -nologo -v q
source "$top/stubs/standins.sh"
cd "$top/tests/bin/Debug"
set +e
# The tests run in their own AppDomain, not shadow-copied, so the program's My.Application.Info
# names LANLALIN-3001 in this folder (with -noappdomain it would name the runner).
mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe Tests.dll -noshadow -parallel none -xml results.xml "$@"
rc=$?
total=$(grep -o 'total="[0-9]*"' results.xml | head -1 | tr -dc 0-9)
failed=$(grep -o 'failed="[0-9]*"' results.xml | head -1 | tr -dc 0-9)
echo "$((total - failed)) passed, ${failed:-0} failed"
exit $rc
