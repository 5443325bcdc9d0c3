#!/usr/bin/env bash
# Sets up the test database intrasell_test, builds, and runs the tests on an Xvfb display of their own.
set -euo pipefail
root="$(cd "$(dirname "$0")/.." && pwd)"
bash "$root/scripts/setup.sh" intrasell_test
display="$(mktemp)"
Xvfb -displayfd 3 -screen 0 1280x1024x24 -nolisten tcp 3>"$display" >/dev/null 2>&1 &
xvfb=$!
trap 'kill $xvfb 2>/dev/null || true; rm -f "$display"' EXIT
for _ in $(seq 1 50); do [ -s "$display" ] && break; sleep 0.1; done
export DISPLAY=":$(cat "$display")"
dotnet test "$root/tests/IntraSellLager.Tests.vbproj" "$@"
