#!/usr/bin/env bash
# Stops the servers that start.sh started: those of the given ports, or all of them and the
# PostgreSQL cluster, when start.sh was the one that started it.
cd "$(dirname "$0")/.run" 2>/dev/null || exit 0
ports=${*:-$(ls -d [0-9]* 2>/dev/null)}
for port in $ports; do
  for pid in "$port"/*.pid; do [ -f "$pid" ] && kill "$(cat "$pid")" 2>/dev/null; rm -f "$pid"; done
done
if [ $# -eq 0 ] && [ -f postgres-started ]; then
  read -r version cluster _ < <(pg_lsclusters -h | head -n 1)
  pg_ctlcluster "$version" "$cluster" stop && rm postgres-started
fi
exit 0
