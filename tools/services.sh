#!/usr/bin/env bash
# Starts what the program and its tests need: a PostgreSQL 15 cluster holding the program's schema
# (002_Belroronet/Database), the SQL Server stand-in in front of it (stubs/SqlServer), and the
# program's connection setting (LocalSetting.inf) beside the built program and the tests.
# Skips what is already running.
set -euo pipefail
cd "$(dirname "$0")/.."
source tools/env.sh
root=$PWD
pgbin=/usr/lib/postgresql/15/bin
pgdata="${BELRORO_PGDATA:-$root/obj/postgres}"
asuser() { if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi; }

# PostgreSQL: cluster (trust on loopback and its own socket folder), started on BELRORO_PGPORT.
if [ "$(id -u)" = 0 ] && ! runuser -u postgres -- test -x "$(dirname "$pgdata")" 2>/dev/null; then
  mkdir -p "$(dirname "$pgdata")"
  runuser -u postgres -- test -x "$(dirname "$pgdata")" 2>/dev/null || pgdata=/tmp/belroro-postgres
fi
if [ ! -s "$pgdata/PG_VERSION" ]; then
  mkdir -p "$pgdata"
  [ "$(id -u)" = 0 ] && chown postgres: "$pgdata"
  asuser "$pgbin/initdb" -D "$pgdata" -U postgres --auth=trust -E UTF8 --locale=C.UTF-8 >/dev/null
fi
if ! asuser "$pgbin/pg_ctl" -D "$pgdata" status >/dev/null 2>&1; then
  asuser "$pgbin/pg_ctl" -D "$pgdata" -l "$pgdata/server.log" -w \
    -o "-p $BELRORO_PGPORT -k $pgdata -c listen_addresses=127.0.0.1" start >/dev/null
fi
psqlc() { PGOPTIONS='-c client_min_messages=warning' psql -X -q -h 127.0.0.1 -p "$BELRORO_PGPORT" -U postgres -v ON_ERROR_STOP=1 "$@"; }
db=$(echo "$BELRORO_SQL_DATABASE" | tr '[:upper:]' '[:lower:]')
newdb=
if [ -z "$(psqlc -d postgres -tAc "select 1 from pg_database where datname = '$db'")" ]; then
  psqlc -d postgres -c "create database \"$db\""
  newdb=1
