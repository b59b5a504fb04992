"""TWS and PLC status, clock and address settings of the CPU stand-in (tws_device.py).

Written from 014 Http.vb's requests and the words its parsers look for:
- readTWSstatus / TWScontrol?stat=START|STOP|RESTART|RESET: the TWS status, NORMAL or ACQUISITION_STOPPED; a Z-TWS5
  (--modello Z-TWS5) words its status OPERATING or CONFIGURATION, as frmStatoTWS reads it. RESTART and RESET restart
  the device: each f in dispositivo.al_riavvio is called, and it comes back running, its PLC too.
- readPLCstatus / PLCcontrol?stat=START|STOP|RESTART: the PLC status, RUN or STOP.
- getclock / setclock: this machine's time plus what setclock set, in the layout Http.GetClock cuts (16 characters,
  "Tue Dec 15 11:14:52 2026", 20 characters).
- getIP / setIP: the address settings, "name = value" one a line after "IP address =": five addresses on a Z-MINIRTU
  and a Z-TWS11 (setIP IP, MK, GW, HP), a Z-TWS5 (ip, nm, ba, gtwa, sa), the Z-TWS4's eleven entries on the others.
"""
import datetime
import re

from tws_device import comando

GIORNI = 'Mon Tue Wed Thu Fri Sat Sun'.split()
MESI = 'Jan Feb Mar Apr May Jun Jul Aug Sep Oct Nov Dec'.split()
QUARTINA = re.compile(r'^(25[0-5]|2[0-4]\d|1\d\d|[1-9]?\d)(\.(25[0-5]|2[0-4]\d|1\d\d|[1-9]?\d)){3}$')
# the setIP keys of frmCambioIndirizzoMini (IP, MK, GW, HP) and frmCambioIndirizzo5 (ip, nm, ba, gtwa, sa)
CHIAVI = {'ip': 'ip', 'mk': 'netmask', 'nm': 'netmask', 'gw': 'gateway', 'gtwa': 'gateway', 'ba': 'broadcast',
          'sa': 'server', 'hp': 'http'}
# what getIP shows, in order, by model: (name on the page, setting)
VOCI = {
    'Z-MINIRTU': [('IP address', 'ip'), ('Netmask', 'netmask'), ('Gateway', 'gateway'), ('DNS1', 'dns1'),
                  ('DNS2', 'dns2')],
    'Z-TWS5': [('IP address', 'ip'), ('Subnet mask', 'netmask'), ('Broadcast address', 'broadcast'),
               ('Default gateway', 'gateway'), ('Server address', 'server')],
    'Z-TWS4': [('IP address', 'ip'), ('Netmask', 'netmask'), ('IP address 2', 'ip2'), ('Netmask 2', 'netmask2'),
               ('Gateway', 'gateway'), ('DNS1', 'dns1'), ('DNS2', 'dns2'), ('DHCP1', 'dhcp1'), ('DHCP2', 'dhcp2'),
               ('PPP', 'ppp'), ('VPN', 'vpn')],
}
VOCI['Z-TWS11'] = VOCI['Z-MINIRTU']


def stato(d):
    """The device's state, made at the first request: running, clock as this machine's, its address settings."""
    if not hasattr(d, 'tws'):
        d.tws, d.plc, d.scarto = True, True, datetime.timedelta()
        d.indirizzo = {'ip': '127.0.0.1', 'netmask': '255.0.0.0', 'broadcast': '127.255.255.255',
                       'gateway': '127.0.0.254', 'server': '127.0.0.1', 'ip2': '127.0.1.1', 'netmask2': '255.255.255.0',
                       'dns1': '127.0.0.53', 'dns2': '0.0.0.0', 'dhcp1': '0', 'dhcp2': '1', 'ppp': '10.64.64.64',
                       'vpn': '10.8.0.2', 'http': '80'}
    return d


def tws5(d):
    return d.modello.upper() == 'Z-TWS5'


@comando('readTWSstatus')
def leggi_tws(d, p):
    if tws5(stato(d)):
        return 'TWS status is ' + ('OPERATING' if d.tws else 'CONFIGURATION')
    return 'TWS status is ' + ('NORMAL' if d.tws else 'ACQUISITION_STOPPED')


def riavvia(d):
    for f in d.al_riavvio:
        f(d)
    d.tws = d.plc = True


@comando('TWScontrol')
def comanda_tws(d, p):
    stat = p.get('stat', '').upper()
    stato(d)
    if stat in ('START', 'STOP'):
        if d.tws == (stat == 'START'):
            return 'TWS status unchanged'
        d.tws = stat == 'START'
        return 'TWS status changed to ' + ('NORMAL' if d.tws else 'ACQUISITION_STOPPED')
    if stat == 'RESTART':
        riavvia(d)
        return 'TWS restarted'
    if stat == 'RESET':
        riavvia(d)
        return 'TWS will restart within 10 seconds'
    return 'Unknown command'


@comando('readPLCstatus')
def leggi_plc(d, p):
    return 'PLC status is ' + ('RUN' if stato(d).plc else 'STOP')


@comando('PLCcontrol')
def comanda_plc(d, p):
    stat = p.get('stat', '').upper()
    stato(d)
    if stat == 'RESTART':
        d.plc = True
        return 'PLC status changed to RUN, application reloaded'
    if stat not in ('START', 'STOP'):
        return 'Unknown command'
    if d.plc == (stat == 'START'):
        return 'PLC status unchanged'
    d.plc = stat == 'START'
    return 'PLC status changed to ' + ('RUN' if d.plc else 'STOP')


@comando('getclock')
def leggi_orologio(d, p):
    t = datetime.datetime.now() + stato(d).scarto
    return 'TWS clock time: %s %s %02d %s %d<br></body></html>\r\n' % (
        GIORNI[t.weekday()], MESI[t.month - 1], t.day, t.strftime('%H:%M:%S'), t.year)


@comando('setclock')
def imposta_orologio(d, p):
    try:
        t = datetime.datetime(int(p['year']), int(p['mon']), int(p['mday']), int(p['hour']), int(p['min']),
                              int(p['sec']))
    except (KeyError, ValueError):
        return 'CLOCK NOT UPDATED'
    stato(d).scarto = t - datetime.datetime.now()
    return 'CLOCK UPDATED SUCCESSFULLY'


@comando('getIP')
def leggi_indirizzo(d, p):
    voci = VOCI.get(d.modello.upper(), VOCI['Z-TWS4'])
    return ''.join('%s = %s\r\n' % (nome, stato(d).indirizzo[chiave]) for nome, chiave in voci)


def valido(chiave, v):
    if chiave == 'http':
        return v.isdigit() and 0 < int(v) < 65536
    return bool(QUARTINA.match(v)) or (v == '' and chiave != 'ip')


@comando('setIP')
def imposta_indirizzo(d, p):
    nuovi = {CHIAVI[k.lower()]: v for k, v in p.items() if k.lower() in CHIAVI}
    if 'ip' not in nuovi or not all(valido(k, v) for k, v in nuovi.items()):
        return 'Address NOT updated'
    stato(d).indirizzo.update({k: v or '0.0.0.0' for k, v in nuovi.items()})
    return 'Address updated'
