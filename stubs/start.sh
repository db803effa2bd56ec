#!/usr/bin/env bash
# Starts the built program under Mono as on a Japanese Windows: ja_JP.UTF-8, the font stand-in
# stubs/fonts.conf, and MONO_IOMAP=all for the program's "data\..." paths. Without a display it
# runs on Xvfb.
here=$(cd "$(dirname "$0")" && pwd)
export LANG=ja_JP.UTF-8 LC_ALL=ja_JP.UTF-8 FONTCONFIG_FILE="$here/fonts.conf" MONO_IOMAP=all
exe="$here/../src/bin/Debug/net48/alratra.exe"
if [ -n "${DISPLAY:-}" ]; then exec mono "$exe" "$@"; else exec xvfb-run -a mono "$exe" "$@"; fi
