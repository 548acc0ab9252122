#!/usr/bin/env bash
# Builds the program and the stub web service (stubs/), starts the stub in the background,
# runs V4.exe under Mono against it, and ends the stub when the program closes.
set -e
cd "$(dirname "$0")"
PORT=${PORT:-8765}
dotnet build src/V4.vbproj -nologo -v q
dotnet build stubs/StubServer.vbproj -nologo -v q
EXE=$PWD/src/bin/Debug/net48/V4.exe
VER=$(grep -o 'Ver = "[^"]*"' src/Form1.vb | cut -d'"' -f2)
mono stubs/bin/Debug/net48/StubServer.exe "$PORT" "$VER" "$EXE" &
STUB=$!
trap 'kill $STUB' EXIT
until (echo > /dev/tcp/127.0.0.1/$PORT) 2>/dev/null; do sleep 0.2; done
export Userprofile=${Userprofile:-$HOME} MONO_IOMAP=all http_proxy=http://127.0.0.1:$PORT
mono "$EXE"
