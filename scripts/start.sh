#!/usr/bin/env bash
# Start command: builds the solution, starts MariaDB (its data in .dbdata/, db/ loaded on its first start) and the
# SOAP server stand-in (stubs/PosServer) on the ports that the program's .config names (3310, 8810), runs the program
# under Mono (under Xvfb when there is no display) and stops what it started when the program exits.
set -euo pipefail
root="$(cd "$(dirname "$0")/.." && pwd)"
cd "$root"
export MONO_IOMAP=all
# The culture of a station in Mexico (es-MX), which Mono reads from LANG without a system locale.
export LANG=es_MX.UTF-8
data="$root/.dbdata"
server=stubs/PosServer/bin/Debug/net48
dotnet build GarnevikPuntoVenta.sln -nologo -v q -clp:'ErrorsOnly;NoSummary'
trap 'kill "$(cat "$data/ws.pid" 2>/dev/null)" 2>/dev/null || true; "$root/scripts/db.sh" stop "$data"' EXIT
scripts/db.sh start "$data" 3310
# The test command may have pointed the server at its own database.
sed -i "s/Port=[0-9]*;/Port=3310;/" "$server/PosServer.exe.config"
mono "$server/PosServer.exe" 8810 >"$data/posserver.log" 2>&1 &
echo $! >"$data/ws.pid"
for _ in $(seq 1 60); do (exec 3<>/dev/tcp/127.0.0.1/8810) 2>/dev/null && break; sleep 0.5; done
cd GarnevikPuntoVentaWin/src/bin/Debug/net48
if [ -n "${DISPLAY:-}" ]; then mono GarnevikPuntoVentaWin.exe; else xvfb-run -a mono GarnevikPuntoVentaWin.exe; fi
