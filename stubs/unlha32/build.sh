#!/bin/sh
# Builds libunlha32.so, the stand-in for the Windows DLL unlha32 (see unlha32.c),
# into <outdir> (default: this folder). Put it next to copier.exe: Mono finds
# `Lib "unlha32"` there as libunlha32.so.
# apt packages: gcc pkg-config liblhasa-dev (build); liblhasa0 (run time)
set -e
here=$(cd "$(dirname "$0")" && pwd)
out=${1:-$here}
mkdir -p "$out"
gcc -shared -fPIC -O2 -Wall -o "$out/libunlha32.so" "$here/unlha32.c" \
    $(pkg-config --cflags --libs liblhasa)
