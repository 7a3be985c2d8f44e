#!/usr/bin/env bash
# Builds the SCB calibration tool and starts it, or runs its tests, under Mono in a private mount
# namespace in which every /dev/ttyS* of this machine (/dev/ttyS0 is its console) is replaced:
#   bash run.sh start            the program, with the SCB stand-in's pseudo-terminal on /dev/ttyS0
#   bash run.sh start --no-scb   the program with no SCB plugged in (/dev/null on every port)
#   bash run.sh test             the tests, which start the SCB stand-in themselves
# It takes DISPLAY from the environment (here: xvfb-run -a bash run.sh ...).
set -e
cd "$(dirname "$0")"
if [ "$1" != inside ]; then
    if [ "$1" = test ]; then dotnet build tests; else dotnet build src && dotnet build stubs/ScbStandIn; fi
    exec unshare -m bash run.sh inside "$@"
fi
for port in /dev/ttyS*; do mount --bind /dev/null "$port"; done
# Mono sets DTR and RTS through MonoPosixHelper's set_signal, which a pseudo-terminal refuses:
# a copy of Mono's configuration maps that call to libc's isatty.
export MONO_CONFIG=$(mktemp)
sed 's|^\(\s*<dllmap dll="MonoPosixHelper".*\)$|<dllmap dll="MonoPosixHelper"><dllentry dll="libc.so.6" name="set_signal" target="isatty"/></dllmap>\n\1|' /etc/mono/config > "$MONO_CONFIG"
if [ "$2" = test ]; then
    exec timeout 1200 mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" \
        tests/bin/Debug/net48/SmartBoxcall.Tests.dll -noappdomain -parallel none
fi
if [ "$3" != --no-scb ]; then
    state=${SCB_STATE:-$HOME/.scb-stand-in}
    mkdir -p "$state"
    : > "$state/log"
    mono stubs/ScbStandIn/bin/Debug/net48/ScbStandIn.exe "$state" > >(tee "$state/log") &
    trap "kill $!" EXIT
    until pty=$(grep -o '/dev/pts/[0-9]*' "$state/log" 2>/dev/null); do sleep 0.2; done
    mount --bind "$pty" /dev/ttyS0
fi
cd src/bin/Debug/net48
mono SmartBoxcall.exe
