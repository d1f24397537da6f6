#!/bin/bash
# Builds zhentv10 and starts it in the current directory, where zhentv.ini may lie, with the
# stand-ins from stubs/: the browser engine, and nginx serving the TV sites' replacement as the
# http proxy until the program ends. "run.sh test" builds and runs the tests instead.
set -e
top=$(cd "$(dirname "$0")" && pwd)
project=src
[ "$1" = test ] && project=tests
dotnet build -nologo -v q "$top/stubs/webkit"
dotnet build -nologo -v q "$top/$project"
nginx -p "$top/stubs/" -c nginx.conf -e stderr &
nginx=$!
trap 'kill $nginx' EXIT
export MONO_BROWSER_ENGINE=webkit MONO_PATH="$top/stubs/webkit/bin/Debug/net48" http_proxy=http://127.0.0.1:8710
if [ "$1" = test ]; then
  dotnet test --no-build "$top/tests"
else
  mono "$top/src/bin/Debug/net48/zhentv10.exe"
fi
