#!/bin/bash
# Installs what a clean Debian machine lacks: Mono (with Visual Basic's runtime and SqlClient),
# SQLite, Xvfb and Python 3 (the image store stand-in). The .NET SDK is expected on PATH.
need=""
command -v mono >/dev/null || need="$need mono-complete"
command -v Xvfb >/dev/null || need="$need xvfb"
[ -x /usr/bin/python3 ] || need="$need python3"
[ -e /usr/lib/x86_64-linux-gnu/libsqlite3.so.0 ] || [ -e /usr/lib/aarch64-linux-gnu/libsqlite3.so.0 ] || need="$need libsqlite3-0"
if [ -n "$need" ]; then
  export DEBIAN_FRONTEND=noninteractive
  apt-get update -qq && apt-get install -y -qq $need >/dev/null || exit 1
fi
