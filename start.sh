#!/usr/bin/env bash
# Builds and starts e-View (on a virtual display where there is none).
cd "$(dirname "$0")"
. .ci/setup
exec mono src/bin/Debug/net48/eView.exe
