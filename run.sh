#!/bin/bash
# Builds zhentv10 and starts it in the current directory, where zhentv.ini may lie.
# "run.sh test" builds and runs the tests instead.
set -e
top=$(cd "$(dirname "$0")" && pwd)
if [ "$1" = test ]; then
  dotnet test "$top/tests"
else
  dotnet build -nologo -v q "$top/src"
  mono "$top/src/bin/Debug/net48/zhentv10.exe"
fi
