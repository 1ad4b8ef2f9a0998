#!/bin/sh
# Builds the native stand-in for the Windows DLLs (winapi.c) into libwinapi.so, by default in bin/ beside this script,
# or into the folder given as the first argument (e.g. the program's output folder).
set -e
here=$(cd "$(dirname "$0")" && pwd)
out=${1:-$here/bin}
mkdir -p "$out"
gcc -shared -fPIC -O2 -Wall -o "$out/libwinapi.so" "$here/winapi.c" -lpthread
