#!/usr/bin/env bash
# Stops the hosts that start.sh started, by their process ids.   Usage: tests/hosts/stop.sh [DIR]
dir=${1:-/tmp/poptester-hosts}
[ -f "$dir/pids" ] || exit 0
pids=$(cat "$dir/pids")
kill $pids 2>/dev/null
for i in $(seq 50); do
    kill -0 $pids 2>/dev/null || break
    sleep 0.2
done
rm -f "$dir/pids"
