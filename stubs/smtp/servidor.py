# Stand-in for the mail server mail.empresa.example that PrilaTor sends through
# (Funciones.EnviarCorreoElectronico: port 25, STARTTLS, user and password). It only configures
# Debian's aiosmtpd: listens on 127.0.0.1:25, offers STARTTLS with the given certificate, accepts
# any user and password, and stores every message it receives in the Maildir given.
# Usage (start.sh does this): /usr/bin/python3 servidor.py MAILDIR CERT KEY
import ssl
import sys
import time

from aiosmtpd.controller import Controller
from aiosmtpd.handlers import Mailbox
from aiosmtpd.smtp import AuthResult

maildir, cert, key = sys.argv[1:4]
tls = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
tls.load_cert_chain(cert, key)
# Mono's SmtpClient starts TLS 1.0 only, which OpenSSL's default settings refuse.
tls.minimum_version = ssl.TLSVersion.TLSv1
tls.set_ciphers("DEFAULT:@SECLEVEL=0")
Controller(Mailbox(maildir), hostname="127.0.0.1", port=25,
           tls_context=tls, require_starttls=True, auth_required=True, auth_require_tls=True,
           authenticator=lambda *args: AuthResult(success=True)).start()
while True:
    time.sleep(3600)
