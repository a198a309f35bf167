#!/usr/bin/env bash
# Starts the ECU stand-in (ecu/) behind a pseudo-terminal at /dev/ttyUSB9, linked from
# /dev/serial/by-id as a USB adapter is, after stopping the one it started before; builds the pty
# shim (ptyshim.so) that the program is started with. Run as root (it writes under /dev).
# Usage: bash stubs/ecu.sh [THROTTLE GEAR REMOTE REST]  readings in ADC counts / 10, rest in counts
#        bash stubs/ecu.sh stop
set -e
cd "$(dirname "$0")"
pidfile=/tmp/tallenia-ecu.pid
link=/dev/serial/by-id/usb-FTDI_ECU_stand-in-if00-port0
if [ -f $pidfile ]; then kill "$(cat $pidfile)" 2>/dev/null || true; rm -f $pidfile; fi
rm -f "$link"
[ "$1" = stop ] && exit 0
gcc -shared -fPIC -o ptyshim.so ptyshim.c -ldl
dotnet build ecu/EcuStandIn.vbproj -o bin -nologo -v q >/dev/null
for i in $(seq 50); do [ -e /dev/ttyUSB9 ] || break; sleep 0.1; done
rm -f /dev/ttyUSB9
socat pty,raw,echo=0,link=/dev/ttyUSB9 EXEC:"mono $PWD/bin/EcuStandIn.exe ${1:-51} ${2:-60} ${3:-30} ${4:-500}" \
    </dev/null >/dev/null 2>&1 &
echo $! > $pidfile
for i in $(seq 100); do [ -e /dev/ttyUSB9 ] && break; sleep 0.1; done
# Returns once the stand-in answers the probe.
exec 3<>/dev/ttyUSB9
printf T >&3
read -r -n 1 -t 10 _ <&3
exec 3>&-
mkdir -p /dev/serial/by-id
ln -s /dev/ttyUSB9 "$link"
