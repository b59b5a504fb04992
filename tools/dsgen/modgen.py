#!/usr/bin/env python3
"""modgen: writes the module catalogue (Moduli.xml) and the constants (Costanti.xml) that
008's Config.Init loads (embedded as ZNET.Moduli.xml / ZNET.Costanti.xml).

Moduli.xml is the XmlSerializer form of ZNET.Impostazioni: one ImpostazioniModulo per module kind
that Impostazioni.GetNewModulo builds (type and version from its key, Versione * 255 + Tipo), with
the register map taken from the module class's NReg enum (register i = enum value i, holding
register at Modbus address i + 1, 1-based as the driver and the identification read HREG40001
count them). The configuration (EEPROM) registers are those AsyncOp's
read_<module> routine reads; a kind without such a routine takes the registers before its STATUS
register, without the identification/firmware registers. The RTU kinds keep their settings in
the project file, not in registers, so none of their registers is a configuration register.

Usage: modgen.py <008 src folder> <output folder>
"""
import os
import re
import sys
from xml.sax.saxutils import escape

SRC, OUT = sys.argv[1], sys.argv[2]


def read(p):
    return open(p, encoding='utf-8-sig', errors='replace').read()


# ---------------------------------------------------------------- module classes and NReg enums
classes = {}   # name -> text of the class
for f in sorted(os.listdir(os.path.join(SRC, 'Moduli'))):
    if not f.endswith('.vb'):
        continue
    t = read(os.path.join(SRC, 'Moduli', f))
    for m in re.finditer(r'^\s*(?:Partial\s+)?Public\s+Class\s+(\w+)(.*?)^\s*End\s+Class', t, re.S | re.M):
        classes[m.group(1)] = classes.get(m.group(1), '') + m.group(0)
# the module classes ZNET.vbproj links from 014 (the older generation's RTU1, S203T, S311...)
for f in re.findall(r'<Compile Include="([^"]*014_ZNET[^"]*Moduli[^"]*\.vb)"', read(os.path.join(SRC, 'ZNET.vbproj'))):
    t = read(os.path.normpath(os.path.join(SRC, f.replace('\\', '/'))))
    for m in re.finditer(r'^\s*(?:Partial\s+)?Public\s+Class\s+(\w+)(.*?)^\s*End\s+Class', t, re.S | re.M):
        classes.setdefault(m.group(1), m.group(0))


def nreg(cls):
    t = classes[cls]
    m = re.search(r'Enum\s+NReg\b[^\n]*\n(.*?)End\s+Enum', t, re.S)
    regs = {}
    v = -1
    for line in m.group(1).split('\n'):
        line = line.split("'")[0].strip()
        if not line or line.startswith('<'):
            continue
        mm = re.match(r'(\w+)\s*(?:=\s*(\w+))?', line)
        if not mm:
            continue
        if mm.group(2) is not None:
            val = mm.group(2)
            v = int(val, 16) if val.lower().startswith('&h') else (int(val) if val.lstrip('-').isdigit() else regs.get(val, v + 1))
        else:
            v += 1
        regs[v] = mm.group(1)
    return regs


# ---------------------------------------------------------------- GetNewModulo: key -> class
imp = read(os.path.join(SRC, 'Impostazioni.vb'))
body = imp[imp.index('Public Function GetNewModulo'):]
body = body[:body.index('End Select')]
keys = []
for m in re.finditer(r'Case\s+(-?\d+)\s*\n\s*Modulo\s*=\s*New\s+(?:ZNET\.)?Moduli\.(\w+)', body):
    keys.append((int(m.group(1)), m.group(2)))

# ---------------------------------------------------------------- configuration registers
asy = ''.join(read(os.path.join(SRC, f)) for f in os.listdir(SRC) if f.startswith('AsyncOp') and f.endswith('.vb'))
letture = {}
for m in re.finditer(r'Private\s+Sub\s+read_(\w+)\s*\((.*?)End\s+Sub', asy, re.S):
    name = m.group(1)
    cls = name if name in classes else re.sub(r'(\D)1$', r'\1_1', name)
    if cls not in classes:
        cls = {'ZDio': 'ZDIO'}.get(name, cls)
    s = set()
    for c in re.finditer(r'leggiRegistri\(\s*\w+\s*,\s*\w+\s*,\s*(\d+)\s*,\s*(\d+)', m.group(2)):
        s.update(range(int(c.group(1)), int(c.group(1)) + int(c.group(2))))
    for c in re.finditer(r'leggiRegistro\(\s*\w+\s*,\s*\w+\s*,\s*(\d+)', m.group(2)):
        s.add(int(c.group(1)))
    if s:
        letture[cls] = s

