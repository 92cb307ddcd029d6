#!/bin/bash
# Builds the program and its tests, then runs the tests (or those whose names contain an argument)
# under Xvfb with a window manager, in Korean culture.
set -e
cd "$(dirname "$0")/.."
dotnet build tests/Tests.vbproj -nologo -v q -clp:ErrorsOnly
unset LC_ALL
LANG=ko_KR.UTF-8 xvfb-run -a -s "-screen 0 1280x1024x24" \
    sh -c 'openbox >/dev/null 2>&1 & sleep 1; mono tests/bin/Debug/net48/Tests.exe "$@"' tests "$@"
