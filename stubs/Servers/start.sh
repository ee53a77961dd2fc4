#!/bin/sh
# Starts the server stand-ins (Servers.exe) on 127.0.0.1 in the background, their data under DIR.
# Usage: start.sh DIR [Servers.exe options, e.g. --http 8080 --smtp 2525]
# Maps the *.example hosts the add-in names to 127.0.0.1 in /etc/hosts (only if missing); files
# to serve go into DIR/downloads; mail lands in DIR/mail, bug reports in DIR/bugs, log DIR/servers.log.
# DIR/downloads gets version.txt (the online version: $CVO_ONLINE_VERSION, default 1.0.0.0 = the add-in's
# assembly version, so no update is offered) and a small ChartvizerOffice.zip for the update download.
# A self-signed certificate (DIR/tls.pfx) serves https (bug reports, update download) and SMTP STARTTLS; it is put into Mono's
# trusted roots of this user (${XDG_CONFIG_HOME:-~/.config}/.mono/new-certs/Trust, where Mono looks with the
# same environment) so the add-in accepts it.
set -e
D=${1:?usage: start.sh DIR [options]}; shift
mkdir -p "$D/downloads"; D=$(cd "$D" && pwd)
echo "${CVO_ONLINE_VERSION:-1.0.0.0}" > "$D/downloads/version.txt"
if [ ! -f "$D/downloads/ChartvizerOffice.zip" ] && command -v zip >/dev/null; then
  echo "Chartvizer Office update (stand-in package)" > "$D/Liesmich.txt"
  (cd "$D" && zip -q downloads/ChartvizerOffice.zip Liesmich.txt && rm Liesmich.txt)
fi
HERE=$(cd "$(dirname "$0")" && pwd)
EXE=${SERVERS_EXE:-$HERE/bin/Debug/Servers.exe}
for h in www.update-server.example www.update-host.example www.license-server.example smtp.vendor.example bugs.vendor.example; do
  awk -v h="$h" '$1=="127.0.0.1"{for(i=2;i<=NF;i++)if($i==h)f=1}END{exit !f}' /etc/hosts || echo "127.0.0.1 $h" >> /etc/hosts
done
if command -v openssl >/dev/null; then
  if [ ! -f "$D/tls.pfx" ] || ! openssl x509 -in "$D/tls.crt" -noout -text | grep -q DNS:www.update-host.example; then
    openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=bugs.vendor.example/O=stand-in $(date +%s%N)" \
      -addext "subjectAltName=DNS:bugs.vendor.example,DNS:smtp.vendor.example,DNS:www.update-host.example" \
      -keyout "$D/tls.key" -out "$D/tls.crt" 2>/dev/null
    openssl pkcs12 -export -keypbe PBE-SHA1-3DES -certpbe PBE-SHA1-3DES -macalg sha1 -passout pass: -inkey "$D/tls.key" -in "$D/tls.crt" -out "$D/tls.pfx"
  fi
  T="${XDG_CONFIG_HOME:-$HOME/.config}/.mono/new-certs/Trust"; mkdir -p "$T"
  cp "$D/tls.crt" "$T/$(openssl x509 -in "$D/tls.crt" -subject_hash -noout).0"
  set -- --cert "$D/tls.pfx" "$@"
fi
nohup mono "$EXE" --data "$D" "$@" > "$D/servers.out" 2>&1 &
echo $! > "$D/servers.pid"
for i in $(seq 50); do grep -q ready "$D/servers.out" 2>/dev/null && exit 0; kill -0 "$(cat "$D/servers.pid")" 2>/dev/null || break; sleep 0.2; done
echo "start.sh: Servers.exe did not start, see $D/servers.out" >&2; exit 1
