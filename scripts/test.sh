#!/usr/bin/env bash
# Sets up the test database intrasell_test, builds, and runs the tests on an Xvfb display of their own.
set -euo pipefail
root="$(cd "$(dirname "$0")/.." && pwd)"
bash "$root/scripts/setup.sh" intrasell_test
Xvfb :97 -screen 0 1280x1024x24 -nolisten tcp >/dev/null 2>&1 &
xvfb=$!
trap 'kill $xvfb 2>/dev/null || true' EXIT
export DISPLAY=:97
sleep 1
dotnet test "$root/tests/IntraSellLager.Tests.vbproj" "$@"
