#!/usr/bin/env bash
# ローカルの PostgreSQL を起動し、データベースを作り直して定義（db/schema.sql）と
# サンプルデータ（stubs/sample.sql）を読み込む。root で実行する。
# 使い方: db/setup.sh [データベース名...]   （省略時 h0314mh）
set -euo pipefail
top=$(cd "$(dirname "$0")/.." && pwd)
ver=$(ls /usr/lib/postgresql | sort -n | tail -1)
pg_lsclusters -h | grep -q . || pg_createcluster "$ver" main
pg_lsclusters -h | grep -q online || pg_ctlcluster "$ver" main start
su postgres -c "psql -q -c \"ALTER USER postgres PASSWORD 'postgres'\""
for db in "${@:-h0314mh}"; do
  su postgres -c "dropdb --if-exists $db && createdb -E UTF8 -T template0 $db"
  cat "$top/db/schema.sql" "$top/stubs/sample.sql" | su postgres -c "psql -q -v ON_ERROR_STOP=1 -d $db"
done
