#!/usr/bin/env bash
# Starts the program: bash start.sh [login password KEY p1 …]
# Uses the display in DISPLAY, or Xvfb where there is none. Builds first when needed.
set -eu
cd "$(dirname "$0")"
exe=CartaPorte/src/bin/Debug/CartaPorte.exe
[ -f "$exe" ] || dotnet build CartaPorte.sln -nologo -v q -clp:ErrorsOnly
export MONO_IOMAP=all LANG=es_MX.UTF-8
cd "$(dirname "$exe")"
if [ -n "${DISPLAY:-}" ]; then exec mono CartaPorte.exe "$@"; else exec xvfb-run -a mono CartaPorte.exe "$@"; fi
