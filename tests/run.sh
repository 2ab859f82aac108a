#!/usr/bin/env bash
# Installs what a new machine lacks (Debian's packages), builds the program and its tests, and runs
# the tests under mono in Xvfb.
set -eu
cd "$(dirname "$0")/.."
export DEBIAN_FRONTEND=noninteractive
apt-get update -qq
apt-get install -y -qq --no-install-recommends mono-runtime mono-devel libmono-system-windows-forms4.0-cil \
    libmono-sqlite4.0-cil sqlite3 xvfb xauth espeak-ng fonts-wqy-microhei >/dev/null
dotnet build tests
runner="$(dotnet nuget locals global-packages -l | sed 's/^[^/]*//')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
xvfb-run -a mono "$runner" tests/bin/Debug/net48/KJVCUVpySpeakFREE.Tests.dll -noshadow | tee /tmp/kjvcuvpy-tests.log
status=${PIPESTATUS[0]}
# The runner's summary as one line: "N passed, N failed".
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' /tmp/kjvcuvpy-tests.log |
    awk '{ print $1 - $2 - $3 - $4 " passed, " $2 + $3 " failed, " $4 " skipped" }'
exit "$status"