NON_CONFIG = {'MACHINE_ID', 'MTYPEVERS', 'FIRMWARE_VERSION', 'FW_CODE', 'HARDWARE_VERSION'}

CATEGORIE = {
    'D': 'ZDIN ZDIN_1 ZDOUT Z10DIN Z10DIN_HW2 Z10DOUT ZDIO ZC24DI ZC24DO ZC16DI8DO Z5DI2DO'.split(),
    'A': 'ZDAQ ZPID Z4TC Z4TC_1 Z4AI Z4AI_1 Z8AI Z8AI_1 Z3AO Z3AO_1 Z4RTD2 Z4RTD2SI ZSG ZSG2 Z8TC Z8NTC ZDAQPID Z4DI2AI2DO Z4DI2AI2DO_1'.split(),
    'I': 'Z203 Z203_1 Z204 S203TAD S203T S203TA S311 S311D S401s T201DCHxxxM T201DCHxxxMU'.split(),
}


def categoria(cls):
    for k, v in CATEGORIE.items():
        if cls in v:
            return k
    return 'O'


def registri(cls, rtu=False):
    regs = nreg(cls)
    n = max(regs) + 1 if regs else 0
    if cls in letture:
        conf = letture[cls]
    else:
        stop = min([i for i, r in regs.items() if r.upper().startswith('STATUS')] or [n])
        conf = set(range(0, stop))
    out = []
    for i in range(n):
        nome = regs.get(i, 'REG%d' % i)
        ee = i in conf and nome.upper() not in NON_CONFIG and not rtu
        out.append((i, nome, ee))
    return out


# a register's variable: BOOL for a register that holds one digital point (DI_01, DO_01, V12_EN),
# UINT for a count or a half of a 32-bit value, INT otherwise; Out for the outputs
UNO_DIGITALE = r'D[IO]_\d|V12_EN$'
SENZA_SEGNO = r'.*(_(M|L|H|MSW|LSW)$|\d[HL]$|TOTAL|COUNTER|CNT|OVERFLOW|PERIOD|FREQUENCY\d|MIS_DI)'
USCITE = r'DO_|AO_|V12_EN|OUTPUTS?(_?\d+_\d+)?$|OUTCH\d|VAL_DO|VAL_PWM'

# registers that hold several digital points, with the bits the module's code and pages read
DIGITALI = {
    'ZDOUT': {'OUTPUT': range(5)},  # ctlZDOUT_Test: Uscita1..5
    'Z10DIN': {'INPUT': range(10)}, 'Z10DIN_HW2': {'INPUTS': range(10)}, 'Z10DOUT': {'OUTPUTS': range(10)},
    'ZDIO': {'INPUTS': range(10, 16), 'OUTPUTS': range(3)},  # ZDIO.Input1..6 bits 15..10, Output1/2, LED bits 0..2
    'ZC24DI': {'INPUT1_8': range(8), 'INPUT9_16': range(8), 'INPUT17_24': range(8)},  # ZC24DI.GetInput: low bytes
    'ZC24DO': {'OUTPUT1_8': range(8), 'OUTPUT9_16': range(8), 'OUTPUT17_24': range(8)},
    'ZC16DI8DO': {'INPUT1_8': range(8), 'INPUT9_16': range(8), 'OUTPUT1_8': range(8)},  # ZC16DI8DO: Bit(i Mod 8)
    'Z4DI2AI2DO': {'INPUTS': range(4), 'OUTPUTS': range(2)}, 'Z4DI2AI2DO_1': {'INPUTS': range(4), 'OUTPUTS': range(2)},
    'Z5DI2DO': {'INPUTS_OUTPUT_FAIL': range(5), 'OUTPUTS': range(2)},  # bit 7 of the inputs is the output fail
    'RTU1': {'STATUS': range(8), 'VAL_DO': range(4)}, 'RTU2': {'STATUS': range(8), 'VAL_DO': range(4)},  # StatoDI, ValoreDO
}


def nvar(cls):
    m = re.search(r'Enum\s+NVar\b[^\n]*\n(.*?)End\s+Enum', classes[cls], re.S)
    return [re.match(r'\w+', l.split("'")[0].strip()).group(0) for l in m.group(1).split('\n') if re.match(r'\w', l.split("'")[0].strip())] if m else None


