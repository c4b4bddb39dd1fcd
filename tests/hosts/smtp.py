# SMTP hosts on 127.0.0.1 for PopTester's tests: port 2525 offers AUTH (user test, password
# secret), port 25 takes mail without it (the MX path). Each message is stored as a file in
# DIR/<port>/, with the envelope recipients on a first X-Envelope-To line.
# Usage: /usr/bin/python3 smtp.py DIR
import os, sys, time, uuid
from aiosmtpd.controller import Controller
from aiosmtpd.smtp import AuthResult, LoginPassword


class Store:
    def __init__(self, folder):
        self.folder = folder
        os.makedirs(folder, exist_ok=True)

    async def handle_DATA(self, server, session, envelope):
        with open(os.path.join(self.folder, uuid.uuid4().hex + ".eml"), "wb") as f:
            f.write(b"X-Envelope-To: " + ",".join(envelope.rcpt_tos).encode() + b"\r\n")
            f.write(envelope.original_content)
        return "250 Message accepted"


def login(server, session, envelope, mechanism, auth_data):
    ok = isinstance(auth_data, LoginPassword) and (auth_data.login, auth_data.password) == (b"test", b"secret")
    return AuthResult(success=ok, handled=False)


folder = sys.argv[1]
Controller(Store(os.path.join(folder, "2525")), hostname="127.0.0.1", port=2525,
           authenticator=login, auth_require_tls=False).start()
Controller(Store(os.path.join(folder, "25")), hostname="127.0.0.1", port=25).start()
while True:
    time.sleep(3600)
