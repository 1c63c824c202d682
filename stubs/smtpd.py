"""Stand-in mail server for Report.sendEmail, on this machine only.

Listens on localhost:2525 (the port of the program's app.config), offers STARTTLS with a
self-signed certificate for localhost that is added to Mono's trust store, accepts the login the
program sends and keeps each message in a Maildir folder (default /tmp/weltezo-mail).
Run it with Debian's python3 and python3-aiosmtpd: /usr/bin/python3 stubs/smtpd.py [maildir]
"""
import os
import ssl
import subprocess
import sys
import time

from aiosmtpd.controller import Controller
from aiosmtpd.handlers import Mailbox
from aiosmtpd.smtp import AuthResult

MAILDIR = sys.argv[1] if len(sys.argv) > 1 else "/tmp/weltezo-mail"
CERTDIR = "/tmp/weltezo-smtpd"
CERT, KEY = CERTDIR + "/cert.pem", CERTDIR + "/key.pem"


def make_certificate():
    os.makedirs(CERTDIR, exist_ok=True)
    if not os.path.exists(CERT):
        subprocess.run(["openssl", "req", "-x509", "-newkey", "rsa:2048", "-nodes", "-days", "3650",
                        "-subj", "/CN=localhost", "-addext", "subjectAltName=DNS:localhost",
                        "-keyout", KEY, "-out", CERT], check=True, capture_output=True)
    # Mono's SmtpClient checks the server's certificate against Mono's own store.
    subprocess.run(["cert-sync"] + ([] if os.geteuid() == 0 else ["--user"]) + [CERT],
                   check=True, capture_output=True)


def accept_login(server, session, envelope, mechanism, auth_data):
    print("login " + auth_data.login.decode(), flush=True)
    return AuthResult(success=True)


def main():
    make_certificate()
    context = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
    context.load_cert_chain(CERT, KEY)
    # Mono's TLS client offers only signature algorithms that OpenSSL 3 refuses at its default level.
    context.set_ciphers("DEFAULT@SECLEVEL=0")
    controller = Controller(Mailbox(MAILDIR), hostname="localhost", port=2525, tls_context=context,
                            authenticator=accept_login, auth_require_tls=True)
    controller.start()
    print("mail stand-in on localhost:2525, Maildir " + MAILDIR, flush=True)
    try:
        while True:
            time.sleep(3600)
    finally:
        controller.stop()


if __name__ == "__main__":
    main()
