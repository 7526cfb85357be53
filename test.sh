#!/usr/bin/env bash
# Builds every project, starts the stand-in web host, runs every test (under Xvfb, for the
# Windows Forms window) and stops the host again.
set -u
cd "$(dirname "$0")"
dotnet build || exit 1
bash stubs/host.sh start || exit 1
log=$(mktemp)
xvfb-run -a dotnet test --no-build | tee "$log"
status=${PIPESTATUS[0]}
bash stubs/host.sh stop
# One closing line for both test projects.
awk '/^(Passed|Failed)!/ { for (i = 1; i < NF; i++) { if ($i == "Passed:") p += $(i + 1); if ($i == "Failed:") f += $(i + 1) } }
     END { print p + 0 " passed, " f + 0 " failed" }' "$log"
rm -f "$log"
exit $status
