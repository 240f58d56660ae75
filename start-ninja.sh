#!/usr/bin/env bash
# Starts System Ninja.
. "$(dirname "$0")/machine.sh"
mono "$here/NinjaUtilities/src/bin/Debug/NinjaUtilities.exe" "$@"
