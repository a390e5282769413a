#!/bin/bash
# Starts the stand-in for the radio, a device: makes a pseudo-terminal pair with socat, runs
# RadioStandIn under Mono on one end and prints the other end, the path the program opens as its
# port, the library that the program's Mono must preload to open a pty as a serial port
# (LD_PRELOAD, see ptymodemlines.c) and, given a TABLES-FILE, the setting that hands the same
# file to the program's EncDecCore stand-in (ENCDECCORE_TABLES, see stubs/EncDecCore). Runs
# until stopped (Ctrl-C or SIGTERM), then ends socat and the stand-in.
#
#   stubs/RadioStandIn/start.sh [MEMORY-FILE] [SETTINGS-FILE] [TABLES-FILE]
#
# MEMORY-FILE defaults to /tmp/RadioStandIn.mem; SETTINGS-FILE and TABLES-FILE are described at
# the top of RadioStandIn.vb. RADIO_PC_LINK and RADIO_LINK name the two ends (defaults: COM1, the
# port of the shipped settings, in the program's folder BrataLio/src/bin/Debug/net48, for the
# program; /tmp/ttyRadio for the stand-in). Mono opens a port name as a path, from the folder the
# program runs in: the program end is named after the port setting, in that folder.
set -e
TABLES="${3:+$(realpath "$3")}"
cd "$(dirname "$0")"

MEM="${1:-/tmp/RadioStandIn.mem}"
PC_LINK="${RADIO_PC_LINK:-$(cd ../.. && pwd)/BrataLio/src/bin/Debug/net48/COM1}"
RADIO_LINK="${RADIO_LINK:-/tmp/ttyRadio}"
EXE=bin/Debug/net48/RadioStandIn.exe

if [ ! -f "$EXE" ] || [ ! -f bin/Debug/net48/libptymodemlines.so ]; then
    dotnet build RadioStandIn.vbproj -v q -nologo >&2
fi

socat pty,raw,echo=0,link="$PC_LINK" pty,raw,echo=0,link="$RADIO_LINK" &
SOCAT_PID=$!
STANDIN_PID=
stop() {
    kill $STANDIN_PID $SOCAT_PID 2>/dev/null || true
    wait $STANDIN_PID $SOCAT_PID 2>/dev/null || true
}
trap stop EXIT
trap 'exit 143' INT TERM

for i in $(seq 50); do
    [ -e "$PC_LINK" ] && [ -e "$RADIO_LINK" ] && break
    sleep 0.1
done

mono "$EXE" "$RADIO_LINK" "$MEM" "${2:-}" "$TABLES" &
STANDIN_PID=$!

echo "$PC_LINK"
echo "LD_PRELOAD=$(pwd)/bin/Debug/net48/libptymodemlines.so"
[ -z "$TABLES" ] || echo "ENCDECCORE_TABLES=$TABLES"
wait $STANDIN_PID
