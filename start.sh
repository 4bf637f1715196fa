#!/usr/bin/env bash
# Builds TeldaVia if needed and starts it under Mono, on the display there is or under xvfb-run.
# rigAPI looks for "<drive>\hamlib" (drive: the first two characters of the executable's path) and
# runs its bin\rigctl.exe, laid here as a link to Debian's rigctl.
set -euo pipefail
here="$(cd "$(dirname "$0")" && pwd)"
out="$here/001_TeldaVia/src/bin/Debug/net48"
[ -f "$out/TeldaVia.exe" ] || dotnet build "$here/001_TeldaVia/src/TeldaVia.vbproj" >/dev/null
drive="${out:0:2}"
mkdir -p "$drive/hamlib/bin"
cp "$out/icomradios.csv" "$drive/hamlib/icomradios.csv"
ln -sf /usr/bin/rigctl "$drive/hamlib/bin/rigctl.exe"
cd "$out"
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then exec mono TeldaVia.exe "$@"; else exec xvfb-run -a mono TeldaVia.exe "$@"; fi
