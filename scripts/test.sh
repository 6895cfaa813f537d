#!/usr/bin/env bash
# Build and test command: installs what is missing, starts a private MariaDB with db/ loaded, builds the
# solution, runs the tests under Xvfb and stops what it started.
set -euo pipefail
root="$(cd "$(dirname "$0")/.." && pwd)"
cd "$root"
need=()
for p in mono-complete xvfb xauth mariadb-server; do
    dpkg -s "$p" >/dev/null 2>&1 || need+=("$p")
done
if [ ${#need[@]} -gt 0 ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${need[@]}" >/dev/null
fi
export MONO_IOMAP=all
port="${POS_DB_PORT:-3310}"
work="$(mktemp -d)"
trap 'scripts/db.sh stop "$work/db"; rm -rf "$work"' EXIT
scripts/db.sh start "$work/db" "$port"
dotnet build GarnevikPuntoVenta.sln -nologo -v q
find tests -path '*/bin/*' -name '*.dll.config' -exec sed -i "s/Port=[0-9]*;/Port=$port;/" {} +
xvfb-run -a dotnet test GarnevikPuntoVenta.sln --no-build -nologo "$@"
