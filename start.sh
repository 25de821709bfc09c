#!/usr/bin/env bash
# Builds and starts Hoistman Display in the working folder run/, whose folder C: stands for
# drive C: (logs, IXDEZA.DAT), on the current display or under Xvfb when there is none.
# The stand-in unit (stubs/unit) answers on COM1 and COM2 and writes what it receives to
# run/unit.log; its line moves at SPEED ft/min with TENSION and TENSION2 lb; UNITS is E, F, G or M
# as in stubs/unit/StandInUnit.vb.
# Usage: ./start.sh [SPEED [TENSION [TENSION2 [UNITS]]]]    or, with no unit attached: ./start.sh --no-unit
set -euo pipefail
cd "$(dirname "$0")"
install -D -m 755 stubs/acrord32.exe "/program files/adobe/acrobat 7.0/reader/acrord32.exe" ||
  echo "The Acrobat Reader stand-in could not be put in /program files: Help > Manual will fail."
dotnet build src/HoistmanDisplay.vbproj -nologo -v q
dotnet build stubs/unit/StandInUnit.vbproj -nologo -v q
mkdir -p run/C:
unset COM1 COM2
if [ "${1:-}" != "--no-unit" ]; then
  mono stubs/unit/bin/Debug/net48/StandInUnit.exe 7001 7002 "${1:-120}" "${2:-2500}" "${3:-1500}" "${4:-E}" > run/unit.log &
  trap "kill $!" EXIT
  export COM1=127.0.0.1:7001 COM2=127.0.0.1:7002
  sleep 1
fi
cd run
exe="../src/bin/Debug/net48/Hoistman Display.exe"
# Mono names every other process after the runtime's file: a runtime named after the program lets
# the program see a second copy of itself and refuse it.
[ -e "Hoistman Display" ] || cp "$(readlink -f "$(command -v mono)")" "Hoistman Display"
if [ -n "${DISPLAY:-}" ]; then
  MONO_IOMAP=all "./Hoistman Display" "$exe"
else
  MONO_IOMAP=all xvfb-run -a "./Hoistman Display" "$exe"
fi