fi
# The schema files are written to be loaded again over an existing database.
for f in $(ls 002_Belroronet/Database/*.sql 2>/dev/null | sort); do
  psqlc -d "$db" -f "$f" >/dev/null
done
# The databases' data files (sys.database_files); emptydata.mdf, the empty database a new period
# starts from (NewDatabaseForm), is the new database as the schema made it; the form takes it with
# its log file beside it, emptydata_log.ldf, which stays empty (the stand-in attaches the .mdf alone).
data=$root/obj/sqldata
mkdir -p "$data"
if [ -n "$newdb" ] || [ ! -f "$data/emptydata.mdf" ]; then
  "$pgbin/pg_dump" -h 127.0.0.1 -p "$BELRORO_PGPORT" -U postgres -Fc -f "$data/emptydata.mdf" "$db"
fi
touch "$data/emptydata_log.ldf"

# The stand-in: built, copied to its own folder (so later builds don't touch the running copy)
# and started in the background; restarted when its build changed.
mkdir -p obj
dotnet build stubs/SqlServer/SqlServer.csproj -nologo -v:q -p:BaseIntermediateOutputPath=obj/services/ -p:BaseOutputPath=bin/services/ >obj/sqlserver-build.log 2>&1 \
  || { cat obj/sqlserver-build.log >&2; exit 1; }
built=stubs/SqlServer/bin/services/Debug/net48
run=$root/obj/sqlserver
pidfile=$run.pid
# Running: the process the pid file names is this stand-in (a pid left from an earlier run may be another process's).
running() { [ -f "$pidfile" ] && grep -q SqlServer.exe "/proc/$(cat "$pidfile")/cmdline" 2>/dev/null; }
if running; then
  if ! diff -q "$built/SqlServer.exe" "$run/SqlServer.exe" >/dev/null 2>&1 || [ -n "$(find 002_Belroronet/Database -newer "$pidfile")" ]; then
    pid=$(cat "$pidfile"); kill "$pid"
    for _ in $(seq 1 50); do kill -0 "$pid" 2>/dev/null || break; sleep 0.1; done
    rm -f "$pidfile"
  fi
fi
if ! running; then
  rm -rf "$run"; mkdir -p "$run"; cp "$built"/* "$run"/
  SQLSTUB_USER="$BELRORO_SQL_USER" SQLSTUB_PASSWORD="$BELRORO_SQL_PASSWORD" SQLSTUB_DATABASE="$BELRORO_SQL_DATABASE" \
  SQLSTUB_POSTGRES="Host=127.0.0.1;Port=$BELRORO_PGPORT;Username=postgres;Pooling=false" \
  SQLSTUB_SCHEMA="$root/002_Belroronet/Database" SQLSTUB_DATA="$data" SQLSTUB_PGBIN="$pgbin" SQLSTUB_TRACE="${SQLSTUB_TRACE:-0}" \
    setsid nohup mono "$run/SqlServer.exe" >"$run.log" 2>&1 </dev/null &
  echo $! >"$pidfile"
  for _ in $(seq 1 50); do grep -q listening "$run.log" 2>/dev/null && break; kill -0 "$(cat "$pidfile")" 2>/dev/null || break; sleep 0.2; done
  running && grep -q listening "$run.log" || { cat "$run.log" >&2; exit 1; }
fi

# sqlcmd.exe's stand-in (stubs/SqlCmd), which stubs/SqlCmd/path/sqlcmd.exe (on PATH, tools/env.sh) runs.
dotnet build stubs/SqlCmd/SqlCmd.csproj -nologo -v:q -p:BaseIntermediateOutputPath=obj/services/ -p:BaseOutputPath=bin/services/ >obj/sqlcmd-build.log 2>&1 \
  || { cat obj/sqlcmd-build.log >&2; exit 1; }

# The visitor Android service stand-in (stubs/VisitorService), 127.0.0.1:8091, keeping its data in
# obj/visitorservice; built, copied to its own folder and started like the SQL Server stand-in.
dotnet build stubs/VisitorService/VisitorService.csproj -nologo -v:q -p:BaseIntermediateOutputPath=obj/services/ -p:BaseOutputPath=bin/services/ >obj/visitorservice-build.log 2>&1 \
  || { cat obj/visitorservice-build.log >&2; exit 1; }
vbuilt=stubs/VisitorService/bin/services/Debug/net48
vrun=$root/obj/visitorservice-run
vpid=$vrun.pid
vrunning() { [ -f "$vpid" ] && grep -q VisitorService.exe "/proc/$(cat "$vpid")/cmdline" 2>/dev/null; }
if vrunning && ! diff -q "$vbuilt/VisitorService.exe" "$vrun/VisitorService.exe" >/dev/null 2>&1; then
  kill "$(cat "$vpid")"; sleep 1; rm -f "$vpid"
fi
if ! vrunning; then
  rm -rf "$vrun"; mkdir -p "$vrun"; cp "$vbuilt"/* "$vrun"/
  setsid nohup mono "$vrun/VisitorService.exe" "$root/obj/visitorservice" >"$vrun.log" 2>&1 </dev/null &
  echo $! >"$vpid"
  for _ in $(seq 1 50); do grep -q listening "$vrun.log" 2>/dev/null && break; kill -0 "$(cat "$vpid")" 2>/dev/null || break; sleep 0.2; done
  vrunning && grep -q listening "$vrun.log" || { cat "$vrun.log" >&2; exit 1; }
fi

# The vendor's web service stand-in (stubs/VendorService), 127.0.0.1:8093 (the program's client
# endpoint in its App.config), keeping its lists and what it gets in obj/vendorservice; built, copied
# to its own folder and started like the visitor service's.
dotnet build stubs/VendorService/VendorService.csproj -nologo -v:q -p:BaseIntermediateOutputPath=obj/services/ -p:BaseOutputPath=bin/services/ >obj/vendorservice-build.log 2>&1 \
  || { cat obj/vendorservice-build.log >&2; exit 1; }
wbuilt=stubs/VendorService/bin/services/Debug/net48
wrun=$root/obj/vendorservice-run
wpid=$wrun.pid
wrunning() { [ -f "$wpid" ] && grep -q VendorService.exe "/proc/$(cat "$wpid")/cmdline" 2>/dev/null; }
if wrunning && ! diff -q "$wbuilt/VendorService.exe" "$wrun/VendorService.exe" >/dev/null 2>&1; then
  kill "$(cat "$wpid")"; sleep 1; rm -f "$wpid"
fi
if ! wrunning; then
  rm -rf "$wrun"; mkdir -p "$wrun"; cp "$wbuilt"/* "$wrun"/
  setsid nohup mono "$wrun/VendorService.exe" "$root/obj/vendorservice" >"$wrun.log" 2>&1 </dev/null &
  echo $! >"$wpid"
  for _ in $(seq 1 50); do grep -q listening "$wrun.log" 2>/dev/null && break; kill -0 "$(cat "$wpid")" 2>/dev/null || break; sleep 0.2; done
  wrunning && grep -q listening "$wrun.log" || { cat "$wrun.log" >&2; exit 1; }
fi

# The tax authority (Moadian) stand-in (stubs/TaxAuthority), 127.0.0.1:TAXAUTHORITY_PORT (8094), the
# server address of the tax settings; built, copied to its own folder and started like the others.
dotnet build stubs/TaxAuthority/TaxAuthority.csproj -nologo -v:q -p:BaseIntermediateOutputPath=obj/services/ -p:BaseOutputPath=bin/services/ >obj/taxauthority-build.log 2>&1 \
  || { cat obj/taxauthority-build.log >&2; exit 1; }
tbuilt=stubs/TaxAuthority/bin/services/Debug/net48
trun=$root/obj/taxauthority-run
tpid=$trun.pid
trunning() { [ -f "$tpid" ] && grep -q TaxAuthority.exe "/proc/$(cat "$tpid")/cmdline" 2>/dev/null; }
if trunning && ! diff -q "$tbuilt/TaxAuthority.exe" "$trun/TaxAuthority.exe" >/dev/null 2>&1; then
  kill "$(cat "$tpid")"; sleep 1; rm -f "$tpid"
fi
if ! trunning; then
  rm -rf "$trun"; mkdir -p "$trun"; cp "$tbuilt"/* "$trun"/
  setsid nohup mono "$trun/TaxAuthority.exe" --port "${TAXAUTHORITY_PORT:-8094}" >"$trun.log" 2>&1 </dev/null &
  echo $! >"$tpid"
  for _ in $(seq 1 50); do grep -q listening "$trun.log" 2>/dev/null && break; kill -0 "$(cat "$tpid")" 2>/dev/null || break; sleep 0.2; done
  trunning && grep -q listening "$trun.log" || { cat "$trun.log" >&2; exit 1; }
fi

# The online shop stand-in (stubs/EShopServer) on 127.0.0.1:$BELRORO_ESHOP_PORT (the port eShop.ApiUrl of
# 090_EShop.sql names): built, copied to its own folder, where its data file stays between runs,
# and started in the background; restarted when its build changed.
dotnet build stubs/EShopServer/EShopServer.csproj -nologo -v:q -p:BaseIntermediateOutputPath=obj/services/ -p:BaseOutputPath=bin/services/ >obj/eshop-build.log 2>&1 \
  || { cat obj/eshop-build.log >&2; exit 1; }
ebuilt=stubs/EShopServer/bin/services/Debug/net48
erun=$root/obj/eshopserver
epidfile=$erun.pid
erunning() { [ -f "$epidfile" ] && grep -q EShopServer.exe "/proc/$(cat "$epidfile")/cmdline" 2>/dev/null; }
if erunning && ! diff -q "$ebuilt/EShopServer.exe" "$erun/EShopServer.exe" >/dev/null 2>&1; then
  pid=$(cat "$epidfile"); kill "$pid"
  for _ in $(seq 1 50); do kill -0 "$pid" 2>/dev/null || break; sleep 0.1; done
  rm -f "$epidfile"
fi
if ! erunning; then
  mkdir -p "$erun"; cp "$ebuilt"/*.exe "$ebuilt"/*.dll "$ebuilt"/*.config "$erun"/
  ESHOP_PORT="$BELRORO_ESHOP_PORT" ESHOP_DATA="$erun/eshop-data.json" setsid nohup mono "$erun/EShopServer.exe" >"$erun.log" 2>&1 </dev/null &
  echo $! >"$epidfile"
  for _ in $(seq 1 50); do grep -q listening "$erun.log" 2>/dev/null && break; kill -0 "$(cat "$epidfile")" 2>/dev/null || break; sleep 0.2; done
  erunning && grep -q listening "$erun.log" || { cat "$erun.log" >&2; exit 1; }
fi

# The SMS gateway stand-in (stubs/SmsServer) on 127.0.0.1:$BELRORO_SMS_PORT (the port of SmsIrRestful.Url's
# default, localhost:8087), accepting the key pair 085_Sms.sql seeds; its messages stay in its folder's
# data file. Built, copied to its own folder and started like the others; restarted when its build changed.
dotnet build stubs/SmsServer/SmsServer.csproj -nologo -v:q -p:BaseIntermediateOutputPath=obj/services/ -p:BaseOutputPath=bin/services/ >obj/smsserver-build.log 2>&1 \
  || { cat obj/smsserver-build.log >&2; exit 1; }
sbuilt=stubs/SmsServer/bin/services/Debug/net48
srun=$root/obj/smsserver
spidfile=$srun.pid
srunning() { [ -f "$spidfile" ] && grep -q SmsServer.exe "/proc/$(cat "$spidfile")/cmdline" 2>/dev/null; }
if srunning && ! diff -q "$sbuilt/SmsServer.exe" "$srun/SmsServer.exe" >/dev/null 2>&1; then
  pid=$(cat "$spidfile"); kill "$pid"
  for _ in $(seq 1 50); do kill -0 "$pid" 2>/dev/null || break; sleep 0.1; done
  rm -f "$spidfile"
fi
if ! srunning; then
  mkdir -p "$srun"; cp "$sbuilt"/*.exe "$sbuilt"/*.dll "$sbuilt"/*.config "$srun"/
  SMS_PORT="$BELRORO_SMS_PORT" SMS_DATA="$srun/sms-data.json" setsid nohup mono "$srun/SmsServer.exe" >"$srun.log" 2>&1 </dev/null &
  echo $! >"$spidfile"
  for _ in $(seq 1 50); do grep -q listening "$srun.log" 2>/dev/null && break; kill -0 "$(cat "$spidfile")" 2>/dev/null || break; sleep 0.2; done
  srunning && grep -q listening "$srun.log" || { cat "$srun.log" >&2; exit 1; }
fi

# The loyalty card service stand-in (stubs/LoyaltyCardServer) on 127.0.0.1:$BELRORO_LOYALTY_PORT (the port of the
# appSetting ManiBon.Url in the program's App.config); its cards and transactions stay in its folder's data file.
# Built, copied to its own folder and started like the others; restarted when its build changed.
dotnet build stubs/LoyaltyCardServer/LoyaltyCardServer.csproj -nologo -v:q -p:BaseIntermediateOutputPath=obj/services/ -p:BaseOutputPath=bin/services/ >obj/loyaltycard-build.log 2>&1 \
  || { cat obj/loyaltycard-build.log >&2; exit 1; }
lbuilt=stubs/LoyaltyCardServer/bin/services/Debug/net48
lrun=$root/obj/loyaltycard
lpidfile=$lrun.pid
lrunning() { [ -f "$lpidfile" ] && grep -q LoyaltyCardServer.exe "/proc/$(cat "$lpidfile")/cmdline" 2>/dev/null; }
if lrunning && ! diff -q "$lbuilt/LoyaltyCardServer.exe" "$lrun/LoyaltyCardServer.exe" >/dev/null 2>&1; then
  pid=$(cat "$lpidfile"); kill "$pid"
  for _ in $(seq 1 50); do kill -0 "$pid" 2>/dev/null || break; sleep 0.1; done
  rm -f "$lpidfile"
fi
if ! lrunning; then
  mkdir -p "$lrun"; cp "$lbuilt"/*.exe "$lbuilt"/*.dll "$lbuilt"/*.config "$lrun"/
  LOYALTY_PORT="$BELRORO_LOYALTY_PORT" LOYALTY_DATA="$lrun/loyalty-data.json" setsid nohup mono "$lrun/LoyaltyCardServer.exe" >"$lrun.log" 2>&1 </dev/null &
  echo $! >"$lpidfile"
  for _ in $(seq 1 50); do grep -q listening "$lrun.log" 2>/dev/null && break; kill -0 "$(cat "$lpidfile")" 2>/dev/null || break; sleep 0.2; done
  lrunning && grep -q listening "$lrun.log" || { cat "$lrun.log" >&2; exit 1; }
fi

# The program's connection setting, beside the program and the tests.
for dir in 002_Belroronet/src/bin/Debug/net48 tests/Belroronet.Tests/bin/Debug/net48; do
  mkdir -p "$dir"
  f="$dir/LocalSetting.inf"
  touch "$f"
  grep -v -i -E '^0\*/(cnnstring00|mehruser|mehruserpass)/\*' "$f" >"$f.new" || true
  printf '0*/cnnstring00/*Data Source=%s;Initial Catalog=%s;Connect Timeout=15\n0*/mehruser/*%s\n0*/mehruserpass/*%s\n' \
    "$BELRORO_SQL_INSTANCE" "$BELRORO_SQL_DATABASE" "$BELRORO_SQL_USER" "$BELRORO_SQL_PASSWORD" >>"$f.new"
  mv "$f.new" "$f"
done
