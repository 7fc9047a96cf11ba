#!/usr/bin/env bash
# Writes the text file $1 into the .res file $2 as Win32 resource 101 (RCDATA, language 0), the
# page's string resource. Called by the build (src/App.vbproj).
set -eu
le32() { printf "$(printf '\\x%02x\\x%02x\\x%02x\\x%02x' $(($1 & 255)) $(($1 >> 8 & 255)) $(($1 >> 16 & 255)) $(($1 >> 24 & 255)))"; }
size=$(stat -c %s "$1")
{
    for v in 0 32 65535 65535 0 0 0 0 "$size" 32 $((0xAFFFF)) $((0x65FFFF)) 0 $((0x30)) 0 0; do le32 "$v"; done
    cat "$1"
    head -c $(( (4 - size % 4) % 4 )) /dev/zero
} > "$2"
