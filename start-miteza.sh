#!/bin/bash
# Starts Miteza (the hand-held tester program) with its device stand-ins; under Xvfb when no
# display is set. The hand-held's supply lines come from the platform state file
# ($MITEZA_PLATFORM_STATE, default platform-state.txt beside Pruefgeraet.exe): "netz=0" = mains gone,
# "akku_leer=1" = battery low (both together start the battery warning and its countdown).
# The folder SDCard beside Pruefgeraet.exe stands for the memory card.
cd "$(dirname "$0")"
# Under Xvfb a window manager (jwm) activates the shown forms, as the hand-held's shell does.
[ -n "$DISPLAY" ] || exec xvfb-run -a -s "-screen 0 1024x768x24" sh -c 'jwm & exec "$0" "$@"' "$0" "$@"
export LANG=de_DE.UTF-8
dotnet build src/Miteza/Miteza.csproj -nologo -v q || exit 1
bin=$PWD/src/Miteza/bin/Debug/net48
mkdir -p "$bin/SDCard"
pids=""
trap 'kill $pids 2>/dev/null' EXIT
# Device stand-ins (stubs/Devices): measuring unit COM3, RFID reader COM8, scanner and printer COM2,
# Bluetooth printer COM7; printouts go to Ausdruck.txt. Commands to them go into Geraete.txt, e.g.
#   echo "scan 4711" >> src/Miteza/bin/Debug/net48/Geraete.txt   (scan <ident> | tag <uid> | notag | stumm | laut)
dotnet build stubs/Devices/Devices.csproj -nologo -v q || exit 1
: > "$bin/Geraete.txt"
tail -f --pid=$$ "$bin/Geraete.txt" | mono stubs/Devices/bin/Debug/net48/Devices.exe stubs/Devices/Pruefling.txt "$bin/Ausdruck.txt" & pids="$pids $!"
cd "$bin"
# Exit code 3 is the stand-in's HardReset: the device boots again.
while mono Pruefgeraet.exe "$@"; [ $? = 3 ]; do :; done
