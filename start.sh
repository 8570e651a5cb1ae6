#!/usr/bin/env bash
# Starts the softphone: builds it if needed, starts Xvfb when there is no DISPLAY, the PBX stand-in (SIPp on
# 127.0.0.1:5060) and the provisioning stand-in (127.0.0.1:8095, newest version NEWEST_VERSION, default 1.0.0.0).
cd "$(dirname "$0")"
# The forms' font, "Microsoft Sans Serif", is taken from Liberation Sans (stubs/fonts).
export FONTCONFIG_FILE="$PWD/stubs/fonts/fonts.conf"
exe=src/bin/Debug/net48/SOFTPHONE.exe
prov=stubs/provisioning/bin/Debug/net48/provisioning.exe
[ -f "$exe" ] || dotnet build src/SOFTPHONE.vbproj -nologo -v q || exit 1
[ -f "$prov" ] || dotnet build stubs/provisioning/provisioning.vbproj -nologo -v q || exit 1
pids=""
if [ -z "$DISPLAY" ]; then
  Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 & pids="$pids $!"
  export DISPLAY=:99
  sleep 1
fi
sipp -sf stubs/pbx/pbx.xml -i 127.0.0.1 -p 5060 -mp 6000 -rtp_echo -nostdin >/dev/null 2>&1 & pids="$pids $!"
mono "$prov" 127.0.0.1 8095 "${NEWEST_VERSION:-1.0.0.0}" >/dev/null & pids="$pids $!"
trap "kill $pids 2>/dev/null" EXIT
mono "$exe"
