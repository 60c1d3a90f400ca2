#!/usr/bin/env bash
# Builds the program and its tests and runs the tests under Mono, on DISPLAY or a new Xvfb.
set -e
cd "$(dirname "$0")"
if [ -z "${DISPLAY:-}" ]; then exec xvfb-run -a bash "$0" "$@"; fi
# A window manager, as on a desktop: Mono makes a form active only through one. Where the display
# has one already, this openbox leaves at once.
openbox >/dev/null 2>&1 &
wm=$!
dotnet build tests/NauticalCalculator.Tests.vbproj -nologo -v q
runner=${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
mkdir -p /Windows
cp src/NautCalcPPCHelp.htm /Windows/
# Settings go to a registry of their own in a temporary folder.
HOME=$(mktemp -d)
MONO_REGISTRY_PATH=$HOME/registry
export HOME MONO_REGISTRY_PATH MONO_IOMAP=all FONTCONFIG_FILE="$PWD/fonts.conf"
set +e
mono "$runner" tests/bin/Debug/net48/NauticalCalculator.Tests.dll -parallel none | tee "$HOME/out.txt"
rc=${PIPESTATUS[0]}
kill $wm 2>/dev/null
grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*' "$HOME/out.txt" |
  awk -F'[:,] *' '{print "xunit: " $2 - $4 - $6 " passed, " $4 + $6 " failed"}'
exit $rc
