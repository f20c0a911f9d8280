#!/bin/bash
# Stand-in for the TAP driver installer (tapinstallWin32.exe / tapinstallWin64.exe).
# "install <inf> tap0901" makes a real TAP adapter named ElneVo<n> in the current network
# namespace (the start runs it inside the project's own namespace); "remove tap0901" deletes
# every such adapter. Paths arrive Windows-style, since Mono does not map a child's arguments.
case "$1" in
  install)
    inf=$(printf '%s' "$2" | tr '\\' '/')
    if [ ! -f "$inf" ] || [ "$3" != tap0901 ]; then
      echo "tapinstall: no driver package at $2 for $3"
      exit 1
    fi
    n=0
    while [ -e "/sys/class/net/ElneVo$n" ]; do n=$((n + 1)); done
    ip tuntap add dev "ElneVo$n" mode tap && ip link set dev "ElneVo$n" up || exit 1
    echo "Device node created: ElneVo$n"
    echo "Drivers installed successfully." ;;
  remove)
    count=0
    for dev in /sys/class/net/ElneVo*; do
      [ -e "$dev" ] || continue
      ip link delete "$(basename "$dev")" && count=$((count + 1)) || failed=1
    done
    echo "$count device(s) were removed."
    exit ${failed:-0} ;;
  *)
    echo "usage: tapinstall install <inf> tap0901 | remove tap0901"
    exit 1 ;;
esac
