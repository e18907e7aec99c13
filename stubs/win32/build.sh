#!/bin/sh
# Builds the Windows stand-in (win32.c) and places it beside CrossPt.exe in each folder given:
#   stubs/win32/build.sh src/bin/Debug/net48 [more folders]
# CrossPt.exe.config (from src/App.config) maps user32 and kernel32 to libwin32stub.so there.
set -e
here=$(dirname "$0")
out="$here/libwin32stub.so"
if [ ! -f "$out" ] || [ "$here/win32.c" -nt "$out" ]; then
    gcc -shared -fPIC -O2 -Wall -o "$out" "$here/win32.c" -lX11 -lpthread
fi
for dir in "$@"; do
    cp "$out" "$dir/"
done
