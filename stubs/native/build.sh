#!/bin/sh
# Stand-in build (not Windows code): compiles the native stand-ins for the Windows libraries that
# the program calls (user32, shell32, kernel32, comctl32, uxtheme) into lib<name>.so files in the
# given output directory, where Mono looks for them for [DllImport("<name>.dll")] and Declare.
# Mono's own configuration (/etc/mono/config) maps every "kernel32.dll" import to its runtime
# (__Internal), so for the program given as the second argument a dllmap in <program>.config
# points kernel32.dll at the stand-in instead (added once; other contents are kept).
# Usage: build.sh <output dir> [<program path>]
set -e
out="${1:?usage: build.sh <output dir> [<program path>]}"
src="$(cd "$(dirname "$0")" && pwd)"
mkdir -p "$out"
cc="${CC:-gcc}"
flags="-shared -fPIC -O2 -Wall -fvisibility=default"
for lib in kernel32 comctl32 uxtheme; do
    $cc $flags -o "$out/lib$lib.so" "$src/$lib.c"
done
# The icon stand-ins use libgdiplus, the library Mono's System.Drawing itself loads.
for lib in user32 shell32; do
    $cc $flags -o "$out/lib$lib.so" "$src/$lib.c" -l:libgdiplus.so.0
done

if [ -n "$2" ]; then
    cfg="$2.config"
    map='  <dllmap dll="i:kernel32.dll" target="libkernel32.so" os="!windows" />'
    if [ ! -f "$cfg" ]; then
        printf '<?xml version="1.0" encoding="utf-8"?>\n<configuration>\n%s\n</configuration>\n' "$map" > "$cfg"
    elif ! grep -q 'target="libkernel32.so"' "$cfg"; then
        sed -i "s#</configuration>#$map\n</configuration>#" "$cfg"
    fi
fi
