#!/usr/bin/env bash
# Stand-in for the USB serial line to the device. Installs what is missing, builds the stand-in
# for the adapter's modem lines (ptyioctl.c, preloaded into every process here), then either runs
# the tests or starts the program with /dev/ttyUSB0 joined by socat to the device stand-in
# (Device/Device.vb). Needs root for apt-get and for the link in /dev.
# Use: bash stubs/run.sh test
#      bash stubs/run.sh start [model version DSP-version]
set -euo pipefail
cd "$(dirname "$0")/.."
need=""
command -v mono >/dev/null || need="$need mono-complete"
command -v socat >/dev/null || need="$need socat"
command -v xvfb-run >/dev/null || need="$need xvfb xauth"
command -v gcc >/dev/null || need="$need gcc libc6-dev"
if [ -n "$need" ]; then apt-get update && apt-get install -y $need; fi
mkdir -p stubs/bin
gcc -shared -fPIC -o stubs/bin/libptyioctl.so stubs/ptyioctl.c -ldl
export LD_PRELOAD=$PWD/stubs/bin/libptyioctl.so
if [ "${1:-}" = test ]; then
  # A test stopped by a message box is reported after a minute; its serial lines are ended here.
  rc=0
  xvfb-run -a dotnet test tests --blame-hang-timeout 60s || rc=$?
  pkill -f "$PWD/tests/bin/" || true
  exit $rc
fi
dotnet build src
dotnet build stubs/Device
trap 'kill $(jobs -p) 2>/dev/null' EXIT
socat PTY,link=/dev/ttyUSB0,raw,echo=0 PTY,link=/tmp/tp2d-device,raw,echo=0 &
sleep 1
mono stubs/Device/bin/Debug/net48/Device.exe /tmp/tp2d-device "${2:-DEV01}" "${3:-1.00}" "${4:-2.00}" &
mono src/bin/Debug/net48/TP2DFlashwin7.exe
