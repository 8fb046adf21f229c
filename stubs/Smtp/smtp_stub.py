# Stand-in for the mail server smtp.posta.example (can't be had here): an SMTP server on 127.0.0.1
# that accepts any login (AUTH PLAIN/LOGIN without TLS: 016's MailKit client logs in on every
# send) and writes each mail it receives to a folder as <time>-<n>.eml, with Debian's
# python3-aiosmtpd. Usage: smtp_stub.py PORT FOLDER
import itertools
import pathlib
import sys
import threading
import time

from aiosmtpd.controller import Controller
from aiosmtpd.smtp import AuthResult


class SalvaInCartella:
    def __init__(self, cartella):
        self.cartella = cartella
        self.numero = itertools.count(1)

    async def handle_DATA(self, server, session, envelope):
        nome = "%s-%d.eml" % (time.strftime("%Y%m%d-%H%M%S"), next(self.numero))
        (self.cartella / nome).write_bytes(envelope.original_content or envelope.content)
        return "250 Messaggio ricevuto"


def accetta_login(server, session, envelope, mechanism, auth_data):
    return AuthResult(success=True)


def main():
    port, cartella = int(sys.argv[1]), pathlib.Path(sys.argv[2])
    cartella.mkdir(parents=True, exist_ok=True)
    Controller(SalvaInCartella(cartella), hostname="127.0.0.1", port=port,
               authenticator=accetta_login, auth_require_tls=False).start()
    threading.Event().wait()


if __name__ == "__main__":
    main()
