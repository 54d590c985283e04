#!/usr/bin/env bash
# Builds and starts one program under Mono:  ./start.sh valleria   or   ./start.sh updater
# Without a display it starts Xvfb on :99 first (look at it with a screenshot or x11vnc).
set -euo pipefail
cd "$(dirname "$0")"
case "${1:-valleria}" in
  updater)  proj=001_AutoUpdateJALTAZO/src/AutoUpdateJALTAZO.vbproj; exe=AutoUpdateJALTAZO.exe ;;
  valleria) proj=002_VALLERIA/src/VALLERIA.vbproj; exe=VALLERIA.exe ;;
  *) echo "usage: $0 valleria|updater" >&2; exit 2 ;;
esac
dotnet build "$proj" -v q -clp:NoSummary
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :99 -screen 0 1280x1024x24 -nolisten tcp >/dev/null 2>&1 &
  export DISPLAY=:99
  sleep 1
fi
cd "$(dirname "$proj")/bin/Debug/net48"
MONO_IOMAP=all exec mono "$exe"
