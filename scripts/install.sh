#!/bin/bash
# Installs what a clean Debian machine lacks: Mono (with Visual Basic's runtime and SqlClient),
# SQLite, Xvfb, Python 3 (the image store stand-in) and a Devanagari font. The .NET SDK is expected on PATH.
need=""
command -v mono >/dev/null || need="$need mono-complete"
command -v Xvfb >/dev/null || need="$need xvfb"
[ -x /usr/bin/python3 ] || need="$need python3"
# The forms' Marathi labels are in Devanagari.
fc-list 2>/dev/null | grep -qi devanagari || need="$need fonts-lohit-deva"
[ -e /usr/lib/x86_64-linux-gnu/libsqlite3.so.0 ] || [ -e /usr/lib/aarch64-linux-gnu/libsqlite3.so.0 ] || need="$need libsqlite3-0"
if [ -n "$need" ]; then
  export DEBIAN_FRONTEND=noninteractive
  apt-get update -qq && apt-get install -y -qq $need >/dev/null || exit 1
fi
