#!/usr/bin/env bash
# Runs the command it is given with the stand-ins in stubs/: the web server WebServer for the
# sites that WebBrowserAsync loads, reached through http_proxy, and the engine MonoWebKit for
# Mono's WebBrowser. Build the solution first. Usage: stubs/with-stubs.sh COMMAND...
stubs=$(cd "$(dirname "$0")" && pwd)
port=8089
dotnet "$stubs/WebServer/bin/Debug/net10.0/WebServer.dll" --urls "http://127.0.0.1:$port" --root "$stubs/www" > /dev/null &
server=$!
trap 'kill $server' EXIT
trap exit INT TERM
for i in $(seq 100); do (exec 3<> "/dev/tcp/127.0.0.1/$port") 2> /dev/null && break; sleep 0.1; done
http_proxy=http://127.0.0.1:$port MONO_BROWSER_ENGINE=webkit MONO_PATH=$stubs/MonoWebKit/bin/Debug/net48 "$@"
