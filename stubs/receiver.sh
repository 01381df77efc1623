#!/usr/bin/env bash
# Starts the stand-ins on the far side of the serial line: builds the LD_PRELOAD library
# stubs/ptyioctl.so and the stand-in receiver, joins /dev/ttyUSB0 to /tmp/receiver/tty with
# socat, and runs the receiver there. Its panel input is /tmp/receiver/panel
# (echo 145.0000 > /tmp/receiver/panel); what it gets and sends goes to /tmp/receiver/log.
# "stubs/receiver.sh stop" ends both.
set -e
here=$(cd "$(dirname "$0")" && pwd)
run=/tmp/receiver
if [ -f $run/pids ]; then kill $(cat $run/pids) 2>/dev/null || true; rm -f $run/pids; sleep 0.5; fi
[ "$1" = stop ] && exit 0
mkdir -p $run
gcc -shared -fPIC -O2 -o "$here/ptyioctl.so" "$here/ptyioctl.c" -ldl
dotnet build "$here/Receiver" -nologo -v q >/dev/null
socat pty,raw,echo=0,link=/dev/ttyUSB0 pty,raw,echo=0,link=$run/tty >/dev/null 2>&1 &
echo $! > $run/pids
while [ ! -e $run/tty ]; do sleep 0.1; done
rm -f $run/panel && mkfifo $run/panel
mono "$here/Receiver/bin/Debug/net48/Receiver.exe" $run/tty 0<>$run/panel >$run/log 2>&1 &
echo $! >> $run/pids
echo "receiver on /dev/ttyUSB0; panel: echo 145.0000 > $run/panel; frames: $run/log"
