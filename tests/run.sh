#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, then runs the tests under Mono and Xvfb.
# Prints "N passed, N failed" alone on the last line; exits non-zero when a test fails.
set -u
cd "$(dirname "$0")/.."
dotnet build tests/AldaLin.Tests.vbproj -nologo -v q || exit 1
[ ! -f stubs/UpdateServer/UpdateServer.vbproj ] || dotnet build stubs/UpdateServer/UpdateServer.vbproj -nologo -v q || exit 1
bash printer.sh
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
out=$(mktemp)
MONO_IOMAP=all timeout 1500 xvfb-run -a -s "-screen 0 1280x1024x24" \
    mono tests/bin/Debug/net48/AldaLin.Tests.exe "$runner" tests/bin/Debug/net48/AldaLin.Tests.exe \
    -noshadow -parallel none -appdomains denied 2>&1 | tee "$out"
total=$(grep -oE "Total: [0-9]+" "$out" | awk '{s+=$2} END {print s+0}')
failed=$(grep -oE "Failed: [0-9]+" "$out" | awk '{s+=$2} END {print s+0}')
errors=$(grep -oE "Errors: [0-9]+" "$out" | awk '{s+=$2} END {print s+0}')
skipped=$(grep -oE "Skipped: [0-9]+" "$out" | awk '{s+=$2} END {print s+0}')
rm -f "$out"
failed=$((failed + errors))
echo "$((total - failed - skipped)) passed, $failed failed"
[ "$total" -gt 0 ] && [ "$failed" -eq 0 ]
