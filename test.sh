#!/usr/bin/env bash
# Builds every part and runs every test under Mono, against a fresh machine state of its own.
set -e
cd "$(dirname "$0")"
dotnet build SystemNinja.slnx -nologo -v q
runner=${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe
export NINJA_STATE=$(mktemp -d) HOME=$(mktemp -d)
if [ -z "$DISPLAY" ]; then
    Xvfb :97 -screen 0 1280x1024x24 >/dev/null 2>&1 &
    export DISPLAY=:97
    for i in $(seq 50); do [ -e /tmp/.X11-unix/X97 ] && break; sleep 0.1; done
fi
. ./machine.sh
mono "$runner" "$here/tests/bin/Debug/Tests.exe" -parallel none -noshadow "$@"
