#!/bin/bash
# Builds and starts the program with its stand-ins (stubs/standins.sh), under Xvfb when no
# display is set. Switches go as separate words: bash stubs/start.sh /init sys /com off
set -e
top=$(cd "$(dirname "$0")/.." && pwd)
dotnet build "$top/src" -nologo -v q && dotnet build "$top/stubs/Instrument" -nologo -v q
source "$top/stubs/standins.sh"
cd "$top/src/bin/Debug"
mono LANLALIN-3001.exe "$@"
