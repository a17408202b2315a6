#!/usr/bin/env bash
# Starts PrilaTor against the local database (under Xvfb where there is no display).
source "$(dirname "$0")/setup.sh"
cd "$APP"
if [ -n "${DISPLAY:-}" ]; then exec mono PrilaTor_V2.exe "$@"; else exec xvfb-run -a -s "-screen 0 1280x1024x24" mono PrilaTor_V2.exe "$@"; fi
