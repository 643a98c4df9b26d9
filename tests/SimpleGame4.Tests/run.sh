#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Mono in a virtual X display.
# Settings (GetSetting/SaveSetting) and the desktop shortcut go to a throwaway home folder.
set -eo pipefail
cd "$(dirname "$0")/../.."
dotnet build tests/SimpleGame4.Tests -nologo -v q
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: *//')
home=$(mktemp -d)
status=0
HOME=$home MONO_IOMAP=all timeout 900 xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" \
    tests/SimpleGame4.Tests/bin/Debug/net48/SimpleGame4.Tests.dll -parallel none -noshadow | tee "$home/tests.log" || status=$?
awk '/Total: /{gsub(",", ""); t+=$3; e+=$5; f+=$7; s+=$9} END {print "tests: " t-e-f-s " passed, " e+f " failed, " s " skipped"}' "$home/tests.log"
exit $status
