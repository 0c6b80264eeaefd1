#!/usr/bin/env bash
# Builds the program, its stand-ins and its tests, starts the web service stand-in, then runs
# the tests under Mono.
# Run it under an X display: xvfb-run -a bash test.sh
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/Reports.Tests/Reports.Tests.vbproj -nologo -v q
dotnet build stubs/ReportsService/ReportsService.vbproj -nologo -v q
source stubs/ReportsService/service.sh
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
home=$(mktemp -d)
# The program keeps its data folder under My Documents, which Mono takes from HOME.
HOME="$home" MONO_IOMAP=all mono "$packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" \
    tests/Reports.Tests/bin/Debug/net48/Reports.Tests.dll | tee "$home/results"
grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*' "$home/results" | awk -F'[:,] ' '{print $2-$4-$6 " passed, " $4+$6 " failed"}'
