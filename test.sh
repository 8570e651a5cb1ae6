#!/usr/bin/env bash
# Installs what this machine lacks, builds the softphone with its stand-ins and runs the tests under Xvfb.
set -e
cd "$(dirname "$0")"
need=""
command -v mono >/dev/null || need="$need mono-devel"
ls /usr/lib/libgdiplus.so* >/dev/null 2>&1 || need="$need libgdiplus"
command -v Xvfb >/dev/null || need="$need xvfb"
command -v sipp >/dev/null || need="$need sip-tester"
command -v xdotool >/dev/null || need="$need xdotool"
ls /usr/share/fonts/truetype/liberation/LiberationSans-Regular.ttf >/dev/null 2>&1 || need="$need fonts-liberation"
if [ -n "$need" ]; then
  apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need
fi
# The forms' font, "Microsoft Sans Serif", is taken from Liberation Sans (stubs/fonts).
export FONTCONFIG_FILE="$PWD/stubs/fonts/fonts.conf"
if [ -z "$DISPLAY" ]; then
  Xvfb :98 -screen 0 1280x1024x24 >/dev/null 2>&1 &
  trap "kill $! 2>/dev/null" EXIT
  export DISPLAY=:98
  sleep 1
fi
dotnet build stubs/provisioning/provisioning.vbproj -nologo -v q
dotnet build tests/SOFTPHONE.Tests/SOFTPHONE.Tests.vbproj -nologo -v q
# The tests keep their settings, history and data in folders of their own.
data=$(mktemp -d)
XDG_CONFIG_HOME=$data XDG_DATA_HOME=$data dotnet test tests/SOFTPHONE.Tests/SOFTPHONE.Tests.vbproj --no-build -nologo
