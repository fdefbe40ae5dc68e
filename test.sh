#!/bin/sh
# Builds everything, then runs all tests under Mono on a virtual display with a window manager
# (the forms need a display; activation and keys sent by SendKeys need a window manager).
set -e
cd "$(dirname "$0")"
dotnet build MerlinStart.slnx
runner="$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
home=$(mktemp -d)
log=$(mktemp)
status=0
HOME=$home MONO_IOMAP=all xvfb-run -a sh -c "openbox & mono '$runner' \
    AgentObjects/AgentObjects.Tests/bin/Debug/net48/AgentObjects.Tests.dll \
    MerlinStart/MerlinStart.Tests/bin/Debug/net48/MerlinStart.Tests.dll -noappdomain" > "$log" 2>&1 || status=$?
cat "$log"
sed -n 's/.*Total: *\([0-9]*\), Errors: *\([0-9]*\), Failed: *\([0-9]*\), Skipped: *\([0-9]*\).*/\1 \2 \3 \4/p' "$log" |
    awk '{ t += $1; e += $2; f += $3; s += $4 } END { printf "%d passed, %d failed, %d skipped\n", t - e - f - s, e + f, s }'
exit $status
