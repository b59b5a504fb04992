#!/usr/bin/env python3
"""tabgen: writes the lookup tables 008's Config.Init loads into TabelleDS (Tabelle.xml) and
TabelleLinguaDS (TabelleIT.xml / TabelleEN.xml), embedded as ZNET.<name>.xml.

The tables and columns come from the typed DataSets (read as dsgen does). The rows come from what
the code tells of them: the enums the code compares the IDs with, the comments of the module
classes, the values the modules store. A list whose content the code does not tell gets its IDs
0..n-1 named after the table, so its combo still offers every code the module accepts.

Usage: tabgen.py <008 src folder> <output folder>
"""
import os
import re
import sys
from xml.sax.saxutils import escape

sys.path.insert(0, os.path.dirname(os.path.abspath(__file__)))
import dsgen  # noqa: E402

SRC, OUT = sys.argv[1], sys.argv[2]


def colonne(dsname):
    files = []
    for d in ('DS',):
        for f in os.listdir(os.path.join(SRC, d)):
            p = os.path.join(SRC, d, f)
            if f.endswith('.vb') and not f.endswith('.Gen.vb') and re.search(r'^\s*Partial Public Class ' + dsname + r'\b', open(p, encoding='utf-8-sig', errors='replace').read(), re.M):
                files.append(p)
    import io
    import contextlib
    buf = io.StringIO()
    os.environ['DSGEN_LIST'] = '1'
    saved = sys.argv
    sys.argv = ['dsgen', dsname, 'DS', os.devnull] + files
    with contextlib.redirect_stderr(buf):
        dsgen.main()
    sys.argv = saved
    out = {}
    for line in buf.getvalue().splitlines():
        if line.startswith('rel '):
            continue
        t, cs = line.split(': ', 1)
        out[t] = [tuple(c.split(':')) for c in cs.split(', ')]
    return out


BAUD = [1200, 2400, 4800, 9600, 19200, 38400, 57600, 115200]


def baud(valori=BAUD):
    return [(i, str(b)) for i, b in enumerate(valori)]


def bil(it, en):
    """Rows with Italian and English names: [(ID, it, en)]."""
    return [(i, a, b) for i, (a, b) in enumerate(zip(it, en))]


# Rows of TabelleDS: table -> list of tuples in column order
TABELLE = {
    'Baudrate': baud(), 'Baudrate2': baud(), 'Baudrate3': baud(), 'Baudrate4': baud(), 'Baudrate5': baud(),
    'Baudrate6': baud(), 'Baudrate7': baud(), 'BaudrateZSG2': baud(), 'BaudratePPP': baud([9600, 19200, 38400, 57600, 115200]),
    'BaudrateCAN': [(i, b) for i, b in enumerate(['10k', '20k', '50k', '125k', '250k', '500k', '800k', '1M'])],
    'ModbusType': [(0, 'Coil (0x)'), (1, 'Input status (1x)'), (2, 'Input register (3x)'), (3, 'Holding register (4x)')],
    'TipoGradi': [(0, '°C'), (1, '°F')],
    # the CPU panel selects and stores the size itself (StratonProperties.SharedMemorySize, 4096 by default)
    'SharedMemorySize': [(v, str(v)) for v in [1024, 2048, 4096, 8192, 16384]],
    'TargetTypeTWS4': [(6, 'Z-TWS4'), (14, 'Z-TWS4-2'), (17, 'Z-TWS4-RT'), (8, 'Z-PASS2S'), (13, 'Z-PASS2S-1'), (15, 'Z-PASS2S-2'),
                       (18, 'Z-PASS2S-RT'), (16, 'R-PASS-S'), (10, 'Z-MINIRTU'), (11, 'Z-TWS11'), (9, 'S6001')],
    'TargetTypeTWS5': [(7, 'Z-TWS5')],
    # Straton targets store the zone as the text of its number in this list (the default is "24")
    'TimeZone': [(str(i), 'UTC%+d' % h if h else 'UTC') for i, h in enumerate(range(-12, 15))],
    # the Z-MINIRTU stores the GMT offset itself (StratonProperties: "#27 - Time Zone - GMT offset", default "1")
    'TimeZone2': [(h, 'UTC%+d' % h if h else 'UTC') for h in range(-12, 15)],
    'Modem': [(0, 'GSM'), (1, 'GPRS'), (2, 'UMTS'), (3, 'LTE')],
    'SampleSpeed': [(0, 'Normale'), (1, 'Veloce')],
    'Z4AI_Tipo': [(0, '0..10 V', '0', '10000'), (1, '0..20 mA', '0', '20000'), (2, '4..20 mA', '4000', '20000')],
    'Z4RTD2_Range': [(0, 'Pt100 -200..850 °C', -200.0, 850.0, 1, 0), (1, 'Pt1000 -200..850 °C', -200.0, 850.0, 1, 1),
                     (2, 'Ni100 -60..180 °C', -60.0, 180.0, 1, 2)],
    'Z4RTD2SI_Range': [(0, 'Pt100 -200..850 °C', -200.0, 850.0, 1, 0), (1, 'Pt1000 -200..850 °C', -200.0, 850.0, 1, 1)],
    'Z8TC_Range': [('J', -210.0, 1200.0, 1, 0), ('K', -200.0, 1372.0, 1, 1), ('T', -200.0, 400.0, 1, 2), ('E', -200.0, 1000.0, 1, 3),
                   ('N', -200.0, 1300.0, 1, 4), ('R', -50.0, 1768.0, 1, 5), ('S', -50.0, 1768.0, 1, 6), ('B', 250.0, 1820.0, 1, 7)],
    # Indexes from ctlT201DCHxxxM(U).cmbModello_SelectedIndexChanged: the model sets the input scale limit.
    'T201_Modello': [(0, '50 A'), (1, '100 A'), (2, '300 A'), (3, '300 A'), (4, '600 A')],
    # the S401 master's read and write data types: Moduli.S401.InputTypeEnum and OutputTypeEnum
    'S401DataType': [(i, n) for i, n in enumerate(['Int 16', 'Bool', 'Int 32', 'Float'])],
    'S401OutDataType': [(i, n) for i, n in enumerate(['Bool', 'Int 16', 'Int 32', 'Float'])],
    'S401_OP': [(i, n, b, ob) for i, (n, b, ob) in enumerate([(1, False, False), (2, False, False), (2, True, True), (1, True, True)])],
}

