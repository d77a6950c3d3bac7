#!/bin/bash
# Starts ZalraNor here: a fresh HOME seeded by the Xara stand-in, the stand-ins first on PATH,
# MONO_IOMAP=all, the PDF printer, and Xvfb when there is no display.
# "./start.sh --no-xara" starts it with a HOME whose registry has no Xara key.
set -e
cd "$(dirname "$0")"
dotnet build stubs -o stubs/bin >/dev/null
dotnet build src >/dev/null
export HOME=/tmp/zalranor-home MONO_IOMAP=all PATH="$PWD/stubs:$PATH"
rm -rf "$HOME" && mkdir -p "$HOME"
[ "$1" = "--no-xara" ] || mono stubs/bin/XaraStandIn.exe seed "$HOME/xara"
bash stubs/printer.sh || echo "no printer: File > Print needs root for CUPS" >&2
if [ -n "$DISPLAY" ]; then
  exec mono src/bin/Debug/net48/ZalraNor.exe
fi
exec xvfb-run -a -s "-screen 0 1024x768x24" mono src/bin/Debug/net48/ZalraNor.exe
