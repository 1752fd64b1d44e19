#!/usr/bin/env bash
# Stand-in for the cloud MQTT broker of 測試頁面: Debian's mosquitto with TLS on ADDRESS:8883, with a CA,
# a server certificate and a client certificate made by openssl in DIR. The CA and the client
# certificate (a .pfx with the password 測試頁面 uses) are put beside each program folder given, at
# the paths the form reads. Runs mosquitto in the foreground.
# Usage: broker.sh ADDRESS DIR PROGRAM_DIR...
set -euo pipefail
addr=$1 d=$2; shift 2
progs=(); for p in "$@"; do progs+=("$(cd "$p" && pwd)"); done
mkdir -p "$d"; cd "$d"
if [ ! -s client.pfx ]; then
  openssl req -x509 -newkey rsa:2048 -nodes -keyout ca.key -out ca.pem -days 3650 -subj "/CN=Test CA" 2>/dev/null
  openssl req -newkey rsa:2048 -nodes -keyout server.key -out server.csr -subj "/CN=$addr" -addext "subjectAltName=IP:$addr" 2>/dev/null
  openssl x509 -req -in server.csr -CA ca.pem -CAkey ca.key -CAcreateserial -copy_extensions copy -out server.pem -days 3650 2>/dev/null
  openssl req -newkey rsa:2048 -nodes -keyout client.key -out client.csr -subj "/CN=VBClient" 2>/dev/null
  openssl x509 -req -in client.csr -CA ca.pem -CAkey ca.key -CAcreateserial -out client.pem -days 3650 2>/dev/null
  # Mono reads a .pfx only with these older algorithms
  openssl pkcs12 -export -keypbe PBE-SHA1-3DES -certpbe PBE-SHA1-3DES -macalg sha1 -in client.pem -inkey client.key -out client.pfx -passout pass:YOUR_PFX_PASSWORD
fi
for p in "${progs[@]}"; do cp ca.pem "$p/torridor_CA.pem"; cp client.pfx "$p/torridor_unity_cert.pfx"; done
cat > mosquitto.conf <<CONF
user root
listener 8883 $addr
cafile $d/ca.pem
certfile $d/server.pem
keyfile $d/server.key
require_certificate true
allow_anonymous true
CONF
exec mosquitto -c mosquitto.conf
