#!/usr/bin/env bash
# The test command: builds the program, the stub web service and the tests, starts two stubs
# (the current release, and a newer one for the update check), runs xunit under Xvfb, and exits
# with the runner's verdict.
set -e
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
dotnet build tests/V4.Tests.vbproj -nologo -v q
dotnet build stubs/StubServer.vbproj -nologo -v q
OUT=$PWD/tests/bin/Debug/net48
RUNNER=$(dotnet msbuild tests/V4.Tests.vbproj -nologo -getProperty:NuGetPackageRoot)xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
VER=$(grep -o 'Ver = "[^"]*"' src/Form1.vb | cut -d'"' -f2)
WORK=$(mktemp -d)
mono stubs/bin/Debug/net48/StubServer.exe 8771 "$VER" "$RUNNER" > "$WORK/stub.log" 2>&1 &
STUBS=$!
mono stubs/bin/Debug/net48/StubServer.exe 8772 99.0 "$OUT/V4.exe" > "$WORK/newer.log" 2>&1 &
STUBS="$STUBS $!"
trap 'kill $STUBS $RUN 2>/dev/null; rm -rf "$WORK"' EXIT
for PORT in 8771 8772; do
  until (echo > /dev/tcp/127.0.0.1/$PORT) 2>/dev/null; do sleep 0.2; done
done
export http_proxy=http://127.0.0.1:8771 NEWER_PROXY=http://127.0.0.1:8772 Userprofile=$WORK/home
mkdir -p "$Userprofile"
# The runner may hang after its summary while Mono's Windows Forms thread winds down, so its
# output is watched and it is ended once the summary is out (or after 15 minutes without one).
DISPLAY_NO=71
while [ -e /tmp/.X$DISPLAY_NO-lock ]; do DISPLAY_NO=$((DISPLAY_NO + 1)); done
Xvfb :$DISPLAY_NO -screen 0 1024x768x24 -nolisten tcp > /dev/null 2>&1 &
STUBS="$STUBS $!"
export DISPLAY=:$DISPLAY_NO
until xdotool getdisplaygeometry > /dev/null 2>&1; do sleep 0.2; done
mono "$RUNNER" "$OUT/V4.Tests.dll" -noappdomain -parallel none -verbose > "$WORK/out.log" 2>&1 &
RUN=$!
WAITED=0
until grep -q 'Total: ' "$WORK/out.log" || ! kill -0 $RUN 2>/dev/null || [ $WAITED -ge 900 ]; do sleep 1; WAITED=$((WAITED + 1)); done
sleep 1
cat "$WORK/out.log"
LINE=$(grep 'Total: ' "$WORK/out.log" | tail -1)
[ -n "$LINE" ] || { echo "the runner ended without a summary"; exit 1; }
TOTAL=$(echo "$LINE" | sed 's/.*Total: \([0-9]*\).*/\1/')
FAILED=$(echo "$LINE" | sed 's/.*Failed: \([0-9]*\).*/\1/')
ERRORS=$(echo "$LINE" | sed 's/.*Errors: \([0-9]*\).*/\1/')
echo "$((TOTAL - FAILED)) passed, $((FAILED + ERRORS)) failed"
[ "$FAILED" = 0 ] && [ "$ERRORS" = 0 ] && [ "$TOTAL" -gt 0 ]
