#!/usr/bin/env bash
# Starts the tool against the stand-ins in stubs/ (see README): a socat pseudo-terminal pair with one
# end linked as COM3 in the run folder, the receiver stand-in on the other end, the EPO FTP stand-in
# on 127.0.0.1:21, then the tool itself. The stand-ins stop when the tool exits.
# Usage: ./start.sh [scenario file]   (default stubs/scenario.txt; run folder: ./run or $RUN_DIR)
set -eu
here=$(cd "$(dirname "$0")" && pwd)
scenario=$(realpath "${1:-$here/stubs/scenario.txt}")
run=${RUN_DIR:-$here/run}
mkdir -p "$run/ftp" "$HOME/Desktop"

dotnet build "$here/src/3339Tool.vbproj" -nologo -v q -o "$run/bin" >/dev/null
dotnet build "$here/stubs/Receiver/Receiver.vbproj" -nologo -v q -o "$run/bin" >/dev/null
gcc -shared -fPIC -o "$run/libptyioctl.so" "$here/stubs/ptyioctl.c" -ldl
grep -q "assist.example" /etc/hosts || echo "127.0.0.1 assist.example" >> /etc/hosts

pids=()
trap 'kill "${pids[@]}" 2>/dev/null || true' EXIT
if [ -z "${DISPLAY:-}" ]; then
    Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 & pids+=($!)
    export DISPLAY=:99
fi
cd "$run"
rm -f COM3 receiver.pty
socat pty,raw,echo=0,link=COM3 pty,raw,echo=0,link=receiver.pty & pids+=($!)
while [ ! -e receiver.pty ]; do sleep 0.1; done
mono bin/Receiver.exe receiver.pty COM3 "$scenario" ftp & pids+=($!)
/usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p 21 -d ftp >ftp.log 2>&1 & pids+=($!)
LD_PRELOAD="$run/libptyioctl.so" MONO_IOMAP=all mono bin/3339Tool.exe
