# SMTP server stand-in: the mail server that the SMTP trace listener (001) sends to, on loopback.
# Debian's aiosmtpd; each message received is written as <n>.eml into the folder given, with the
# envelope and the AUTH LOGIN user (if any) in X-Envelope-* headers. Recipients outside
# SMTP_DOMAIN (default example.test) are refused with 550; AUTH LOGIN takes the user and password
# in SMTP_USERS ("user:password,...").
import os, sys, time
from aiosmtpd.controller import Controller
from aiosmtpd.smtp import AuthResult

folder, port = sys.argv[1], int(sys.argv[2])
domain = os.environ.get("SMTP_DOMAIN", "example.test")
users = dict(u.split(":", 1) for u in os.environ.get("SMTP_USERS", "").split(",") if ":" in u)
os.makedirs(folder, exist_ok=True)


def authenticator(server, session, envelope, mechanism, auth_data):
    ok = users.get(auth_data.login.decode()) == auth_data.password.decode()
    return AuthResult(success=ok, handled=False, auth_data=auth_data.login.decode())  # a refusal answers 535


class Handler:
    async def handle_RCPT(self, server, session, envelope, address, rcpt_options):
        if not address.lower().endswith("@" + domain):
            return "550 recipient refused"
        envelope.rcpt_tos.append(address)
        return "250 OK"

    async def handle_DATA(self, server, session, envelope):
        login = session.auth_data or ""
        head = "X-Envelope-From: %s\r\nX-Envelope-To: %s\r\nX-Auth-Login: %s\r\n" % (
            envelope.mail_from, ",".join(envelope.rcpt_tos), login)
        name = os.path.join(folder, "%d.eml" % time.time_ns())
        with open(name, "wb") as f:
            f.write(head.encode() + envelope.original_content)
        return "250 Message accepted"


controller = Controller(Handler(), hostname="127.0.0.1", port=port, authenticator=authenticator,
                        auth_require_tls=False, auth_exclude_mechanism=["PLAIN"])
controller.start()
try:
    while True:
        time.sleep(3600)
finally:
    controller.stop()
