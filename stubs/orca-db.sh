#!/usr/bin/env bash
# 代役の ORCA データベースを、このマシンの PostgreSQL に用意する（ユーザー orca、パスワード orca、データベース orca）。
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
# サーバーが動いていなければ（残っていてもゾンビだけなら）、強制終了された前回のロックファイルを消して起動する（待つのは 60 秒まで）
for i in $(seq 60); do
  su postgres -c "pg_isready -q" && break
  ps -C postgres -o stat= | grep -qv '^Z' || rm -f /var/run/postgresql/.s.PGSQL.5432.lock /var/lib/postgresql/15/main/postmaster.pid
  pg_ctlcluster 15 main start >/dev/null 2>&1 || true
  sleep 1
done
su postgres -c "pg_isready"
su postgres -c "psql -q -v ON_ERROR_STOP=1" <<'SQL'
SELECT 'CREATE ROLE orca LOGIN PASSWORD ''orca''' WHERE NOT EXISTS (SELECT FROM pg_roles WHERE rolname = 'orca')\gexec
SELECT 'CREATE DATABASE orca OWNER orca' WHERE NOT EXISTS (SELECT FROM pg_database WHERE datname = 'orca')\gexec
SQL
PGPASSWORD=orca PGOPTIONS="-c client_min_messages=warning" psql -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -U orca -d orca -f "$here/orca.sql"
