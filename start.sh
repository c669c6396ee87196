#!/usr/bin/env bash
# Builds RFP991 and starts it under Mono on the current X display.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src >/dev/null
MONO_IOMAP=all exec mono src/bin/Debug/net48/RFP991.exe
