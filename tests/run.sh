#!/bin/bash
# Builds Smartstock and its tests, starts the stand-in services and runs every test under Mono.
set -eo pipefail
cd "$(dirname "$0")/.."
bash stubs/services.sh
dotnet build tests
MONO_IOMAP=all xvfb-run -a mono tests/bin/Debug/net48/xunit.console.exe tests/bin/Debug/net48/Smartstock.Tests.dll -noshadow | tee tests/bin/summary.txt
grep -oE 'Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+' tests/bin/summary.txt | awk -F'[:,] *' '{print $2 - $6 - $8 " passed, " $6 " failed, " $8 " skipped"}'
