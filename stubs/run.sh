#!/usr/bin/env bash
# Runs a command in the environment that the control needs on these machines: a fresh Mono
# certificate store holding a test company certificate with its private key, and an Xvfb display.
# Nothing it starts is left running. Usage: stubs/run.sh CMD [ARGS...]
set -eu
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
Xvfb "$display" -screen 0 1024x768x24 -nolisten tcp >/dev/null 2>&1 &
pids+=($!)
export DISPLAY=$display
for _ in $(seq 50); do [ -e "/tmp/.X11-unix/X${display#:}" ] && break; sleep 0.1; done

"$@"
