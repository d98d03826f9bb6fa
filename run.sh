#!/usr/bin/env bash
# Starts the toolbar as a clinic runs it, with the stand-ins from stubs/ (README: "Start").
# Work folders under $OQS_WORK (default ~/oqs; the path must hold no "_"), the display from $DISPLAY.
# Arguments are passed on to the program (e.g. KEN for the inspection mode).
set -e
cd "$(dirname "$0")"
WORK=${OQS_WORK:-$HOME/oqs}
case "$WORK" in *_*) echo "OQS_WORK must hold no '_': $WORK" >&2; exit 2;; esac
dotnet build src/SVWEBAPI.vbproj -v q -nologo >/dev/null
dotnet build stubs/sqlserver/SqlServerStub.vbproj -v q -nologo >/dev/null
APP=src/bin/Debug
mkdir -p "$WORK/REQ" "$WORK/RES" "$WORK/FACE" "$WORK/DAT"
# The shipped OQS_Shikaku.INI with this machine's name and the work folders filled in.
sed -e "s|=PCNAME|=$(hostname)|" -e "s|^OQSLST=.*|OQSLST=$WORK/DAT|" -e "s|^INPUT=.*|INPUT=$WORK/REQ|" \
    -e "s|^OUTPUT=.*|OUTPUT=$WORK/RES|" -e "s|^OUTKAO=.*|OUTKAO=$WORK/FACE|" src/OQS_Shikaku.INI > "$APP/OQS_Shikaku.INI"
stubs/host/host.sh MEDServer & HOST=$!
PORT=${SQL_PORT:-1433}
# The SQL Server stand-in, with a fresh copy of the seed database in $OQS_WORK/sqldata.
dotnet stubs/sqlserver/bin/Debug/net10.0/SqlServerStub.dll --port "$PORT" --data "$WORK/sqldata" & SQLPID=$!
trap 'kill $HOST $SQLPID 2>/dev/null' EXIT
for _ in $(seq 100); do (echo > /dev/tcp/127.0.0.1/$PORT) 2>/dev/null && break; sleep 0.1; done
export LANG=ja_JP.UTF-8 MONO_IOMAP=all
SQL=${OQS_SQL:-"SQL=Data Source=localhost,$PORT|User ID=sa|Password=sa|Encrypt=False|Pooling=False|AttachDbFilename=;"}
mono "$APP/SVWEBAPI.exe" "$SQL" "$@"
