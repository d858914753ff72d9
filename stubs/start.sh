#!/usr/bin/env bash
# Starts the web server stand-in, then BraroVan (arguments are passed on) on $DISPLAY, else under Xvfb,
# and waits until BraroVan and the Start.exe it may start (its own session) have ended.
cd "$(dirname "$0")/../bin" || exit 1
port=${PORT:-8099}
export MONO_IOMAP=all LANG=ko_KR.UTF-8 PATH="$PWD/../stubs/bin:$PATH" http_proxy=http://127.0.0.1:$port no_proxy=
mono WebServer.exe "$port" & srv=$!
sleep 1
run='mono BraroVan.exe "$@"; while pgrep -s 0 mono >/dev/null; do sleep 1; done'
if [ -n "${DISPLAY:-}" ]; then setsid -w bash -c "$run" run "$@"; else xvfb-run -a -s "-screen 0 1280x1024x24" setsid -w bash -c "$run" run "$@"; fi
kill $srv 2>/dev/null
