#!/usr/bin/env bash
# Builds every project, starts the stand-in web host, runs every test (under Xvfb, for the
# Windows Forms window) and stops the host again.
set -u
cd "$(dirname "$0")"
dotnet build || exit 1
bash stubs/host.sh start || exit 1
xvfb-run -a dotnet test --no-build
status=$?
bash stubs/host.sh stop
exit $status
