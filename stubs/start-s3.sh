#!/usr/bin/env bash
# Starts the S3 stand-in (the npm package s3rver, pinned in stubs/s3rver/package-lock.json, run by stubs/s3rver/start.js
# which also decodes the SDK's aws-chunked uploads) on 127.0.0.1 in the background, with the buckets the programs use
# (013: example-backup-bucket, 003: miretra-v7-example).
# Keys: s3rver's defaults S3RVER/S3RVER, which stubs/CognitoStandIn hands to the AWS SDK.
# Usage: stubs/start-s3.sh [port] [data folder]   (defaults 4568, /tmp/s3standin; log and pid beside the folder:
# <data folder>.log, <data folder>.pid)
set -euo pipefail
here="$(cd "$(dirname "$0")" && pwd)"
port="${1:-4568}"; data="${2:-/tmp/s3standin}"
command -v npm >/dev/null || { apt-get update && DEBIAN_FRONTEND=noninteractive apt-get install -y nodejs npm; }
[ -x "$here/s3rver/node_modules/.bin/s3rver" ] || (cd "$here/s3rver" && npm ci --no-audit --no-fund >/dev/null)
mkdir -p "$data"; data="$(cd "$data" && pwd)"
nohup node "$here/s3rver/start.js" "$port" "$data" example-backup-bucket miretra-v7-example >"$data.log" 2>&1 &
echo $! >"$data.pid"
for _ in $(seq 50); do grep -q "listening" "$data.log" 2>/dev/null && exit 0; sleep 0.2; done
cat "$data.log"; exit 1
