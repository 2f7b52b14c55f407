"""The mail server for the log viewer's e-mail test: a real SMTP server (aiosmtpd) on port 587
that offers STARTTLS with the given certificate, takes the log sender's login and saves each
message it receives as a .eml file in the folder.

usage: python3 smtpserver.py FOLDER CERT KEY [PORT]"""
import os
import ssl
import sys
import time
import uuid
from aiosmtpd.controller import Controller
from aiosmtpd.smtp import AuthResult

folder, cert, key = sys.argv[1:4]
port = int(sys.argv[4]) if len(sys.argv) > 4 else 587


class SaveMessages:
    async def handle_DATA(self, server, session, envelope):
        with open(os.path.join(folder, uuid.uuid4().hex + ".eml"), "wb") as f:
            f.write(envelope.original_content)
        return "250 Message accepted"


def check_login(server, session, envelope, mechanism, auth_data):
    return AuthResult(success=auth_data.login == b"logs.sender@mail.example")


context = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
context.load_cert_chain(cert, key)
# Mono's TLS client offers only older signature algorithms, which OpenSSL's default level refuses.
context.set_ciphers("DEFAULT:@SECLEVEL=0")
controller = Controller(SaveMessages(), hostname="localhost", port=port, tls_context=context,
                        require_starttls=True, authenticator=check_login, auth_require_tls=True)
controller.start()
while True:
    time.sleep(3600)
