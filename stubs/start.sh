#!/usr/bin/env bash
# Starts the radio stand-in (stubs/RadioStandIn) on a pseudo-terminal pair whose other end is the
# file COMn beside Analog1.exe, n being Setting.ini's Comport, then the program, both with the
# helper ptyioctl.so so that Mono's SerialPort opens the pseudo-terminals. The stand-in's memory
# is RadioImage.dat beside it, first a copy of DataLoad.dat. All stop when the program closes.
set -e
root=$(cd "$(dirname "$0")/.." && pwd)
out=$root/src/bin/Debug/net48
radio=$root/stubs/RadioStandIn/bin/Debug/net48
dotnet build "$root/src" -v q -nologo
dotnet build "$root/stubs/RadioStandIn" -v q -nologo
gcc -shared -fPIC -o "$root/stubs/ptyioctl.so" "$root/stubs/ptyioctl.c" -ldl
export LD_PRELOAD=$root/stubs/ptyioctl.so MONO_IOMAP=all
n=$(sed -n 's/^Comport *= *\([0-9]*\).*/\1/p' "$out/Setting.ini")
rm -f "$out/COM$n" "$radio/radio.pty"
socat pty,raw,echo=0,link="$out/COM$n" pty,raw,echo=0,link="$radio/radio.pty" &
socat_pid=$!
trap 'kill $radio_pid $socat_pid 2>/dev/null' EXIT
[ -f "$radio/RadioImage.dat" ] || cp "$out/DataLoad.dat" "$radio/RadioImage.dat"
while [ ! -e "$radio/radio.pty" ]; do sleep 0.1; done
mono "$radio/RadioStandIn.exe" "$radio/radio.pty" "$radio/RadioImage.dat" &
radio_pid=$!
cd "$out" && mono "$out/Analog1.exe"
