#!/usr/bin/env bash
# Starts device stand-ins for DynoMonitor: stubs/start-devices.sh DIR DEVICE N [DEVICE N ...]
# Serial devices (controller, fuel, daq, emissions0, emissions1, obd) listen on a local TCP port
# (DEVICE_PORT_BASE, default 47100, + N) and are joined by socat to DIR/COM<N>; "online PORT" starts
# the online dyno server on 127.0.0.1:PORT. Extra device options: DEVICE_OPTS_<device>, e.g.
# DEVICE_OPTS_controller="sae". Runs in the foreground until killed (then stops its children).
# Start DynoMonitor with the LD_PRELOAD printed first.
set -e
here=$(cd "$(dirname "$0")" && pwd)
dir=$1; shift
mkdir -p "$here/bin" "$dir"
gcc -shared -fPIC -o "$here/bin/modemlines.so" "$here/modemlines.c" -ldl
dotnet build "$here/Devices/Devices.vbproj" -nologo -v q >/dev/null
# A fresh copy (new inode), so a rebuild never rewrites an exe that running stand-ins have mapped.
cp --remove-destination "$here/Devices/bin/Debug/net48/Devices.exe" "$here/bin/Devices.exe"
echo "LD_PRELOAD=$here/bin/modemlines.so"
pids=()
trap 'kill "${pids[@]}" 2>/dev/null' EXIT
trap 'exit 0' TERM INT
while [ $# -ge 2 ]; do
  dev=$1 n=$2; shift 2
  opts=DEVICE_OPTS_$dev
  if [ "$dev" = online ]; then
    mono "$here/bin/Devices.exe" online "$n" ${!opts} & pids+=($!)
    continue
  fi
  port=$(( ${DEVICE_PORT_BASE:-47100} + n ))
  mono "$here/bin/Devices.exe" "$dev" "$port" ${!opts} & pids+=($!)
  # socat ends when the device drops the connection; reconnect until stopped.
  ( trap 'kill $sp 2>/dev/null; exit' TERM
    while :; do
      socat PTY,link="$dir/COM$n",raw,echo=0 TCP:127.0.0.1:$port 2>/dev/null & sp=$!
      wait $sp || true; sleep 0.3
    done ) & pids+=($!)
done
wait
