#!/usr/bin/env bash
# Stand-in for the carts' web APIs: https for the host names that the program's code calls at a fixed
# address (api.suredone.com, <store>.myshopify.com, ...), answered by the local cart server.
#   bash https.sh <folder> <address> <port> <host>...   makes a certificate for the hosts (openssl), puts
#       it where Mono's HttpListener looks for the certificate of <port> and into Mono's trust store of
#       the user, both under <folder>, which the run then uses as XDG_CONFIG_HOME (server and program
#       alike), and maps the hosts to <address> (a loopback address: 127.x.y.z) in /etc/hosts: with
#       VELMELOR_PRIVATE_HOSTS set (the run is in a mount namespace of its own) in a copy of it that
#       is mounted over it, else in /etc/hosts itself;
#   bash https.sh --remove <folder>           takes that /etc/hosts line out again.
# Then: CartServer.exe --port P --data DIR --host <host>... --https-port <port>
set -euo pipefail
if [ "$1" = "--remove" ]; then
  hosts="$(grep -vF "# VelmeLor cart server $2" /etc/hosts || true)"
  printf '%s\n' "$hosts" > /etc/hosts
  exit 0
fi
dir="$1" address="$2" port="$3"
tag="# VelmeLor cart server $dir"
shift 3
san="$(printf 'DNS:%s,' "$@")"
mkdir -p "$dir/.mono/httplistener"
openssl req -x509 -newkey rsa:2048 -nodes -days 2 -subj "/CN=VelmeLor cart server" -keyout "$dir/key.pem" \
  -out "$dir/cert.pem" -addext "subjectAltName=${san%,}" -addext "basicConstraints=critical,CA:TRUE" 2>/dev/null
openssl x509 -in "$dir/cert.pem" -outform DER -out "$dir/.mono/httplistener/$port.cer"
openssl rsa -in "$dir/key.pem" -outform PVK -pvk-none -out "$dir/.mono/httplistener/$port.pvk" 2>/dev/null
XDG_CONFIG_HOME="$dir" cert-sync --quiet --user "$dir/cert.pem" >/dev/null
if [ -n "${VELMELOR_PRIVATE_HOSTS:-}" ]; then
  { echo "$address $* $tag"; cat /etc/hosts; } > "$dir/hosts"
  mount --bind "$dir/hosts" /etc/hosts
else
  echo "$address $* $tag" >> /etc/hosts
fi
