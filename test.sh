#!/usr/bin/env bash
# Builds and serves the site as an administrator (8080), a non-administrator (8081) and on a
# passive node (8082), runs the tests against them, and stops what start.sh started.
set -euo pipefail
cd "$(dirname "$0")"
trap 'bash stop.sh' EXIT
bash start.sh 8080
bash start.sh 8081 False False
bash start.sh 8082 True True
dotnet test tests/HealthReport.Tests.vbproj
