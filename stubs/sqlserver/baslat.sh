#!/bin/bash
# Stands in for SQL Server: starts PostgreSQL 15 from nothing (data folder, role galberex, database
# galberex, setup file kurulum.sql, the schema of src/Veritabani through the T-SQL translator) on
# 127.0.0.1 at $PGPORT + 1000, and in front of it, at $PGPORT (the port that B_SQL names), the TDS front
# Cephe/ that answers System.Data.SqlClient. Running it again while both answer does nothing.
#   PGVERI    data folder (default: <repo>/.pg)
#   PGPORT    port of B_SQL, where the TDS front listens (default 5433); PostgreSQL listens at PGPORT + 1000
#   baslat.sh sifirla   stops the server and starts over from an empty data folder
set -e
BURA="$(cd "$(dirname "$0")" && pwd)"
KOK="$(cd "$BURA/../.." && pwd)"
PGVERI="${PGVERI:-$KOK/.pg}"
PGPORT="${PGPORT:-5433}"
PGARKA=$((PGPORT + 1000))
PGBIN=/usr/lib/postgresql/15/bin
BAGLANTI="Data Source=127.0.0.1,$PGPORT;Initial Catalog=GALBEREX;User ID=galberex;Password=galberex"

if [ ! -x "$PGBIN/initdb" ]; then
    export DEBIAN_FRONTEND=noninteractive
    apt-get install -y postgresql-15 >/dev/null || { apt-get update >/dev/null && apt-get install -y postgresql-15 >/dev/null; }
fi

# initdb and pg_ctl refuse root: run them as postgres, which owns the data folder
if [ "$(id -u)" = 0 ]; then
    kos() { su postgres -s /bin/bash -c "$(printf '%q ' "$@")"; }
else
    kos() { "$@"; }
fi

# postgres must reach the data folder: a repo under /root is closed to it
if [ "$(id -u)" = 0 ] && ! kos test -x "$(dirname "$PGVERI")"; then PGVERI=/tmp/galberex_pg; fi

# the TDS front: its process id is kept beside the data folder
CEPHE="$PGVERI.cephe"
cephe_calisiyor() { [ -f "$CEPHE.pid" ] && grep -qa Cephe.exe "/proc/$(cat "$CEPHE.pid")/cmdline" 2>/dev/null; }

# PostgreSQL of this data folder at the front's port (before the front was there) moves behind it
if [ -S "$PGVERI/.s.PGSQL.$PGPORT" ]; then kos "$PGBIN/pg_ctl" -D "$PGVERI" -m fast -w stop >/dev/null; fi

if [ "$1" = sifirla ]; then
    if cephe_calisiyor; then
        kill "$(cat "$CEPHE.pid")"
        while cephe_calisiyor; do sleep 0.1; done
    fi
    [ -f "$PGVERI/PG_VERSION" ] && kos "$PGBIN/pg_ctl" -D "$PGVERI" -m fast -w stop >/dev/null 2>&1 || true
    rm -rf "$PGVERI"
fi

if ! cephe_calisiyor; then
    CIKTI=/tmp/galberex_cephe_$PGPORT
    dotnet build "$BURA/Cephe/Cephe.vbproj" --artifacts-path "$CIKTI" -v q -clp:NoSummary >"$CIKTI.log" 2>&1 || { cat "$CIKTI.log"; exit 1; }
    setsid mono "$CIKTI/bin/Cephe/debug/Cephe.exe" "$PGPORT" >"$CEPHE.log" 2>&1 </dev/null &
    echo $! >"$CEPHE.pid"
    for _ in $(seq 150); do
        cephe_calisiyor && (exec 3<>"/dev/tcp/127.0.0.1/$PGPORT") 2>/dev/null && break
        sleep 0.2
    done
    cephe_calisiyor || { cat "$CEPHE.log"; exit 1; }
fi

if "$PGBIN/pg_isready" -q -h 127.0.0.1 -p "$PGARKA"; then
    # up already; a server of another data folder is left alone
    [ -S "$PGVERI/.s.PGSQL.$PGARKA" ] || exit 0
else
    if [ ! -f "$PGVERI/PG_VERSION" ]; then
        mkdir -p "$PGVERI"
        [ "$(id -u)" = 0 ] && chown postgres:postgres "$PGVERI"
        chmod 700 "$PGVERI"
        kos "$PGBIN/initdb" -D "$PGVERI" -U postgres -E UTF8 --locale=C.UTF-8 \
            --auth-local=trust --auth-host=scram-sha-256 >"$PGVERI.initdb.log" 2>&1 || { cat "$PGVERI.initdb.log"; exit 1; }
    fi
    kos "$PGBIN/pg_ctl" -D "$PGVERI" -l "$PGVERI/sunucu.log" -w -t 60 \
        -o "-p $PGARKA -k $PGVERI -c listen_addresses=127.0.0.1" start >/dev/null
fi

psql_() { kos psql -X -q -v ON_ERROR_STOP=1 -h "$PGVERI" -p "$PGARKA" -U postgres "$@"; }
if [ "$(psql_ -d postgres -tAc "SELECT 1 FROM pg_database WHERE datname='galberex'")" != 1 ]; then
    psql_ -d postgres -c "DO \$\$ BEGIN IF NOT EXISTS (SELECT 1 FROM pg_roles WHERE rolname='galberex') THEN CREATE ROLE galberex LOGIN PASSWORD 'galberex'; END IF; END \$\$;"
    # Turkish rules for case (LIKE, ILIKE, ORDER BY) as SQL Server's Turkish collation has them
    psql_ -d postgres -c "CREATE DATABASE galberex OWNER galberex ENCODING 'UTF8' TEMPLATE template0 LOCALE 'C.UTF-8' LOCALE_PROVIDER icu ICU_LOCALE 'tr-TR'"
    # dates such as '14.12.2026' are read day first, as SQL Server does with a Turkish login
    psql_ -d postgres -c "ALTER DATABASE galberex SET datestyle TO 'ISO, DMY'"
    psql_ -d galberex <"$BURA/kurulum.sql" >/dev/null
    # the schema (T-SQL) goes through the translator: genel, then firm 001 and its period 01
    SEMA="$KOK/src/Veritabani"
    if [ -f "$SEMA/genel.sql" ]; then
        CIKTI=/tmp/galberex_yukle
        YUKLE="mono $CIKTI/bin/Yukle/debug/Yukle.exe"
        # a failed load drops the database, so that the next run loads it again
        { { dotnet build "$BURA/Yukle/Yukle.vbproj" --artifacts-path "$CIKTI" -v q -clp:NoSummary >"$CIKTI.log" 2>&1 || { cat "$CIKTI.log"; false; }; } &&
          $YUKLE "$BAGLANTI" "$SEMA/genel.sql" &&
          { [ ! -f "$SEMA/firma.sql" ] || $YUKLE "$BAGLANTI" "$SEMA/firma.sql" "tbl_FFF_=tbl_001_"; } &&
          { [ ! -f "$SEMA/donem.sql" ] || $YUKLE "$BAGLANTI" "$SEMA/donem.sql" "tbl_FFF_PP_=tbl_001_01_" "tbl_FFF_=tbl_001_"; }; } ||
            { psql_ -d postgres -c "DROP DATABASE galberex"; exit 1; }
    else
        echo "baslat.sh: $SEMA/genel.sql yok, sema yuklenmedi" >&2
    fi
fi
exit 0
