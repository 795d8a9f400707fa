#!/bin/bash
# Starts the program: builds it, the WMI stand-in and the modem-line preload if needed, makes
# sure of the CUPS printer "PDF", and runs it under Mono in run/, the folder where plugged-in
# stand-in radios appear as COMn (bash stubs/plug: see README.md, "Stand-ins").
set -e
root="$(cd "$(dirname "$0")" && pwd)"
. "$root/stubs/env"
for i in $(seq 1 60); do
  lpstat -r 2>/dev/null | grep -q "is running" && break
  pgrep -x cupsd >/dev/null || cupsd
  sleep 0.5
done
lpstat -p PDF >/dev/null 2>&1 || { lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd; lpadmin -d PDF; }
exe="$root/src/bin/Debug/net48/LMPCPS.exe"
[ -f "$exe" ] || dotnet build "$root/src/LMPCPS.vbproj" -v q
mkdir -p "$root/run"
cd "$root/run"
exec mono "$exe" "$@"
