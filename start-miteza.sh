#!/bin/bash
# Starts Miteza (the hand-held tester program) with its device stand-ins; under Xvfb when no
# display is set. The hand-held's supply lines come from the platform state file
# ($MITEZA_PLATFORM_STATE, default platform-state.txt beside Miteza.exe): "netz=0" = mains gone,
# "akku_leer=1" = battery low (both together start the battery warning and its countdown).
# The folder SDCard beside Miteza.exe stands for the memory card.
cd "$(dirname "$0")"
[ -n "$DISPLAY" ] || exec xvfb-run -a -s "-screen 0 1024x768x24" "$0" "$@"
export LANG=de_DE.UTF-8
dotnet build src/Miteza/Miteza.csproj -nologo -v q || exit 1
bin=$PWD/src/Miteza/bin/Debug/net48
mkdir -p "$bin/SDCard"
pids=""
trap 'kill $pids 2>/dev/null' EXIT
# --- device stand-ins (helper M6, stubs/Devices): start each in the background and add its pid, e.g.
#     mono stubs/Devices/bin/.../Messgeraet.exe & pids="$pids $!"
# ---------------------------------------------------------------------------------------------------
cd "$bin"
# Exit code 3 is the stand-in's HardReset: the device boots again.
while mono Miteza.exe "$@"; [ $? = 3 ]; do :; done
