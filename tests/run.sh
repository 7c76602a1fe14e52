#!/usr/bin/env bash
# Builds the program, the radio stand-in and the tests, then runs the tests under Xvfb, with the
# helper that lets Mono's SerialPort open pseudo-terminals (stubs/ptyioctl.c). Xvfb runs with
# -noreset: it resets when its first client leaves, and on a busy machine that reset could drop
# WinForms' connection to the display.
set -e
cd "$(dirname "$0")/.."
gcc -shared -fPIC -o stubs/ptyioctl.so stubs/ptyioctl.c -ldl
dotnet build tests -v q -nologo
out=$PWD/tests/bin/Debug/net48
MONO_IOMAP=all LD_PRELOAD=$PWD/stubs/ptyioctl.so xvfb-run -a -s -noreset mono $out/xunit.console.exe $out/Analog1.Tests.dll -noappdomain "$@"
