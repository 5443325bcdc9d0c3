#!/usr/bin/env bash
# Sets up the database intrasell, builds and starts the program on $DISPLAY (or on an Xvfb it starts).
set -euo pipefail
root="$(cd "$(dirname "$0")/.." && pwd)"
bash "$root/scripts/setup.sh" intrasell
dotnet build "$root/src/IntraSellLager.vbproj" -v q -nologo
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :98 -screen 0 1280x1024x24 -nolisten tcp >/dev/null 2>&1 &
  export DISPLAY=:98
  sleep 1
fi
exec mono "$root/src/bin/Debug/net48/IntraSellLager.exe"
