#!/bin/sh
# Stand-in for the LED display board (a device, not rebuilt). It takes bytes over TCP on
# 127.0.0.1 and over a serial line, and prints every byte it gets in hex (socat -x, on stderr).
# The serial line is a pty whose other end is linked as /dev/ttyUSB0, which Mono lists as a
# serial port; it is made anew each time the program closes the port.
# Usage: stubs/display.sh [tcp-port] [serial-link]    (defaults: 2323 and /dev/ttyUSB0)
port=${1:-2323}
link=${2:-/dev/ttyUSB0}
socat -u -x TCP-LISTEN:"$port",bind=127.0.0.1,reuseaddr,fork OPEN:/dev/null &
trap 'kill $! 2>/dev/null' EXIT INT TERM
while socat -u -x PTY,raw,echo=0,wait-slave,link="$link" OPEN:/dev/null; do :; done
