#!/bin/sh
# Runs a command (the program or its tests) beside stand-in serial devices, as root:
#   stubs/with-devices.sh KIND... -- COMMAND...
# KIND is a device kind, named by its probe command: send# Status# alpaca# req# request# temp#.
# The first device is at /dev/ttyUSB0, the next at /dev/ttyUSB1, and so on. The command runs with
# the modem-line shim preloaded, and with the machine's own /dev/ttyS* (its console) hidden.
stubs=$(cd "$(dirname "$0")" && pwd)
if [ -z "$WITH_DEVICES_HIDDEN" ]; then
    dotnet build -nologo -v q "$stubs/SerialDevice" || exit 1
    mkdir -p "$stubs/bin"
    gcc -shared -fPIC -o "$stubs/bin/modemlines.so" "$stubs/modemlines.c" -ldl || exit 1
    WITH_DEVICES_HIDDEN=1 exec unshare -m "$0" "$@"
fi
for port in /dev/ttyS*; do
    [ -e "$port" ] && mount --bind /dev/null "$port"
done
n=0
pids=""
links=""
while [ $# -gt 0 ] && [ "$1" != "--" ]; do
    socat PTY,link=/dev/ttyUSB$n,raw,echo=0 EXEC:"mono $stubs/SerialDevice/bin/Debug/net48/SerialDevice.exe $1" &
    pids="$pids $!"
    links="$links /dev/ttyUSB$n"
    n=$((n + 1))
    shift
done
shift
for link in $links; do
    while [ ! -e "$link" ]; do sleep 0.1; done
done
LD_PRELOAD="$stubs/bin/modemlines.so" "$@"
status=$?
kill $pids 2>/dev/null
wait
rm -f $links
exit $status
