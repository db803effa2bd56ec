#!/usr/bin/env bash
# Stand-in for the Japanese Windows the program was written for: installs Mono with libgdiplus,
# Xvfb, the IPA Gothic font and the ja_JP.UTF-8 locale from Debian's packages, then builds the
# font cache with stubs/fonts.conf (IPAGothic named 「ＭＳ ゴシック」).
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
pkgs="mono-complete libgdiplus xvfb xauth fonts-ipafont-gothic locales"
if ! dpkg -s $pkgs >/dev/null 2>&1; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y $pkgs
fi
locale -a | grep -qi '^ja_JP.utf8$' || localedef -i ja_JP -f UTF-8 ja_JP.UTF-8
FONTCONFIG_FILE="$here/fonts.conf" fc-cache -f >/dev/null
