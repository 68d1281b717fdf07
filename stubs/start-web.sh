#!/usr/bin/env bash
# Starts the web-services stand-in (stubs/WebStandIn) on 127.0.0.1 in the background: HTTP on [port], and TLS on
# [tls port] (the vendors' 443) with a self-signed certificate for 127.0.0.1 that is made here and added to Mono's
# trusted store of this user, so code that checks the certificate accepts it.
# Usage: stubs/start-web.sh [port] [data folder] [tls port]   (defaults 18080, /tmp/webstandin, 443)
set -euo pipefail
here="$(cd "$(dirname "$0")" && pwd)"
exe="$here/WebStandIn/bin/Debug/WebStandIn.exe"
[ -f "$exe" ] || dotnet build "$here/WebStandIn/WebStandIn.csproj" -v q -nologo >/dev/null
tls="${TMPDIR:-/tmp}/webstandin-tls"
if [ ! -f "$tls/cert.pfx" ]; then
  mkdir -p "$tls"
  openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=127.0.0.1" \
    -addext "subjectAltName=IP:127.0.0.1" -keyout "$tls/key.pem" -out "$tls/cert.pem" 2>/dev/null
  openssl pkcs12 -export -inkey "$tls/key.pem" -in "$tls/cert.pem" -out "$tls/cert.pfx" -passout pass: \
    -certpbe PBE-SHA1-3DES -keypbe PBE-SHA1-3DES -macalg sha1
fi
mkdir -p "$HOME/.config/.mono/new-certs/Trust"
cert-sync --user "$tls/cert.pem" >/dev/null
nohup mono "$exe" --port "${1:-18080}" --data "${2:-/tmp/webstandin}" --tls-port "${3:-443}" --cert "$tls/cert.pfx" \
  >/tmp/webstandin.log 2>&1 &
for _ in $(seq 50); do grep -q "web stand-in at" /tmp/webstandin.log 2>/dev/null && exit 0; sleep 0.2; done
cat /tmp/webstandin.log; exit 1
