#!/bin/bash
# IMOB2011: instala o que falta, sobe o MariaDB com sql/ carregado, compila e
#   ./run.sh test   roda os testes (xunit sob Mono, em Xvfb)
#   ./run.sh start  abre o programa (argumentos seguintes vão para ele, ex.: /u:login /s:senha)
set -euo pipefail
cd "$(dirname "$0")"
export LANG=pt_BR.UTF-8 MONO_IOMAP=all DOTNET_CLI_TELEMETRY_OPTOUT=1 DOTNET_NOLOGO=1

instalar() {
  local falta=""
  for p in mono-runtime libmono-system-windows-forms4.0-cil libmono-system-data4.0-cil libmono-system-data-datasetextensions4.0-cil \
           libmono-system-xml-linq4.0-cil libmono-system-runtime-serialization4.0-cil mono-devel \
           mariadb-server mariadb-client xvfb xauth xdotool; do
    dpkg -s "$p" >/dev/null 2>&1 || falta="$falta $p"
  done
  if [ -n "$falta" ]; then
    apt-get update -q
    DEBIAN_FRONTEND=noninteractive apt-get install -y -q $falta
  fi
}

banco() {
  if ! mysqladmin ping --silent 2>/dev/null; then
    service mariadb start >/dev/null
    for _ in $(seq 60); do mysqladmin ping --silent 2>/dev/null && break; sleep 1; done
  fi
  mysql < sql/nss.sql
  mysql < sql/patrimonio.sql
  mysql -e "CREATE DATABASE IF NOT EXISTS patrimonio_1 CHARACTER SET utf8mb4"
  mysql patrimonio_1 < sql/empresa.sql
  mysql patrimonio_1 < sql/patrimonio_1.sql
  mysql -e "CREATE USER IF NOT EXISTS 'imob'@'localhost' IDENTIFIED BY 'imob';
            CREATE USER IF NOT EXISTS 'imob'@'127.0.0.1' IDENTIFIED BY 'imob';
            GRANT ALL ON *.* TO 'imob'@'localhost'; GRANT ALL ON *.* TO 'imob'@'127.0.0.1';"
}

instalar
banco
case "${1:-}" in
  test)
    dotnet build tests/IMOB2011.Tests.vbproj -c Release -v q -nologo
    runner=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net4*/ | tail -n 1)
    # Uma execução do Mono por classe de teste: sob o Mono, o estado das janelas modais de uma
    # classe pode vazar para a seguinte no mesmo processo.
    status=0
    : > /tmp/imob-testes.log
    for classe in $(grep -ho '^Public Class [A-Za-z]*Tests' tests/*.vb | awk '{print $3}'); do
      xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner/xunit.console.exe" \
        tests/bin/Release/net48/IMOB2011.Tests.dll -noshadow -parallel none -class "IMOB2011.Tests.$classe" |
        tee -a /tmp/imob-testes.log
      [ "${PIPESTATUS[0]}" -eq 0 ] || status=1
    done
    grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*' /tmp/imob-testes.log |
      awk -F'[:,] *' '{t += $2; f += $4 + $6} END {print t - f " passed, " f " failed"}'
    exit "$status"
    ;;
  start)
    shift
    dotnet build src/IMOB2011.vbproj -c Release -v q -nologo
    if [ -z "${DISPLAY:-}" ]; then
      exec xvfb-run -a -s "-screen 0 1280x1024x24" mono src/bin/Release/net48/IMOB2011.exe "$@"
    fi
    exec mono src/bin/Release/net48/IMOB2011.exe "$@"
    ;;
  *) echo "uso: ./run.sh test | ./run.sh start [/u:login /s:senha]"; exit 2 ;;
esac
