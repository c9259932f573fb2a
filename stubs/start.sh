#!/bin/bash
# Starts Smartstock the way a user runs it: the stand-in services first, then the program under
# Mono (under xvfb-run when there is no display).
set -e
cd "$(dirname "$0")"
bash services.sh
dotnet build -v q ../src >/dev/null
cd ../src/bin/Debug/net48
export MONO_IOMAP=all
if [ -n "$DISPLAY" ]; then exec mono Smartstock.exe; else exec xvfb-run -a mono Smartstock.exe; fi