def variabili(cls, rtu):
    """(register index, ID, data type) of each variable of the module."""
    regs = registri(cls, rtu)
    nomi = nvar(cls)
    if nomi is None:
        return [(i, nome, 'BOOL' if re.match(UNO_DIGITALE, nome) else 'UINT' if re.match(SENZA_SEGNO, nome) or nome in DIGITALI.get(cls, {}) else 'INT')
                for i, nome, ee in regs]
    out = []
    for v in nomi:
        # the register an NVar names, or the first of its pair (AI_FLOAT_01 -> AI_FLOAT_1_M, VBAT -> VBAT_M)
        chiave = re.sub(r'_0(\d)', r'_\1', v)
        i, nome = next((i, n) for i, n, ee in regs if re.sub(r'_0(\d)', r'_\1', n) in (chiave, chiave + '_M'))
        coppia = nome.endswith('_M')
        tipo = ('REAL' if 'FLOAT' in v or v == 'VBAT' else 'UDINT') if coppia else 'BOOL' if re.match(UNO_DIGITALE, v) else 'INT'
        out.append((i, v, tipo))
    return out


def modulo_xml(cls, tipo, versione, rtu):
    o = ['    <ImpostazioniModulo>',
         '      <NomeTipo>%s</NomeTipo>' % escape(cls),
         '      <Tipo>%d</Tipo>' % tipo,
         '      <Versione>%d</Versione>' % versione,
         '      <VersioneMin>%d</VersioneMin>' % versione,
         '      <VersioneMax>%d</VersioneMax>' % (versione if versione else 255),
         '      <BloccoMax>%d</BloccoMax>' % (8 if rtu else 16),
         '      <Inverted>false</Inverted>',
         '      <Categoria>%s</Categoria>' % ('R' if rtu else categoria(cls)),
         '      <Registri>']
    for i, nome, ee in registri(cls, rtu):
        o += ['        <Registro>',
              '          <EEprom>%s</EEprom>' % ('true' if ee else 'false'),
              '          <Nome>%s</Nome>' % escape(nome),
              '          <Min>-32768</Min>',
              '          <Max>65535</Max>',
              '          <Valore>0</Valore>',
              '          <TipoIndirizzo>4%s</TipoIndirizzo>' % str(i + 1).rjust(4, '0'),
              '        </Registro>']
    o += ['      </Registri>']
    # one variable per register, in register order, as the callers index them (ctlModulo's VARS
    # tab against the catalogue, AsyncOp's output writers send Variables(k).Nome with
    # Registri(k).Valore, the S6001's Test page); its ID is the register's name (the CPU I/O
    # modules' GetProfileType/Index); miniRTU and Tws11 look their variables up by NVar instead
    o += ['      <Variables>']
    for i, nome, tipo in variabili(cls, rtu):
        o += ['        <Variable>', '          <ID>%s</ID>' % nome, '          <DescrizioneFissa>%s</DescrizioneFissa>' % nome,
              '          <DescrizioneFissaEN>%s</DescrizioneFissaEN>' % nome,
              '          <TipoIndirizzo>4%s</TipoIndirizzo>' % str(i + 1).rjust(5, '0'),
              '          <TipoDato>%s</TipoDato>' % tipo,
              # only the S6001's start enabled; the others start off, and ticking one names it
              '          <Enabled>%s</Enabled>' % ('true' if cls == 'S6001' else 'false'),
              '          <TipoIO>%s</TipoIO>' % ('Out' if re.match(USCITE, nome) else 'In'), '        </Variable>']
    o += ['      </Variables>']
    bits = [(nome, i, b) for i, nome, ee in registri(cls, rtu) for b in DIGITALI.get(cls, {}).get(nome, [])]
    if bits:
        # one bit variable per digital point, pointing at its register's variable (NumVar) and bit
        o += ['      <Bits>']
        for nome, i, b in bits:
            o += ['        <VariableBit>', '          <NumVar>%d</NumVar>' % i, '          <Bit>%d</Bit>' % b,
                  '          <ID>%s_BIT%d</ID>' % (nome, b), '          <Enabled>false</Enabled>', '        </VariableBit>']
        o += ['      </Bits>']
    else:
        o += ['      <Bits />']
    o += ['    </ImpostazioniModulo>']
    return o


x = ['<?xml version="1.0" encoding="utf-8"?>',
     '<!-- Module catalogue written by tools/dsgen/modgen.py from the module classes (NReg) and AsyncOp. -->',
     '<Impostazioni xmlns:xsi="http://www.w3.org/2001/XMLSchema-instance" xmlns:xsd="http://www.w3.org/2001/XMLSchema">',
     '  <Moduli>']
