#!/usr/bin/python3
"""Stand-in for the Z-NET4 CPUs (Z-TWS4 family, Z-MINIRTU, Z-TWS5, S6001, Z-PASS2S ...): their HTTP commands
and their FTP and SFTP sides.

The CPUs are devices that cannot be had here. This serves on 127.0.0.1, over one folder that is the device's
file system (ROOT), what ZNET's clients ask of it (014 Http.vb, Landador's ClientFTP):
- HTTP: `/goform/<command>?...` (the commands live in the modules beside this file, each registered with
  @comando), and GET/PUT of the files of the web root; every request needs one of the HTTP users (Basic
  authentication, asked with a 401 as the device's web server does);
- FTP (Debian's pyftpdlib, with the device's replies of stubs/tws-ftp) over ROOT, for the FTP users;
- SFTP (Debian's paramiko, sftp.py beside this file) over ROOT, for the same users (the RT and cyber-security CPUs);
- the modules on the CPU's bus: one register bank per module address, seeded from the JSON of the Modbus
  stand-in (stubs/modbus-device, whose banks and rules are used as they are); address 0 is the CPU's own I/O.
State (statuses, clock, address settings, banks) lives in the process; files live in ROOT.

    /usr/bin/python3 stubs/tws-device/tws_device.py ROOT [--http 80] [--ftp 21] [--sftp PORT] [--utente user:123456 ...]
        [--ftp-utente user:123456 ...] [--seme SEED.json ...] [--modello Z-TWS5] [--durata SECONDS]

--http/--ftp/--sftp 0 take a free port. Once it listens it prints "http 127.0.0.1:PORT" and "ftp 127.0.0.1:PORT"
(and "sftp 127.0.0.1:PORT" when --sftp is given).
It stops by itself after --durata seconds (default: never), or when killed.
"""
import argparse
import base64
import os
import sys
import threading
import urllib.parse
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer

QUI = os.path.dirname(os.path.abspath(__file__))
sys.path[:0] = [os.path.join(QUI, '..', 'modbus-device'), os.path.join(QUI, '..', 'tws-ftp')]

import modbus_device  # noqa: E402  banks of the modules on the bus
import tws_ftp  # noqa: E402  the device's FTP replies

COMANDI = {}
# the device's folders, as ZNET reaches them by FTP: /log (the root of Download avanzato) with /log/conf (the
# configuration sent, CONFIG.zip of Upload zip to target and File > Apri ZTWS), /data (the root of RT and
# cyber-security units), /home/config, /workspace (where a Z-TWS5's first Config to TWS puts its ZnetProject), /config,
# /WEB (web pages)
CARTELLE = ('log/conf', 'data', 'home/config', 'workspace', 'config', 'WEB')
sys.modules.setdefault('tws_device', sys.modules[__name__])  # the command modules import this one


def comando(nome):
    """Registers f(dispositivo, parametri) -> reply text as the HTTP command /goform/<nome>."""
    def registra(f):
        COMANDI[nome.lower()] = f
        return f
    return registra


class Dispositivo:
    """The device's state; the command modules keep theirs in its attributes."""

    def __init__(self, radice, utenti_http, utenti_ftp):
        self.radice = os.path.abspath(radice)
        self.utenti_http = utenti_http
        self.utenti_ftp = utenti_ftp
        self.banchi = modbus_device.banchi
        self.lock = threading.RLock()
        self.al_riavvio = []  # f(dispositivo) called when the device restarts
        self.modello = 'Z-TWS4'  # the CPU it stands for (--modello), where its replies differ
        file.avvia(self)  # the device's folders; what a restart makes of a configuration sent


import stato  # noqa: E402,F401  TWS/PLC status, clock, address settings
import bus  # noqa: E402,F401  module variables, CPU I/O
import file  # noqa: E402,F401  configuration files


