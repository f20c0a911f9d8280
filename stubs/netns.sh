#!/bin/bash
# Makes the project's own network namespace (when missing) in which the adapters live, so
# installing and removing them never touches this machine's network. Source it: it sets NETNS.
NETNS=${NETNS:-elnevo}
if ! ip netns list | grep -qw "$NETNS"; then
  ip netns add "$NETNS"
fi
ip netns exec "$NETNS" ip link set lo up
