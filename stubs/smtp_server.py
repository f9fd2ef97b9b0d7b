#!/usr/bin/python3
# Stand-in for the mail servers mail.aoba-kobo.example and mail.coffeeware.example, which can't be
# had here: Debian's aiosmtpd on 127.0.0.1:587 with STARTTLS, accepting any login and storing
# each message it receives in FOLDER/Maildir. FOLDER holds its certificate (cert.pem, key.pem).
# Usage: smtp_server.py FOLDER
import os
import signal
import ssl
import sys

from aiosmtpd.controller import Controller
from aiosmtpd.handlers import Mailbox
from aiosmtpd.smtp import AuthResult

folder = sys.argv[1]
context = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
# Mono's TLS client is refused at OpenSSL's default security level.
context.set_ciphers("DEFAULT@SECLEVEL=0")
context.load_cert_chain(os.path.join(folder, "cert.pem"), os.path.join(folder, "key.pem"))


def accept_login(server, session, envelope, mechanism, auth_data):
    return AuthResult(success=True)


controller = Controller(Mailbox(os.path.join(folder, "Maildir")), hostname="127.0.0.1", port=587,
                        tls_context=context, require_starttls=True, authenticator=accept_login)
controller.start()
print("smtp_server.py: listening on 127.0.0.1:587, mail kept in " + os.path.join(folder, "Maildir"), flush=True)
signal.sigwait({signal.SIGINT, signal.SIGTERM})
controller.stop()
