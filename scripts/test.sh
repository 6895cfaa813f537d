#!/usr/bin/env bash
# Build and test command: installs what is missing, starts a private MariaDB with db/ loaded, builds the
# solution, starts the SOAP server stand-in (stubs/PosServer) on that database, runs the tests under Xvfb and
# stops what it started.
set -euo pipefail
root="$(cd "$(dirname "$0")/.." && pwd)"
cd "$root"
need=()
for p in mono-complete xvfb xauth mariadb-server xdg-utils; do
    dpkg -s "$p" >/dev/null 2>&1 || need+=("$p")
done
if [ ${#need[@]} -gt 0 ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${need[@]}" >/dev/null
fi
export MONO_IOMAP=all
# The culture of a station in Mexico (es-MX), which Mono reads from LANG without a system locale.
export LANG=es_MX.UTF-8
port="${POS_DB_PORT:-3310}"
wsport="${POS_WS_PORT:-$((port + 5500))}"
work="$(mktemp -d)"
trap 'kill "$(cat "$work/ws.pid" 2>/dev/null)" 2>/dev/null || true; scripts/db.sh stop "$work/db"; rm -rf "$work"' EXIT
scripts/db.sh start "$work/db" "$port"
dotnet build GarnevikPuntoVenta.sln -nologo -v q
server=stubs/PosServer/bin/Debug/net48
find tests "$server" -path '*/bin/*' \( -name '*.dll.config' -o -name PosServer.exe.config \) \
    -exec sed -i "s/Port=[0-9]*;/Port=$port;/; s#127.0.0.1:[0-9]*/ws/#127.0.0.1:$wsport/ws/#" {} +
mono "$server/PosServer.exe" "$wsport" >"$work/posserver.log" 2>&1 &
echo $! >"$work/ws.pid"
for _ in $(seq 1 60); do (exec 3<>"/dev/tcp/127.0.0.1/$wsport") 2>/dev/null && break; sleep 0.5; done
xvfb-run -a dotnet test GarnevikPuntoVenta.sln --no-build -nologo "$@"
