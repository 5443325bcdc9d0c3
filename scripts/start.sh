#!/usr/bin/env bash
# Sets up the database intrasell, builds and starts the program on $DISPLAY (or on an Xvfb it starts).
set -euo pipefail
root="$(cd "$(dirname "$0")/.." && pwd)"
bash "$root/scripts/setup.sh" intrasell
dotnet build "$root/src/IntraSellLager.vbproj" -v q -nologo
if [ -z "${DISPLAY:-}" ]; then
  display="$(mktemp)"
  Xvfb -displayfd 3 -screen 0 1280x1024x24 -nolisten tcp 3>"$display" >/dev/null 2>&1 &
  for _ in $(seq 1 50); do [ -s "$display" ] && break; sleep 0.1; done
  export DISPLAY=":$(cat "$display")"
  echo "Xvfb display $DISPLAY"
fi
exec mono "$root/src/bin/Debug/net48/IntraSellLager.exe"
