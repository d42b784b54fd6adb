#!/usr/bin/env bash
# Starts the program under Mono: builds it first when a source is newer than the exe, then runs it
# from the folder run/, which holds "c:" (it stands for drive C), with stubs/ first on PATH.
set -e
root=$(cd "$(dirname "$0")" && pwd)
exe="$root/src/bin/Debug/net48/WindowsApplication1.exe"
if [ ! -f "$exe" ] || [ -n "$(find "$root/src" "$root/stubs" -newer "$exe" -not -path '*/bin/*' -not -path '*/obj/*' | head -n 1)" ]; then
  dotnet build "$root/src" -nologo -v q
fi
mkdir -p "$root/run/c:"
cd "$root/run"
export MONO_IOMAP=all PATH="$root/stubs:$PATH"
exec mono "$exe" "$@"
