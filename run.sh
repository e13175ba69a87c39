#!/usr/bin/env bash
# Installs what is missing, starts the databases, builds, then
#   ./run.sh test           runs the tests
#   ./run.sh start [args]   starts the program (./run.sh start /admin enables Admin tools)
set -euo pipefail
root=$(cd "$(dirname "$0")" && pwd)
export LANG=th_TH.UTF-8 MONO_IOMAP=all

need=()
for p in mono-devel libmono-system-windows-forms4.0-cil libmono-i18n4.0-all xvfb mariadb-server fonts-thai-tlwg; do
  dpkg -s "$p" >/dev/null 2>&1 || need+=("$p")
done
if [ ${#need[@]} -gt 0 ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${need[@]}" >/dev/null
fi

# MariaDB on 127.0.0.1:3306 stands for the JHCIS MySQL server.
if ! mysqladmin ping --silent >/dev/null 2>&1; then
  mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld
  (setsid mysqld_safe --bind-address=127.0.0.1 --port=3306 >/dev/null 2>&1 &)
  for _ in $(seq 60); do mysqladmin ping --silent >/dev/null 2>&1 && break; sleep 1; done
fi
mysql -uroot <<'SQL'
CREATE DATABASE IF NOT EXISTS jhcis CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS 'jhcis'@'localhost' IDENTIFIED BY 'jhcis';
CREATE USER IF NOT EXISTS 'jhcis'@'127.0.0.1' IDENTIFIED BY 'jhcis';
GRANT ALL ON jhcis.* TO 'jhcis'@'localhost';
GRANT ALL ON jhcis.* TO 'jhcis'@'127.0.0.1';
CREATE DATABASE IF NOT EXISTS ATM43 CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS 'homc'@'localhost' IDENTIFIED BY 'homc';
CREATE USER IF NOT EXISTS 'homc'@'127.0.0.1' IDENTIFIED BY 'homc';
GRANT ALL ON ATM43.* TO 'homc'@'localhost';
GRANT ALL ON ATM43.* TO 'homc'@'127.0.0.1';
SQL
mysql -uroot jhcis < "$root/stubs/jhcis.sql"
if [ "$(mysql -uroot -N -e "SELECT COUNT(*) FROM information_schema.tables WHERE table_schema='ATM43'")" = 0 ]; then
  mysql -uroot --init-command="SET sql_mode='ANSI_QUOTES'" ATM43 < "$root/sql/claim.sql"
fi

# The SQL Server stand-in on 127.0.0.1:1433, stopped again when this script ends.
dotnet build -nologo -v q "$root/stubs/SqlServer/SqlServerStandIn.vbproj" >/dev/null
mono "$root/stubs/SqlServer/bin/Debug/net48/SqlServerStandIn.exe" >/dev/null &
standin=$!
trap 'kill $standin 2>/dev/null' EXIT
sleep 1

if [ -z "${DISPLAY:-}" ]; then
  export DISPLAY=:99
  pgrep -f "Xvfb :99" >/dev/null || (setsid Xvfb :99 -screen 0 1280x900x24 >/dev/null 2>&1 &)
  sleep 1
fi

case "${1:-}" in
  test)
    dotnet build -nologo -v q "$root/tests/BillPriceSSCDRPST.Tests.vbproj"
    cd "$root/tests/bin/Debug/net48"
    mkdir -p D:/SSOP_RPST
    set +e
    mono "$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
      BillPriceSSCDRPST.Tests.dll -parallel none 2>&1 | tee /tmp/xunit.out
    rc=${PIPESTATUS[0]}
    set -e
    sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\),.*/\1 \2 \3/p' /tmp/xunit.out |
      { read -r t e f && echo "$((t - e - f)) passed, $((e + f)) failed"; }
    exit "$rc"
    ;;
  start)
    shift
    dotnet build -nologo -v q "$root/src/BillPriceSSCDRPST.vbproj"
    mkdir -p "$root/work/C:/IxvaRen" "$root/work/D:/SSOP_RPST"
    cp -n "$root"/src/IxvaRen/* "$root/work/C:/IxvaRen/"
    cd "$root/work"
    mono "$root/src/bin/Debug/net48/BillPriceSSCDRPST.exe" "$@"
    ;;
  *) echo "usage: ./run.sh test | ./run.sh start [args]" >&2; exit 2 ;;
esac
