#!/usr/bin/env bash
# Builds and starts the site with start.sh, then runs the tests against it over HTTP.
set -euo pipefail
cd "$(dirname "$0")"
./start.sh
dotnet test tests/Tests.vbproj
