#!/bin/bash
# Builds and starts Programm (Modul 2) with German number format, on $DISPLAY or under Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src/App.vbproj -c Release -nologo -v q
cd src/bin/Release/net48
if [ -n "${DISPLAY:-}" ]; then LANG=de_DE.UTF-8 exec mono Programm.exe
else LANG=de_DE.UTF-8 exec xvfb-run -a -s "-screen 0 1280x1024x24" mono Programm.exe; fi