rtu = []
for key, cls in keys:
    if key < 0:
        rtu.append((key, cls))
        continue
    # keys from 1000 up (RTU1, RTU2) are types of their own, not a version of a lower type
    versione, tipo = divmod(key, 255) if key < 1000 else (0, key)
    x += modulo_xml(cls, tipo, versione, False)
x += ['  </Moduli>', '  <ModuliRTU>']
for key, cls in rtu:
    x += modulo_xml(cls, key, 0, True)
x += ['  </ModuliRTU>', '</Impostazioni>']
os.makedirs(OUT, exist_ok=True)
open(os.path.join(OUT, 'Moduli.xml'), 'w', encoding='utf-8').write('\n'.join(x) + '\n')

# ---------------------------------------------------------------- Costanti.xml (ClsCostanti)
ing = [  # Nome, Fisso, UdM, InizioScala, ISmin, ISmax, FondoScala, FSmin, FSmax
    ('0..10 V', False, 'V', 0, -10000, 10000, 10000, -10000, 10000),
    ('0..20 mA', False, 'mA', 0, 0, 20000, 20000, 0, 20000),
    ('4..20 mA', False, 'mA', 4000, 0, 20000, 20000, 0, 20000),
    ('Pt100', True, 'C', -200, -200, 850, 850, -200, 850),
    ('TC J', True, 'C', -210, -210, 1200, 1200, -210, 1200),
    ('TC K', True, 'C', -200, -200, 1370, 1370, -200, 1370),
]
c = ['<?xml version="1.0" encoding="utf-8"?>',
     '<!-- Constants written by tools/dsgen/modgen.py (ClsCostanti). -->',
     '<ClsCostanti xmlns:xsi="http://www.w3.org/2001/XMLSchema-instance" xmlns:xsd="http://www.w3.org/2001/XMLSchema">',
     '  <FileLogDati>', '    <string>LOG_G1.CSV</string>', '    <string>LOG_G2.CSV</string>',
     '    <string>LOG_G3.CSV</string>', '    <string>LOG_G4.CSV</string>', '  </FileLogDati>',
     '  <TWS>', '    <ScanRate>1000</ScanRate>', '    <ScanRateOnError>5000</ScanRateOnError>',
     '    <IndirizzoTCP>127.0.0.1</IndirizzoTCP>', '    <TimeoutTCP>3000</TimeoutTCP>', '    <Parametro>']
# the serial ports' timeout, retries and delay; a new port holds RequestNtry 0 (TWS.SerialTWS), which the range admits
for nome, d, mn, mx in (('RequestTimeout', 500, 50, 10000), ('RequestNtry', 3, 0, 10), ('Delay', 10, 0, 1000)):
    c += ['      <clsParametri>', '        <Nome>%s</Nome>' % nome, '        <Default>%d</Default>' % d,
          '        <Min>%d</Min>' % mn, '        <Max>%d</Max>' % mx, '      </clsParametri>']
c += ['    </Parametro>']
# the flash words and their update interval in minutes, in the ranges frmVarConf's designer gives them
for nome, d, mn, mx in (('NumVarFlash', 0, 0, 1024), ('TimeUpdateFlash', 10, 1, 60)):
    c += ['    <%s>' % nome, '      <Nome>%s</Nome>' % nome, '      <Default>%d</Default>' % d,
          '      <Min>%d</Min>' % mn, '      <Max>%d</Max>' % mx, '    </%s>' % nome]
c += ['  </TWS>', '  <IngressiAnalogici>']
for r in ing:
    c += ['    <IngAnalogici>', '      <Nome>%s</Nome>' % escape(r[0]), '      <Fisso>%s</Fisso>' % ('true' if r[1] else 'false'),
          '      <UdM>%s</UdM>' % r[2], '      <InizioScala>%d</InizioScala>' % r[3], '      <ISmin>%d</ISmin>' % r[4],
          '      <ISmax>%d</ISmax>' % r[5], '      <FondoScala>%d</FondoScala>' % r[6], '      <FSmin>%d</FSmin>' % r[7],
          '      <FSmax>%d</FSmax>' % r[8], '    </IngAnalogici>']
c += ['  </IngressiAnalogici>',
      '  <Parity>', '    <string>N</string>', '    <string>E</string>', '    <string>O</string>', '  </Parity>',
      '  <LunghezzaDati>', '    <int>7</int>', '    <int>8</int>', '  </LunghezzaDati>',
      '  <StopBit>', '    <int>1</int>', '    <int>2</int>', '  </StopBit>',
      '</ClsCostanti>']
open(os.path.join(OUT, 'Costanti.xml'), 'w', encoding='utf-8').write('\n'.join(c) + '\n')
print('moduli:', len(keys), 'letture:', sorted(letture))
