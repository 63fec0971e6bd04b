#!/bin/sh
# Builds and starts the program; under Xvfb where there is no display. Arguments go to the
# program: USER/PASS@DB logs on at once.
set -e
cd "$(dirname "$0")/.."
dotnet build -v q 001_ZenvaVex/src/ZenvaVex.vbproj >/dev/null
EXE=001_ZenvaVex/src/bin/Debug/net48/ZenvaVex.exe
if [ -n "$DISPLAY" ]; then
    exec mono $EXE "$@"
fi
exec xvfb-run -a -s "-screen 0 1024x768x24" mono $EXE "$@"
