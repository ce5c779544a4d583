#!/usr/bin/env bash
# Builds everything and runs the tests against the stand-ins in stubs/ (see README).
# Prints the test runner's summary, then a last line "N passed, N failed".
set -u
here=$(cd "$(dirname "$0")" && pwd)
cd "$here"
mkdir -p run "$HOME/Desktop"
gcc -shared -fPIC -o run/libptyioctl.so stubs/ptyioctl.c -ldl || exit 1
grep -q "assist.example" /etc/hosts || echo "127.0.0.1 assist.example" >> /etc/hosts
xvfb=
if [ -z "${DISPLAY:-}" ]; then
    Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 & xvfb=$!
    export DISPLAY=:99
fi
LD_PRELOAD="$here/run/libptyioctl.so" MONO_IOMAP=all dotnet test tests/Tests.vbproj -nologo 2>&1 | tee run/test.log
status=${PIPESTATUS[0]}
[ -n "$xvfb" ] && kill "$xvfb" 2>/dev/null
line=$(grep -E "^(Passed|Failed)!" run/test.log | tail -1)
passed=$(echo "$line" | sed -nE 's/.*Passed: +([0-9]+).*/\1/p')
failed=$(echo "$line" | sed -nE 's/.*Failed: +([0-9]+),.*/\1/p')
echo "${passed:-0} passed, ${failed:-0} failed"
[ "$status" -eq 0 ] && [ -n "$line" ]
