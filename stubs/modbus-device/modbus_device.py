#!/usr/bin/python3
"""Stand-in for the Z-NET4 I/O modules (Z4AI, Z8AI, ZDIN ...) on a Modbus TCP line.

The real modules are devices that cannot be had here. This is a plain Modbus TCP slave on
127.0.0.1 with one register bank per module (unit id = module address). ZNET reaches it through
ComSer when the communication settings say Modbus TCP (Config.IsModbusTCP, Config.ParametriTcp
= 127.0.0.1 and the port given here). A unit id with no bank stays silent, as an empty bus
address does, so a scan finds only the modules seeded.

Function codes: 1, 2 (bits), 3, 4 (registers; input and holding registers share the bank),
5, 6, 15, 16 (writes). Others answer exception 01.

Usage: modbus_device.py PORT [SEED.json] [--durata SECONDS]
  PORT 0 picks a free port. The first line on stdout is "pronto 127.0.0.1:<port>".
  SEED.json: {"moduli": [{"indirizzo": 3, "registri": {"0": 1792, "1": 1283}, "bit": {"0": 1}, "stato": 15}]}
  with register/bit addresses as on the wire (0-based); register 0 is a module's identification
  (type in the high byte, firmware version in the low byte). Without a seed, unit 1 is empty.
  As the modules do, a configuration written at register + 64 takes effect at the reset, a write to
  the status register "stato": each register written at a + 64 since the last reset is then read at a.
  The slave stops by itself after --durata seconds (default 120), or when killed.
"""
import json
import socketserver
import struct
import sys
import threading

banchi = {}          # unit id -> {"reg": [65536 words], "bit": bytearray(65536)}
lock = threading.Lock()


def nuovo_banco():
    return {"reg": [0] * 65536, "bit": bytearray(65536), "stato": None, "eeprom": set()}


def scritto(b, ind):
    """After a register write: note an EEPROM image register, or load the image at a reset."""
    if ind >= 64:
        b["eeprom"].add(ind)
    elif ind == b["stato"]:
        for a in b["eeprom"]:
            b["reg"][a - 64] = b["reg"][a]
        b["eeprom"].clear()


def carica(percorso):
    with open(percorso, encoding="utf-8") as f:
        dati = json.load(f)
    for m in dati.get("moduli", []):
        b = banchi.setdefault(int(m["indirizzo"]), nuovo_banco())
        for a, v in m.get("registri", {}).items():
            b["reg"][int(a)] = int(v) & 0xFFFF
        for a, v in m.get("bit", {}).items():
            b["bit"][int(a)] = 1 if int(v) else 0
        if "stato" in m:
            b["stato"] = int(m["stato"])


def errore(fc, codice):
    return struct.pack(">BB", fc | 0x80, codice)


def esegui(b, pdu):
    """Answers one request PDU against bank b."""
    fc = pdu[0]
    if fc in (1, 2, 3, 4, 5, 6, 15, 16) and len(pdu) < 5:
        return errore(fc, 3)
    if fc in (1, 2, 3, 4):
        ind, n = struct.unpack(">HH", pdu[1:5])
        if n < 1 or n > (2000 if fc < 3 else 125):
            return errore(fc, 3)
        if ind + n > 65536:
            return errore(fc, 2)
        if fc >= 3:
            return struct.pack(">BB%dH" % n, fc, 2 * n, *b["reg"][ind:ind + n])
        dati = bytearray((n + 7) // 8)
        for i in range(n):
            if b["bit"][ind + i]:
                dati[i // 8] |= 1 << (i % 8)
        return bytes([fc, len(dati)]) + bytes(dati)
    if fc in (5, 6):
        ind, v = struct.unpack(">HH", pdu[1:5])
        if fc == 5:
            if v not in (0, 0xFF00):
                return errore(fc, 3)
            b["bit"][ind] = 1 if v else 0
        else:
            b["reg"][ind] = v
            scritto(b, ind)
        return bytes(pdu[:5])
    if fc in (15, 16):
        ind, n, nb = struct.unpack(">HHB", pdu[1:6])
        if ind + n > 65536:
            return errore(fc, 2)
        if nb != (2 * n if fc == 16 else (n + 7) // 8) or len(pdu) < 6 + nb:
            return errore(fc, 3)
        for i in range(n):
            if fc == 16:
                b["reg"][ind + i] = struct.unpack(">H", pdu[6 + 2 * i:8 + 2 * i])[0]
                scritto(b, ind + i)
            else:
                b["bit"][ind + i] = (pdu[6 + i // 8] >> (i % 8)) & 1
        return struct.pack(">BHH", fc, ind, n)
    return errore(fc, 1)


class Gestore(socketserver.BaseRequestHandler):
    def leggi(self, n):
        dati = b""
        while len(dati) < n:
            parte = self.request.recv(n - len(dati))
            if not parte:
                return None
            dati += parte
        return dati

    def handle(self):
        while True:
            mbap = self.leggi(7)
            if mbap is None:
                return
            tid, pid, lung, unita = struct.unpack(">HHHB", mbap)
            pdu = self.leggi(lung - 1) if lung > 1 else b""
            if pdu is None:
                return
            with lock:
                b = banchi.get(unita)
                risposta = esegui(b, pdu) if b is not None and pdu else None
            if risposta is not None:
                self.request.sendall(struct.pack(">HHHB", tid, pid, len(risposta) + 1, unita) + risposta)


class Server(socketserver.ThreadingTCPServer):
    allow_reuse_address = True
    daemon_threads = True


def main(argv):
    durata = 120.0
    if "--durata" in argv:
        i = argv.index("--durata")
        durata = float(argv[i + 1])
        del argv[i:i + 2]
    if len(argv) < 2:
        sys.exit(__doc__)
    if len(argv) > 2:
        carica(argv[2])
    if not banchi:
        banchi[1] = nuovo_banco()
    server = Server(("127.0.0.1", int(argv[1])), Gestore)
    print("pronto 127.0.0.1:%d" % server.server_address[1], flush=True)
    threading.Timer(durata, server.shutdown).start()
    server.serve_forever()
    server.server_close()


if __name__ == "__main__":
    main(sys.argv)
