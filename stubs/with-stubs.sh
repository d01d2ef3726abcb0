#!/usr/bin/env bash
# Runs the program ("start") or its tests ("test" [name filter]) here, with the stand-ins under
# stubs/: Word and WebView2 (built with the program), the web stand-in server on $STUB_WEB that
# Mono's https requests are redirected to, and the browser stand-in that logs opened URLs to
# $URL_LOG. Starts Xvfb when there is no DISPLAY. Stops what it started when the run ends.
set -euo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
out=$root/stubs/bin
mode=${1:-start}
mkdir -p "$out/mono/4.5"

if [ "$mode" = test ]; then dotnet build "$root/tests" -nologo -v q; else dotnet build "$root/src" -nologo -v q; fi
dotnet build "$root/stubs/Web" -nologo -v q
gcc -shared -fPIC -O2 -o "$out/urlhandler.so" "$root/stubs/browser/urlhandler.c" -ldl

# Mono reads machine.config from $MONO_CFG_DIR: the same file, with https sent to WebStub.Redirect.
cp /etc/mono/config "$out/mono/config"
sed -e 's#<add prefix="http" type=\(.*\) />#<remove prefix="http" /><remove prefix="https" /><add prefix="https" type="WebStub.Redirect, WebStub" /><add prefix="http" type=\1 />#' \
    -e '/<add prefix="https" type="System.Net.HttpRequestCreator/d' /etc/mono/4.5/machine.config > "$out/mono/4.5/machine.config"

pids=()
trap 'kill "${pids[@]}" 2>/dev/null || true' EXIT
if [ -z "${DISPLAY:-}" ]; then
    Xvfb :99 -screen 0 1400x800x24 >/dev/null 2>&1 & pids+=($!)
    export DISPLAY=:99
    sleep 1
fi
port=${STUB_PORT:-8931}
export STUB_WEB=http://127.0.0.1:$port
mono "$root/stubs/Web/bin/Debug/net48/WebStub.exe" & pids+=($!)
for _ in $(seq 50); do (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null && break; sleep 0.2; done

export URL_LOG=${URL_LOG:-$out/urls.log} URL_HANDLER=$root/stubs/browser/open-url.sh
run() { MONO_CFG_DIR=$out MONO_PATH=$root/stubs/Web/bin/Debug/net48 LD_PRELOAD=$out/urlhandler.so "$@"; }
if [ "$mode" = test ]; then
    run mono "$root/tests/bin/Debug/net48/AnalystNotepad.Tests.exe" "${@:2}"
else
    run mono "$root/src/bin/Debug/net48/AnalystNotepad.exe"
fi