# Rows of TabelleLinguaDS with their two languages: table -> [(ID, italian, english)]
LINGUA = {
    'StrParity': bil(['Nessuna', 'Pari', 'Dispari'], ['None', 'Even', 'Odd']),
    'TelecontrolloPeriodo': [(1, 'Giornaliero', 'Daily'), (7, 'Settimanale', 'Weekly'), (30, 'Mensile', 'Monthly')],
    'TelecontrolloDeleteAfter': bil(['Mai', '1 settimana', '1 mese', '1 anno'], ['Never', '1 week', '1 month', '1 year']),
    'Z203_1_GrandezzaRitrasmessa': bil(['Vrms', 'Irms', 'Potenza attiva', 'Potenza reattiva', 'Frequenza', 'Cos fi'],
                                       ['Vrms', 'Irms', 'Active power', 'Reactive power', 'Frequency', 'Power factor']),
    'Z203_GrandezzaRitrasmessa': bil(['Vrms', 'Irms', 'Potenza attiva', 'Potenza reattiva', 'Frequenza', 'Cos fi'],
                                     ['Vrms', 'Irms', 'Active power', 'Reactive power', 'Frequency', 'Power factor']),
    'ZSG_Mode': bil(['Bipolare', 'Unipolare'], ['Bipolar', 'Unipolar']),
    'ZSG_Polarity': bil(['Bipolare', 'Unipolare'], ['Bipolar', 'Unipolar']),
    'ZDAQPID_Mode': bil(['Conversione PID su uscita analogica', 'Conversione su uscita analogica', 'Conversione PID su uscita digitale',
                         'Conversione su uscita digitale', 'Manuale uscita analogica', 'Manuale uscita digitale'],
                        ['PID conversion, analog output', 'Conversion, analog output', 'PID conversion, digital output',
                         'Conversion, digital output', 'Manual analog output', 'Manual digital output']),
    'NTP_SyncFrequency': [(1, '1 ora', '1 hour'), (6, '6 ore', '6 hours'), (12, '12 ore', '12 hours'), (24, '24 ore', '24 hours')],
    # PPPSerialPort (StratonProperties.ModemAvailable) is written to setup.txt row #19 as "2: Yes, 3: No"; the CPU
    # panel's first row enables PPP, and the RT models take the second (Z-TWS4-RT, default 3) or the first (2)
    'StratonModemAvailable': [(2, 'Sì', 'Yes'), (3, 'No', 'No')],
    'UPSMode': bil(['Disabilitato', 'Abilitato'], ['Disabled', 'Enabled']),
    # StratonProperties.DdnsType, written as is to ddns_conf.txt row #1 "(0:None, 1:dyndns.it, 2:dyndns.org, 3:no-ip.com)"
    'DdnsTypes': bil(['Nessuno', 'dyndns.it', 'dyndns.org', 'no-ip.com'], ['None', 'dyndns.it', 'dyndns.org', 'no-ip.com']),
    # Indexes from ctlS203TAD.ModuloToCtl/CtlToModulo: 0, 1, 4 voltage (OUTPUT_TYPE 0), 2, 3, 5 current.
    'S203TAD_OutputType': bil(['0..10 V', '0..5 V', '0..20 mA', '4..20 mA', 'Tensione (scala libera)', 'Corrente (scala libera)'],
                              ['0..10 V', '0..5 V', '0..20 mA', '4..20 mA', 'Voltage (custom scale)', 'Current (custom scale)']),
    # the S401 master's display digits and write triggers: Moduli.S401.ViewModeEnum and TriggerModeEnum
    'S401_Cifre': bil(['Automatico', '1 cifra decimale', '2 cifre decimali', '3 cifre decimali'],
                      ['Automatic', '1 decimal digit', '2 decimal digits', '3 decimal digits']),
    'S401_TriggerMode': bil(['Bool 1', 'Bool 0', 'Word utente', 'Valore associato'],
                            ['Bool 1', 'Bool 0', 'User word', 'Associated value']),
    'ModoLedZ10DOUT': bil(['Stato uscita', 'Diagnostica'], ['Output state', 'Diagnostics']),
    'ZDAQPID_TipoUscita': [(0, '0..10 V', '0..10 V', 0.0, 10.0, 'V'), (1, '0..20 mA', '0..20 mA', 0.0, 20.0, 'mA'),
                           (2, '4..20 mA', '4..20 mA', 4.0, 20.0, 'mA')],
    'ZDAQPID_TipoIngresso': [(0, '0..10 V', '0..10 V', 0.0, 10.0, 'V'), (1, '0..20 mA', '0..20 mA', 0.0, 20.0, 'mA'),
                             (2, '4..20 mA', '4..20 mA', 4.0, 20.0, 'mA'), (3, 'Pt100', 'Pt100', -200.0, 850.0, '°C'),
                             (4, 'TC J', 'TC J', -210.0, 1200.0, '°C'), (5, 'TC K', 'TC K', -200.0, 1372.0, '°C')],
}
DEFAULT_RIGHE = 4


