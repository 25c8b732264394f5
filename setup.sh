#!/usr/bin/env bash
# Sets up what building, testing and running BankPaymentModel need on this machine (Debian, as
# root): Mono, and the project's own MariaDB server with the payment database.
# Re-runnable: each step is skipped when its work is already done.
set -euo pipefail
cd "$(dirname "$0")"
root=$(pwd)
data="$root/.data"

need=()
command -v mono >/dev/null || need+=(mono-complete)
command -v mariadbd >/dev/null || need+=(mariadb-server)
if [ ${#need[@]} -gt 0 ]; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y "${need[@]}"
fi

# The database server: the project's own, on port 3407, its files under .data/mariadb.
mkdir -p "$data/mariadb"
cnf="$data/mariadb/my.cnf"
cat >"$cnf" <<CNF
[mysqld]
datadir=$data/mariadb/db
socket=$data/mariadb/mariadb.sock
pid-file=$data/mariadb/mariadb.pid
port=3407
bind-address=127.0.0.1
user=root
character-set-server=utf8mb4
collation-server=utf8mb4_general_ci
old-mode=UTF8_IS_UTF8MB3,NO_NULL_COLLATION_IDS
[client]
socket=$data/mariadb/mariadb.sock
user=root
CNF
if ! mariadb-admin --defaults-file="$cnf" ping >/dev/null 2>&1; then
  [ -d "$data/mariadb/db/mysql" ] ||
    mariadb-install-db --defaults-file="$cnf" --auth-root-authentication-method=normal --user=root >"$data/mariadb/install.log"
  nohup mariadbd --defaults-file="$cnf" >"$data/mariadb/server.log" 2>&1 &
  for _ in $(seq 60); do mariadb-admin --defaults-file="$cnf" ping >/dev/null 2>&1 && break; sleep 1; done
fi
mariadb --defaults-file="$cnf" <<'SQL'
CREATE DATABASE IF NOT EXISTS BankPayments CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS 'bankpayment'@'127.0.0.1' IDENTIFIED BY 'bankpayment-pw';
GRANT ALL PRIVILEGES ON BankPayments.* TO 'bankpayment'@'127.0.0.1';
SQL
mariadb --defaults-file="$cnf" BankPayments <src/Model.sql

# The two mail hosts that the library names resolve to this machine, where the SMTP stand-in listens.
grep -q "smtp.mailhost.example mail.payments.example" /etc/hosts ||
  echo "127.0.0.1 smtp.mailhost.example mail.payments.example" >>/etc/hosts

# The stand-ins for the outside servers (stubs/): the SMS gateway on 127.0.0.1:8247, with the site
# id and password that src/App.config gives the library, and the SMTP receiver on 127.0.0.1:25.
# They write what they receive under .data/standins.
if ! (exec 3<>/dev/tcp/127.0.0.1/8247) 2>/dev/null || ! (exec 3<>/dev/tcp/127.0.0.1/25) 2>/dev/null; then
  pkill -f StandIns.exe || true
  dotnet build stubs/StandIns.vbproj -nologo -v q
  mkdir -p "$data/standins"
  nohup mono stubs/bin/Debug/net48/StandIns.exe out="$data/standins" sms-port=8247 site-id=4100 password=gateway-pw balance=100000 smtp-port=25 \
    >"$data/standins/standins.log" 2>&1 &
  for _ in $(seq 30); do (exec 3<>/dev/tcp/127.0.0.1/25) 2>/dev/null && break; sleep 1; done
fi
