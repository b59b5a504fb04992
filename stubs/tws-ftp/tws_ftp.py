#!/usr/bin/python3
"""Stand-in for the FTP side of the Z-TWS device, where the web page editor (015) uploads its pages.

Debian's pyftpdlib (python3-pyftpdlib) serves a folder on 127.0.0.1, holding the device's /WEB/ folder. The
replies that the editor compares are worded as the device words them: "550 Error opening file." when a file
can't be opened (RETR/STOR), "550 DELE Failed." when a delete fails, "530 Login incorrect." for a wrong user or
password. Everything else is pyftpdlib's own.

    /usr/bin/python3 stubs/tws-ftp/tws_ftp.py ROOT [--porta 21] [--utente admin] [--password admin]

With --porta 0 it takes a free port. It prints "127.0.0.1:PORT" once it listens.
"""
import argparse
import os

from pyftpdlib.authorizers import AuthenticationFailed, DummyAuthorizer
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer

# the device's wording of the replies whose code pyftpdlib gives with its own text
RISPOSTE = {'RETR': '550 Error opening file.', 'STOR': '550 Error opening file.', 'DELE': '550 DELE Failed.',
            'PASS': '530 Login incorrect.'}


class Autorizzazioni(DummyAuthorizer):
    def validate_authentication(self, username, password, handler):
        try:
            super().validate_authentication(username, password, handler)
        except AuthenticationFailed:
            raise AuthenticationFailed('Login incorrect.')


class Dispositivo(FTPHandler):
    auth_failed_timeout = 0.1

    def process_command(self, cmd, *args, **kwargs):
        self._comando = cmd
        super().process_command(cmd, *args, **kwargs)

    def respond(self, resp, *args, **kwargs):
        r = RISPOSTE.get(getattr(self, '_comando', None))
        if r and resp[:4] == r[:4]:
            resp = r
        super().respond(resp, *args, **kwargs)


def main():
    a = argparse.ArgumentParser(description=__doc__.splitlines()[0])
    a.add_argument('radice')
    a.add_argument('--porta', type=int, default=21)
    a.add_argument('--utente', default='admin')
    a.add_argument('--password', default='admin')
    o = a.parse_args()
    os.makedirs(os.path.join(o.radice, 'WEB'), exist_ok=True)
    aut = Autorizzazioni()
    aut.add_user(o.utente, o.password, o.radice, perm='elradfmwMT')
    Dispositivo.authorizer = aut
    server = FTPServer(('127.0.0.1', o.porta), Dispositivo)
    print('127.0.0.1:%d' % server.socket.getsockname()[1], flush=True)
    server.serve_forever()


if __name__ == '__main__':
    main()
