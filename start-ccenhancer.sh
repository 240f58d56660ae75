#!/usr/bin/env bash
# Starts CCEnhancer 2.0; arguments are passed on (/BG runs the background update).
. "$(dirname "$0")/machine.sh"
mono "$here/CCEnhancer20/src/bin/Debug/CCEnhancer20.exe" "$@"
