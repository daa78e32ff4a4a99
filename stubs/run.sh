#!/usr/bin/env bash
# Runs a command in the environment that the control needs on these machines: a fresh Mono
# certificate store holding a test company certificate with its private key, an Xvfb display, and
# the cities' web services answered by the stand-in (stubs/StandIn) through http_proxy.
# Nothing it starts is left running. Usage: stubs/run.sh CMD [ARGS...]
set -eu
root=$(cd "$(dirname "$0")/.." && pwd)
work=$(mktemp -d)
export XDG_CONFIG_HOME="$work/config" MONO_IOMAP=all
mkdir -p "$XDG_CONFIG_HOME"
pids=()
cleanup() { for p in "${pids[@]}"; do kill "$p" 2>/dev/null || true; done; wait 2>/dev/null || true; rm -rf "$work"; }
trap cleanup EXIT

# Test company certificate, with the old PFX encryption that Mono reads.
openssl req -x509 -newkey rsa:2048 -nodes -days 30 -subj "/C=BR/O=Empresa Teste/CN=EMPRESA TESTE LTDA:11222333000181" \
    -keyout "$work/empresa.key" -out "$work/empresa.pem" 2>/dev/null
openssl pkcs12 -export -in "$work/empresa.pem" -inkey "$work/empresa.key" -out "$work/empresa.pfx" -passout pass:teste \
    -keypbe PBE-SHA1-3DES -certpbe PBE-SHA1-3DES -macalg sha1
openssl x509 -in "$work/empresa.pem" -outform DER -out "$work/empresa.cer"
certmgr -importKey -c -p teste My "$work/empresa.pfx" >/dev/null
certmgr -add -c My "$work/empresa.cer" >/dev/null
export TEST_CERT_PEM="$work/empresa.pem"

# Display for the control's windows.
display=:$((RANDOM % 400 + 100))
while [ -e "/tmp/.X${display#:}-lock" ]; do display=:$((RANDOM % 400 + 100)); done
Xvfb "$display" -screen 0 1024x768x24 -nolisten tcp -noreset >/dev/null 2>&1 &
pids+=($!)
export DISPLAY=$display
for _ in $(seq 50); do [ -e "/tmp/.X11-unix/X${display#:}" ] && break; sleep 0.1; done

# The cities' servers: a CA that Mono trusts, one server certificate naming every host of the URLs
# in src/, and the stand-in listening as the HTTP proxy.
dotnet build "$root/stubs/StandIn" -o "$work/standin" >/dev/null
openssl req -x509 -newkey rsa:2048 -nodes -days 30 -subj "/CN=Stand-in CA" -keyout "$work/ca.key" -out "$work/ca.pem" 2>/dev/null
san=$(grep -rhoE --include='*.vb' 'https?://[A-Za-z0-9.-]+' "$root/src" | sed -E 's|https?://||' | sort -u | sed 's/^/DNS:/' | paste -sd, -)
openssl req -newkey rsa:2048 -nodes -subj "/CN=stand-in" -keyout "$work/server.key" -out "$work/server.csr" 2>/dev/null
openssl x509 -req -in "$work/server.csr" -CA "$work/ca.pem" -CAkey "$work/ca.key" -CAcreateserial -days 30 \
    -extfile <(echo "subjectAltName=$san") -out "$work/server.pem" 2>/dev/null
openssl pkcs12 -export -in "$work/server.pem" -inkey "$work/server.key" -out "$work/server.pfx" -passout pass:standin \
    -keypbe PBE-SHA1-3DES -certpbe PBE-SHA1-3DES -macalg sha1
cert-sync --user "$work/ca.pem" >/dev/null
mono "$work/standin/StandIn.exe" "$work/port" "$work/server.pfx" standin &
pids+=($!)
for _ in $(seq 100); do [ -s "$work/port" ] && break; sleep 0.1; done
export http_proxy="http://127.0.0.1:$(cat "$work/port")/"

"$@"
