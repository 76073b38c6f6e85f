# Stand-in for the player's server: starts stubserver once (on a copy of data/ in /tmp/stubserver),
# with its certificate, and maps the host names of hosts.txt to 127.0.0.1. Needs root.
here=$(cd "$(dirname "$0")" && pwd)
run=/tmp/stubserver
# the player's ipserver setting names this machine
sed -i 's|key="ipserver" value="[^"]*"|key="ipserver" value="ftp://ftpuser@127.0.0.1:21/"|' "$here/../../bin/lecteur média.exe.config" 2>/dev/null
(exec 3<>/dev/tcp/127.0.0.1/21) 2>/dev/null && exit 0
rm -rf "$run" && mkdir -p "$run" && cp -r "$here/data" "$run/data"
sh "$here/cert.sh" "$run/cert" > /dev/null
grep -v '^#' "$here/hosts.txt" | while read h; do grep -q "[[:space:]]$h\$" /etc/hosts || echo "127.0.0.1 $h" >> /etc/hosts; done
nohup mono "$here/../../bin/stubserver.exe" "$run/data" "$run/mails" "$run/cert/server.pfx" > "$run/log.txt" 2>&1 &
for i in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/21) 2>/dev/null && exit 0; sleep 0.2; done
echo "stubserver did not start, see $run/log.txt" >&2; exit 1
