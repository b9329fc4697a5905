#!/usr/bin/env bash
# Builds both parts and the tests, runs them under Xvfb and Mono, prints "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")"
dotnet build Tests.vbproj -v q -nologo || exit 1
runner=$(find "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3" -name xunit.console.exe -path '*net48*' | head -1)
# The runner starts from the program's folder, so Application.StartupPath finds the program's files as in use.
cp "$(dirname "$runner")"/* bin/Debug/net48/; runner=bin/Debug/net48/xunit.console.exe
export MONO_IOMAP=all
out=$(mktemp)
HOME=$(mktemp -d) xvfb-run -a mono "$runner" bin/Debug/net48/Tests.dll -noshadow "$@" | tee "$out"
code=${PIPESTATUS[0]}
awk -F'[:,] *' '/Tests +Total/ {print $2-$4-$6-$8 " passed, " $4+$6 " failed"}' "$out"
exit $code
