#!/usr/bin/env bash
# Sets up and starts the stand-in for the vendor's web servers (Server.vb) on this machine; needs
# root for /etc/hosts and port 443. The host names SWXHelper names point at 127.0.0.1, a
# self-signed certificate for them is made once and trusted for Mono, and socat puts TLS on
# port 443 in front of the server on 127.0.0.1:8088. What it receives lands in received/.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
names="www.tools-vendor.example tools-vendor.example www.bugreports.example server.example"
grep -q "www.tools-vendor.example" /etc/hosts || echo "127.0.0.1 $names" >> /etc/hosts
mkdir -p "$here/tls"
if [ ! -f "$here/tls/cert.pem" ]; then
  openssl req -x509 -newkey rsa:2048 -nodes -days 365 -subj "/CN=www.tools-vendor.example" \
    -addext "subjectAltName=$(echo $names | sed 's/\([^ ]*\)/DNS:\1/g; s/ /,/g')" \
    -keyout "$here/tls/key.pem" -out "$here/tls/cert.pem" 2>/dev/null
fi
# An older stand-in certificate for the same names sits under the same file name in Mono's store,
# and cert-sync would drop both: remove it first.
rm -f ~/.config/.mono/new-certs/Trust/"$(openssl x509 -noout -hash -in "$here/tls/cert.pem")".0
cert-sync --quiet --user "$here/tls/cert.pem"
dotnet build "$here/VendorServer.vbproj" -o "$here/bin/server" -v q -nologo >/dev/null
pkill -f "VendorServer.exe" || true
pkill -f "OPENSSL-LISTEN:443" || true
nohup mono "$here/bin/server/VendorServer.exe" "$here" 8088 $names > "$here/server.log" 2>&1 &
nohup socat "OPENSSL-LISTEN:443,bind=127.0.0.1,reuseaddr,fork,cert=$here/tls/cert.pem,key=$here/tls/key.pem,verify=0" \
  TCP:127.0.0.1:8088 > "$here/tls.log" 2>&1 &
for i in $(seq 50); do
  curl -sk https://www.tools-vendor.example/SWXHelper-Updates/Version >/dev/null && exit 0
  sleep 0.2
done
echo "the vendor server did not come up" >&2; exit 1
