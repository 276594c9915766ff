#!/usr/bin/env bash
# Builds ValdaTor and the stand-ins of stubs/ into bin/. "bash build.sh test" then runs the
# tests under Xvfb (they start the stand-in server, whose certificate Mono trusts for the run) and ends with a line "N passed, N failed".
set -e
cd "$(dirname "$0")"
mkdir -p bin
gcc -shared -fPIC -O2 -o bin/libwin32.so stubs/win32/win32.c -lX11 -ldl
dotnet build stubs/webkit/mono-webkit.vbproj -c Release -v q -nologo
dotnet build stubs/server/server.vbproj -c Release -v q -nologo
dotnet build tests/ValdaTor.Tests.vbproj -c Release -v q -nologo
[ "$1" = test ] || exit 0

console=$(ls "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/nunit.consolerunner/3.22.0/tools/nunit3-console.exe)
run=$(mktemp -d)
HOME="$run" bash stubs/server/cert.sh
set +e
HOME="$run" MONO_IOMAP=all MONO_BROWSER_ENGINE=webkit http_proxy=http://127.0.0.1:8377 PATH="$PWD/stubs/desktop:$PATH" \
  xvfb-run -a -s "-screen 0 1920x1080x24" mono "$console" bin/ValdaTor.Tests.dll --inprocess --workers=0 --noresult \
  --work="$run" | tee "$run/out.txt"
passed=$(sed -n 's/.*Passed: \([0-9]*\).*/\1/p' "$run/out.txt" | head -1)
failed=$(sed -n 's/.*Failed: \([0-9]*\).*/\1/p' "$run/out.txt" | head -1)
echo "${passed:-0} passed, ${failed:-1} failed"
[ "${failed:-1}" = 0 ] && [ "${passed:-0}" != 0 ]
