#!/bin/bash
# Starts one program under Mono with the stand-ins of stubs/: ./start.sh IconManager|Shutdown|Uninstaller
# (under a display; here: xvfb-run -a ./start.sh NAME). Build first with ./build.sh.
cd "$(dirname "$0")"
. stubs/env.sh
exec mono "bin/$1/$1.exe"
