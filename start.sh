#!/bin/sh
# Builds and starts IpChanger under Mono, with the netsh stand-in (stubs/) on PATH and a registry
# of its own (.registry/). The first start fills each adapter's key as Windows would have it, from
# DHCP. The profiles (IpList.xml) are kept in the folder it is started from.
here=$(cd "$(dirname "$0")" && pwd)
dotnet build -v q -nologo "$here/src/IpChanger.vbproj" && dotnet build -v q -nologo "$here/stubs/netsh/Netsh.vbproj" || exit 1
export MONO_IOMAP=all MONO_REGISTRY_PATH="$here/.registry" PATH="$here/stubs/path:$PATH"
if [ ! -d "$here/.registry" ]; then
  for nic in $(ls /sys/class/net); do
    netsh interface ip set address name="$nic" source= dhcp && netsh interface ip set dns name="$nic" source= dhcp
  done 2>/dev/null
fi
if [ -z "$DISPLAY" ]; then
  exec xvfb-run -a -s "-screen 0 1024x768x24" mono "$here/src/bin/Debug/net48/IpChanger.exe"
fi
exec mono "$here/src/bin/Debug/net48/IpChanger.exe"
