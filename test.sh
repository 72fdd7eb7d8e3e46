#!/usr/bin/env bash
# Builds the tests, starts the site as run.sh does, runs the tests against it and stops what it started.
set -euo pipefail
ROOT=$(cd "$(dirname "$0")" && pwd)
export PORT=${PORT:-8080}
export SITE_URL=http://127.0.0.1:$PORT

dotnet build "$ROOT/tests/Tests.vbproj"
mkdir -p "$ROOT/.run"
bash "$ROOT/run.sh" >"$ROOT/.run/run.log" 2>&1 &
site=$!
trap 'kill $site 2>/dev/null; wait $site 2>/dev/null || true' EXIT

# The site answers once the packages are installed and the servers are up.
until curl -sf -o /dev/null "$SITE_URL/Login.aspx"; do
    if ! kill -0 $site 2>/dev/null; then
        cat "$ROOT/.run/run.log"
        exit 1
    fi
    sleep 2
done
dotnet test "$ROOT/tests/Tests.vbproj" --no-build
