"""Stand-in for Gmail's SMTP server (smtp.gmail.com port 587), for trying and testing VMail here.

Usage: /usr/bin/python3 server.py ACCOUNT PASSWORD FOLDER
Listens on 127.0.0.1:587, requires STARTTLS (cert.pem and key.pem beside this file), accepts
AUTH only for ACCOUNT with PASSWORD (any other login gets 535) and stores each accepted
message as a .eml file in FOLDER.
"""
import os, signal, ssl, sys, time
from aiosmtpd.controller import Controller
from aiosmtpd.smtp import AuthResult, LoginPassword

account, password, folder = sys.argv[1:4]
here = os.path.dirname(os.path.abspath(__file__))
context = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
context.set_ciphers("DEFAULT:@SECLEVEL=0")
context.load_cert_chain(os.path.join(here, "cert.pem"), os.path.join(here, "key.pem"))


def check(server, session, envelope, mechanism, data):
    ok = isinstance(data, LoginPassword) and data.login == account.encode() and data.password == password.encode()
    return AuthResult(success=ok, handled=False)


class Store:
    async def handle_DATA(self, server, session, envelope):
        os.makedirs(folder, exist_ok=True)
        with open(os.path.join(folder, "%d.eml" % time.time_ns()), "wb") as f:
            f.write(envelope.original_content)
        return "250 OK"


Controller(Store(), hostname="127.0.0.1", port=587, tls_context=context, require_starttls=True,
           authenticator=check, auth_require_tls=True).start()
signal.sigwait([signal.SIGTERM, signal.SIGINT])
