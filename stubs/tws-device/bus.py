"""Module variables on the CPU's bus and the CPU's own I/O, for the CPU stand-in (tws_device.py).

readVariable?novars=N&var1=...  and  writeVariable?novars=N&var1=...&value1=...  reach the register banks
of modbus_device (one per module address; address 0 is the CPU's own I/O) by the names ZNET sends:
- Z<addr>HREG4nnnn, Z<addr>IREG3nnnn, Z<addr>INP1nnnn, Z<addr>OUTPnnnn on the Z-TWS4 family
  (Registro.TipoIndirizzoToPLCINI), Z0REGnnnn for a Z-MINIRTU's own I/O (AsyncOp.ScriviUsciteModulo);
- z:<addr>?HREG?4nnnnn?unsignedShort on the Z-TWS5 (Registro.TipoIndirizzoTws5);
  nnnn counts from 1 as Modbus does (register 1 is the bank's word 0); holding and input registers
  share the bank's words, coils and inputs its bits; values are read as 0..65535;
- M0_<ID>, the name ZNET gives the variable <ID> of the CPU's I/O (Modulo.AddVariableNames): the register
  of that name in the catalogue entry (008 Dati/Moduli.xml) of the CPU's I/O.
A register written goes through modbus_device.scritto, so a configuration written at + 64 takes effect
when the reset reaches the module's status register. An address with no module answers
"Operation timeout", as the device does when nothing answers on the bus. Each variable's reply is a line
"var<i>#<TAB><code><TAB><text>": code 0 and the value, or 1 and the error (014 Http.ReadVariable).
readIOstatus (blank-separated) and readDigIO (one field a line) give the CPU's own I/O, bank 0, in the
layout of the I/O of its model (--modello S6001, Z-MINIRTU, Z-TWS11, Z-TWS4-2, Z-PASS2S-2, R-PASS-S, Z-TWS4-RT,
Z-PASS2S-RT: the module TWS.AggiungiModuloRTU1 gives each), as AsyncOp.AggiornaDatiModulo/ScriviUsciteModulo parse them.
"""
import os
import re
import struct
import xml.etree.ElementTree as ET

import modbus_device
from tws_device import comando

CATALOGO = os.path.join(os.path.dirname(os.path.abspath(__file__)), '..', '..', '008_ZNET', 'src', 'Dati', 'Moduli.xml')
NOME = re.compile(r'^(?:Z(\d+)(HREG4|IREG3|INP1|OUTP|REG)(\d+)|z:(\d+)\?(HREG|IREG|INP|OUTP)\?\d(\d+)\?\w+)$')

IO = {'S6001': 'S6001', 'Z-MINIRTU': 'miniRTU', 'Z-TWS11': 'Tws11', 'Z-PASS2S-2': 'Z_PASS2S_IO', 'Z-TWS4-2': 'TWS4_IO',
      'R-PASS-S': 'R_PASS_S', 'Z-TWS4-RT': 'Z_TWS4_RT', 'Z-PASS2S-RT': 'Z_PASS2S_RT'}
# Field by field: s<n> register n signed, u<n> unsigned, f<n> the float of n (high word) and n+1,
# U<n> the 32-bit unsigned of n and n+1, - a field the parser skips.
S6001 = ['s%d' % r for r in range(10, 34)] + ['s%d' % r for r in range(9)] + ['u9']
MINIRTU = 's0 s1 f2 f4 s6 s7 s8 s9'.split() + ['U%d' % r for r in range(10, 34, 2)] + 's34 s35 s36 s37'.split()
IO_STATUS = {'S6001': S6001, 'miniRTU': MINIRTU, 'Tws11': 's0 s1 f2 f4 s6 s7'.split()}
RT = 's0 s6 s1 s7 s2 s8 s3 s9 s4 s10 s5 s11'.split()
DIG_IO = {'TWS4_IO': '- s2 - s3 s4 s5'.split(), 'Z_PASS2S_IO': 's0 s4 s1 s5 s6 s7'.split(),
          'R_PASS_S': 's0 s4 s1 s5 s2 s6 s3 s7 s8 s9 s10 s11'.split(), 'Z_TWS4_RT': RT, 'Z_PASS2S_RT': RT}


