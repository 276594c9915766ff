#!/usr/bin/env bash
# Starts ValdaTor (built by build.sh) with its stand-ins: the stand-in server on 127.0.0.1:8377
# (reached through http_proxy), the stand-in browser engine (MONO_BROWSER_ENGINE=webkit, whose
# console is this terminal), the Windows-DLL stand-in and the image viewer stand-in; under Xvfb
# when there is no display. The stand-in server's certificate for api.imgur.com is added to Mono's
# trust store in ~/.config/.mono.
cd "$(dirname "$0")"
bash stubs/server/cert.sh
mono bin/StandInServer.exe 8377 > bin/server.log 2>&1 < /dev/null &
trap "kill $!" EXIT
export MONO_IOMAP=all MONO_BROWSER_ENGINE=webkit http_proxy=http://127.0.0.1:8377 PATH="$PWD/stubs/desktop:$PATH"
if [ -n "$DISPLAY" ]; then
  mono bin/ValdaTor.exe
else
  xvfb-run -a -s "-screen 0 1920x1080x24" mono bin/ValdaTor.exe
fi
