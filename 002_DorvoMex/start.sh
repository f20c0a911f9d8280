#!/bin/bash
# Starts the client as its user does: lays its run folder (the program, the OpenVPN and OpenSSL
# stand-ins, openvpn\config), joins the installer's network namespace (installing an adapter when
# none is there), starts the web API stand-in on loopback there and reaches it as the HTTP proxy,
# then runs DorvoMex.exe in the run folder on $DISPLAY (or on an Xvfb of its own).
# Usage: bash 002_DorvoMex/start.sh [command ...]   (a command, such as the tests, runs in its place)
set -e
root=$(cd "$(dirname "$0")/.." && pwd)
run=${DORVOMEX_RUN:-$root/run/dorvomex}
port=${ELNEVO_API_PORT:-8085}
uploads=${TMPDIR:-/tmp}/elnevo-uploads
api_up() { ip netns exec "$NETNS" bash -c "exec 3<>/dev/tcp/127.0.0.1/$port" 2>/dev/null; }
dotnet build -c Release -v q -nologo -clp:ErrorsOnly "$root/002_DorvoMex/src/DorvoMex.vbproj" >&2
mkdir -p "$run/openvpn/bin" "$run/openvpn/config"
cp -r "$root/002_DorvoMex/src/bin/Release/net48/." "$run/"
cp "$root"/stubs/openvpn/*.exe "$run/openvpn/bin/"
cp -u "$(command -v sleep)" "$run/openvpn/bin/vpndaemon"
# Image.FromFile is not mapped by MONO_IOMAP: give the icons' Windows-style paths names of their own.
for icon in "$run"/icons/*; do
  ln -sfn "$icon" "$run\\icons\\$(basename "$icon")"
done
. "$root/stubs/netns.sh"
ip -n "$NETNS" -o link show | grep -q ElneVo || bash "$root/001_TelmeRio/start.sh" /silent /install >&2
if ! api_up; then
  ip netns exec "$NETNS" setsid python3 "$root/stubs/webapi/webapi.py" "$port" "$uploads" >/dev/null 2>&1 < /dev/null &
  for _ in 1 2 3 4 5 6 7 8 9 10; do
    sleep 0.5
    ! api_up || break
  done
fi
if [ -z "$DISPLAY" ]; then
  Xvfb :98 -screen 0 1280x1024x24 >/dev/null 2>&1 &
  xvfb=$!
  export DISPLAY=:98
  sleep 1
fi
export http_proxy=http://127.0.0.1:$port/ MONO_IOMAP=all DORVOMEX_RUN=$run ELNEVO_UPLOADS=$uploads
export PATH=$root/stubs/route:$PATH FONTCONFIG_FILE=$root/stubs/fonts.conf
cd "$run"
status=0
[ $# -gt 0 ] || set -- mono DorvoMex.exe
ip netns exec "$NETNS" "$@" || status=$?
[ -z "$xvfb" ] || kill "$xvfb"
exit $status
