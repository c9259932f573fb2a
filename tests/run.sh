#!/bin/bash
# Builds Smartstock and its tests, starts the stand-in services and runs every test under Mono.
set -e
cd "$(dirname "$0")/.."
bash stubs/services.sh
dotnet build tests
MONO_IOMAP=all xvfb-run -a mono tests/bin/Debug/net48/xunit.console.exe tests/bin/Debug/net48/Smartstock.Tests.dll -noshadow
