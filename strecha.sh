#!/bin/bash
# Starts Strecha (build it first with ./build.sh); under Xvfb when there is no display.
export MONO_IOMAP=all LANG=cs_CZ.UTF-8 MONO_HELP_VIEWER=xdg-open
export FONTCONFIG_FILE="$(cd "$(dirname "$0")" && pwd)/002_Strecha/fonts.conf"
export ODBCSYSINI="$(cd "$(dirname "$0")" && pwd)/stubs/jet-odbc"
cd "$(dirname "$0")/002_Strecha/bin"
if [ -z "${DISPLAY:-}" ]; then exec xvfb-run -a -s "-screen 0 1280x1024x24" mono Strecha.exe "$@"; fi
exec mono Strecha.exe "$@"
