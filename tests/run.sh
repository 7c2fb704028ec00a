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
# names LANLALIN-3001 in this folder (with -noappdomain it would name the runner). Each program
# start in a test is a start of the same process, so each test class runs in a process of its
# own, and the test that leaves the program's Visual Basic file state unusable for later starts
# (the /init test reads the settings files outside a start) runs last, alone.
alone="VELNOVEX.Tests.FileTests.InitSwitchesRebuildOrLoadTheSettingsFiles"
# Now and then Mono itself dies of a heap fault (seen: "double free or corruption" as its finalizer
# frees a delegate's native wrapper, a crash in its domain unloader, "realloc(): invalid old size"),
# at no fixed test. A process killed by a signal runs once more, on a fresh instrument stand-in;
# a failed assertion ends the process with exit code 1 and is not run again.
xunit() {
  for t in 1 2; do
    MONO_DEBUG=no-gdb-backtrace mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe Tests.dll -noshadow -parallel none "$@"; r=$?
    [ $r -lt 128 ] && break
    echo "Mono died (exit code $r): once more"; instrument_up
  done
  return $r
}
rm -f results*.xml
if [ $# -gt 0 ]; then xunit -xml results.xml "$@"; rc=$?
else
  rc=0
  for f in "$top"/tests/*Tests.vb; do c=VELNOVEX.Tests.$(basename "$f" .vb)
    xunit -xml results.$c.xml -class $c $(for m in $alone; do echo -nomethod $m; done) || rc=1; done
  for m in $alone; do xunit -xml results.$m.xml -method $m || rc=1; done
fi
count() { grep -ho '<assembly [^>]*' results*.xml | grep -o " $1=\"[0-9]*\"" | tr -dc '0-9\n' | awk '{s+=$1} END {print s+0}'; }
echo "$(( $(count total) - $(count failed) )) passed, $(count failed) failed"
exit $rc
