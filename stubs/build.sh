#!/bin/sh
# Builds the Windows stand-ins: lib/libwinenv.so (paths, shell open, INI API) and lib/libuser32.so (user32.dll).
set -e
cd "$(dirname "$0")"
mkdir -p lib
[ lib/libwinenv.so -nt winenv.c ] || gcc -std=gnu99 -shared -fPIC -O2 -Wall -o lib/libwinenv.so winenv.c -ldl
[ lib/libuser32.so -nt user32.c ] || gcc -std=c99 -shared -fPIC -O2 -Wall -o lib/libuser32.so user32.c -lX11
chmod +x bin/shell-open winrun
