#!/bin/bash
# bash tsconfig.sh        builds the program, lays out its app folder (build/app) and starts it there.
# bash tsconfig.sh test   builds and runs the tests.
set -e
cd "$(dirname "$0")"
export MONO_IOMAP=all
# The program's update check goes through this proxy, which by default points at this machine,
# where nothing answers.
run() {
    export http_proxy=${TSCONFIG_PROXY:-http://127.0.0.1:9}
    # The browser's stand-in (stubs/tools.sh) comes first on the PATH.
    export PATH="$PWD/browser:$PATH"
    if [ -n "$DISPLAY" ]; then "$@"; else xvfb-run -a -s "-screen 0 1024x768x24" "$@"; fi
}
# The program, under Xvfb with a window manager (openbox), which gives the active window the
# Activated event that the wizard's first check runs in.
start() {
    if [ -n "$DISPLAY" ]; then run "$@"; else run bash -c 'openbox >/dev/null 2>&1 & sleep 1; exec "$@"' -- "$@"; fi
}
if [ "$1" = test ]; then
    dotnet build tests/tsconfig.Tests.vbproj -nologo -v q -o build/tests
    bash stubs/layout.sh build/tests
    runner=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
    cd build/tests
    run mono "$runner" tsconfig.Tests.exe -noshadow -parallel none
else
    dotnet build src/tsconfig.vbproj -nologo -v q -o build/app
    bash stubs/layout.sh build/app
    cd build/app
    start mono tsconfig.exe
fi
