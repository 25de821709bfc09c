#!/usr/bin/env bash
# Builds and starts Hoistman Display in the working folder run/, whose folder C: stands for
# drive C: (logs, IXDEZA.DAT). On the current display, or under Xvfb when there is none.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src/HoistmanDisplay.vbproj -nologo -v q
mkdir -p run/C:
cd run
exe="../src/bin/Debug/net48/Hoistman Display.exe"
if [ -n "${DISPLAY:-}" ]; then
  MONO_IOMAP=all mono "$exe"
else
  MONO_IOMAP=all xvfb-run -a mono "$exe"
fi
