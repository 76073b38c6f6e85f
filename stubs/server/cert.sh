# Stand-in for the player's server (stubserver): makes its TLS certificate (a CA and a server certificate naming every
# host of hosts.txt) and makes Mono trust the CA. usage: sh cert.sh [dir]   (default: stubs/server/cert)
set -e
here=$(cd "$(dirname "$0")" && pwd)
dir=${1:-$here/cert}
mkdir -p "$dir" && cd "$dir"
san="DNS:localhost,IP:127.0.0.1$(sed '/^#/d;/^$/d;s/^/,DNS:/' "$here/hosts.txt" | tr -d '\n')"
openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=stubserver test CA $(date +%s)-$$" -keyout ca.key -out ca.crt \
  -addext "basicConstraints=critical,CA:TRUE" -addext "keyUsage=critical,keyCertSign,cRLSign" 2>/dev/null
openssl req -newkey rsa:2048 -nodes -subj "/CN=stubserver" -keyout server.key -out server.csr 2>/dev/null
printf 'subjectAltName=%s\nextendedKeyUsage=serverAuth\nkeyUsage=digitalSignature,keyEncipherment\n' "$san" > server.ext
openssl x509 -req -in server.csr -CA ca.crt -CAkey ca.key -CAcreateserial -days 3650 -extfile server.ext -out server.crt 2>/dev/null
openssl pkcs12 -export -certpbe PBE-SHA1-3DES -keypbe PBE-SHA1-3DES -macalg sha1 -passout pass:stubserver -inkey server.key -in server.crt -certfile ca.crt -out server.pfx
# forget the CAs of earlier runs, then add this one to Mono's machine store (both the legacy and the btls store)
grep -las "stubserver test CA" /usr/share/.mono/certs/Trust/* /usr/share/.mono/new-certs/Trust/* | xargs -r rm -f
cat /etc/ssl/certs/ca-certificates.crt ca.crt > bundle.crt
cert-sync --quiet bundle.crt
echo "certificate in $dir/server.pfx; Mono trusts $dir/ca.crt"
