#!/usr/bin/env bash
# Stand-in for msdt.exe, Windows' troubleshooter, which this machine lacks. It runs no diagnosis:
# it prints which troubleshooter it was asked for (its -id argument) and the other arguments, and
# appends the same line to /tmp/testi/msdt.log. stubs/servers.sh links it to
# /WINDOWS/system32/msdt.exe.
id=""; rest=()
while [ $# -gt 0 ]; do
    if [ "$1" = "-id" ]; then id=$2; shift 2; else rest+=("$1"); shift; fi
done
mkdir -p /tmp/testi
echo "msdt: troubleshooter $id (arguments: ${rest[*]})" | tee -a /tmp/testi/msdt.log
