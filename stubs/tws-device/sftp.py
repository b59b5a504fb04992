"""SFTP side of the CPU stand-in (tws_device.py): Debian's paramiko (python3-paramiko) serves the device's folder.

Written from what ZNET's SFTP client (008 SFTP/ClientSFTP.vb, on SSH.NET) asks of an RT or cyber-security CPU: a
password login with the users and passwords of the FTP side (a wrong one is refused, which SSH.NET reports as
"Permission denied (password)."), then the SFTP subsystem over ROOT: list (with "." and ".."), enter, stat,
download, upload, rename, delete, make and remove a folder. The errors are paramiko's mapping of the file system's
(a missing file answers "No such file", which AsyncOp compares). The host key is made at start.
"""
import os
import socket
import threading

import paramiko


class Accesso(paramiko.ServerInterface):
    """The login: a password of the FTP users, one session with the sftp subsystem."""

    def __init__(self, dispositivo):
        self.dispositivo = dispositivo

    def get_allowed_auths(self, username):
        return 'password'

    def check_auth_password(self, username, password):
        if self.dispositivo.utenti_ftp.get(username) == password:
            return paramiko.AUTH_SUCCESSFUL
        return paramiko.AUTH_FAILED

    def check_channel_request(self, kind, chanid):
        if kind == 'session':
            return paramiko.OPEN_SUCCEEDED
        return paramiko.OPEN_FAILED_ADMINISTRATIVELY_PROHIBITED


class File(paramiko.SFTPHandle):
    def stat(self):
        try:
            return paramiko.SFTPAttributes.from_stat(os.fstat(self.readfile.fileno()))
        except OSError as e:
            return paramiko.SFTPServer.convert_errno(e.errno)


def errore(f):
    """An OSError of the file system becomes the SFTP status of its errno."""
    def chiama(*args):
        try:
            return f(*args)
        except OSError as e:
            return paramiko.SFTPServer.convert_errno(e.errno)
    return chiama


class Cartella(paramiko.SFTPServerInterface):
    """The device's file system: SFTP paths are taken under the device's folder."""

    def __init__(self, server, *args, **kwargs):
        super().__init__(server, *args, **kwargs)
        self.radice = server.dispositivo.radice

    def locale(self, percorso):
        return os.path.join(self.radice, self.canonicalize(percorso).lstrip('/'))

    @errore
    def list_folder(self, percorso):
        p = self.locale(percorso)  # with "." and "..", as a Unix SFTP server lists them
        return [paramiko.SFTPAttributes.from_stat(os.stat(os.path.join(p, n)), n) for n in ['.', '..'] + os.listdir(p)]

    @errore
    def stat(self, percorso):
        return paramiko.SFTPAttributes.from_stat(os.stat(self.locale(percorso)))

    lstat = stat

    @errore
    def open(self, percorso, flags, attr):
        modo = ('rb', 'wb', 'r+b')[flags & (os.O_WRONLY | os.O_RDWR)]
        if flags & os.O_APPEND:
            modo = 'ab'
        f = os.fdopen(os.open(self.locale(percorso), flags, 0o644), modo)
        h = File(flags)
        h.readfile = h.writefile = f
        return h

    @errore
    def remove(self, percorso):
        os.remove(self.locale(percorso))
        return paramiko.SFTP_OK

    @errore
    def rename(self, vecchio, nuovo):
        os.rename(self.locale(vecchio), self.locale(nuovo))
        return paramiko.SFTP_OK

    @errore
    def mkdir(self, percorso, attr):
        os.mkdir(self.locale(percorso))
        return paramiko.SFTP_OK

    @errore
    def rmdir(self, percorso):
        os.rmdir(self.locale(percorso))
        return paramiko.SFTP_OK

    def chattr(self, percorso, attr):
        return paramiko.SFTP_OK


def avvia(dispositivo, porta):
    """Listens on 127.0.0.1:porta (0: a free port) and serves each connection in a thread; gives the port."""
    chiave = paramiko.RSAKey.generate(2048)
    s = socket.socket()
    s.setsockopt(socket.SOL_SOCKET, socket.SO_REUSEADDR, 1)
    s.bind(('127.0.0.1', porta))
    s.listen(8)

    def servi(conn):
        t = paramiko.Transport(conn)
        t.add_server_key(chiave)
        t.set_subsystem_handler('sftp', paramiko.SFTPServer, Cartella)
        try:
            t.start_server(server=Accesso(dispositivo))
        except (paramiko.SSHException, EOFError, OSError):
            t.close()

    def accetta():
        while True:
            threading.Thread(target=servi, args=(s.accept()[0],), daemon=True).start()
    threading.Thread(target=accetta, daemon=True).start()
    return s.getsockname()[1]
