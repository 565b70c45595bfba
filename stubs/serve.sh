#!/usr/bin/env bash
# Stand-in serial line: serves the sweep device stand-in (stubs/SweepDevice) with socat on a
# pseudo-terminal linked as /dev/ttyACM0, which Form1 lists and selects first, then runs the
# command it is given (the program or the tests) and ends what it started.
# Mono 6.8 cannot set the modem lines of a pseudo-terminal, so Mono runs with a copy of its
# config that maps MonoPosixHelper's set_signal to libc's abs, which reports success.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
port=/dev/ttyACM0
dotnet build "$here/SweepDevice/SweepDevice.vbproj" -nologo -v q >&2
export MONO_CONFIG=$(mktemp)
sed '/<dllmap dll="MonoPosixHelper"/i <dllmap dll="MonoPosixHelper"><dllentry dll="libc.so.6" name="set_signal" target="abs"/></dllmap>' /etc/mono/config > "$MONO_CONFIG"
socat pty,raw,echo=0,link=$port EXEC:"mono $here/SweepDevice/bin/Debug/net48/SweepDevice.exe $port" &
socat_pid=$!
trap 'kill $socat_pid; rm -f "$MONO_CONFIG"' EXIT
while [ ! -e $port ]; do sleep 0.1; done
"$@"
