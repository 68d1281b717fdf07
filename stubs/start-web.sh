#!/usr/bin/env bash
# Starts the web-services stand-in (stubs/WebStandIn) on 127.0.0.1 in the background.
# Usage: stubs/start-web.sh [port] [data folder]   (defaults 18080, /tmp/webstandin)
set -euo pipefail
here="$(cd "$(dirname "$0")" && pwd)"
exe="$here/WebStandIn/bin/Debug/WebStandIn.exe"
[ -f "$exe" ] || dotnet build "$here/WebStandIn/WebStandIn.csproj" -v q -nologo >/dev/null
nohup mono "$exe" --port "${1:-18080}" --data "${2:-/tmp/webstandin}" >/tmp/webstandin.log 2>&1 &
for _ in $(seq 50); do grep -q "web stand-in at" /tmp/webstandin.log 2>/dev/null && exit 0; sleep 0.2; done
cat /tmp/webstandin.log; exit 1