def valore(v):
    if isinstance(v, bool):
        return 'true' if v else 'false'
    return escape(str(v))


def scrivi(nome, dsname, tabelle, righe_di, ns=None):
    o = ['<?xml version="1.0" standalone="yes"?>',
         '<!-- Written by tools/dsgen/tabgen.py (lookup tables of %s). -->' % dsname,
         '<%s%s>' % (dsname, ' xmlns="%s"' % ns if ns else '')]
    for t, cols in sorted(tabelle.items()):
        for r in righe_di(t, cols):
            o.append('  <%s>' % t)
            for (c, _), v in zip(cols, r):
                o.append('    <%s>%s</%s>' % (c, valore(v), c))
            o.append('  </%s>' % t)
    o.append('</%s>' % dsname)
    open(os.path.join(OUT, nome), 'w', encoding='utf-8').write('\n'.join(o) + '\n')


def predefinite(t, cols):
    righe = []
    for i in range(DEFAULT_RIGHE):
        r = []
        for c, ty in cols:
            if c == 'ID':
                r.append(i)
            elif c == 'Nome':
                r.append('%s %d' % (t, i))
            elif ty in ('Integer', 'Short', 'Double', 'Single', 'Long'):
                r.append(0)
            elif ty == 'Boolean':
                r.append(False)
            else:
                r.append('')
        righe.append(r)
    return righe


def main():
    os.makedirs(OUT, exist_ok=True)
    tab = colonne('TabelleDS')
    scrivi('Tabelle.xml', 'TabelleDS', tab, lambda t, cols: TABELLE.get(t) or predefinite(t, cols),
           ns='http://tempuri.org/TabelleDS.xsd')
    lin = colonne('TabelleLinguaDS')
    for lingua, k in (('IT', 1), ('EN', 2)):
        def righe(t, cols, k=k):
            if t in LINGUA:
                return [(r[0], r[k]) + tuple(r[3:]) for r in LINGUA[t]]
            return predefinite(t, cols)
        scrivi('Tabelle%s.xml' % lingua, 'TabelleLinguaDS', lin, righe)
    print('TabelleDS', len(tab), 'TabelleLinguaDS', len(lin))


main()
