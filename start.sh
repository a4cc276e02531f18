#!/usr/bin/env bash
# Starts SYROVEL with what it needs: PostgreSQL, the SQL Server stand-in (schema loaded when the
# database is empty), the GUS web-service stand-in, then the program under Mono on the current DISPLAY.
set -e
cd "$(dirname "$0")"
command -v mono >/dev/null || { apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-devel; }
[ -f SYROVEL/src/bin/Debug/App.exe ] || dotnet build Syrovel.slnx -c Debug -nologo -v q

bash stubs/SqlServerStandIn/pg-setup.sh
STANDIN=stubs/SqlServerStandIn/bin/Debug/SqlServerStandIn.dll
if [ "$(cd / && runuser -u postgres -- psql -d syrovel -tAc "select count(*) from pg_tables where tablename='uzytkownicy'")" != 1 ]; then
  dotnet $STANDIN --load "User ID=syrovel;Password=syrovel;Initial Catalog=syrovel" SYROVEL/sql/schema.sql SYROVEL/sql/data.sql
fi
(echo >/dev/tcp/127.0.0.1/1433) 2>/dev/null || { dotnet $STANDIN >/tmp/syrovel-standin.log 2>&1 & sleep 2; }
(echo >/dev/tcp/127.0.0.1/18080) 2>/dev/null || { dotnet stubs/GusStandIn/bin/Debug/GusStandIn.dll >/tmp/syrovel-gus.log 2>&1 & }

cd SYROVEL/src/bin/Debug
MONO_IOMAP=all exec mono App.exe
