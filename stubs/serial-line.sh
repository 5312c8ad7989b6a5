#!/bin/bash
# Stand-in for the serial cable to the FS10 meter (a device): a pseudo-terminal pair made with
# socat, one end linked as ./COM1 (the port MainForm opens), the other served by the stand-in
# meter in stubs/FS10Meter. Usage: bash stubs/serial-line.sh CMD...  (FS10_PORT is exported.)
here=$(cd "$(dirname "$0")" && pwd)
dir=$(mktemp -d)
meter="$here/FS10Meter/bin/Debug/net48/FS10Meter.exe"
if [ ! "$meter" -nt "$here/FS10Meter/FS10Meter.vb" ]; then
  dotnet build -nologo -v q "$here/FS10Meter/FS10Meter.vbproj" > "$dir/build.log" || { cat "$dir/build.log"; exit 1; }
fi
# A pseudo-terminal has no modem-control lines, and Mono's SerialPort.Open fails on setting them;
# this config maps MonoPosixHelper's set_signal to libc's abs, a no-op that reports success.
sed 's|<dllmap dll="MonoPosixHelper"|<dllmap dll="MonoPosixHelper"><dllentry dll="libc.so.6" name="set_signal" target="abs"/></dllmap>\n\t&|' /etc/mono/config > "$dir/mono-config"
export MONO_CONFIG="$dir/mono-config"
rm -f COM1
socat pty,raw,echo=0,link="$PWD/COM1" pty,raw,echo=0,link="$dir/meter" &
socat_pid=$!
for i in $(seq 50); do [ -e COM1 ] && [ -e "$dir/meter" ] && break; sleep 0.1; done
# Held open so that the line stays up while the program closes and reopens its port.
sleep infinity 3<> COM1 &
hold_pid=$!
mono "$meter" "$dir/meter" &
meter_pid=$!
export FS10_PORT="$PWD/COM1"
"$@"
rc=$?
kill $meter_pid $hold_pid $socat_pid 2> /dev/null
wait 2> /dev/null
rm -rf "$dir" COM1
exit $rc
