#!/usr/bin/env bash
# Starts or stops the local stand-ins for the outside hosts (see README): SQL Server, the web services
# with the SMTP sink, and the GSM modem on a pseudo-terminal. Data goes under $JALMELIA_STANDINS (default /tmp/jalmelia).
# Usage: bash stubs/standins.sh start|stop     (build first: dotnet build JalmeLia.slnx)
cd "$(dirname "$0")/.."
root=$(pwd) dir=${JALMELIA_STANDINS:-/tmp/jalmelia}
stop() { for f in "$dir"/*.pid; do [ -e "$f" ] && kill "$(cat "$f")" 2>/dev/null; rm -f "$f"; done; rm -f /dev/ttyUSB9; }
if [ "${1:-}" = stop ]; then stop; exit 0; fi
stop; mkdir -p "$dir/sms" "$dir/modem" "$dir/web" "$dir/sql"
bg() { name=$1; shift; "$@" > "$dir/$name.log" 2>&1 & echo $! > "$dir/$name.pid"; }
# GSM modem: a pty pair, the device end answered by stubs/Modem, the port end linked where Mono scans for ports.
gcc -shared -fPIC -o "$dir/ptyshim.so" stubs/Modem/ptyshim.c -ldl || exit 1
bg socat socat pty,raw,echo=0,link=/tmp/jalmelia-modem pty,raw,echo=0,link=/tmp/jalmelia-modem-dev
for i in $(seq 50); do [ -e /tmp/jalmelia-modem-dev ] && break; sleep 0.1; done
bg modem mono stubs/Modem/bin/Debug/net48/Modem.exe "$dir/modem"
ln -sf /tmp/jalmelia-modem /dev/ttyUSB9
# A second modem whose SIM asks for PIN 1234, on /tmp/jalmelia-modem-pin.
bg socat-pin socat pty,raw,echo=0,link=/tmp/jalmelia-modem-pin pty,raw,echo=0,link=/tmp/jalmelia-modem-pin-dev
for i in $(seq 50); do [ -e /tmp/jalmelia-modem-pin-dev ] && break; sleep 0.1; done
bg modem-pin mono stubs/Modem/bin/Debug/net48/Modem.exe "$dir/modem" 1234 /tmp/jalmelia-modem-pin-dev
# SQL Server: a TDS responder on SQLite, seeded with the schemas that ship beside the two programs.
rm -rf "$dir/sql"; mkdir -p "$dir/sql"
seeds=""; for s in 001_JalmeLia/example/schema.sql 002_part/example/schema.sql; do [ -e "$s" ] && seeds="$seeds --seed $s"; done
bg sql dotnet stubs/SqlServer/bin/Release/net10.0/SqlServer.dll --port 1433 --dir "$dir/sql" $seeds
for i in $(seq 100); do (echo > /dev/tcp/127.0.0.1/1433) 2>/dev/null && break; sleep 0.2; done
# Web services (licence: always refuses; SMS gateway; support; error report; update) and the SMTP sink.
rm -f "$dir/web/sms-accounts.txt"
bg web dotnet stubs/Web/bin/Debug/net10.0/Web.dll --dir "$dir/web" --port 8085 --smtp-port 2525 --account jan:tajne:FIRMA
for i in $(seq 100); do (echo > /dev/tcp/127.0.0.1/8085) 2>/dev/null && break; sleep 0.2; done
exit 0
