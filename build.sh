#!/usr/bin/env bash
# bash build.sh test : MariaDB up with the schema, build, the web stand-in, all tests (xunit under Mono)
# bash build.sh run  : MariaDB up with the schema, build, the web stand-in, the program under Mono
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
PORT=18080

carrega_banco() {  # $1 database, $2... schema files; made anew when $RECRIA is set
  if [ -n "${RECRIA:-}" ]; then mariadb -e "DROP DATABASE IF EXISTS $1"; fi
  if ! mariadb -e "USE $1" 2>/dev/null; then
    mariadb -e "CREATE DATABASE $1 CHARACTER SET utf8mb4"
    for f in "${@:2}"; do mariadb "$1" < "$f"; done
  fi
}

maquina() {  # Mono's registry lacks Windows' MachineGuid, which identifies the terminal
  local d=/etc/mono/registry/LocalMachine/software/microsoft/cryptography
  [ -f $d/values.xml ] || { mkdir -p $d; printf '<values>\n<value name="MachineGuid" type="string">%s</value>\n</values>\n' "$(cat /etc/machine-id 2>/dev/null || hostname)" > $d/values.xml; }
}

banco() {
  maquina
  service mariadb start >/dev/null 2>&1 || service mysql start >/dev/null
  grep -q "mysql.softhouse.example" /etc/hosts || echo "127.0.0.1 mysql.softhouse.example" >> /etc/hosts
  carrega_banco veltatia src/Banco/veltatia.sql
  carrega_banco gdmodelo2 src/Banco/veltatia.sql stubs/gdmodelo2.sql
}

certificado() {  # $1 folder: the WhatsApp Web stand-in's certificate, made once for this machine, which trusts it (Mono too)
  local k=/etc/ssl/private/teltalio-whatsapp.key c=/usr/local/share/ca-certificates/teltalio-whatsapp.crt
  if [ ! -f $k ] || [ ! -f $c ]; then
    # a subject of its own: Mono finds the issuer in its store by subject, and keeps certificates made before
    openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=web.whatsapp.com/O=TeltaLio stand-in $(date +%s)" \
      -addext "subjectAltName=DNS:web.whatsapp.com" -keyout $k -out $c 2>/dev/null
    update-ca-certificates >/dev/null 2>&1
  fi
  openssl pkcs12 -export -legacy -passout pass: -inkey $k -in $c -out "$1/whatsapp.pfx"
}

standin() {
  dotnet build stubs/WebStandIn -v q -nologo >/dev/null
  certificado stubs/WebStandIn/bin/Debug/net48
  if ! (exec 3<>/dev/tcp/127.0.0.1/$PORT) 2>/dev/null; then
    nohup mono stubs/WebStandIn/bin/Debug/net48/WebStandIn.exe $PORT > /tmp/webstandin.log 2>&1 &
    for _ in $(seq 1 50); do (exec 3<>/dev/tcp/127.0.0.1/$PORT) 2>/dev/null && break; sleep 0.2; done
  fi
  export http_proxy=http://127.0.0.1:$PORT
}

case "${1:-test}" in
  test)
    banco
    RECRIA=1 carrega_banco veltatia_teste src/Banco/veltatia.sql
    mariadb -e "GRANT ALL PRIVILEGES ON veltatia_teste.* TO 'veltatia'@'localhost'; GRANT ALL PRIVILEGES ON veltatia_teste.* TO 'veltatia'@'%'"
    dotnet build tests/TeltaLio.Tests -nologo -v q
    standin
    xvfb-run -a -s "-screen 0 1400x900x24" dotnet test tests/TeltaLio.Tests --no-build -nologo
    ;;
  run)
    banco
    dotnet build src -nologo -v q
    standin
    ini=src/bin/Debug/net48/Veltatia.ini
    [ -f "$ini" ] || printf '[Veltatia]\nIPServidor=localhost\nBDCliente=veltatia\n' > "$ini"
    cd src/bin/Debug/net48
    export LANG=pt_BR.UTF-8  # numbers and dates as on a Brazilian desktop
    # Under Xvfb a window manager activates the windows, as on a desktop.
    if [ -n "${DISPLAY:-}" ]; then mono TeltaLio.exe; else xvfb-run -a -s "-screen 0 1400x900x24" bash -c '(openbox || true) & mono TeltaLio.exe'; fi
    ;;
  *) echo "usage: bash build.sh test|run" >&2; exit 2 ;;
esac
