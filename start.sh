#!/usr/bin/env bash
# Builds RFP991 and the radio stand-in (stubs/), starts the stand-in on 127.0.0.1:54321 and on
# the rig end of a pty pair, and starts RFP991 under Mono on the current X display. To connect
# by COM, type /tmp/rfp991/com (the pty pair's other end) in the COM box.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build stubs >/dev/null
dotnet build src >/dev/null

pty=/tmp/rfp991
mkdir -p $pty
socat pty,raw,echo=0,link=$pty/rig pty,raw,echo=0,link=$pty/com &
trap 'kill $(jobs -p) 2>/dev/null' EXIT
while [ ! -e $pty/rig ] || [ ! -e $pty/com ]; do sleep 0.1; done
mono stubs/bin/Debug/net48/RadioStub.exe 54321 $pty/rig &

MONO_IOMAP=all LD_PRELOAD=$PWD/stubs/bin/Debug/net48/libmodemlines.so mono src/bin/Debug/net48/RFP991.exe
