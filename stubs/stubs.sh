#!/bin/bash
# Starts and stops the stand-ins the program needs on this machine, and runs a command with them:
#  - the accounting database: a throwaway PostgreSQL cluster on 127.0.0.1 loaded from
#    accounting.sql, behind SqlRelay (which turns "SELECT TOP n" into "LIMIT n"), reached through
#    the ODBC DSN "SampleAccounts" (unixODBC, PostgreSQL Unicode driver); "SampleAccountsOffline"
#    names a port where nothing listens;
#  - the printer: CUPS with a cups-pdf queue "PDF" as the default printer (PDFs land in ~/PDF,
#    one file per job; set up when run as root);
#  - the Windows folder: $STUB_RUN/windows with an empty Fonts folder (windir);
#  - Notepad: stubs/bin/notepad.exe on PATH.
# Usage: stubs/stubs.sh start | stop | run COMMAND... | program
# Settings: STUB_RUN (folder of the run), STUB_PG_PORT, STUB_RELAY_PORT, STUB_DOWN_PORT.
set -e
STUBS="$(cd "$(dirname "$0")" && pwd)"
ROOT="$(dirname "$STUBS")"
RUN="${STUB_RUN:-/tmp/label-stubs}"
PG_PORT="${STUB_PG_PORT:-55432}"
RELAY_PORT="${STUB_RELAY_PORT:-55433}"
DOWN_PORT="${STUB_DOWN_PORT:-55434}"
PGBIN=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -1)
AS_PG=""
[ "$(id -u)" = 0 ] && AS_PG="runuser -u postgres --"

start() {
    mkdir -p "$RUN/pg" "$RUN/windows/Fonts"
    [ -n "$AS_PG" ] && chown postgres "$RUN/pg"
    if [ ! -f "$RUN/pg/PG_VERSION" ]; then
        $AS_PG "$PGBIN/initdb" -D "$RUN/pg" -A trust -U postgres >"$RUN/initdb.log"
        FRESH=1
    fi
    if ! $AS_PG "$PGBIN/pg_ctl" -D "$RUN/pg" status >/dev/null 2>&1; then
        $AS_PG "$PGBIN/pg_ctl" -D "$RUN/pg" -l "$RUN/pg/server.log" -w \
            -o "-p $PG_PORT -k $RUN/pg -c listen_addresses=127.0.0.1" start >/dev/null
    fi
    if [ -n "$FRESH" ]; then
        "$PGBIN/createdb" -h 127.0.0.1 -p "$PG_PORT" -U postgres accounts
        "$PGBIN/psql" -q -h 127.0.0.1 -p "$PG_PORT" -U postgres -d accounts -v ON_ERROR_STOP=1 -f "$STUBS/accounting.sql"
    fi
    if ! { [ -f "$RUN/relay.pid" ] && kill -0 "$(cat "$RUN/relay.pid")" 2>/dev/null; }; then
        dotnet build -nologo -v q -o "$RUN/relay" "$STUBS/SqlRelay/SqlRelay.vbproj" >"$RUN/relay-build.log"
        nohup dotnet "$RUN/relay/SqlRelay.dll" "$RELAY_PORT" "$PG_PORT" >"$RUN/relay.log" 2>&1 &
        echo $! >"$RUN/relay.pid"
        for i in $(seq 50); do (exec 3<>"/dev/tcp/127.0.0.1/$RELAY_PORT") 2>/dev/null && break; sleep 0.2; done
    fi
    cat >"$RUN/odbc.ini" <<INI
[SampleAccounts]
Driver=PostgreSQL Unicode
Servername=127.0.0.1
Port=$RELAY_PORT
Database=accounts
Username=postgres

[SampleAccountsOffline]
Driver=PostgreSQL Unicode
Servername=127.0.0.1
Port=$DOWN_PORT
Database=accounts
Username=postgres
INI
    # Under Mono the registry is a folder: list the DSN where the program looks for user DSNs.
    local KEY="$HOME/.mono/registry/CurrentUser/software/odbc/odbc.ini/odbc data sources"
    mkdir -p "$KEY"
    echo '<values><value name="SampleAccounts" type="string">PostgreSQL Unicode</value></values>' >"$KEY/values.xml"
    if [ -n "$AS_PG" ]; then
        if ! pgrep -x cupsd >/dev/null; then cupsd; sleep 1; fi
        if ! lpstat -p PDF >/dev/null 2>&1; then
            lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_noopt.ppd 2>/dev/null
        fi
        lpadmin -d PDF
        # cups-pdf names each job's file by its job number, so runs do not overwrite each other.
        grep -qx 'Label 1' /etc/cups/cups-pdf.conf || echo 'Label 1' >>/etc/cups/cups-pdf.conf
    fi
}

stop() {
    [ -f "$RUN/relay.pid" ] && kill "$(cat "$RUN/relay.pid")" 2>/dev/null || true
    rm -f "$RUN/relay.pid"
    $AS_PG "$PGBIN/pg_ctl" -D "$RUN/pg" -m fast stop >/dev/null 2>&1 || true
}

environment() {
    export ODBCINI="$RUN/odbc.ini" windir="$RUN/windows" MONO_IOMAP=all PATH="$STUBS/bin:$PATH"
}

case "$1" in
    start) start ;;
    stop) stop ;;
    run) shift; start; environment; exec "$@" ;;
    program)
        start; environment
        dotnet build -nologo -v q "$ROOT/src/WindowsApplication1.vbproj" >/dev/null
        cd "$ROOT/src/bin/Debug/net48" && exec mono WindowsApplication1.exe ;;
    *) echo "usage: $0 start | stop | run COMMAND... | program" >&2; exit 2 ;;
esac
