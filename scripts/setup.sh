#!/usr/bin/env bash
# Installs what is missing, starts PostgreSQL and the mail stand-in, loads the database, builds
# the program and the reportes.exe stand-in. Sourced by scripts/test.sh and scripts/start.sh.
# PRILATOR_DB names the database (default prilator).
set -euo pipefail
ROOT=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
DB=${PRILATOR_DB:-prilator}
unset LC_ALL
export LANG=C.UTF-8 DOTNET_CLI_TELEMETRY_OPTOUT=1 DOTNET_NOLOGO=1
PKGS="mono-complete ca-certificates-mono xvfb xauth postgresql python3-aiosmtpd openssl"
if ! dpkg -s $PKGS >/dev/null 2>&1; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $PKGS >/dev/null
fi
PGVER=$(ls /usr/lib/postgresql | sort -n | tail -1)
pg_lsclusters -h | grep -q "^$PGVER main" || pg_createcluster "$PGVER" main >/dev/null
# The program connects to 127.0.0.1: listen there, whether or not /etc/hosts names localhost.
echo "listen_addresses = '127.0.0.1'" > "/etc/postgresql/$PGVER/main/conf.d/prilator.conf"
# A postmaster ended with the session leaves its socket's lock file, which stops the next start.
if ! pg_lsclusters -h | grep -q "^$PGVER main [0-9]* online"; then
  rm -f /var/run/postgresql/.s.PGSQL.*.lock
  pg_ctlcluster "$PGVER" main start || true
fi
for i in $(seq 60); do pg_isready -q -h 127.0.0.1 && break; sleep 1; done
pg_isready -h 127.0.0.1 || { tail -5 "/var/log/postgresql/postgresql-$PGVER-main.log"; exit 1; }
bash "$ROOT/db/load.sh" "$DB"
(exec 3<>/dev/tcp/127.0.0.1/25) 2>/dev/null || bash "$ROOT/stubs/smtp/start.sh" /tmp/prilator-mail
# The code keeps Windows paths (MONO_IOMAP) and writes numbers into SQL with ToString: a Spanish
# culture whose decimal separator is '.' and whose dates are dd/MM/yyyy (es-MX).
export MONO_IOMAP=all LANG=es_MX.UTF-8
dotnet build "$ROOT/src/PrilaTor.vbproj" -c Release -v q -nologo
# reportes.exe is started as c:\PrilaTor\reportes.exe: Mono looks for /PrilaTor/reportes.exe.
dotnet build "$ROOT/stubs/reportes/reportes.vbproj" -c Release -v q -nologo -o /PrilaTor
APP="$ROOT/src/bin/Release/net48"

# The folder the program runs in: config.conf (six Base64 lines: database, server, port, user,
# password, ODBC name), the documents, guarantees and images folders, and the drive letters the
# code names (c:\PrilaTor\, D:\) as folders of the working directory.
prepara_carpeta() {
  local d=$1
  for v in "$DB" 127.0.0.1 5432 prilator prilator "odbc_$DB"; do printf %s "$v" | base64 -w0; echo; done > "$d/config.conf"
  mkdir -p "$d/c:" "$d/D:" "$d/documentos" "$d/Garantias/Notificaciones" "$d/imagenes"
  ln -sfn /PrilaTor "$d/c:/PrilaTor"
  cp "$ROOT/stubs/LOGOTIPO.jpg" "$d/"'D:\\LOGOTIPO.jpg'
}
prepara_carpeta "$APP"
