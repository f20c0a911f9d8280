#!/bin/bash
# Starts the adapter installer as its user does: from its own folder (it looks for driver\32 and
# driver\64 under the current directory), inside the project's network namespace.
# Usage: bash 001_TelmeRio/start.sh [/silent] [/install] [/remove] [/?]
set -e
root=$(cd "$(dirname "$0")/.." && pwd)
run=${TELMERIO_RUN:-$root/run/telmerio}
dotnet build -c Release -v q -nologo -clp:ErrorsOnly "$root/001_TelmeRio/src/TelmeRio.csproj" >&2
dotnet build -c Release -v q -nologo -clp:ErrorsOnly "$root/stubs/ShellApplication/ShellApplication.csproj" >&2
mkdir -p "$run"
cp "$root"/001_TelmeRio/src/bin/Release/net48/TelmeRio.exe "$root"/stubs/ShellApplication/bin/Release/net48/ShellApplication.dll "$run"/
if [ ! -d "$run/driver" ]; then
  cp -a "$root/stubs/driver" "$run/"
  # Driver sets WorkingDirectory to driver\32\ (trailing backslash), which Mono does not map.
  ln -sfn 32 "$run/driver/32\\"
  ln -sfn 64 "$run/driver/64\\"
fi
. "$root/stubs/netns.sh"
cd "$run"
MONO_IOMAP=all exec ip netns exec "$NETNS" mono TelmeRio.exe "$@"
