#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, then runs the tests under Mono (xunit console runner).
# The ODBC carts are tried against MariaDB on 127.0.0.1: unless one already answers on the port
# (VELMELOR_DB_PORT, default 43306), a server of this run's own is started in a temporary folder and
# stopped at the end. The tests find it through VELMELOR_ODBC, an ODBC connection string.
set -euo pipefail
# Where it may, the run takes a mount namespace of its own, for its private /etc/hosts (see below).
if [ -z "${VELMELOR_PRIVATE_HOSTS:-}" ] && unshare -m --propagation private true 2>/dev/null; then
  VELMELOR_PRIVATE_HOSTS=1 exec unshare -m --propagation private bash "$0" "$@"
fi
cd "$(dirname "$0")/.."
dotnet build tests/VelmeLor.Tests.vbproj -v q -nologo
dotnet build stubs/CartServer/CartServer.vbproj -v q -nologo
cleanup=""
trap 'eval "$cleanup"' EXIT
trap 'exit 1' TERM INT
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
export MONO_IOMAP=all

port="${VELMELOR_DB_PORT:-43306}"
ping_db() { mariadb-admin --no-defaults --protocol=tcp -h127.0.0.1 -P"$port" -uroot ping >/dev/null 2>&1; }
if ! ping_db; then
  mariadbd="$(command -v mariadbd || echo /usr/sbin/mariadbd)"
  [ -x "$mariadbd" ] || { echo "MariaDB is missing: install mariadb-server, unixodbc and odbc-mariadb (.ci/run does)" >&2; exit 1; }
  dbdir="$(mktemp -d "${TMPDIR:-/tmp}/velmelor-db.XXXXXX")"
  mariadb-install-db --no-defaults --datadir="$dbdir/data" --user="$(id -un)" \
    --auth-root-authentication-method=normal --skip-test-db >"$dbdir/install.log" 2>&1
  "$mariadbd" --no-defaults --datadir="$dbdir/data" --socket="$dbdir/sock" --pid-file="$dbdir/pid" \
    --port="$port" --bind-address=127.0.0.1 --user="$(id -un)" --log-error="$dbdir/error.log" >"$dbdir/out.log" 2>&1 &
  dbpid=$!
  cleanup+='kill "$dbpid" 2>/dev/null; wait "$dbpid" 2>/dev/null; rm -rf "$dbdir";'
  for _ in $(seq 60); do ping_db && break; sleep 0.5; done
  ping_db || { cat "$dbdir/error.log" >&2; exit 1; }
fi
mariadb --no-defaults --protocol=tcp -h127.0.0.1 -P"$port" -uroot -e "CREATE DATABASE IF NOT EXISTS velmelor"
export VELMELOR_ODBC="Driver={MariaDB Unicode};Server=127.0.0.1;Port=$port;Database=velmelor;Uid=root;Pwd=;"

# The cart web API stand-in, which the tests start (tests/CartServerRun.vb) on VELMELOR_CART_PORT (8123
# unless set): the host names that the program's code calls at a fixed address are mapped to a loopback
# address of this port and answered there over https, with a certificate of this run that Mono trusts,
# kept in the run's XDG_CONFIG_HOME (stubs/CartServer/https.sh).
cartport="${VELMELOR_CART_PORT:-8123}"
export VELMELOR_CART_HOSTS="api.suredone.com velmelor.myshopify.com woo.velmelor.example api.channeladvisor.com api.3dcart.com magento.velmelor.example api-3t.paypal.com api.ebay.com wvstore.worldsecuresystems.com mws.amazonservices.com"
export XDG_CONFIG_HOME="$(mktemp -d "${TMPDIR:-/tmp}/velmelor-https.XXXXXX")"
cleanup+='bash stubs/CartServer/https.sh --remove "$XDG_CONFIG_HOME"; rm -rf "$XDG_CONFIG_HOME";'
bash stubs/CartServer/https.sh "$XDG_CONFIG_HOME" "127.0.$((cartport / 256 % 256)).$((cartport % 256))" 443 $VELMELOR_CART_HOSTS

# Each test class runs in a process of its own (a program of its own, started from its Sub Main), so that
# one job's windows and settings are not the next one's; arguments given are passed to a single run.
if [ -z "${DISPLAY:-}" ]; then run=(xvfb-run -a); else run=(); fi
if [ $# -gt 0 ]; then
  "${run[@]}" mono "$runner" tests/bin/Debug/net48/VelmeLor.Tests.dll -noshadow "$@"
  exit
fi
failed=""
for class in $(sed -n 's/^Public Class \([A-Za-z]*Tests\)\b.*/\1/p' tests/*.vb); do
  "${run[@]}" mono "$runner" tests/bin/Debug/net48/VelmeLor.Tests.dll -noshadow -class "VelmeLor.Tests.$class" || failed+=" $class"
done
[ -z "$failed" ] || { echo "Failed:$failed" >&2; exit 1; }
