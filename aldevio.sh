#!/usr/bin/env bash
# AldeVio on Linux: prepares Mono, Xvfb and MariaDB, loads the database, builds, and then
#   ./aldevio.sh test    builds and runs the tests under Xvfb ("N passed, N failed" at the end)
#   ./aldevio.sh start   starts the program (MONO_IOMAP=all mono src/bin/Debug/net48/AldeVio.exe)
set -eo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all DOTNET_CLI_UI_LANGUAGE=en DOTNET_CLI_TELEMETRY_OPTOUT=1 DOTNET_NOLOGO=1
SUDO=""; [ "$(id -u)" = 0 ] || SUDO=sudo

prepare() {
  local need=()
  command -v mono >/dev/null || need+=(mono-complete)
  command -v xvfb-run >/dev/null || need+=(xvfb xauth)
  command -v mariadbd >/dev/null || [ -x /usr/sbin/mariadbd ] || need+=(mariadb-server)
  command -v mysql >/dev/null || need+=(mariadb-client)
  dpkg -s fonts-thai-tlwg >/dev/null 2>&1 || need+=(fonts-thai-tlwg)
  if [ ${#need[@]} -gt 0 ]; then
    $SUDO apt-get update -q
    DEBIAN_FRONTEND=noninteractive $SUDO apt-get install -y -q "${need[@]}"
  fi
  if ! $SUDO mysqladmin ping >/dev/null 2>&1; then
    $SUDO service mariadb start || { $SUDO mysqld_safe >/dev/null 2>&1 & }
    for _ in $(seq 30); do $SUDO mysqladmin ping >/dev/null 2>&1 && break; sleep 1; done
  fi
  $SUDO mysql -uroot < src/Database/aldevio.sql
}

case "${1:-start}" in
  test)
    prepare
    dotnet build tests/AldeVio.Tests
    set +e
    LANG=th_TH.UTF-8 xvfb-run -a -s "-screen 0 1600x1200x24" dotnet test tests/AldeVio.Tests --no-build 2>&1 | tee /tmp/aldevio-test.log
    rc=${PIPESTATUS[0]}
    set -e
    line=$(grep -E '(Passed|Failed)!' /tmp/aldevio-test.log | tail -1)
    passed=$(sed -nE 's/.*Passed: *([0-9]+).*/\1/p' <<<"$line"); failed=$(sed -nE 's/.*Failed: *([0-9]+),.*/\1/p' <<<"$line")
    echo "${passed:-0} passed, ${failed:-0} failed"
    exit $rc ;;
  start)
    prepare
    dotnet build src/AldeVio.vbproj
    if [ -n "$DISPLAY" ]; then LANG=th_TH.UTF-8 exec mono src/bin/Debug/net48/AldeVio.exe
    else LANG=th_TH.UTF-8 exec xvfb-run -a -s "-screen 0 1600x1200x24" mono src/bin/Debug/net48/AldeVio.exe; fi ;;
  *) echo "usage: $0 [test|start]"; exit 2 ;;
esac
