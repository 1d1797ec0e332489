#!/bin/bash
# Builds everything: the native stand-ins, the shipped databases and the .NET projects.
# ./build.sh        build
# ./build.sh test   build, then run every test (under Xvfb)
set -euo pipefail
cd "$(dirname "$0")"
ROOT=$PWD
BIN=$ROOT/002_Strecha/bin
mkdir -p "$BIN"
make -s -C stubs/kernel32 OUT="$BIN"
make -s -C stubs/jet-odbc OUT="$BIN"
bash stubs/jet-odbc/make-data.sh "$ROOT/002_Strecha/lang/Cesky"
dotnet build Strecha.slnx -nologo -v:q -clp:ErrorsOnly
XUNIT=$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48)
cp "$XUNIT"/xunit.* "$BIN"/
if [ "${1:-}" = test ]; then
    export MONO_IOMAP=all LANG=cs_CZ.UTF-8 MONO_HELP_VIEWER=xdg-open ODBCSYSINI=$ROOT/stubs/jet-odbc FONTCONFIG_FILE=$ROOT/002_Strecha/fonts.conf
    export HOME=$(mktemp -d)
    export XDG_DATA_HOME=$HOME/.local/share XDG_CONFIG_HOME=$HOME/.config
    xvfb-run -a mono "$BIN/xunit.console.exe" 001_DBE/tests/bin/DBE.Tests.dll "$BIN/Strecha.Tests.dll" -noshadow -appdomains denied -parallel none
fi