def io_cpu(d):
    """The catalogue's name of the module that is the CPU's own I/O."""
    return IO.get(d.modello.upper().replace('_', '-'))


def registri_io(d):
    """The CPU's I/O variables by ID: their word in bank 0, from the catalogue entry of the CPU's kind."""
    if not hasattr(d, 'registri_io'):
        d.registri_io = {}
        for m in ET.parse(CATALOGO).getroot().iter('ImpostazioniModulo'):
            if m.findtext('NomeTipo') == io_cpu(d):
                d.registri_io = {r.findtext('Nome'): int(r.findtext('TipoIndirizzo')[1:]) - 1 for r in m.iter('Registro')}
    return d.registri_io


def variabile(d, nome):
    """(bank, area, index) of a variable's name; area 'reg' or 'bit'. Raises KeyError with the device's error."""
    m = NOME.match(nome)
    if m:
        ind = int(m.group(1) or m.group(4))
        area = 'bit' if (m.group(2) or m.group(5)) in ('INP1', 'OUTP', 'INP') else 'reg'
        n = int(m.group(3) or m.group(6)) - 1
    elif nome.startswith('M0_') and nome[3:] in registri_io(d):
        ind, area, n = 0, 'reg', registri_io(d)[nome[3:]]
    else:
        raise KeyError('Variable not found')
    if ind not in d.banchi and ind:
        raise KeyError('Operation timeout')
    if not 0 <= n < 65536:
        raise KeyError('Illegal data address')
    return banco(d, ind), area, n


def per_variabile(d, p, f):
    """Answers each var<i> of the request with f(bank, area, index, value<i>), or with its error."""
    esiti = []
    for i in range(1, int(p.get('novars', 0)) + 1):
        try:
            esiti.append((0, f(*variabile(d, p.get('var%d' % i, '')), p.get('value%d' % i, ''))))
        except KeyError as e:
            esiti.append((1, e.args[0]))
        except ValueError:
            esiti.append((1, 'Invalid value'))
    return ''.join('var%d#\t%d\t%s\n' % (i + 1, codice, testo) for i, (codice, testo) in enumerate(esiti))


def scrivi(b, area, n, valore):
    v = int(valore)
    if area == 'bit':
        b['bit'][n] = 1 if v else 0
    else:
        b['reg'][n] = v & 0xFFFF
        modbus_device.scritto(b, n)
    return ''


@comando('readVariable')
def read_variable(d, p):
    return per_variabile(d, p, lambda b, area, n, valore: b[area][n])


@comando('writeVariable')
def write_variable(d, p):
    return per_variabile(d, p, scrivi)


def campo(reg, voce):
    if voce == '-':
        return '0'
    k, r = voce[0], int(voce[1:])
    if k in 'fU':
        v = reg[r] << 16 | reg[r + 1]
        return str(v) if k == 'U' else '%g' % struct.unpack('>f', struct.pack('>I', v))[0]
    return str(reg[r] - 65536 if k == 's' and reg[r] > 32767 else reg[r])


def banco(d, ind):
    """The bank of a module; the CPU's own I/O (address 0) is there even when the seed leaves it out."""
    return d.banchi.setdefault(ind, modbus_device.nuovo_banco())


def io(d, layout):
    reg = banco(d, 0)['reg']
    return [campo(reg, v) for v in layout.get(io_cpu(d), [])]


@comando('readIOstatus')
def read_io_status(d, p):
    return ' '.join(io(d, IO_STATUS)) + '\n'


@comando('readDigIO')
def read_dig_io(d, p):
    return '\n'.join(io(d, DIG_IO)) + '\n'
