#!/bin/sh
# Installs what is needed, starts Firebird, creates the sample and test databases, builds both parts
# and the tests, and runs the tests under their own Xvfb with a HOME of their own (the settings are
# kept under HOME/.mono/registry).
set -e
cd "$(dirname "$0")/.."
scripts/setup.sh test
dotnet build tests/ZenvaVex.Tests/ZenvaVex.Tests.vbproj
cd tests/ZenvaVex.Tests/bin/Debug/net48
HOME=$(mktemp -d) timeout 900 xvfb-run -a -s "-screen 0 1024x768x24" mono ZenvaVex.Tests.exe