class Gestore(BaseHTTPRequestHandler):
    dispositivo = None

    def log_message(self, *args):
        pass

    def rispondi(self, codice, testo, corpo=b''):
        self.send_response(codice, testo)
        if codice == 401:
            self.send_header('WWW-Authenticate', 'Basic realm="TWS"')
        self.send_header('Content-Type', 'text/html')
        self.send_header('Content-Length', str(len(corpo)))
        self.end_headers()
        self.wfile.write(corpo)

    def autorizzato(self):
        a = self.headers.get('Authorization', '')
        if a.startswith('Basic '):
            utente, _, password = base64.b64decode(a[6:]).decode('latin-1').partition(':')
            if (utente, password) in self.dispositivo.utenti_http:
                return True
        self.rispondi(401, 'Unauthorized', b'Unauthorized')
        return False

    def percorso(self):
        p = urllib.parse.unquote(urllib.parse.urlsplit(self.path).path).lstrip('/')
        return os.path.join(self.dispositivo.radice, os.path.normpath('/' + p).lstrip('/'))

    def do_GET(self):
        if not self.autorizzato():
            return
        u = urllib.parse.urlsplit(self.path)
        if u.path.lower().startswith('/goform/'):
            f = COMANDI.get(u.path[8:].lower())
            if f is None:
                return self.rispondi(404, 'Not Found', b'Not Found')
            parametri = dict(urllib.parse.parse_qsl(u.query, keep_blank_values=True))
            with self.dispositivo.lock:
                testo = f(self.dispositivo, parametri)
            return self.rispondi(200, 'OK', testo.encode('latin-1'))
        p = self.percorso()
        if not os.path.isfile(p):
            return self.rispondi(404, 'Not Found', b'Not Found')
        with open(p, 'rb') as f:
            self.rispondi(200, 'OK', f.read())

    def do_PUT(self):
        if not self.autorizzato():
            return
        dati = self.rfile.read(int(self.headers.get('Content-Length', 0)))
        p = self.percorso()
        os.makedirs(os.path.dirname(p), exist_ok=True)
        with open(p, 'wb') as f:
            f.write(dati)
        self.rispondi(200, 'OK', b'OK')


def coppie(valori):
    return (tuple(v.split(':', 1)) for v in valori)


def main():
    a = argparse.ArgumentParser(description=__doc__.splitlines()[0])
    a.add_argument('radice')
    a.add_argument('--http', type=int, default=80)
    a.add_argument('--ftp', type=int, default=21)
    a.add_argument('--sftp', type=int)
    a.add_argument('--utente', action='append', default=[])
    a.add_argument('--ftp-utente', action='append', default=[])
    a.add_argument('--seme', action='append', default=[])
    a.add_argument('--modello', default='Z-TWS4')
    a.add_argument('--durata', type=float)
    o = a.parse_args()
    for cartella in CARTELLE:
        os.makedirs(os.path.join(o.radice, cartella), exist_ok=True)
    for seme in o.seme:
        modbus_device.carica(seme)
    d = Dispositivo(o.radice, set(coppie(o.utente or ['user:123456'])), dict(coppie(o.ftp_utente or ['user:123456'])))
    d.modello = o.modello
    Gestore.dispositivo = d
    http = ThreadingHTTPServer(('127.0.0.1', o.http), Gestore)
    http.daemon_threads = True
    aut = tws_ftp.Autorizzazioni()
    for utente, password in d.utenti_ftp.items():
        aut.add_user(utente, password, d.radice, perm='elradfmwMT')
    tws_ftp.Dispositivo.authorizer = aut
    ftp = tws_ftp.FTPServer(('127.0.0.1', o.ftp), tws_ftp.Dispositivo)
    print('http 127.0.0.1:%d' % http.server_address[1], flush=True)
    print('ftp 127.0.0.1:%d' % ftp.socket.getsockname()[1], flush=True)
    if o.sftp is not None:
        import sftp
        print('sftp 127.0.0.1:%d' % sftp.avvia(d, o.sftp), flush=True)
    threading.Thread(target=http.serve_forever, daemon=True).start()
    if o.durata:
        threading.Timer(o.durata, lambda: os._exit(0)).start()
    ftp.serve_forever()


if __name__ == '__main__':
    main()
