#!/bin/bash
# Stand-in for the mail server mail.empresa.example that PrilaTor sends through
# (Funciones.EnviarCorreoElectronico). Sets the machine up and starts servidor.py in the
# background:
# - makes a small CA and a certificate for mail.empresa.example (openssl) if missing, in CERTDIR;
# - trusts that CA for Mono (update-ca-certificates runs Mono's cert-sync hook);
# - maps mail.empresa.example to 127.0.0.1 in /etc/hosts if not there yet;
# - starts the server on 127.0.0.1:25, storing each message it receives in the Maildir MAILDIR
#   (one file per message in MAILDIR/new), and writes its pid to MAILDIR/servidor.pid.
# Needs root and Debian's python3-aiosmtpd, openssl, ca-certificates-mono.
# Usage: stubs/smtp/start.sh MAILDIR [CERTDIR]   (CERTDIR defaults to /var/lib/prilator-smtp)
set -e
MAILDIR=$(realpath -m "$1")
CERTDIR=${2:-/var/lib/prilator-smtp}
HOST=mail.empresa.example

mkdir -p "$MAILDIR/cur" "$MAILDIR/new" "$MAILDIR/tmp" "$CERTDIR"
if [ ! -f "$CERTDIR/servidor.crt" ]; then
    openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=PrilaTor SMTP stand-in CA" \
        -keyout "$CERTDIR/ca.key" -out "$CERTDIR/ca.crt" 2>/dev/null
    openssl req -newkey rsa:2048 -nodes -subj "/CN=$HOST" \
        -keyout "$CERTDIR/servidor.key" -out "$CERTDIR/servidor.csr" 2>/dev/null
    printf 'subjectAltName=DNS:%s\nextendedKeyUsage=serverAuth\n' "$HOST" > "$CERTDIR/servidor.ext"
    openssl x509 -req -days 3650 -in "$CERTDIR/servidor.csr" -CA "$CERTDIR/ca.crt" -CAkey "$CERTDIR/ca.key" \
        -CAcreateserial -extfile "$CERTDIR/servidor.ext" -out "$CERTDIR/servidor.crt" 2>/dev/null
fi
if ! cmp -s "$CERTDIR/ca.crt" /usr/local/share/ca-certificates/prilator-smtp-ca.crt; then
    cp "$CERTDIR/ca.crt" /usr/local/share/ca-certificates/prilator-smtp-ca.crt
    update-ca-certificates >/dev/null 2>&1
fi
grep -q "[[:space:]]$HOST\([[:space:]]\|\$\)" /etc/hosts || echo "127.0.0.1 $HOST" >> /etc/hosts

nohup /usr/bin/python3 "$(dirname "$0")/servidor.py" "$MAILDIR" "$CERTDIR/servidor.crt" "$CERTDIR/servidor.key" \
    > "$MAILDIR/servidor.log" 2>&1 &
echo $! > "$MAILDIR/servidor.pid"
for i in $(seq 50); do
    (exec 3<>/dev/tcp/127.0.0.1/25) 2>/dev/null && exit 0
    sleep 0.2
done
echo "SMTP stand-in did not start, see $MAILDIR/servidor.log" >&2
exit 1
