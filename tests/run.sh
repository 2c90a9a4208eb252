#!/bin/bash
# Builds the program and its tests, starts the stand-in servers, runs every test with Mono under
# Xvfb on one thread, and ends with the line "N passed, N failed".
set -e
top=$(cd "$(dirname "$(readlink -f "$0")")/.." && pwd)
bash "$top/stubs/servers.sh" >/dev/null
dotnet build "$top/tests/Szinkronizalas.Tests" -v q -nologo
out=$top/tests/Szinkronizalas.Tests/bin/Debug/net48
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
set +e
PATH="$top/stubs:$PATH" timeout 1500 xvfb-run -a mono "$runner" "$out/Szinkronizalas.Tests.dll" -parallel none -noshadow -noappdomain -verbose | grep -v "^    .* \[STARTING\]$" | tee "$out/tests.log"
set -e
summary=$(grep -E "^=== TEST EXECUTION SUMMARY ===" -A3 "$out/tests.log" | grep -oE "Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+" | head -1)
total=$(echo "$summary" | sed -E 's/Total: ([0-9]+).*/\1/')
errors=$(echo "$summary" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
failed=$(echo "$summary" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
skipped=$(echo "$summary" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
[ -n "$summary" ] || { echo "0 passed, 1 failed"; exit 1; }
echo "$((total - failed - skipped)) passed, $((failed + errors)) failed"
[ "$failed" = 0 ] && [ "$errors" = 0 ]
