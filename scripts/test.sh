#!/bin/bash
# Builds, serves the page on a fresh database and runs the tests against it.
set -euo pipefail
cd "$(dirname "$0")/.."
bash scripts/start.sh
trap 'bash scripts/stop.sh' EXIT
dotnet test --no-build
