#!/bin/bash
# Oracle の代替 (stand-in for Oracle): この機械の PostgreSQL を Oracle サーバーの代わりに起動し、
# 設定ファイル (src/INI/初期設定.xml の Xmlオラクル) のロール・データベースを作り直して
# db/schema.sql と見本データ (stubs/oracle/sample.sql) を読み込む。何度実行してもよい (削除して再作成)。
# root で実行する: bash stubs/oracle/start.sh
set -euo pipefail

ROOT="$(cd "$(dirname "$0")/../.." && pwd)"
INI="$ROOT/src/INI/初期設定.xml"

# 接続文字列 "User Id=…;Password=…;Data Source=host:port/name" を分解
CONN="$(sed -n 's:.*<Xmlオラクル>\(.*\)</Xmlオラクル>.*:\1:p' "$INI")"
DBUSER="$(printf '%s' "$CONN" | sed -n 's/.*User Id=\([^;]*\).*/\1/p')"
DBPASS="$(printf '%s' "$CONN" | sed -n 's/.*Password=\([^;]*\).*/\1/p')"
DSRC="$(printf '%s' "$CONN" | sed -n 's/.*Data Source=\([^;]*\).*/\1/p')"
DBHOST="${DSRC%%:*}"
DBPORT="${DSRC#*:}"; DBPORT="${DBPORT%%/*}"
DBNAME="${DSRC#*/}"

# クラスタ起動 (停止中なら)
if ! pg_isready -q -h "$DBHOST" -p "$DBPORT"; then
    if [ -z "$(pg_lsclusters -h)" ]; then
        pg_createcluster "$(ls /usr/lib/postgresql | sort -V | tail -n1)" main
    fi
    read -r PGVER PGCLU _ < <(pg_lsclusters -h | head -n1)
    pg_ctlcluster "$PGVER" "$PGCLU" start || service postgresql start
    for _ in $(seq 1 30); do
        pg_isready -q -h "$DBHOST" -p "$DBPORT" && break
        sleep 1
    done
fi
pg_isready -h "$DBHOST" -p "$DBPORT"

# ロールとデータベースを作り直す (文字の比較は Oracle と同じバイト順)
cd /
PGOPTIONS="-c client_min_messages=warning" runuser -u postgres -- psql -p "$DBPORT" -q -v ON_ERROR_STOP=1 \
    -v u="$DBUSER" -v p="$DBPASS" -v d="$DBNAME" -d postgres <<'SQL'
DROP DATABASE IF EXISTS :"d" WITH (FORCE);
DROP ROLE IF EXISTS :"u";
CREATE ROLE :"u" LOGIN PASSWORD :'p';
CREATE DATABASE :"d" OWNER :"u" ENCODING 'UTF8' LC_COLLATE 'C' LC_CTYPE 'C' TEMPLATE template0;
SQL

# 表と見本データを読み込む
PGPASSWORD="$DBPASS" PGCLIENTENCODING=UTF8 psql -h "$DBHOST" -p "$DBPORT" -U "$DBUSER" -d "$DBNAME" \
    -q -v ON_ERROR_STOP=1 -1 -f "$ROOT/db/schema.sql" -f "$ROOT/stubs/oracle/sample.sql"

echo "stand-in for Oracle ready: $DBUSER@$DBHOST:$DBPORT/$DBNAME"
