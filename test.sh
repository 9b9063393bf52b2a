#!/usr/bin/env bash
# Builds both parts and runs all their tests under Mono and Xvfb; ends with "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")"
dotnet build 001_ZenvaVexDatabase/tests -nologo -v q || exit 1
dotnet build 002_ZenvaVex/tests -nologo -v q || exit 1
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/nunit.consolerunner/3.16.3/tools/nunit3-console.exe"
results="$(mktemp -d)"
# The program keeps its settings in the registry under HOME: the tests get a home of their own.
# One agent at a time: two test processes opening the display at once could fail to open it.
HOME="$results" xvfb-run -a mono "$runner" --agents=1 --work="$results" \
    001_ZenvaVexDatabase/tests/bin/Debug/net48/ZenvaVex.Database.Tests.dll \
    002_ZenvaVex/tests/bin/Debug/net48/ZenvaVex.Tests.dll
status=$?
if [ -f "$results/TestResult.xml" ]; then
    tr -d '\n' < "$results/TestResult.xml" | grep -o '<test-run [^>]*>' \
        | sed -E 's/.* passed="([0-9]+)".* failed="([0-9]+)".*/\1 passed, \2 failed/'
fi
exit $status
