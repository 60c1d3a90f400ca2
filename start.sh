#!/usr/bin/env bash
# Builds Nautical Calculator and starts it on the display in DISPLAY.
set -e
cd "$(dirname "$0")"
dpkg -s fonts-liberation >/dev/null 2>&1 || apt-get install -y fonts-liberation
dotnet build src/NauticalCalculator.vbproj -nologo -v q
# The device's Windows folder, where the program keeps its trial start date and reads its help.
mkdir -p /Windows
cp src/NautCalcPPCHelp.htm /Windows/
# The device's registry, where the program keeps its settings, beside the trial start date.
export MONO_REGISTRY_PATH=/Windows/registry
export MONO_IOMAP=all FONTCONFIG_FILE="$PWD/fonts.conf"
exec mono src/bin/Debug/net48/NauticalCalculator.exe
