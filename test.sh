#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, then runs the tests under Xvfb and Mono.
set -euo pipefail
cd "$(dirname "$0")"
install -D -m 755 stubs/acrord32.exe "/program files/adobe/acrobat 7.0/reader/acrord32.exe" ||
  echo "The Acrobat Reader stand-in could not be put in /program files: Help > Manual will fail."
dotnet build tests/HoistmanDisplay.Tests.vbproj -nologo -v q
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
status=0
MONO_IOMAP=all xvfb-run -a mono "$runner" tests/bin/Debug/net48/HoistmanDisplay.Tests.dll -parallel none -noshadow | tee test-output.txt || status=$?
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\).*/\1 \2 \3/p' test-output.txt | while read -r total errors failed; do
  echo "$((total - failed)) passed, $((failed + errors)) failed"
done
rm -f test-output.txt
exit $status
