#!/usr/bin/env bash
# Startet das Programm: Datenbank einrichten (falls nötig), bauen, unter Mono starten.
# Argumente gehen an das Programm (z.B. PADM oder dmstest).
set -e
cd "$(dirname "$0")"
bash db/setup.sh
dotnet build src/DPM2016.vbproj -v q -nologo
export MONO_IOMAP=all
exe=src/bin/Debug/net48/DPM2016.exe
if [ -n "$DISPLAY" ]; then
    exec mono "$exe" "$@"
else
    exec xvfb-run -a -s "-screen 0 1280x1024x24" mono "$exe" "$@"
fi
