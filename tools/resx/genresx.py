#!/usr/bin/env python3
"""genresx.py - writes the .resx resource file of every designer form/control of the parts.

The first commit ships no .resx: every designer that builds a ComponentResourceManager
(`resources.ApplyResources(Me.X, "X")`, `resources.GetObject("X.Image")`, ...) throws under Mono
because the resource set is missing, and the layout (Location, Size, Text, Dock...) lived there.
This script reads each designer file (class, namespace, controls, containment, the properties the
code already sets) and writes the plainest working resource file for it:
  - containers that evidently fill their parent get Dock=Fill (single big child, splitter layouts);
  - the other controls are laid out in rows (label left, editor right, buttons at the bottom);
  - captions are taken from the control names (lblIndirizzo -> "Indirizzo", btnOK -> "OK");
  - images and icons are left out (GetObject returns Nothing); a tree root node gets a plain node.
It also writes the strongly typed string/image tables (TestiLoc, Testi, My.Resources...): texts read
from the keys, with the {0}.. placeholders their callers fill, and blank 16x16 pictures.
Each file is named <namespace>.<Class>.resx (see resx_path) so that the SDK embeds it as
<RootNamespace>.<namespace>.<Class>.resources, the name GetType(Class) asks for.

Usage:  python3 tools/resx/genresx.py [--check] [part folder ...]
        (no folder: every numbered part; --check: write nothing, print the plan and the names)
"""
import os
import re
import sys
import glob
import base64
import struct
from xml.sax.saxutils import escape

ROOT = os.path.normpath(os.path.join(os.path.dirname(os.path.abspath(__file__)), '..', '..'))
GENERATED_MARK = 'genresx'

# ----------------------------------------------------------------------------------------------
# Control kinds, by the last segment of the type name
# ----------------------------------------------------------------------------------------------
STRIPS = {'MenuStrip', 'ToolStrip', 'StatusStrip', 'StatusBar', 'ToolBar', 'MenuBar', 'ToolBarContainer',
          'ButtonBar', 'SandBarManager', 'SandDockManager', 'MainMenu'}
SPLITTERS = {'Splitter', 'CollapsibleSplitter'}
FILLERS = {'SplitContainer', 'TabControl', 'TreeView', 'DataGridView', 'DataGrid', 'C1TrueDBGrid', 'C1FlexGrid',
           'ListView', 'ListViewEx', 'RichTextBox', 'WebBrowser', 'C1Chart', 'DockContainer', 'ExpBrowser',
           'ShellFolderBrowser', 'Wizard', 'TaskFrame', 'NavigationBar', 'NavigationPane', 'LoggerControl',
           'C1DockingTab', 'TrendControl', 'PrintPreviewControl', 'C1PrintPreviewControl', 'PropertyGrid',
           'TableLayoutPanel', 'FlowLayoutPanel', 'AlarmControl', 'DockableWindow', 'C1FlexReport'}
PAGED = {'TabControl', 'Wizard', 'C1DockingTab', 'NavigationBar', 'DockContainer'}
CONTAINERS = {'Panel', 'GroupBox', 'PanelEx', 'BlendPanel', 'GroupBoxEx', 'TabPage', 'C1DockingTabPage',
              'WizardPage', 'UserControl', 'SplitterPanel', 'ContentPanel'}
LABELS = {'Label', 'LabelEx', 'LinkLabel'}
EDITORS = {'TextBox', 'RegExTextBox2', 'MaskedTextBox', 'ComboBox', 'C1Combo', 'NumericUpDown', 'NumericUpDownEx',
           'C1NumericEdit', 'DateTimePicker', 'TrackBar', 'ListBox', 'CheckedListBox', 'DomainUpDown',
           'C1TextBox', 'C1DateEdit', 'ctlSelVar'}
CHECKS = {'CheckBox', 'RadioButton', 'CheckBoxONOFF'}
BUTTONS = {'Button', 'NavigationButton'}
ITEMS = {'ToolStripMenuItem', 'ToolStripButton', 'ToolStripLabel', 'ToolStripStatusLabel', 'ToolStripDropDownButton',
         'ToolStripSplitButton', 'MenuItem', 'ColumnHeader', 'ButtonItem', 'MenuButtonItem', 'MenuBarItem',
         'StatusBarItem', 'ContextMenuBarItem', 'ExpListColumn', 'DataGridTextBoxColumn', 'DataGridBoolColumn',
         'DataGridViewTextBoxColumn', 'DataGridViewCheckBoxColumn', 'DataGridViewComboBoxColumn', 'StatusBarPanel',
         'ToolBarButton', 'TabPage'}
NONVISUAL = {'ImageList', 'ToolTip', 'Timer', 'ContextMenuStrip', 'ContextMenu', 'BindingSource', 'ErrorProvider',
             'OpenFileDialog', 'SaveFileDialog', 'FolderBrowserDialog', 'FileSystemWatcher', 'DataView', 'DataSet',
             'HelpProvider', 'NotifyIcon', 'PrintDocument', 'ZnetImageList', 'BackgroundWorker', 'DataGridTableStyle',
             'ColorDialog', 'FontDialog', 'PrintDialog', 'SerialPort', 'ToolStripSeparator', 'DsVariabili', 'ViewDS',
             'DataRecDS', 'DsVarBase', 'dsS401', 'PageSetupDialog', 'PrintPreviewDialog', 'EventLog'}
# default sizes (width, height)
DEFAULT_SIZE = {
    'TextBox': (160, 20), 'RegExTextBox2': (120, 20), 'MaskedTextBox': (120, 20), 'ComboBox': (160, 21),
    'C1Combo': (160, 21), 'NumericUpDown': (80, 20), 'NumericUpDownEx': (80, 20), 'C1NumericEdit': (90, 20),
    'DateTimePicker': (160, 20), 'TrackBar': (160, 45), 'ListBox': (200, 95), 'CheckedListBox': (200, 95),
    'PictureBox': (64, 64), 'ProgressBar': (200, 20), 'ProgressSpinning': (24, 24), 'ThreeDLine': (300, 4),
    'TreeView': (220, 300), 'ListView': (460, 240), 'ListViewEx': (460, 240), 'DataGridView': (520, 260),
    'DataGrid': (520, 260), 'C1TrueDBGrid': (520, 260), 'C1FlexGrid': (520, 260), 'RichTextBox': (420, 200),
    'WebBrowser': (520, 360), 'C1Chart': (480, 300), 'TabControl': (420, 300), 'NumericalDisplay2': (140, 40),
}
DIALOG_BUTTONS = {'ok', 'annulla', 'cancel', 'chiudi', 'applica', 'help', 'guida', 'esci', 'si', 'no', 'conferma',
                  'aiuto', 'fine', 'avanti', 'indietro', 'close', 'abort', 'cancella_op'}
# a few names whose words read better spelled out (Italian like the code)
WORDS = {'ok': 'OK', 'ip': 'IP', 'com': 'COM', 'id': 'ID', 'ftp': 'FTP', 'sftp': 'SFTP', 'tcp': 'TCP', 'usb': 'USB',
         'gsm': 'GSM', 'sms': 'SMS', 'plc': 'PLC', 'tws': 'TWS', 'pid': 'PID', 'ntc': 'NTC', 'rtu': 'RTU', 'dns': 'DNS',
         'mac': 'MAC', 'url': 'URL', 'udp': 'UDP', 'gprs': 'GPRS', 'pin': 'PIN', 'apn': 'APN', 'html': 'HTML',
         'ch': 'CH', 'ai': 'AI', 'ao': 'AO', 'di': 'DI', 'do': 'DO', 'io': 'I/O', 'dhcp': 'DHCP', 'smtp': 'SMTP',
         'udm': 'UdM'}
# words the designer's names misspell, spelt as words in the captions taken from them (tbWebFacory, lblFtpPrococol,
# txtValThershold, cmbSampligTime)
SPELLING = {'facory': 'factory', 'prococol': 'protocol', 'thershold': 'threshold', 'samplig': 'sampling'}

def ctlsmscmd_order():
    """ctlSMSCmd walks its boxes with GetNextControl: the five phone numbers from txtNumTel0, then 16 rows of
    command, variable, its button and result label from txtCmd0 (the unnamed ones in the designer's order, last
    first), numbered past the labels. Each row on one line under a heading row, two caption-less labels heading the
    command and variable columns, sixteen more numbering the rows."""
    o = {k + '.TabIndex': ('int', str(100 + i)) for i, k in enumerate(['txtNumTel0'] + ['RegExTextBox%d' % n for n in range(1, 5)])}
    righe = zip(['txtCmd0'] + ['RegExTextBox%d' % n for n in list(range(34, 20, -1)) + [9]],
                ['txtVariabile0'] + ['RegExTextBox%d' % n for n in [8, 7, 6, 5, 12, 11, 10, 20, 19, 18, 17, 16, 15, 14, 13]],
                ['btnVariabile0'] + ['Button%d' % n for n in [2, 4, 3, 8, 7, 6, 5, 16, 15, 14, 13, 12, 11, 10, 9]],
                ['Label%d' % n for n in [28, 29, 31, 30, 35, 34, 33, 32, 43, 42, 41, 40, 39, 38, 37, 36]])
    for r, riga in enumerate(righe):
        for c, k in enumerate(riga):
            o[k + '.TabIndex'] = ('int', str(200 + 4 * r + c))
            o[k + '.Location'] = ('point', '%d, %d' % ((60, 190, 320, 430)[c], 46 + 26 * r))
    for k, x, t in (('Label44', 60, 'Cmd'), ('Label27', 190, 'Variabile')):     # txtCmd0's and txtVariabile0's words
        o.update({k + '.Location': ('point', '%d, 20' % x), k + '.Size': ('size', '120, 20'), k + '.Text': (None, t)})
    for r, k in enumerate('Label%d' % n for n in (19, 20, 21, 22, 23, 24, 25, 26, 15, 16, 17, 8, 9, 11, 13, 14)):
        o.update({k + '.Location': ('point', '8, %d' % (46 + 26 * r)), k + '.Size': ('size', '46, 20'),
                  k + '.Text': (None, str(r + 1))})
    return o


# The columns of DS.DsVariabili's VarTable and VarDigital: the program's, then the publishing columns of the older
# variable screens (DsVariabili.Pubblicazione.vb), which the program's ctlVariables keeps hidden.
VARTABLE = ('Modulo', 'Enabled', 'Indirizzo', 'ID', 'TipoDato', 'Nome', 'Descrizione', 'IsOPC', 'Offset', 'IsInput',
            'Scaled', 'ISIng', 'FSIng', 'ISTec', 'FSTec', 'Retain', 'UdM', 'Lunghezza', 'InitialValue')
VARTABLE_PUB = ('GruppoLetturaOPC', 'IsIsaGraf', 'NetworkAddress', 'IsMovicon', 'Flash', 'IsPublic')
VARDIGITAL = ('Modulo', 'Enable', 'ID', 'Variabile', 'Indirizzo', 'Nome', 'Descrizione', 'Bit', 'IsOPC', 'Offset')
VARDIGITAL_PUB = ('GruppoLetturaOPC', 'NetworkAddress', 'IsPublic', 'IsMovicon')
OLDVAR_OPTS = {'Modulo': ';Locked=True', 'TipoDato': ';Locked=True', 'Variabile': ';Locked=True', 'Scaled': ';Button=True',
               'IsOPC': ';Caption=OPC', 'IsIsaGraf': ';Caption=IsaGraf', 'IsMovicon': ';Caption=Movicon'}


def propbag(fields, shown, opts=None):
    """A C1TrueDBGrid layout: the shown fields in the order the code reads them by index, then the others hidden."""
    return '|'.join(['DataField=%s%s' % (f, (opts or {}).get(f, '')) for f in shown] +
                    ['DataField=%s;Visible=False' % f for f in fields if f not in shown])


# Values a form or table needs that its designer/caller does not show: (part, manifest name) -> {key: text or
# (TYPES key, text)}.
# The ComponentOne stand-ins read these layout strings in their own plain formats (see stubs/ComponentOne).
OVERRIDES = {
    # the wizard parses these fields when it creates the project: the defaults of Costanti.xml
    ('010_ZNET', 'ZNET.Finestre.frmNuovoProgettoWiz.resources'): {
        'txtTimeoutTCP.Text': '3000', 'txtTimeoutTCP4.Text': '3000', 'txtTimeout4.Text': '500',
        'txtIndirizzoTCP.Text': '127.0.0.1', 'txtIndirizzoTCP4.Text': '127.0.0.1',
        # the pages sit between the wizard's 130 header and 86 button panel: room for the tallest page (pgSetting4)
        '$this.ClientSize': ('size', '438, 600'),
        # the name starts empty, which the name check refuses: the buttons it enables start disabled
        'btnProjectIO.Enabled': ('bool', 'False'), 'btnProjectCPU.Enabled': ('bool', 'False')},
    ('008_ZNET', 'ZNET.Finestre.frmSalvaConNome.resources'): {'btnOK.Enabled': ('bool', 'False')},
    # the name starts empty for a standard module, which the name check refuses: OK waits for a valid name
    ('010_ZNET', 'ZNET.Finestre.frmNomeTipoModulo.resources'): {'btnOK.Enabled': ('bool', 'False')},
    # the variable's fields fill the panel docked on top: it keeps their whole height
    ('010_ZNET', 'ZNET.frmUSERpre.resources'): {'Panel1.Size': ('size', '374, 455'), '$this.ClientSize': ('size', '910, 760'),
                                                '$this.AutoScroll': ('bool', 'True')},
    # frmTWS's four serial ports, at their full height, are taller than its serial page: the page scrolls to them
    ('010_ZNET', 'ZNET.frmTWS.resources'): {'tpSerial.AutoScroll': ('bool', 'True')},
    # the trees wait hidden in the module strip until addNavigationPane moves them into a pane and shows them;
    # the code appends the program's name and " ..." to the About caption
    ('010_ZNET', 'ZNET.Finestre.frmMain.resources'): dict(
        [(k + '.Visible', ('bool', 'False')) for k in ('tvFile', 'tvVariabili', 'tvTelecontrollo')] +
        [('miAiutoAbout.Text', 'About ')]),
    # the code hides the version and points rows and shrinks the form by their band (lblVersioneMax down to
    # lblLicenceType): the rows from lblLicenceType down keep to the bottom edge, as OK and Help do
    ('010_ZNET', 'ZNET.frmRegistrazione.resources'): {k + '.Anchor': ('anchor', 'Bottom, Left') for k in (
        'lblLicenceType', 'lblLOption1', 'lblOption1', 'Label5', 'txtNomeUtente', 'Label6', 'btnAppuntiFrom')},
    # three panes side by side: wider than most of the screen, so it opens centred on it
    ('010_ZNET', 'ZNET.Finestre.frmDownloadAvanzato.resources'): {'$this.StartPosition': ('start', 'CenterScreen')},
    # the code hides the master port on CPU projects and lifts gb4 and the bottom edge by its height:
    # master and gb4 are the only controls under the top row
    ('008_ZNET', 'ZNET.Finestre.frmSetCOM.resources'): {
        'chkIsModbusTCP.Location': ('point', '8, 8'), 'gbConnessioneTCP.Location': ('point', '8, 36'),
        'ctlPsSlave.Location': ('point', '270, 8'), 'ctlPsJackFrontale.Location': ('point', '532, 8'),
        'ctlPsMaster.Location': ('point', '8, 278'), 'gb4.Location': ('point', '8, 548'),
        'btnAnnulla.Location': ('point', '447, 604'), 'btnOK.Location': ('point', '533, 604'),
        'btnHelp.Location': ('point', '619, 604'), 'btnApplica.Location': ('point', '705, 604'),
        '$this.ClientSize': ('size', '793, 637')},
    # the code walks Default1 and Mask1 with GetNextControl and casts the next nine to CheckBox: each is followed by
    # nine of the unnamed checkboxes (CheckBox1-9 after Default1, CheckBox10-18 after Mask1), past the labels
    ('008_ZNET', 'ZNET.Moduli.Controlli.ctlZ10DOUT.resources'): {
        k + '.TabIndex': ('int', str(40 + i)) for i, k in enumerate(
            ['Default1'] + ['CheckBox%d' % n for n in range(1, 10)] + ['Mask1'] + ['CheckBox%d' % n for n in range(10, 19)])},
    # the test page walks the LEDs of channels 1-10 from Diag1, Shorted1 and Hot1 likewise: each is followed by nine
    # of the others (LedCanale2-4 and Led1-8 after Diag1, Led16-24 after Shorted1, Led25-33 after Hot1)
    ('008_ZNET', 'ZNET.Moduli.Controlli.ctlZ10DOUT_Test.resources'): {
        k + '.TabIndex': ('int', str(100 + i)) for i, k in enumerate(
            ['Diag1'] + ['LedCanale%d' % n for n in range(2, 5)] + ['Led%d' % n for n in (1, 2, 3, 4, 7, 8)] +
            ['Shorted1'] + ['Led%d' % n for n in range(16, 25)] + ['Hot1'] + ['Led%d' % n for n in range(25, 34)])},
    # the code sizes the dialog itself: 179 high in the simple mode (name, unit and the variable choice in a
    # 58-high group) and 333 in the advanced one (the group 111 high, scale and digits groups under it); each caption
    # stands left of its box on the box's row
    ('008_ZNET', 'ZNET.frmS401Letture.resources'): dict([(k, ('point', v)) for k, v in {
        'txtNome.Location': '54, 8', 'txtUdm.Location': '54, 34', 'btnSpecialChar.Location': '180, 32',
        'RecordSelector.Location': '300, 12', 'chkS401_Avanzato.Location': '631, 8', 'gbVariabile.Location': '8, 60',
        'btnSelezionaVariabile.Location': '8, 20', 'lbllblModuleNumber.Location': '170, 24',
        'lblModuleNumber.Location': '282, 24', 'lbllblVariableNumber.Location': '350, 24',
        'lblVariableNumber.Location': '462, 24', 'chkLettInterna.Location': '8, 58', 'cmbRegisterType.Location': '214, 58',
        'txtIndirizzo.Location': '440, 58', 'lblRegAddress4XXXX.Location': '526, 60', 'txtIndirizzoSlave.Location': '214, 84',
        'cmbDataType.Location': '376, 84', 'lblDataTypeBoolean.Location': '376, 84', 'gbOrdinamento.Location': '600, 58',
        'rbMSW.Location': '8, 16', 'rbLSW.Location': '70, 16', 'LabelEx3.Location': '124, 60', 'LabelEx4.Location': '380, 60',
        'LabelEx8.Location': '124, 86', 'LabelEx9.Location': '300, 86', 'gbScalamento.Location': '8, 177',
        'pnlOffset.Location': '8, 16', 'rbIsOffsetTypeInt32.Location': '2, 0', 'rbIsOffsetTypeFloat.Location': '2, 22',
        'txtOffset.Location': '60, 62', 'LabelEx7.Location': '8, 64', 'Panel1.Location': '240, 16',
        'rbIsScaleTypeInt32.Location': '2, 0', 'rbIsScaleTypeFloat.Location': '2, 22', 'txtScale.Location': '292, 62',
        'LabelEx6.Location': '240, 64', 'gbCifre.Location': '486, 177', 'chkAverageEnabled.Location': '8, 16',
        'chkViewEnabled.Location': '150, 16', 'LabelEx5.Location': '8, 44', 'cmbCifreDecimali.Location': '110, 42',
        'btnOK.Location': '593, 121', 'btnAnnulla.Location': '679, 121'}.items()] + [(k, ('size', v)) for k, v in {
        'RecordSelector.Size': '320, 36', 'gbVariabile.Size': '751, 58', 'gbOrdinamento.Size': '140, 44',
        'gbScalamento.Size': '470, 90', 'pnlOffset.Size': '180, 46', 'Panel1.Size': '180, 46', 'gbCifre.Size': '273, 90',
        'cmbCifreDecimali.Size': '150, 21', 'LabelEx5.Size': '100, 20', 'lbllblModuleNumber.Size': '110, 20',
        'lblModuleNumber.Size': '60, 20', 'lbllblVariableNumber.Size': '110, 20', 'chkLettInterna.Size': '110, 22',
        'LabelEx3.Size': '88, 20', 'LabelEx4.Size': '58, 20', 'LabelEx8.Size': '88, 20', 'LabelEx9.Size': '74, 20',
        'lblRegAddress4XXXX.Size': '68, 20', 'LabelEx7.Size': '50, 20', 'LabelEx6.Size': '50, 20',
        '$this.ClientSize': '767, 150'}.items()]),
    # the S401 master's window holds only the page its code docks in it (the tabs of reads, functions, writes, display)
    ('008_ZNET', 'ZNET.frmModuloMaster.resources'): {'$this.ClientSize': ('size', '760, 420')},
    ('008_ZNET', 'ZNET.ctlSMSCmd.resources'): ctlsmscmd_order(),
    # the CPU panel's pages are taller than the panel: they scroll to the target and time zone groups; the
    # serial ports stay hidden until the code shows the ones the target has
    ('010_ZNET', 'ZNET.Finestre.ctlTWS4.resources'): dict(
        [(tp + '.AutoScroll', ('bool', 'True')) for tp in ('tpHardware', 'tpSerial', 'tpParam', 'tpRouter', 'tpIO', 'tpDDNS')] +
        [('CtlSerial%d.Visible' % i, ('bool', 'False')) for i in range(4)]),
    # the Z-TWS5 panel's pages scroll, as the Z-TWS4's do: at the program's start size the Hardware groups and
    # Invia config are taller and wider than the page, the four serial ports at their full height taller
    # the VPN group's file buttons stand on their own file's row (the layout hung each on the row above), the
    # note on a row of its own across the group
    ('010_ZNET', 'ZNET.Finestre.ctlTWS5.resources'): dict(
        [(tp + '.AutoScroll', ('bool', 'True')) for tp in ('tpHardware', 'tpSerial', 'tpParam')] +
        [('lblVPN_Nota.Location', ('point', '8, 20')), ('lblVPN_Nota.Size', ('size', '436, 20'))] +
        [kv for i, f in enumerate(('ChiaveClient', 'CertificatoClient', 'CertificatoCA')) for kv in (
            ('lbl%sLbl.Location' % f, ('point', '8, %d' % (48 + 31 * i))),
            ('lbl%s.Location' % f, ('point', '150, %d' % (46 + 31 * i))),
            ('btn%s.Location' % f, ('point', '296, %d' % (46 + 31 * i))))]),
    # the Z-MINIRTU panel's pages scroll as the other two panels' do, to its serial ports at their full height
    # and the Hardware groups
    ('010_ZNET', 'ZNET.Finestre.ctlTWS4_Mini.resources'): {
        tp + '.AutoScroll': ('bool', 'True') for tp in ('tpHardware', 'tpSerial', 'tpParam', 'tpIO')},
    # the serial port's timeout, task and last slave boxes, which the pairing of caption-less labels left
    # without one, take the three labels it left over (Label11, Label13, Label1), on their rows
    ('008_ZNET', 'ZNET.Controlli.ctlSerial.resources'): dict(kv for l, t, y in (
        ('Label11', 'Timeout', 98), ('Label13', 'Task', 124), ('Label1', 'Last slave', 151)) for kv in (
        (l + '.Location', ('point', '8, %d' % y)), (l + '.Size', ('size', '101, 20')), (l + '.Text', t))),
    # the variable chooser returns the text of the first column: the name, then the columns it captions
    ('008_ZNET', 'ZNET.Finestre.frmSceltaVar.resources'): {'grd.PropBag': '|'.join(
        ['DataField=%s' % f for f in ('Nome', 'Descrizione', 'UdM', 'TipoDato')] +
        ['DataField=%s;Visible=False' % f for f in ('Enabled', 'Indirizzo', 'ID', 'Index')])},
    # the older variable screens read their grids' cells by the positions of their Colonne enums; frmVariables
    # gives the input grids the upper half of each page, the output grids the rest
    ('008_ZNET', 'ZNET.frmVariables.resources'): dict(
        [(k + '.Dock', ('dock', 'Top')) for k in ('grd', 'sp', 'grdD', 'spD')] +
        [(g + '.PropBag', propbag(VARTABLE + VARTABLE_PUB, (
            'Modulo', 'TipoDato', 'Nome', 'Descrizione', 'UdM', 'IsPublic', 'IsIsaGraf', 'NetworkAddress', 'IsOPC',
            'GruppoLetturaOPC', 'IsMovicon', 'Scaled', 'ISIng', 'FSIng', 'ISTec', 'FSTec'), OLDVAR_OPTS)) for g in ('grd', 'grdO')] +
        [(g + '.PropBag', propbag(VARDIGITAL + VARDIGITAL_PUB, (
            'Modulo', 'Variabile', 'Nome', 'Descrizione', 'IsPublic', 'NetworkAddress', 'IsOPC', 'GruppoLetturaOPC',
            'IsMovicon'), OLDVAR_OPTS)) for g in ('grdD', 'grdDO')]),
    ('008_ZNET', 'ZNET.frmVariablesPLC.resources'): {g + '.PropBag': propbag(VARTABLE + VARTABLE_PUB, (
        'TipoDato', 'Nome', 'Descrizione', 'UdM', 'Retain', 'IsPublic', 'Flash', 'IsOPC', 'GruppoLetturaOPC',
        'NetworkAddress', 'IsMovicon'), OLDVAR_OPTS) for g in ('grd', 'grdD')},
    ('008_ZNET', 'ZNET.Finestre.ctlVariables.resources'): dict(
        [(g + '.PropBag', propbag(VARTABLE + VARTABLE_PUB, VARTABLE)) for g in ('grd', 'grdO')] +
        [(g + '.PropBag', propbag(VARDIGITAL + VARDIGITAL_PUB, VARDIGITAL)) for g in ('grdD', 'grdDO')]),
    # the S7 grids lay out their own columns: a header column, then the fields the code names (grdVariabili in
    # the order of grdVariabiliCols)
    ('008_ZNET', 'ZNET.Finestre.ctlVariablesS7.resources'): {
        'grd%s.ColumnInfo' % g: 'Fixed=1|Width=22|' + '|'.join('Name=%s;DataField=%s;Caption=%s' % ((f,) * 3 if isinstance(f, str) else f + f[:1]) for f in fs)
        for g, fs in (('Conn', ('Name', 'IpAddress', 'Rack', 'Slot', 'ReadTimeout', 'WriteTimeout')),
                      ('DataArea', ('Name', 'Size', 'Type', 'DataBlockIndex', 'ScanFrequency')),
                      ('Variabili', ('Nome', 'TipoDato', 'NumeroByte', 'UdM', 'InitialValue', ('OPC', 'IsOPC'), 'Offset',
                                     'OffsetS7', 'Descrizione')))},
    # the date picker shows the long format: wide enough for its longest date ("domenica 10 settembre 2000", 172 px in
    # the form's font under Mono) beside the drop-down button
    ('008_ZNET', 'ZNET.Finestre.frmDataOra.resources'): {'dtData.Size': ('size', '220, 20')},
    # frmDataOra logs this text with the date and time set written after it
    ('014_ZNET', 'ZNET.Common.resources'): {'EseguitoAggiornamento': 'Eseguito aggiornamento: '},
    # the TWS and PLC statuses as the device words them ("TWS status is ACQUISITION_STOPPED"), each box beside its
    # caption over its own buttons; Refresh reads both, the activity bar and its text under them
    ('010_ZNET', 'ZNET.Finestre.frmStatoTWS.resources'): dict([(k, ('point', v)) for k, v in {
        'lblTWS.Location': '8, 10', 'lblTwsStatus.Location': '66, 8', 'btnTwsStart.Location': '8, 34',
        'btnTwsStop.Location': '99, 34', 'btnTwsRestart.Location': '185, 34', 'btnTwsReset.Location': '290, 34',
        'lblPLC.Location': '8, 70', 'lblPlcStatus.Location': '66, 68', 'btnPlcRestart.Location': '8, 94',
        'btnPlcStop.Location': '113, 94', 'btnPlcStart.Location': '199, 94', 'btnRefresh.Location': '295, 94',
        'lblStatus.Location': '8, 130', 'ActBar.Location': '66, 129', 'lblAct.Location': '192, 129',
        'btnAnnulla.Location': '295, 160'}.items()] + [(k, ('size', v)) for k, v in {
        'lblTwsStatus.Size': '309, 20', 'lblPlcStatus.Size': '309, 20', '$this.ClientSize': '381, 193'}.items()]),
    # each caption beside the box or reading it names, in the order getIP gives them (address, netmask, broadcast,
    # gateway, server)
    ('010_ZNET', 'ZNET.Finestre.frmCambioIndirizzo5.resources'): dict(
        [kv for i, f in enumerate(('IndirizzoIP', 'Netmask', 'Broadcast', 'Gateway', 'Server')) for kv in (
            ('lbl%s2.Location' % f, ('point', '8, %d' % (20 + 26 * i))),
            ('txt%s.Location' % ('Indirizzo' if f == 'IndirizzoIP' else f), ('point', '122, %d' % (20 + 26 * i))),
            ('lbl%s1.Location' % f, ('point', '8, %d' % (20 + 26 * i))),
            ('lbl%s.Location' % f, ('point', '101, %d' % (20 + 26 * i))))] +
        [(k, ('point', v)) for k, v in {'btnSetIP.Location': '8, 192', 'gbGet.Location': '8, 223',
                                        'btnGetIP.Location': '8, 381', 'btnAnnulla.Location': '208, 412'}.items()] +
        [(k, ('size', v)) for k, v in {'gbSet.Size': '248, 152', 'gbGet.Size': '247, 152', '$this.ClientSize': '296, 445'}.items()]),
    # the address is read from cmbIndirizzo: its label stands beside it; txtIndirizzo, which checks it, stays hidden
    # where it stands, so its error icon stands beside the address (the combo narrower, so the icon fits in the
    # group) (the Z-TWS4's form and the Z-MINIRTU's and Z-TWS5's)
    **{('010_ZNET', 'ZNET.Finestre.frmParametriConn%s.resources' % n): {
        'lblIndirizzoIP.Location': ('point', '8, 20'), 'cmbIndirizzo.Size': ('size', '140, 21'),
        'txtIndirizzo.Location': ('point', '108, 20'), 'txtIndirizzo.Size': ('size', '140, 21'),
        'txtIndirizzo.Visible': ('bool', 'False')} for n in ('4', '')},
    # the address box first, the timeout under it, each beside its caption; OK is enabled by validazione only
    # while the four boxes are valid, so it starts disabled (the empty timeout does not parse)
    ('010_ZNET', 'ZNET.Finestre.frmApriDaTarget.resources'): {
        'lblAddress.Location': ('point', '8, 20'), 'txtIndirizzoTCP.Location': ('point', '73, 20'),
        'lblTimeout.Location': ('point', '8, 46'),
        'txtTimeoutTCP.Location': ('point', '73, 46'), 'btnOK.Enabled': ('bool', 'False')},
    # the code shows "Meno" and its box, and enables Da, A and the digits, only while Multiple is ticked
    ('008_ZNET', 'ZNET.Finestre.frmAddVarPLC.resources'): dict(
        [(k + '.Visible', ('bool', 'False')) for k in ('lblMeno', 'txtNomeSuff')] +
        [(k + '.Enabled', ('bool', 'False')) for k in ('nudDa', 'nudA', 'nudCifre')]),
    ('001_ZNET', 'ZNET.ctlGraph.resources'): {'g.PropBag': 'Series=8'},
    # the nav bar fills its dock window; the code appends the program's name to the About item
    ('001_ZNET', 'ZNET.frmMain.resources'): {'bb.Dock': ('dock', 'Fill'), 'mnuHelpAbout.Text': 'Informazioni su '},
    # the scheduler's pickers are Custom: they show the start times and the duration as hours and minutes
    ('001_ZNET', 'ZNET.ctlSchedulatore.resources'): {
        k + '.CustomFormat': 'HH:mm' for k in ['dtp%d' % n for n in range(8)] + ['dtpOra', 'dtpDurataRec']},
    # the pages grid as ctlPagine indexes it: header column, Name, Type (the page-type map), the flags; IDPage hidden;
    # the page's channels listed by their order and name, the others by name
    ('001_ZNET', 'ZNET.ctlPagine.resources'): {
        'ColumnHeader1.Text': 'Ordine', 'ColumnHeader2.Text': 'Canale', 'ColumnHeader4.Text': 'Canale',
        'grdPagine.ColumnInfo': 'Fixed=1|Width=22|Name=Name;DataField=Name;Caption=Nome'
        '|Name=Type;DataField=Type;Caption=Tipo|Name=Normalized;DataField=Normalized;Caption=Normalizzato;DataType=Boolean'
        '|Name=ReportGraph;DataField=ReportGraph;Caption=Grafico nel report;DataType=Boolean'
        '|Name=ReportTable;DataField=ReportTable;Caption=Tabella nel report;DataType=Boolean|Name=IDPage;DataField=IDPage;Visible=False'},
    ('001_ZNET', 'ZNET.ctlGenerale.resources'): {    # serial or TCP group on top, the code moves the folder group under it
        'grbSerial.Location': ('point', '8, 36'), 'grbTCP.Location': ('point', '8, 36'),
        'grbCartellaDownload.Location': ('point', '8, 249'), 'GroupBox2.Location': ('point', '8, 332')},
    # page combo on top, right of its 52 px label "Pagine", the displays' panel grows with the view, above Chiudi
    ('001_ZNET', 'ZNET.ctlDisplay.resources'): {
        'cmbPagine.Location': ('point', '66, 8'), 'dispContainer.Size': ('size', '198, 104'),
        'dispContainer.Anchor': ('anchor', 'Top, Bottom, Left, Right')},
    ('001_ZNET', 'ZNET.Testi.resources'): {
        'LicenzaDemo': 'Licenza demo - ',     # the status bar joins it with the reason (LicenzaNonTrovata...)
        'rptAlarmTitolo': 'Report allarmi', 'rptCanale': 'Canale', 'rptDateTime': 'Data e ora', 'rptEvento': 'Evento',
        # txtPage is a calculated field of the report stand-in: an expression of literals, Page and Pages
        'rptPage': '"Pagina " & Page & " di " & Pages'},
    # the Custom pickers: the alarm list's day range, the trend's start and end times
    # (Mono lays out no docked grid in a group box that never resizes: the alarm grid is placed inside its group)
    ('016_EVLETIX', 'EVLETIX.AlarmControl.resources'): {'FlexGrid.ColumnInfo': 'Fixed=0',
        'DateStart.CustomFormat': 'dd/MM/yyyy', 'DateEnd.CustomFormat': 'dd/MM/yyyy', 'FlexGrid.Dock': ('dock', 'None'),
        'FlexGrid.Location': ('point', '6, 19'), 'FlexGrid.Size': ('size', '508, 235')},
    # the chart's panel grows with the trend view, as DR's report needs it drawn off screen at 1500x1000; the legend
    # (eight pens and the mode groups, ~900 px wide) and the Tempo tab (time selection 311 px high) scroll
    ('016_EVLETIX', 'EVLETIX.TrendControl.resources'): {'pnlExt.Size': ('size', '496, 373'),
        'pnlInt.Anchor': ('anchor', 'Top, Bottom, Left, Right'),
        'pnlLegenda.AutoScroll': ('bool', 'True'), 'tpTempo.AutoScroll': ('bool', 'True')},
    ('016_EVLETIX', 'EVLETIX.ctlTimeSelect.resources'): {'TimeStart.CustomFormat': 'HH:mm:ss', 'TimeEnd.CustomFormat': 'HH:mm:ss'},
    # the found modules' list: the code fills each row with the address it probed and the module's type name
    ('010_ZNET', 'ZNET.Finestre.frmTrovaModuli.resources'): {'ColumnHeader1.Text': 'Indirizzo', 'ColumnHeader2.Text': 'Modulo'},
    # the Win log's list: Landador's Log fills each row with the time, the message's type and the message
    ('001_ZNET', 'ZNET.ctlLog.resources'): {'ColumnHeader1.Text': 'Data/Ora', 'ColumnHeader2.Text': 'Tipo',
                                            'ColumnHeader3.Text': 'Messaggio'},
    # the older alarm panel's lists, as aggiornaLV fills their rows: the digital alarms' name, description, variable,
    # bit, inverted and filter time, SMS on return; the analog ones' name, description, variable, thresholds, filter time
    ('008_ZNET', 'ZNET.ctlAllarmi.resources'): {'ColumnHeader%d.Text' % n: t for n, t in (
        (1, 'Nome'), (2, 'Descrizione'), (3, 'Variabile'), (6, 'Bit'), (16, 'Negato'), (14, 'Durata filtro'),
        (17, 'SMS rientro'), (4, 'Nome'), (5, 'Descrizione'), (7, 'Variabile'), (12, 'Soglia inf'), (13, 'Soglia sup'),
        (15, 'Durata filtro'))},
    # the start wizard's list: btnAggiungi adds the module type, its address and how many, in the ~280 px the wizard's
    # page leaves it
    ('010_ZNET', 'ZNET.Finestre.frmStartWiz.resources'): dict(
        [('ColumnHeader%d.Text' % (i + 1), t) for i, t in enumerate(('Tipo modulo', 'Indirizzo', 'Numero'))] +
        [('ColumnHeader%d.Width' % (i + 1), ('int', w)) for i, w in enumerate(('110', '70', '70'))]),
    # the console's grid: header column, DataRecorder file name, the "Apri" button column
    ('011_ZNET', 'ZNET.Finestre.frmMainConsole.resources'): {'grid.ColumnInfo': 'Fixed=1|Width=22|Name=File;Width=400|Name=Apri;Width=120'},
    # the error list: frmErrori fills columns 0-3 by index and names them on Load; the designer resumes the group's
    # layout without performing it and Mono lays out no docked grid in a group box that never resizes: the grid,
    # Dock Fill, is written at the bounds its docking gives it in the 520x260 group (under its title)
    ('015_ZNET', 'ZNET.HTML.frmErrori.resources'): {
        'fg.ColumnInfo': 'Fixed=0|Name=Errore;Width=200|Name=Oggetto;Width=100|Name=Pagina;Width=100|Name=Posizione;Width=80',
        'fg.Location': ('point', '3, 16'), 'fg.Size': ('size', '514, 241')},
    ('015_ZNET', 'EVLETIX.HTML.frmHTMLMain.resources'): {    # the task pane fills the tools window, the blend panel the page area
        'tpStrumenti.Dock': ('dock', 'Fill'), 'bp.Dock': ('dock', 'Fill'), 'bb.Dock': ('dock', 'Bottom'),
        'tfOggAvanzati.Size': ('size', '180, 140')},
    # the advanced objects' buttons in two columns, so that all seven fit the tools window's 220 px
    ('015_ZNET', 'ZNET.HTML.ZToolBarAvanzato.resources'): dict([(b + '.Location', ('point', '%d, %d' % (8 + 86 * (i % 2), 8 + 31 * (i // 2))))
        for i, b in enumerate(('btnVarPanel', 'btnLblPanel', 'btnBar', 'btnGraphTrend', 'btnLed', 'btnToggle', 'btnMultiImage'))] +
        [(b + '.Size', ('size', '80, 25')) for b in ('btnVarPanel', 'btnGraphTrend', 'btnMultiImage')] + [('$this.Size', ('size', '180, 132'))]),
    # the variable picker (ctlSelVar: name, address, colour rows) needs 284x82; the dialogs grow around it
    ('015_ZNET', 'ZNET.HTML.frmVar1.resources'): {
        'SelVar.Size': ('size', '284, 82'), 'btnOK.Location': ('point', '212, 98'), '$this.ClientSize': ('size', '300, 131')},
    # frmVarN: the list on the left ends above Aggiungi/Rimuovi (its Resize sets the list's height from there), the
    # picker and its Applica/Cancella on the right; these two start off, as an empty list leaves them (under Mono it
    # raises no SelectedIndexChanged, which turns them off)
    ('015_ZNET', 'ZNET.HTML.frmVarN.resources'): dict([(k + '.Enabled', ('bool', 'False')) for k in ('btnApplica', 'btnCancella')] + [
        (k, ('point', v)) for k, v in {
        'lbVariabili.Location': '8, 20', 'btnAggiungi.Location': '8, 222', 'btnRimuovi.Location': '94, 222',
        'Label1.Location': '180, 20', 'selVar.Location': '180, 44', 'btnCancella.Location': '298, 132',
        'btnApplica.Location': '384, 132', 'btnOK.Location': '400, 273'}.items()] + [(k, ('size', v)) for k, v in {
        'lbVariabili.Size': '166, 190', 'selVar.Size': '284, 82', 'gb.Size': '472, 257', '$this.ClientSize': '488, 306'}.items()]),
    ('015_ZNET', 'ZNET.HTML.frmEditOggettiComplessi.resources'): {
        'pnlEdit.Size': ('size', '400, 220'), 'selVar.Location': ('point', '8, 236'), 'selVar.Size': ('size', '284, 82'),
        'btnAnnulla.Location': ('point', '240, 326'), 'btnOk.Location': ('point', '326, 326'), '$this.ClientSize': ('size', '414, 359')},
    # the ten slots' panel, Dock Fill in a group whose layout the designer resumes without performing, is written at the
    # bounds its docking gives it (under the title), wide enough for the three columns beside its scroll bar; the group
    # grows and shrinks with the window, which the code shortens by the variable's rows for images only
    ('015_ZNET', 'ZNET.HTML.frmSelMultiImages.resources'): {
        'gbImages.Size': ('size', '980, 560'), 'gbImages.Anchor': ('anchor', 'Top, Bottom, Left, Right'),
        'Panel1.Location': ('point', '3, 16'), 'Panel1.Size': ('size', '974, 541'), 'Panel1.AutoScroll': ('bool', 'True'),
        'SelVar.Location': ('point', '8, 576'), 'SelVar.Size': ('size', '284, 82'),
        'btnChiudi.Location': ('point', '908, 640'), '$this.ClientSize': ('size', '996, 673')},
    # frmOverwrite (Scarica, when the server's copy of the project is newer) sets only its group's caption
    ('015_ZNET', 'ZNET.HTML.frmOverwrite.resources'): {
        'lblMessaggio.Text': "Sul server c'è una versione più recente di questo progetto: OK la sovrascrive con questa.",
        'lblMessaggio.Size': ('size', '328, 40'), 'btnAnnulla.Location': ('point', '170, 70'),
        'btnOK.Location': ('point', '256, 70'), 'GroupBox.Size': ('size', '344, 104'), '$this.ClientSize': ('size', '344, 104')},
}

# Progetto > Telecontrollo, Impostazioni comuni: the Invio file page's groups (Parametri FTP down to 506) are taller than
# the page the main window's centre panel leaves above its log, also at 1270x1000: the page scrolls to them
OVERRIDES[('008_ZNET', 'ZNET.Finestre.ctlTeleCommon.resources')] = {'tpInvioFile.AutoScroll': ('bool', 'True')}
# the views DR docks in its main panel, which at DR's own size (714x546) shows about 580x245 of them: each view's
# panel scrolls to its rows (the general settings' Time group, the scheduler's start times, days and duration), and
# Chiudi stays where it stands under them (kept to the corner of a panel that scrolls, Mono lays it under the groups)
for _vista in ('ctlGenerale', 'ctlSchedulatore', 'ctlPagine', 'ctlReport', 'ctlLicenza'):
    OVERRIDES.setdefault(('001_ZNET', 'ZNET.%s.resources' % _vista), {}).update(
        {'bp.AutoScroll': ('bool', 'True'), 'btnChiudi.Anchor': ('anchor', 'Top, Left')})
# the graph view lays its displays and chart itself (DisponiElementi) from the displays' top down to the view's bottom,
# the chart from its own left edge as wide as the displays' panel: the chart stands at the displays' left, and the
# choices above them in two rows (Normalized, Orientamento; Durata, Pagine), Chiudi on the first at the right
OVERRIDES.setdefault(('001_ZNET', 'ZNET.ctlGraph.resources'), {}).update(dict(
    [(k + '.Location', ('point', v)) for k, v in (
        ('Label3', '118, 8'), ('cmbOrientamento', '216, 8'), ('Label2', '8, 35'), ('cmbDurata', '108, 35'),
        ('Label1', '280, 35'), ('cmbPagine', '378, 35'), ('pnlDisplay', '8, 62'), ('dispContainer', '8, 62'),
        ('btnChiudi', '686, 5'))] + [('btnChiudi.Anchor', ('anchor', 'Top, Right'))]))

# the web editor's Win log and the trend's Log list: Landador's Log fills each row with the time, the message's type and
# the message, at the widths it gives its own columns (the message whole: "Upload interrotto dall'utente!")
for _log in (('015_ZNET', 'ZNET.HTML.ctlLog.resources'), ('016_EVLETIX', 'EVLETIX.TrendControl.resources')):
    OVERRIDES.setdefault(_log, {}).update(dict(
        [('ColumnHeader%d.Text' % (i + 1), t) for i, t in enumerate(('Data/Ora', 'Tipo', 'Messaggio'))] +
        [('ColumnHeader%d.Width' % (i + 1), ('int', w)) for i, w in enumerate(('130', '80', '600'))]))

# a module's test page: the buttons that send a box whose number their own doesn't give stand after it, as the
# code pairs them (ctlZ4DI2AI2DO_Test.btnSend_Click: 0-3 send the totals 1-4, 4-7 the counters 1-4)
TEST_BESIDE = {'ctlZ4DI2AI2DO_Test': {'btnSend%d' % i: ('txtTotalizzatore%d' % (i + 1) if i < 4 else 'txtContatore%d' % (i - 3))
                                      for i in range(8)}}

CULTURES = {'it', 'en', 'de', 'fr', 'es', 'pt', 'ru', 'zh', 'ja', 'nl', 'pl', 'cs', 'ro', 'hu', 'tr', 'sv', 'da', 'fi'}

TYPES = {
    'size': 'System.Drawing.Size, System.Drawing',
    'point': 'System.Drawing.Point, System.Drawing',
    'dock': 'System.Windows.Forms.DockStyle, System.Windows.Forms',
    'anchor': 'System.Windows.Forms.AnchorStyles, System.Windows.Forms',
    'bool': 'System.Boolean, mscorlib',
    'int': 'System.Int32, mscorlib',
    'align': 'System.Drawing.ContentAlignment, System.Drawing',
    'scroll': 'System.Windows.Forms.ScrollBars, System.Windows.Forms',
    'start': 'System.Windows.Forms.FormStartPosition, System.Windows.Forms',
}
BINARY_MIME = 'application/x-microsoft.net.object.binary.base64'

HEADER = ('<?xml version="1.0" encoding="utf-8"?>\n<root>\n'
          '  <resheader name="resmimetype"><value>text/microsoft-resx</value></resheader>\n'
          '  <resheader name="version"><value>2.0</value></resheader>\n'
          '  <resheader name="reader"><value>System.Resources.ResXResourceReader, System.Windows.Forms, '
          'Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value></resheader>\n'
          '  <resheader name="writer"><value>System.Resources.ResXResourceWriter, System.Windows.Forms, '
          'Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value></resheader>\n')


def treenode_blob(text):
    """Binary-formatter bytes (MS-NRBF) of a TreeNode holding only its Text: the serialized form
    that ComponentResourceManager.GetObject hands back for a designer's root tree node."""
    def lps(s):
        b = s.encode('utf-8')
        n, out = len(b), bytearray()
        while True:
            c = n & 0x7F
            n >>= 7
            out.append(c | (0x80 if n else 0))
            if not n:
                break
        return bytes(out) + b

    def i32(v):
        return v.to_bytes(4, 'little', signed=True)
    data = bytearray([0]) + i32(1) + i32(-1) + i32(1) + i32(0)
    data += bytes([12]) + i32(2) + lps('System.Windows.Forms, Version=4.0.0.0, Culture=neutral, '
                                        'PublicKeyToken=b77a5c561934e089')
    data += bytes([5]) + i32(1) + lps('System.Windows.Forms.TreeNode') + i32(1) + lps('Text') + bytes([1]) + i32(2)
    data += bytes([6]) + i32(3) + lps(text)
    data += bytes([11])
    return base64.b64encode(bytes(data)).decode('ascii')


def imagelist_blob(count, cx, cy):
    """Binary-formatter bytes (MS-NRBF) of an ImageListStreamer holding count blank, transparent cx*cy
    images: the ImageList stream header ('IL', version, counts, size, colour, flags), the image strip as
    a 32-bit bitmap and its mask as a 1-bit bitmap, run-length packed after the 'MSFt' mark (the form
    the Windows Forms reader takes; each bitmap header counts its headers, the bits follow)."""
    def lps(s):
        b = s.encode('utf-8')
        n, out = len(b), bytearray()
        while True:
            c = n & 0x7F
            n >>= 7
            out.append(c | (0x80 if n else 0))
            if not n:
                break
        return bytes(out) + b

    def bmp(w, h, bpp, fill):
        stride = ((w * bpp + 31) // 32) * 4
        pal = b'\x00\x00\x00\x00\xff\xff\xff\x00' if bpp == 1 else b''
        off = 14 + 40 + len(pal)
        return (b'BM' + struct.pack('<IHHI', off, 0, 0, off) +
                struct.pack('<IiiHHIIiiII', 40, w, h, 1, bpp, 0, stride * h, 0, 0, 0, 0) + pal + bytes([fill]) * (stride * h))
    cols = 4
    rows = max(1, (count + cols - 1) // cols)
    raw = struct.pack('<HHhhhhhIH4h', 0x4C49, 0x101, count, rows * cols, cols, cx, cy, 0xFFFFFFFF, 0x0021, -1, -1, -1, -1)
    raw += bmp(cx * cols, cy * rows, 32, 0) + bmp(cx * cols, cy * rows, 1, 0xFF)
    packed, i = bytearray(b'MSFt'), 0
    while i < len(raw):
        n = 1
        while i + n < len(raw) and raw[i + n] == raw[i] and n < 255:
            n += 1
        packed += bytes([n, raw[i]])
        i += n

    def i32(v):
        return v.to_bytes(4, 'little', signed=True)
    data = bytearray([0]) + i32(1) + i32(-1) + i32(1) + i32(0)
    data += bytes([12]) + i32(2) + lps('System.Windows.Forms, Version=4.0.0.0, Culture=neutral, '
                                        'PublicKeyToken=b77a5c561934e089')
    data += bytes([5]) + i32(1) + lps('System.Windows.Forms.ImageListStreamer') + i32(1) + lps('Data') + bytes([7, 2]) + i32(2)
    data += bytes([9]) + i32(3)
    data += bytes([15]) + i32(3) + i32(len(packed)) + bytes([2]) + bytes(packed)
    data += bytes([11])
    return base64.b64encode(bytes(data)).decode('ascii')

# ----------------------------------------------------------------------------------------------
# Captions
# ----------------------------------------------------------------------------------------------
PREFIXES = (r'(lbl|lab|label|txt|tb|cmb|cbo|cb|cmd|num|nud|ud|chk|ck|chb|rb|rdb|rbt|opt|btn|bt|but|grp|gb|'
            r'gbx|pnl|pn|tab|tc|tp|dtp|dt|lst|lb|lv|tv|pb|pic|led|lnk|ll|mnu|mi|tsmi|tsb|tsl|tss|tsm|ts|cm|cms|'
            r'ctl|ctrl|c1|dg|dgv|grd|grid|prg|pbar|tbar|trk|nb|np|ps|sb|sbi|bi|mbi|col|ch|wp|wiz|dw|lbx|'
            r'rtb|msk|nd|ne|ddl|tlp|flp|spl|sl|ssl|tssl|tb|frm|pg|uc|grb|page)')
PREFIX_RE = re.compile('^' + PREFIXES + r'(?=[A-Z0-9_])')
BARE_RE = re.compile('^' + PREFIXES + r'\d*$')      # a prefix alone, or with a number (gb, page2): no words of its own
GENERIC_RE = re.compile(r'^(Label|LabelEx|Button|CheckBox|RadioButton|GroupBox|GroupBoxEx|Panel|PanelEx|TabPage|'
                        r'TextBox|ComboBox|NumericUpDown|PictureBox|ColumnHeader|MenuItem|ToolStripMenuItem|'
                        r'ToolStripButton|LinkLabel|Led|CheckBoxONOFF|NumericUpDownEx|RegExTextBox|ListBox|'
                        r'ToolStripStatusLabel|ProgressBar|ButtonItem|MenuButtonItem|WizardPage|Splitter|ListView|'
                        r'TreeView|DateTimePicker|BlendPanel|DataGridTextBoxColumn|ExpListColumn)_?\d*$')
# words of two names that say the same (an Italian caption of an English name: lblUtenteFTP, txtUserFTP)
SAME = {'utente': 'user', 'alto': 'high', 'basso': 'low', 'valore': 'value', 'iniziale': 'initial', 'tipo': 'type',
        'porta': 'port', 'indirizzo': 'address', 'nome': 'name', 'canale': 'channel', 'uscita': 'output',
        'allarme': 'alarm', 'abilitata': 'enabled'}
UNIT_RE = re.compile(r'Ud[mM]|Ums|(?<=[a-z])UM$')     # a unit of measure's label (lblUdm1, LbFrequencyUms1, lblMinUM)
UNIT_TEXTS = {'mV', 'V', 'mA', 'µA', 'μA', 'uA', 'A', '°C', '°F', 'Ω', 'Ohm', '%', 'W', 'kW', 'Wh', 'kWh', 'MWh', 'Var',
              'VA', 'Hz', 's', 'ms', 'min'}     # the units the code writes into a label
INDEX_RE = re.compile(r'^(.*?)(\d+|(?<=[a-z])[A-Z]|(?<=[A-Z])[a-z])$')    # a series' member: Valore10, EnergiaPosA, MisVa


def stem(name):
    n = re.sub(r'(ToolStripMenuItem|ToolStripButton|MenuItem|ToolStripLabel|ToolStripStatusLabel)\d*$', '', name)
    if GENERIC_RE.match(n) or re.match('^' + PREFIXES + '$', n):
        return ''       # a designer's name (RegExTextBox4) or a prefix alone (gb): no words of its own
    n = re.sub(r'^(lbl|txt|btn)(?=lbl|txt|btn)', '', n)     # lbllblX
    m = PREFIX_RE.match(n)
    if m and len(n) > len(m.group(0)):
        n = n[len(m.group(0)):]
    if len(n) > 3 and n[0].isupper() and n[:3].lower() in ('ctl', 'lbl', 'btn', 'txt', 'chk', 'frm', 'led') and \
            (n[3].isupper() or (n[3] in '_0123456789' and n[:3].lower() != 'led')):
        n = n[3:]
    if len(n) > 3 and n[:2] in ('Lb', 'Bt') and n[2].isupper():
        n = n[2:]       # a two-letter prefix written with a capital (LbConferma, BtOK: "Conferma", "OK")
    mt = re.match(r'(TabPage|GroupBox|Label|Button|CheckBox|RadioButton|Panel|ComboBox|TextBox|ListView|TreeView)'
                  r'(?=[A-Z0-9_])', n)
    if mt and len(n) > len(mt.group(0)) and not n[len(mt.group(0)):].isdigit():
        n = n[len(mt.group(0)):]
    n = n.lstrip('_')
    n2 = re.sub(r'_?(lbl|Lbl|LBL|Label)$', '', n)
    return n2 if n2 else n


# one word each, as written: a model's name (ZPASS2S2, S7, AIN2 before its unit), a unit or a name after a lower-case
# prefix (mV, uA, uRTU), UdM
NAME_RE = (r'[A-Z]+\d+(?:[A-Z]\d+|[A-Z]+)(?![a-z])|(?<=[a-z])[A-Z]\d+|[A-Z]+\d+(?=[a-z][A-Z])|'
           r'(?<![A-Za-z])[a-z][A-Z]+(?![a-z])|Ud[mM](?![a-z])|')


def words(s):
    s = s.replace('_', ' ')
    parts = re.findall(NAME_RE + r'[A-Z]+(?=[A-Z][a-zà-ù])|[A-Z]?[a-zà-ù]+|[A-Z]+|\d+', s)
    out = []
    for i, w in enumerate(parts):
        lw = w.lower()
        if lw in SPELLING:
            w, lw = w[0] + SPELLING[lw][1:], SPELLING[lw]
        if re.match(r'[a-z][A-Z]', w):
            out.append(w)
        elif lw in WORDS and not (lw in ('di', 'do', 'io') and (not w.isupper() or (i == 0 and len(parts) > 1))):
            out.append(WORDS[lw])     # the Italian "di" (TempoDiRisposta) stays a word, DI is a digital input
        elif w.isupper() and (len(w) > 1 or i == len(parts) - 1 > 0):
            out.append(w)       # a lone capital at the end stays one (IngressiS, CosFiA: "Ingressi S", "Cos fi A")
        elif i == 0:
            out.append(w[0].upper() + w[1:])
        else:
            out.append(lw)
    return ' '.join(out)


def caption(name, parent_stem=''):
    s = stem(name)
    if not s or s.isdigit():
        return ''
    if parent_stem and s.lower().startswith(parent_stem.lower()) and len(s) > len(parent_stem):
        s = s[len(parent_stem):]
    return words(s)


def one_letter_short(a, b):
    """Whether a is b with one letter left out inside it (InvioSuRietro of InvioSuRientro)."""
    return len(b) == len(a) + 1 and any(b[i].isalpha() and b[:i] + b[i + 1:] == a for i in range(len(b) - 1))


def one_word_short(a, b):
    """Whether the name a is the name b with one word left out after its first (PasswordGuest of PasswordWebGuest)."""
    a, b = caption(a).lower().split(), caption(b).lower().split()
    return len(b) == len(a) + 1 > 2 and any(b[:i] + b[i + 1:] == a for i in range(1, len(b)))


def text_width(t):
    return 7 * len(t) + 10


# ----------------------------------------------------------------------------------------------
# Parsing
# ----------------------------------------------------------------------------------------------
class Ctl:
    def __init__(self, name):
        self.name = name
        self.type = ''
        self.parent = None          # container key
        self.index = 0              # index in parent's Controls
        self.cell = None            # TableLayoutPanel cell
        self.children = []          # names in Controls.Add order
        self.items = []             # menu/tool items (sub items)
        self.applied = None         # resource key given to ApplyResources
        self.code = {}              # properties the code sets -> value
        self.order = 10 ** 6        # creation order
        self.applied_line = -1
        self.code_line = {}

    @property
    def short(self):
        return self.type.split('.')[-1] if self.type else ''


def read(path):
    with open(path, encoding='utf-8-sig', errors='replace') as f:
        text = f.read()
    text = re.sub(r'[ \t]+_[ \t]*\r?\n', ' ', text)   # VB line continuations
    return text.replace('\r', '')


CLASS_RE = re.compile(r'^\s*(?:<[^>]*>\s*)*(?:(?:Partial|Public|Friend|Private|Protected|MustInherit|NotInheritable|'
                      r'Shadows)\s+)*Class\s+(\w+)', re.I)
NS_RE = re.compile(r'^\s*Namespace\s+([\w.]+)', re.I)
ENDNS_RE = re.compile(r'^\s*End\s+Namespace\b', re.I)
ENDCLASS_RE = re.compile(r'^\s*End\s+Class\b', re.I)
CS_NS_RE = re.compile(r'^\s*namespace\s+([\w.]+)')
CS_CLASS_RE = re.compile(r'^\s*(?:(?:public|internal|partial|private|sealed|static)\s+)*class\s+(\w+)')


class Designer:
    """One InitializeComponent that builds a ComponentResourceManager."""

    def __init__(self, path, cls, ns, body, cs=False):
        self.path, self.cls, self.ns, self.body, self.cs = path, cls, ns, body, cs
        self.ctls = {}
        self.getobj = []       # (key, cast type or None, 'obj'|'str', line)
        self.this_code = {}
        self.this_type = ''
        self.parse()

    def ctl(self, name):
        if name not in self.ctls:
            self.ctls[name] = Ctl(name)
        return self.ctls[name]

    def parse(self):
        me = r'(?:Me|this)'
        order = 0
        for ln, line in enumerate(self.body.split('\n')):
            s = line.strip().rstrip(';')
            if not s or s.startswith("'") or s.startswith('//'):
                continue
            m = re.match(me + r'\.(\w+)\s*=\s*[Nn]ew\s+([\w.]+)', s)
            if m and m.group(1) != 'components':
                c = self.ctl(m.group(1))
                c.type = m.group(2)
                c.order = order
                order += 1
                continue
            m = re.match(r'(?:Me|this)\.(\w+)((?:\.\w+)*)\.Controls\.Add\((?:Me|this)\.(\w+)(?:\s*,\s*(\d+)\s*,\s*(\d+))?\)', s)
            if m:
                pkey = m.group(1) + m.group(2)
                self.add_child(pkey, m.group(3), (int(m.group(4)), int(m.group(5))) if m.group(4) else None)
                continue
            m = re.match(r'(?:Me|this)\.Controls\.Add\((?:Me|this)\.(\w+)\)', s)
            if m:
                self.add_child('$this', m.group(1))
                continue
            m = re.match(r'(?:(?:Me|this)\.(\w+)((?:\.\w+)*)\.|(?:Me|this)\.)Controls\.AddRange\(.*\{(.*)\}', s)
            if m:
                pkey = (m.group(1) + m.group(2)) if m.group(1) else '$this'
                for n in re.findall(r'(?:Me|this)\.(\w+)', m.group(3)):
                    self.add_child(pkey, n)
                continue
            m = re.match(r'(?:Me|this)\.(\w+)\.(?:TabPages|Pages)\.Add\((?:Me|this)\.(\w+)\)', s)
            if m:
                self.add_child(m.group(1), m.group(2))
                continue
            m = re.match(r'(?:Me|this)\.(\w+)\.(?:Items|DropDownItems|MenuItems|Columns|Buttons|Panels)\.AddRange\(.*\{(.*)\}', s)
            if m:
                for n in re.findall(r'(?:Me|this)\.(\w+)', m.group(2)):
                    self.ctl(m.group(1)).items.append(n)
                    self.ctl(n)
            m = re.search(r'resources\.ApplyResources\((?:Me|this)(?:\.(\w+))?((?:\.\w+)*)\s*,\s*"([^"]+)"', s)
            if m:
                if m.group(1) is None:
                    self.this_applied = m.group(3)
                elif not m.group(2):
                    self.ctl(m.group(1)).applied = m.group(3)
                    self.ctl(m.group(1)).applied_line = ln
                continue
            for m in re.finditer(r'resources\.Get(Object|String)\("([^"]+)"\)', s):
                cast = None
                after = s[m.end():]
                mc = re.match(r'\s*,\s*([\w.]+(?:\(\))?)\)', after)
                if mc:
                    cast = mc.group(1)
                self.getobj.append((m.group(2), cast, m.group(1).lower(), s))
            m = re.match(r'(?:Me|this)\.(\w+)\.(\w+)\s*=\s*(.*)', s)
            if m and 'resources.GetObject("%s.' % m.group(1) in m.group(3):
                # older designers read each property through GetObject: laid out like ApplyResources
                self.ctl(m.group(1)).applied = self.ctl(m.group(1)).applied or m.group(1)
                continue
            if m:
                self.ctl(m.group(1)).code[m.group(2)] = m.group(3)
                self.ctl(m.group(1)).code_line[m.group(2)] = ln
                continue
            m = re.match(r'(?:Me|this)\.(\w+)\s*=\s*(.*)', s)
            if m:
                self.this_code[m.group(1)] = m.group(2)
        # declared types in the whole file (for controls created elsewhere)
        for m in re.finditer(r'WithEvents\s+(\w+)\s+As\s+(?:New\s+)?([\w.]+)', self.full_text):
            if m.group(1) in self.ctls and not self.ctls[m.group(1)].type:
                self.ctls[m.group(1)].type = m.group(2)

    def add_child(self, pkey, name, cell=None):
        c = self.ctl(name)
        c.parent = pkey
        c.cell = cell
        plist = self.children_of(pkey)
        c.index = len(plist)
        plist.append(name)

    def children_of(self, pkey):
        if not hasattr(self, '_children'):
            self._children = {}
        return self._children.setdefault(pkey, [])


def base_type(path, cls, cs):
    """Base class of a partial class declared in another file of the same folder."""
    folder = os.path.dirname(path)
    for n in sorted(os.listdir(folder)):
        if not n.lower().endswith('.cs' if cs else '.vb'):
            continue
        t = read(os.path.join(folder, n))
        if cs:
            m = re.search(r'class\s+%s\s*:\s*([\w.]+)' % re.escape(cls), t)
        else:
            m = re.search(r'Class\s+%s\b[^\n]*\n(?:\s*\n|\s*\'[^\n]*\n|\s*<[^\n]*\n)*\s*Inherits\s+([\w.]+)' % re.escape(cls), t, re.I)
            if not m:
                m = re.search(r'Class\s+%s\s*:\s*Inherits\s+([\w.]+)' % re.escape(cls), t, re.I)
        if m:
            return m.group(1)
    return ''


def find_designers(path, text):
    """Every class in the file whose InitializeComponent builds a ComponentResourceManager."""
    out = []
    cs = path.lower().endswith('.cs')
    lines = text.split('\n')
    ns, cls_stack = [], []
    i = 0
    while i < len(lines):
        line = lines[i]
        code = line.split('//')[0] if cs else re.sub(r"'.*$", '', line)
        if cs:
            m = CS_NS_RE.match(code)
            if m:
                ns.append(m.group(1))
            m = CS_CLASS_RE.match(code)
            if m:
                cls_stack = [m.group(1)]
        else:
            m = NS_RE.match(code)
            if m:
                ns.append(m.group(1))
            elif ENDNS_RE.match(code):
                ns and ns.pop()
            m = CLASS_RE.match(code)
            if m:
                cls_stack.append(m.group(1))
            elif ENDCLASS_RE.match(code):
                cls_stack and cls_stack.pop()
        m = re.search(r'ResourceManager\((?:GetType|typeof)\(([\w.]+)\)\)', code)
        if m and cls_stack:
            j = i + 1
            end = re.compile(r'^\s*(End\s+Sub|\}\s*$)', re.I) if not cs else re.compile(r'^\s{8}\}\s*$')
            while j < len(lines) and not end.match(lines[j]):
                j += 1
            tname = m.group(1).split('.')[-1]
            d = Designer.__new__(Designer)
            d.full_text = text
            Designer.__init__(d, path, tname, list(ns), '\n'.join(lines[i:j]), cs)
            d.this_type = ''
            mt = re.search(r'Inherits\s+([\w.]+)', text) if not cs else \
                re.search(r'class\s+%s\s*:\s*([\w.]+)' % re.escape(tname), text)
            d.this_type = mt.group(1) if mt else base_type(path, tname, cs)
            out.append(d)
            i = j
        i += 1
    return out


# ----------------------------------------------------------------------------------------------
# Layout
# ----------------------------------------------------------------------------------------------
NATURAL = {}     # class short name -> natural size of a project user control (from its own layout)
RELAY = set()    # project controls whose Text property sets a title inside them (ctlPortaSeriale: gb.Text = value)
# containers whose rows stand in one column however tall: 016's trend legend, a side panel at most 300 wide that scrolls
# down (its groups, and the pens in theirs), so no pen's Visible stands right of it
ONE_COLUMN = {('016_EVLETIX', 'TrendControl'): ('pnlLegenda', 'gbPenne')}


def kind(c):
    t = c.short
    if t in NONVISUAL:
        return 'none'
    if t in STRIPS:
        return 'strip'
    if t in SPLITTERS:
        return 'splitter'
    if t == 'Led':
        return 'value'      # an indicator: beside its label, or showing its own caption when alone
    if t in LABELS:
        b = c.code.get('BorderStyle', '')
        if b and not b.endswith('None'):
            return 'value'
        return 'label'
    if t in CHECKS:
        return 'check'
    if t in BUTTONS:
        return 'button'
    if t in EDITORS:
        return 'editor'
    if t in FILLERS:
        return 'filler'
    if c.children:
        return 'container'
    if t in CONTAINERS:
        return 'container'
    if t in ITEMS:
        return 'item'
    if t in NATURAL:
        return 'block'
    if t.startswith('ctl') or t.startswith('Ctl'):
        return 'block'
    return 'other'


def side_hint(name):
    """The side a panel's name puts it on (pnlHeader, pnlPulsanti, pbMargin...), or None."""
    n = name.lower()
    for words_, side in ((('header', 'testa', 'titolo', 'alto', 'top'), 'Top'),
                         (('button', 'pulsant', 'bottom', 'basso', 'footer', 'piede'), 'Bottom'),
                         (('margin', 'sinistr', 'left'), 'Left'), (('destr', 'right'), 'Right')):
        if any(w in n for w in words_):
            return side
    return None


class Layout:
    def __init__(self, d):
        self.d = d
        self.res = {}          # key -> (type or None, value)
        self.order = []

    def put(self, key, typ, value):
        typ = TYPES.get(typ, typ)
        if key not in self.res:
            self.order.append(key)
        self.res[key] = (typ, value)

    def can(self, c, prop):
        return c.applied is not None and prop not in c.code

    def set(self, c, prop, typ, value):
        if self.can(c, prop):
            self.put(c.applied + '.' + prop, typ, value)

    # -- sizes ------------------------------------------------------------------------------
    def text_of(self, c):
        if c.name in self.texts:
            return self.texts[c.name]
        return caption(self.walked.get(c.name, c.name))

    def natural(self, c):
        """Natural size of a control (containers: laid out first)."""
        k = kind(c)
        t = c.short
        if c.name in self.sizes:
            return self.sizes[c.name]
        if k == 'container' or (k == 'filler' and self.d.children_of(c.name)):
            w, h = self.layout_children(c.name, c)
            if t in ('GroupBox', 'GroupBoxEx'):
                w = max(w, text_width(self.texts.get(c.name) or caption(c.name)) + 24)
            sz = (w, h)
        elif t in DEFAULT_SIZE:
            sz = DEFAULT_SIZE[t]
            if t in ('TextBox', 'RegExTextBox2') and 'Multiline' in c.code:
                sz = (300, 80)
        elif k == 'label':
            sz = (max([40, text_width(self.text_of(c))] + [text_width(t) for t in self.code_texts(c)]), 20)
        elif k == 'value' and re.match(r'Dat[ae](?!Type)', stem(c.name)):
            sz = (280, 20)      # a date the code writes in full ("F": weekday, day, month, year and time)
        elif k == 'value':
            sz = (140, 20) if t != 'Led' else (max(60, text_width(caption(self.walked.get(c.name, c.name))) + 22), 16)
        elif k == 'check':
            sz = (max(60, text_width(self.text_of(c)) + 22), 22)
        elif k == 'button':
            sz = (max(80, text_width(self.text_of(c)) + 12), 25)
        elif k == 'filler':
            sz = (480, 280)
        elif t in NATURAL:
            sz = NATURAL[t]
        elif k == 'block':
            sz = (300, 200)
        else:
            sz = (120, 22)
        self.sizes[c.name] = sz
        return sz

    # -- containers ---------------------------------------------------------------------------
    def layout_children(self, pkey, pctl):
        """Lays out the children of one container; returns the natural client size it needs."""
        names = self.d.children_of(pkey)
        ctls = [self.d.ctls[n] for n in names]
        vis = [c for c in ctls if kind(c) not in ('none', 'strip', 'item')]
        strips = [c for c in ctls if kind(c) == 'strip']
        extra_h = 26 * len(strips)
        for c in strips:
            self.texts_for(c)
        ptype = pctl.short if pctl else self.d.this_type.split('.')[-1]
        # TableLayoutPanel: cells place the children
        if ptype == 'TableLayoutPanel':
            cols = max([c.cell[0] for c in vis if c.cell] + [0]) + 1
            rows = max([c.cell[1] for c in vis if c.cell] + [0]) + 1
            # each column as wide as its widest cell, each row as tall as its tallest one
            cw, rh = [0] * cols, [0] * rows
            for c in vis:
                w, h = self.natural(c)
                x, y = c.cell or (0, 0)
                cw[x], rh[y] = max(cw[x], w), max(rh[y], h)
                self.set(c, 'Size', 'size', '%d, %d' % (w, h))
                self.caption(c)
            if pctl:
                self.set(pctl, 'ColumnCount', 'int', str(cols))
                self.set(pctl, 'RowCount', 'int', str(rows))
            return sum(cw) + 6 * cols + 6, sum(rh) + 6 * rows + 6
        if ptype in PAGED:
            # tab pages, wizard pages, navigation panes: the owner sizes them, one shows at a time
            w, h = 200, 100
            for c in vis:
                cw, ch = self.natural(c)
                w, h = max(w, cw), max(h, ch)
                self.caption(c)
                if ptype != 'TabControl' and c.short not in ('TabPage',):
                    self.set(c, 'Dock', 'dock', 'Fill')
                if ptype == 'Wizard' and any('Right' in self.res.get('%s.Anchor' % self.d.ctls[n].applied, ('', ''))[1]
                                             for n in self.d.children_of(c.name)):
                    # its size as laid out, which the controls anchored to its right edge keep their distance from
                    self.set(c, 'Size', 'size', '%d, %d' % (cw, ch))
            if ptype == 'Wizard':
                # Landador's wizard shows its pages between a 130 high header and an 86 high button panel
                return max(w + 10, 456), h + 130 + 86
            return w + 10, h + 30
        fixed = [c for c in vis if c.applied is None or 'Location' in c.code or 'Dock' in c.code]
        free = [c for c in vis if c not in fixed]
        for c in fixed:
            self.natural(c)
            self.caption(c)
        if not free:
            w = max([self.natural(c)[0] for c in fixed] + [200])
            h = max([self.natural(c)[1] for c in fixed] + [100])
            return w, h + extra_h
        splitters = [c for c in free if kind(c) == 'splitter']
        big = [c for c in free if kind(c) in ('filler', 'container', 'block')]
        if splitters:
            w, h = self.dock_layout(free)
            return w, h + extra_h
        if len(free) == 1 and big:
            c = free[0]
            self.fill(c)
            w, h = self.natural(c)
            return w, h + extra_h
        if len(big) == len(free) and all(kind(c) == 'filler' for c in big):
            w, h = 0, 0
            for c in free:
                self.fill(c)
                cw, ch = self.natural(c)
                w, h = max(w, cw), max(h, ch)
            return w, h + extra_h
        hints = [side_hint(c.name) for c in free]
        if len(free) > 1 and all(hints) and all(kind(c) in ('container', 'other', 'block') for c in free):
            # header/button/margin panels around a middle the owner fills at run time (wizard pages)
            w = h = 0
            for c, side in zip(free, hints):
                cw, ch = self.natural(c)
                self.set(c, 'Dock', 'dock', side)
                self.set(c, 'Size', 'size', '%d, %d' % (cw, ch))
                if side in ('Top', 'Bottom'):
                    h += ch
                    w = max(w, cw)
                else:
                    w += cw
            return max(w + 200, 400), max(h + 200, 300) + extra_h
        low = min(free, key=lambda c: c.index)
        others = [c for c in free if c is not low]
        if (kind(low) == 'filler' or low.short in ('TextBox', 'RichTextBox')) and others and \
                all(kind(c) == 'container' for c in others):
            w, h = self.dock_layout(free)
            return w, h + extra_h
        for c in [c for c in free if kind(c) == 'label' and len(free) > 2 and c.index == max(x.index for x in free) and
                  re.search(r'\bMe\.%s\.(Style\.Border3DType|BorderStyle)\b' % c.name, read(self.d.path)) and
                  not re.search(r'\b%s\b' % c.name, self.page_code())]:
            # a bordered label the code never names, added last (behind the others): a frame around them that fills
            # its container, no text (ctlStatoSMS's lblBordo)
            free.remove(c)
            self.set(c, 'Dock', 'dock', 'Fill')
            self.set(c, 'Text', None, '')
        w, h = self.flow(free, pctl)
        return w, h + extra_h

    def fill(self, c):
        self.set(c, 'Dock', 'dock', 'Fill')
        if kind(c) == 'container' and self.d.children_of(c.name):
            # its size as laid out, before its children are placed: their anchors (a view's Chiudi at Bottom, Right)
            # are measured from it, not from a new panel's 200x100
            self.set(c, 'Size', 'size', '%d, %d' % self.natural(c))
        if c.short in ('TextBox',) and self.can(c, 'Multiline'):
            self.set(c, 'Multiline', 'bool', 'True')
            self.set(c, 'ScrollBars', 'scroll', 'Both')
        self.caption(c)

    def dock_layout(self, free):
        """Splitter layouts: docked side panels, the splitter beside them, the last one fills."""
        order = sorted(free, key=lambda c: -c.index)   # docking order: last added docks first
        fill = min([c for c in free if kind(c) != 'splitter'], key=lambda c: c.index)
        fw, fh = self.natural(fill)
        left = right = top = bottom = 0
        prev_side = 'Left'
        for c in order:
            if c is fill:
                continue
            if kind(c) == 'splitter':
                side = prev_side
                if 'Dock' not in c.code:
                    self.set(c, 'Dock', 'dock', side)
                continue
            side = self.side_of(c, order)
            prev_side = side
            w, h = self.natural(c)
            if side in ('Left', 'Right'):
                w = min(max(w, 200), 300)
                self.set(c, 'Size', 'size', '%d, %d' % (w, max(h, 100)))
                if side == 'Left':
                    left += w + 4
                else:
                    right += w + 4
            else:
                h = min(max(h, 60), 220)
                self.set(c, 'Size', 'size', '%d, %d' % (max(w, 100), h))
                if side == 'Top':
                    top += h + 4
                else:
                    bottom += h + 4
            self.set(c, 'Dock', 'dock', side)
            self.caption(c)
        self.fill(fill)
        return max(left + right + max(fw, 300), 900), max(top + bottom + max(fh, 200), 560)

    def side_of(self, c, order):
        n = c.name.lower()
        for words_, side in ((('sinistr', 'left', 'sx'), 'Left'), (('destr', 'right', 'dx'), 'Right'),
                             (('alto', 'top', 'sopra', 'testa', 'header'), 'Top'),
                             (('bass', 'bottom', 'sotto', 'piede', 'footer', 'stato'), 'Bottom')):
            if any(w in n for w in words_):
                return side
        i = order.index(c)
        nxt = order[i + 1] if i + 1 < len(order) else None
        if nxt is not None and kind(nxt) == 'splitter':
            sn = nxt.name
            if re.search(r'(?:O|Oriz|H|Horiz)\d*$', sn):
                return 'Top'
            return 'Left'
        if kind(c) == 'container' and c.short != 'TabControl':
            return 'Top'
        return 'Left'

    def unit_labels(self, items):
        """The unit labels among a container's controls, each with the box whose value it measures: {label: box}. A
        unit label is named as one (lblFrequenzaUdm, lblUdmISI, lblUdm3) or the code writes a unit into it, also
        through a list of its series (mLblFS(index).Text = "mV") or as another unit label's copy (lblFS1.Text =
        lblIS1.Text). Its box: the one its name names without the unit (txtISI, txtFS0), or the one beside the caption
        of that name (lblFrequenza, txtScanRate), or the nearest numeric box of its number (lblUdmC3, txtValoreFault3)."""
        code = self.code_all()
        lists = {m[0]: m[1] or m[2] for m in re.findall(r'(\w+)\s*=\s*[\w.()]*GetControl(?:List\(Of Label\)\([^,]+,\s*'
                                                        r'(?:Me\.)?(\w+?)\d+\)|Array\([^,]+,\s*"(\w+)"\))', code)}
        units = set()
        for t, ix, u in re.findall(r'\b(\w+)(\(\w+\))?\.Text\s*=\s*\(?"\s*\(?([^"()]{1,4})\)?"\)?\s*$', code, re.M):
            if u.strip() in UNIT_TEXTS:
                units.update([t] if not ix else [c.name for c in items if re.match(r'%s\d+$' % lists.get(t, '^'), c.name)])
        units.update(t for t, f in re.findall(r'\b(\w+)\.Text\s*=\s*(\w+)\.Text\s*$', code, re.M) if f in units)
        source = dict(re.findall(r'\b(\w+)\.Text\s*=\s*([\w.()]+)\.Ud[mM]\s*$', code, re.M))   # label -> object of its unit
        source.update((t, source[f]) for t, f in re.findall(r'\b(\w+)\.Text\s*=\s*(\w+)\.Text\s*$', code, re.M) if f in source)
        boxes = [c for c in items if kind(c) in ('editor', 'value') and c.short != 'Led']
        # (a label of a unit box's name, lblUdm1 of cmbUdm1, is its caption)
        named = {u.lower(): u for u in UNIT_TEXTS if len(u) > 1 and u != 'min'}     # a label named by a unit alone (lblMs)
        labels = [c for c in items if kind(c) == 'label' and (c.name in units or (UNIT_RE.search(c.name) or stem(
            c.name).lower() in named) and not any(stem(b.name).lower() == stem(c.name).lower() for b in boxes))]
        out = {}
        # (a letter after a unit's number tells the page's copies apart: lblUdm1a on the test page, lblUdm1b)
        bare = {c.name: re.sub(r'(?<=\d)[a-z]$', '', c.name) for c in labels}
        for l in labels:
            core = re.sub(r'_?(Ud[mM]|Ums|(?<=[a-z])UM$)_?', '', stem(bare[l.name])).lower()
            n = re.search(r'\d+$', core)
            e = next((e for e in sorted(boxes, key=lambda b: b.short == 'ComboBox') if stem(e.name).lower() == core),
                     None) or next((e for e in boxes if n and n.start() and re.match(
                r'%s\D*%s$' % (re.escape(core[:n.start()]), n.group(0)), stem(e.name).lower())), None)
            cap = next((c for c in items if kind(c) == 'label' and c is not l and stem(c.name).lower() == core), None)
            if e is None and core and cap is not None:
                i = items.index(cap)
                e = next((items[j] for j in ((i - 1, i + 1) if self.label_first is False else (i + 1, i - 1))
                          if 0 <= j < len(items) and kind(items[j]) == 'editor' and stem(items[j].name).lower() not in
                          {stem(x.name).lower() for x in items if kind(x) == 'label'}), None)
            if e is None and len(core) > 2:
                # the one box whose name begins or ends with the unit's (lblRisoluzioneManUdm, txtRisoluzioneManuale),
                # the one named a measure among several (lblUdmPT100: lblMisPT100, not lblResistenzaPT100)
                # (without the words of its container's name: lbBetaHighUms on TabPageDaBeta, udHighRange)
                own = re.sub('|'.join(w.lower() for w in re.findall('[A-Z][a-z]+', l.parent or '')) or '^$', '', core)
                es = [b for b in boxes if any(stem(b.name).lower().startswith(x) or stem(b.name).lower().endswith(x)
                                              for x in {core, own if len(own) > 2 else core})]
                es = es if len(es) < 2 else [b for b in es if re.search('val|mis', b.name, re.I)]
                e = es[0] if len(es) == 1 else None
            if e is None and l.name in source:
                # the box whose value or limits the code takes from the object the unit comes from, of the unit's
                # name where several (lblUdMFS.Text = IngressiAnalogici(sel).UdM, txtFSCAM.MaxValue = ...(sel).FSmax)
                es = [b for b in boxes if re.search(r'\b%s\.\w+\s*=\s*%s\.' % (b.name, re.escape(source[l.name])), code)]
                e = min(es, key=lambda b: (not stem(b.name).lower().startswith(core),
                                           abs(items.index(b) - items.index(l))), default=None)
            if e is None and n and n.start() < 2:      # lblUdm3, lblUdmC3
                # the series that has a box for each of the unit series' numbers (lblValore0..7 for lblUdm0..7)
                sib = {re.sub(r'^\D*', '', bare[x.name]): x.name for x in labels
                       if re.sub(r'\d+$', '', bare[x.name]) == bare[l.name][:-len(n.group(0))]}
                names = {b.name for b in boxes}
                near = [b for b in boxes if re.search(r'\D%s$' % n.group(0), b.name)]
                pos = {c.name: i for i, c in enumerate(items)}
                # the whole unit series beside one series of boxes: one named a value or measure (lblValoreF1..4, not
                # lblWire1..4), else the nearest to it over all its numbers
                far = lambda b: sum(abs(pos.get(re.sub(r'\d+$', '', b.name) + k, 999) - pos[x]) for k, x in sib.items())
                e = min(near, key=lambda b: (-sum(re.sub(r'\d+$', '', b.name) + k in names for k in sib),
                                             b.short == 'ComboBox', not re.search('val|mis', b.name, re.I), far(b)),
                        default=None)
            if e is None and n and l.name in units:
                # a unit series the code writes whose numbers no box series has (lblFS0..3): the n-th unit beside the
                # n-th box of the value series of as many members (lblValore1..4)
                us = sorted(int(re.sub(r'^\D*', '', bare[x.name])) for x in labels if x.name in units and
                            re.sub(r'\d+$', '', bare[x.name]) == bare[l.name][:-len(n.group(0))])
                sr = {}
                for b in boxes:
                    m = re.match(r'^(.*?\D)(\d+)$', b.name)
                    if m:
                        sr.setdefault(m.group(1), {})[int(m.group(2))] = b
                sr = [v for k, v in sr.items() if len(v) == len(us) > 1 and re.search('val|mis', k, re.I)]
                if len(sr) == 1:
                    e = sr[0][sorted(sr[0])[us.index(int(n.group(0)))]]
            if e is None and stem(l.name).lower() in named:
                # its text the unit (ms), beside the number box made last before it (txtFreqScansione)
                e = next((b for b in sorted(items[:items.index(l)], key=lambda b: -b.order) if b in boxes and
                          b.short.startswith('NumericUpDown')), None)
                self.texts[l.name] = named[stem(l.name).lower()]
            if e is None and len(boxes) == 1 and len(labels) == 1:
                e = boxes[0]        # the one unit of the one reading (lblUdm1, lblVrmsFloat)
            if e is not None:
                out[l.name] = e
        return out

    def series_tables(self, items, units):
        """Several numbered series of boxes of the same numbers (3 or more) in one container (txtFS0..3, cmbType0..3;
        chk0..7, dtp0..7): a table, one row per number, one column per series, the boxes in number order. The
        caption-less labels the designer has (those that the container's other boxes don't stand beside) head the
        columns with the series' names, then, when as many are left as rows, caption the rows ("Canale n" on a
        module's page, else the number); a check box series of no name of its own captions the rows itself, the other
        check boxes show no text. Returns the tables (row captions, heading labels, columns, members)."""
        series = {}
        for c in items:
            m = re.match(r'^(.*?\D)(\d+)$', c.name)
            if m and kind(c) in ('editor', 'check') and not GENERIC_RE.match(c.name) and not any(
                    kind(l) == 'label' and l.name not in units and stem(l.name).lower() == stem(c.name).lower() for l in items):
                series.setdefault(m.group(1), {})[int(m.group(2))] = c     # (a box its own label names stays beside it)
        groups = {}
        for p, sr in series.items():
            if len(sr) > 2:
                groups.setdefault(tuple(sorted(sr)), []).append((p, sr))
        groups = sorted([g for g in groups.values() if len(g) > 1], key=lambda g: -len(g[0][1]))
        if not groups:
            return []
        free = [c for c in items if kind(c) == 'label' and not self.text_of(c) and self.can(c, 'Text') and
                not self.code_set(c) and c.name not in units]
        inside = {c.name for g in groups for p, sr in g for c in sr.values()}
        for e in [c for c in items if kind(c) == 'editor' and c.name not in inside and
                  not any(stem(l.name).lower() == stem(c.name).lower() for l in items if kind(l) == 'label')]:
            # a box outside the tables keeps the caption-less label next to it
            near = [l for l in free if abs(items.index(l) - items.index(e)) == 1]
            if near:
                free.remove(near[0])
        tables = []
        for cols in groups:
            # check boxes first, then lists, then the other boxes; the boxes with a unit after them last
            cols.sort(key=lambda ps: (kind(ps[1][min(ps[1])]) != 'check', any(c in units.values() for c in ps[1].values()),
                                      ps[1][min(ps[1])].short != 'ComboBox', -ps[1][min(ps[1])].order))
            nums = sorted(cols[0][1])
            heads = {}
            named = [(p, sr) for p, sr in cols if re.sub(r'\s*\d+$', '', caption(p + '0'))]
            if len(free) >= len(named):
                for (p, sr), l in zip(named, free):
                    heads[p] = l
                    self.texts[l.name] = re.sub(r'\s*\d+$', '', caption(p + '0'))
                free = free[len(named):]
            rowtext = {n: ('Canale %d' if 'IctlModulo' in self.page_code() else '%d') % (n + 1 - min(nums[0], 1))
                       for n in nums}
            rowcap = {}
            for p, sr in cols:
                if kind(sr[nums[0]]) == 'check' and ((p, sr) not in named or p in heads):
                    for n, c in sr.items():
                        self.texts[c.name] = '' if (p, sr) in named else rowtext[n]
                        self.sizes.pop(c.name, None)
            if len(free) >= len(nums) and not any(kind(sr[nums[0]]) == 'check' and p not in heads for p, sr in cols):
                for n, l in zip(nums, free):
                    rowcap[n] = l
                    self.texts[l.name] = rowtext[n]
                free = free[len(nums):]
            inner = {}
            for (p0, s0), (p, sr) in zip(cols, cols[1:]):
                if len(free) >= len(nums) and any(b in units.values() for b in s0.values()) and \
                        re.sub(r'\s*\d+$', '', caption(p + '0')):
                    # a column after a unit's (txtIS1 mA, txtFS1): the labels left over caption its boxes on each
                    # row with their names ("FS 1"), so that no unit stands as a box's caption
                    inner[p] = dict(zip(nums, free))
                    for n, l in inner[p].items():
                        self.texts[l.name] = caption(sr[n].name)
                    free = free[len(nums):]
            members = {c.name for p, sr in cols for c in sr.values()}
            tables.append({'rows': nums, 'rowcap': rowcap, 'heads': heads, 'cols': cols, 'units': units, 'inner': inner,
                           'members': members | {l.name for l in heads.values()} | {l.name for l in rowcap.values()} |
                           {l.name for c in inner.values() for l in c.values()} |
                           {u for u, b in units.items() if b.name in members}})
        return tables

    def walked_table(self, items):
        """Check boxes of a designer's name (CheckBox1...) that the code walks in tab order from a named first (c =
        Default1, then c = GetNextControl(c, True) For i = 0 To 9): the first's series, numbered in that order
        (Default1, CheckBox1...CheckBox9: Default 1...10); also LEDs, and others that the override's tab order places
        after the first (Diag1, LedCanale2...: Diag 1...10), on a test page too. Two or more such series of one length make a table, one
        column each, headed by the series' names, the rows captioned as in series_tables by the caption-less labels
        of the container, when there are enough of them. Returns the tables."""
        cols = []
        for v, first, n in re.findall(r'\b(\w+)\s*=\s*(?:Me\.)?(\w+)\s*\n(?:\s*\'.*\n)*\s*For\s+\w+'
                                      r'(?:\s+As\s+\w+)?\s*=\s*0\s+To\s+(\d+)\b', self.code_all()):
            f = self.d.ctls.get(first)
            m = re.match(r'^(.*?\D)(\d+)$', first)
            if f not in items or not m or kind(f) not in ('check', 'value') or not re.search(
                    r'\b%s\s*=\s*(?:Me\.)?GetNextControl\(%s,\s*True\)' % (v, v), self.code_all()):
                continue
            ov, tab = self.tab_order(items, f)
            run = tab[tab.index(f):tab.index(f) + int(n) + 1]
            if len(run) > 1 and all(kind(c) == kind(f) and (GENERIC_RE.match(c.name) or c.name + '.TabIndex' in ov)
                                    for c in run[1:]) and \
                    m.group(1) not in dict(cols):     # (the code may walk them more than once)
                cols.append((m.group(1), {int(m.group(2)) + i: c for i, c in enumerate(run)}))
        if len(cols) < 2 or len({tuple(sr) for p, sr in cols}) > 1:
            return []
        nums = sorted(cols[0][1])
        free = [c for c in items if kind(c) == 'label' and c.parent == cols[0][1][nums[0]].parent and
                not self.text_of(c) and self.can(c, 'Text') and not self.code_set(c)]
        t = {'rows': nums, 'rowcap': {}, 'heads': {}, 'cols': cols, 'units': {}}
        if len(free) >= len(cols) + len(nums):
            t['heads'] = dict(zip([p for p, sr in cols], free))
            t['rowcap'] = dict(zip(nums, free[len(cols):]))
        for p, sr in cols:
            for n, c in sr.items():
                self.texts[c.name] = '' if t['heads'] else '%s %d' % (words(p), n)
                self.sizes.pop(c.name, None)
        for p, l in t['heads'].items():
            self.texts[l.name] = words(p)
        for n, l in t['rowcap'].items():
            self.texts[l.name] = ('Canale %d' if 'IctlModulo' in self.page_code() else '%d') % n
        t['members'] = {c.name for p, sr in cols for c in sr.values()} | {
            l.name for l in list(t['heads'].values()) + list(t['rowcap'].values())}
        return [t]

    def tab_order(self, items, f):
        """The tab order the generator writes (the override's, else by name, see run) of f and its siblings among the
        items; and the override."""
        ov = next((o for (_, mn), o in OVERRIDES.items() if mn.endswith('.%s.resources' % self.d.cls)), {})
        sibs = sorted([c for c in items if c.parent == f.parent], key=lambda c: [
            int(t) if t.isdigit() else t.lower() for t in re.split(r'(\d+)', c.name)])
        return ov, sorted(sibs, key=lambda c: int(ov.get(c.name + '.TabIndex', ('', sibs.index(c)))[1]))

    def scale_tables(self, items, units):
        """Boxes named by two abbreviations that the container's labels spell out, one heading a column, one
        captioning a row (txtFSU, txtISU, txtFSI, txtISI under lblInizioScala and lblFondoScala, on the rows of
        lblUscita and lblIngresso; txtFSUCurrent on the row of lblUscitaCurrent): a table, a unit after its box, when
        every column has a box on every row. A label spells a part out when the part is its words or their
        initials, one word or initial each (FS: Fondo Scala; UCurrent: Uscita Current). Rows and columns stand in the
        order the designer placed their labels, the reverse of the one it lists them in (Ingresso, Uscita; Inizio
        scala, Fondo scala). A label of a box's own name takes no part."""
        def spelt(c):
            ws = re.findall(r'[A-Z]+(?=[A-Z][a-z])|[A-Z]?[a-z]+|[A-Z]+', stem(c.name))
            out = {''}
            for w in ws[:4]:
                out = {s + x for s in out for x in (w[0].upper(), w[0].upper() + w[1:])}
            return out
        named = {stem(c.name).lower() for c in items if kind(c) != 'label'}
        labels = [c for c in items if kind(c) == 'label' and c.name not in units and stem(c.name) and
                  not self.code_set(c) and not UNIT_RE.search(c.name) and not self.in_series(c) and
                  stem(c.name).lower() not in named]     # (lblInputScale captions cmbInputScale)
        parts = {}
        for l in labels:
            for s in spelt(l):
                parts.setdefault(s, []).append(l)
        cells = {}
        for e in items:
            s = stem(e.name)
            if kind(e) != 'editor' or self.in_series(e):
                continue
            for k in range(1, len(s)):
                if len(parts.get(s[:k], [])) == 1 and len(parts.get(s[k:], [])) == 1:
                    cells[parts[s[:k]][0].name, parts[s[k:]][0].name] = e
        heads = sorted({h for h, r in cells}, key=lambda n: -self.d.ctls[n].order)
        rows = sorted({r for h, r in cells}, key=lambda n: -self.d.ctls[n].order)
        if len(heads) < 2 or len(rows) < 2 or set(heads) & set(rows) or len(cells) != len(heads) * len(rows) or \
                len(set(cells.values())) != len(cells):
            return []
        cols = [(h, {i: cells[h, r] for i, r in enumerate(rows)}) for h in heads]
        members = set(heads) | set(rows) | {e.name for e in cells.values()}
        # a row's unit that the code copies from another of the row's (lblUdmFSI.Text = lblUdmISI.Text) shows the
        # row's one unit: the two stand one on the other after the row's last box
        copies = dict(re.findall(r'\b(\w+)\.Text\s*=\s*(?:Me\.)?(\w+)\.Text\s*$', self.code_all(), re.M))
        units, stack = dict(units), set()
        for h, r in cells:
            u = next((u for u, b in units.items() if b is cells[h, r]), None)
            o = next((o for o, b in units.items() if o == copies.get(u) and b in [cells[x, r] for x in heads]), None)
            if o is not None:
                units[u] = units[o] = cells[heads[-1], r]
                stack.add(u)
        return [{'rows': list(range(len(rows))), 'rowcap': {i: self.d.ctls[r] for i, r in enumerate(rows)},
                 'heads': {h: self.d.ctls[h] for h in heads}, 'cols': cols, 'units': units, 'stack': stack,
                 'members': members | {u for u, b in units.items() if b.name in members}}]

    def renumber_pairs(self, pair):
        """A numbered label paired by creation order with a box of another number (lbChPrecisionRange7 with
        cbEnableChRes0) goes to the box of its own number in that box's series, when that one is free or also
        paired across numbers."""
        num = lambda n: re.match(r'^(.*?\D)(\d+)$', n)
        wrong = {l: e for l, e in pair.items() if kind(self.d.ctls[l]) == 'label' and num(l) and num(e.name) and
                 not GENERIC_RE.match(l) and not GENERIC_RE.match(e.name) and
                 num(l).group(2) != num(e.name).group(2) and pair.get(e.name) is self.d.ctls[l] and
                 num(e.name).group(1) + num(l).group(2) in self.d.ctls}
        for l, e in wrong.items():
            del pair[l], pair[e.name]
        for l, e in wrong.items():
            e2 = self.d.ctls.get(num(e.name).group(1) + num(l).group(2))
            if e2 is not None and e2.name not in pair:
                pair[l], pair[e2.name] = e2, self.d.ctls[l]
        return pair

    def series_row(self, pair, items, rest):
        """A label named as a short series of boxes without their numbers (lblFilterAI, txtFilterAI1 and txtFilterAI2;
        also with the number inside and the label's words by their initials: lblFineScalaIng, txtFS1Ing and txtFS2Ing)
        captions one row of them, in number order."""
        def spelt(l):
            out = {''}
            for w in re.findall(r'[A-Z]+(?=[A-Z][a-z])|[A-Z]?[a-z]+|[A-Z]+|\d+', stem(l.name))[:4]:
                out = {x + y for x in out for y in (w[0], w)}
            return {x.lower() for x in out}
        for l in [c for c in items if kind(c) == 'label' and self.can(c, 'Text') and not self.code_set(c)]:
            names = spelt(l)
            s = sorted((int(m.group(2)), c) for c in items for m in [re.match(r'^(.*?\D)(\d+)(\D*)$', c.name)]
                       if m and kind(c) == 'editor' and stem(m.group(1) + '0' + m.group(3)).replace('0', '', 1).lower()
                       in names)
            if 1 < len(s) < 5 and all(pair.get(c.name) in (None, l) for n, c in s) and pair.get(l.name) in [None] + [c for n, c in s]:
                for n, c in s:
                    pair[c.name] = l
                pair[l.name], rest[s[0][1].name] = s[0][1], [c for n, c in s[1:]]
        return pair

    def table_cells(self, t):
        """Column x offsets and widths, the rows' caption width and height of a series table (series_tables)."""
        after = lambda c: [self.d.ctls[u] for u, b in t['units'].items() if b is c and u not in t.get('stack', ())]
        rw = max([self.natural(l)[0] for l in t['rowcap'].values()] + [0])
        x = rw + 6 if rw else 0
        xs, ws = [], []
        for p, s in t['cols']:
            w = max([self.natural(c)[0] + sum(self.natural(u)[0] + 6 for u in after(c) + list(t.get('inner', {}).get(p, {}).get(
                n, None) and [t['inner'][p][n]] or [])) for n, c in s.items()] +
                    [self.natural(t['heads'][p])[0] if p in t['heads'] else 0])
            xs.append(x)
            ws.append(w)
            x += w + 6
        rh = max(self.natural(c)[1] for p, s in t['cols'] for c in s.values())
        hh = 26 if t['heads'] else 0
        return xs, ws, rw, rh, hh, x, hh + len(t['rows']) * (rh + 6) - 6, after

    def place_table(self, t, x0, y):
        xs, ws, rw, rh, hh, w, h, after = self.table_cells(t)
        for (p, s), x, cw in zip(t['cols'], xs, ws):
            if p in t['heads']:
                self.place(t['heads'][p], x0 + x, y, cw, 20)
        for i, n in enumerate(t['rows']):
            ry = y + hh + i * (rh + 6)
            if n in t['rowcap']:
                self.place(t['rowcap'][n], x0, ry + (rh - 20) // 2, rw, 20)
            for (p, s), x in zip(t['cols'], xs):
                if n in s:
                    cw, ch = self.natural(s[n])
                    if n in t.get('inner', {}).get(p, {}):
                        lw = self.natural(t['inner'][p][n])[0]
                        self.place(t['inner'][p][n], x0 + x, ry + (rh - 20) // 2, lw, 20)
                        x += lw + 6
                    self.place(s[n], x0 + x, ry, cw, ch)
                    xx = x0 + x + cw + 6
                    for u in after(s[n]):
                        uw, uh = self.natural(u)
                        self.place(u, xx, ry + (rh - uh) // 2, uw, uh)
                        for v in [v for v in t.get('stack', ()) if t['units'][v] is s[n]]:
                            self.place(self.d.ctls[v], xx, ry + (rh - uh) // 2, uw, uh)     # (a copy of the unit)
                        xx += uw + 6

    def flow(self, free, pctl):
        """Rows: label | editor | extra; checks and blocks on their own row; dialog buttons at the bottom."""
        items = sorted(free, key=lambda c: (c.order, -c.index))
        # a label whose text the code only puts into others' (Replace("Canale", lblCanale.Text)) is a source, not shown
        for c in [c for c in items if kind(c) == 'label' and not self.code_set(c) and re.search(
                r'\.Replace\([^,()]+,\s*(?:Me\.)?%s\.Text\)' % re.escape(c.name), self.code_all())]:
            self.set(c, 'Visible', 'bool', 'False')
            self.caption(c)
            items.remove(c)
        # a control the code moves onto another's row (cmbOutFault.Top = txtOutFault.Top, one of the two shown at a
        # time) stands in that one's place, what follows it on the row after the wider of the two
        for a, b in re.findall(r'\b(\w+)\.Top\s*=\s*(\w+)\.Top\b', self.page_code()):
            if self.d.ctls.get(a) in items and self.d.ctls.get(b) in items and \
                    kind(self.d.ctls[a]) == kind(self.d.ctls[b]) == 'editor':
                self.riders.setdefault(b, []).append(self.d.ctls[a])
                items.remove(self.d.ctls[a])
        test_page = re.match(r'ctl\w+_Test$', self.d.cls)
        # a unit stands after its box on its row, never as a caption; several series of boxes make a table
        units = self.unit_labels(items)
        tables = self.series_tables(items, units) + self.walked_table(items) + self.scale_tables(items, units) \
            if not test_page else self.walked_table(items)
        members = {n for t in tables for n in t['members']}
        for t in tables:
            first = min(items.index(c) for p, s in t['cols'] for c in s.values())
            t['next'] = next((c for c in items[first:] if c.name not in members), None)
        items = [c for c in items if c.name not in members]
        units = {u: b for u, b in units.items() if u not in members}
        self.units = units      # (the caption rules leave these labels alone)
        numbered = {}     # a module's test page: (name's stem, kind) -> {number: control}, as the code indexes them
        # on other pages, the series the code lists where it numbers the captions of a listed series itself
        # (mLblCH(i).Text = testoCH & CStr(i + 1))
        listed = re.findall(r'GetControlList\b.*?,\s*(\w+?)\d+\)', self.page_code())
        if not any(re.search(r'\b%s\(\w+\)\.Text\s*=\s*\w+\s*&' % v, self.page_code()) for v in
                   re.findall(r'(\w+)\s*=\s*[\w.]*GetControlList\(Of Label\)', self.page_code())):
            listed = []
        for c in items:
            m = re.match(r'^(.*?)(\d+)$', c.name)
            if m and (test_page or m.group(1) in listed) and not (kind(c) == 'label' and GENERIC_RE.match(c.name)):
                numbered.setdefault((m.group(1), kind(c)), {})[int(m.group(2))] = c
        for v, first, a, b in re.findall(r'\b(\w+)\s*=\s*(?:Me\.)?(\w+)\s*\n(?:\s*\'.*\n)*\s*For\s+\w+(?:\s+As\s+\w+)?'
                                         r'\s*=\s*(\d+)\s+To\s+(\d+)\b', self.code_all()) if test_page else []:
            # a test page's series the code walks in tab order from its first (cnt = Me.Led1, then cnt =
            # gbIngressi.GetNextControl(cnt, True) For i = 1 To 8): a control of another name in the walk is the member
            # of its place in it, captioned by the name of that place (ctlZ8AI_Test's Led8a, after Led7: Led8)
            f, m = self.d.ctls.get(first), re.match(r'^(.*?)(\d+)$', first)
            s = numbered.get((m.group(1), kind(f))) if m and f in items else None
            if s is None or not re.search(r'\b%s\s*=\s*(?:Me\.)?(?:\w+\.)?GetNextControl\(%s,\s*True\)' % (v, v), self.code_all()):
                continue
            tab = self.tab_order(items, f)[1]
            for n, c in enumerate(tab[tab.index(f):tab.index(f) + int(b) - int(a) + 1], int(m.group(2))):
                if kind(c) == kind(f) and n not in s and c not in s.values() and not re.search(r'\d$', c.name):
                    s[n] = c
                    self.walked[c.name] = m.group(1) + str(n)
        ordered = dict(numbered)    # every numbered series stands in the order of its numbers
        for c in items:
            m = re.match(r'^(.*?\D)(\d+)$', c.name)
            if m and not GENERIC_RE.match(c.name) and (m.group(1), kind(c)) not in numbered:
                ordered.setdefault((m.group(1), kind(c)), {})[int(m.group(2))] = c
        sets = {}
        for s in ordered.values():
            sets.setdefault(tuple(sorted(s)), []).append(s)
        pad_top = 20 if pctl is not None and pctl.short in ('GroupBox', 'GroupBoxEx') else 8
        pstem = stem(pctl.name) if pctl else ''
        # pair labels and editors
        pair = dict(units)      # a unit label captions nothing
        editors = [c for c in items if kind(c) in ('editor', 'value', 'other', 'block') and self.natural(c)[1] <= 60]
        labels = [c for c in items if kind(c) == 'label']
        by_stem = {}
        for e in editors:
            s = stem(e.name).lower()
            if s and not s.isdigit():
                by_stem.setdefault(s, e)
        for l in labels:
            s = stem(l.name).lower()
            e = by_stem.get(s)
            if e is not None and e.name not in pair and l.name not in pair:
                pair[l.name], pair[e.name] = e, l
        for l in [l for l in labels if l.name not in pair]:
            # a label whose box's name holds one word more (lblPasswordGuest, txtPasswordWebGuest): the one such box
            es = [e for e in editors if kind(e) == 'editor' and e.name not in pair and
                  one_word_short(l.name, e.name)]
            if len(es) == 1:
                pair[l.name], pair[es[0].name] = es[0], l
        # a check box beside a label of its own name (chkNegato, lblNegato; chkInvioSuRietro, lblInvioSuRientro, a
        # letter short; chkWatchdog, lblWatchdogEnabled, an Enable(d) more or less): the label captions it on its row,
        # the box shows no text of its own
        checks = [c for c in items if kind(c) == 'check' and stem(c.name) and self.can(c, 'Text')]
        for l in [l for l in labels if not self.code_set(l)]:
            s = stem(l.name).lower()
            e = next((c for c in checks if s == stem(c.name).lower() or one_letter_short(stem(c.name).lower(), s) or
                      re.sub('^enable|enabled?$', '', s) == re.sub('^enable|enabled?$', '', stem(c.name).lower()) != ''), None)
            if e is not None and l.name not in pair and e.name not in pair:
                pair[l.name], pair[e.name] = e, l
                self.texts[e.name] = ''
        if not test_page:
            self.pair_named(items, labels, editors + checks, pair)
        label_first = self.label_first

        def zip_captionless(pair, cands):
            """Runs of caption-less labels (Label1, Label2...) next to a run of editors: zipped in order."""
            nonlocal label_first
            runs, cur = [], None
            for c in items:
                if c.name in pair:
                    tag = 'X'
                elif kind(c) == 'label' and not self.text_of(c):
                    tag = 'L'
                elif c in cands:
                    tag = 'E'
                else:
                    tag = 'X'
                if cur is None or cur[0] != tag:
                    cur = [tag, []]
                    runs.append(cur)
                cur[1].append(c)
            if label_first is None:
                tags = [r[0] for r in runs if r[0] in 'LE']
                label_first = not tags or tags[0] == 'L'
            for i, (tag, run) in enumerate(runs):
                if tag != 'L':
                    continue
                for j in ((i + 1, i - 1) if label_first else (i - 1, i + 1)):
                    if 0 <= j < len(runs) and runs[j][0] == 'E' and any(e.name not in pair for e in runs[j][1]):
                        free_e = [e for e in runs[j][1] if e.name not in pair]
                        for l, e in zip(run, free_e):
                            pair[l.name], pair[e.name] = e, l
                        break
            for i, c in enumerate(items):
                if kind(c) != 'label' or c.name in pair:
                    continue
                for j in ((i + 1, i - 1) if label_first else (i - 1, i + 1)):
                    if 0 <= j < len(items) and items[j] in cands and items[j].name not in pair and not (
                            items[j].short == 'Led' and self.text_of(c)):     # a Led shows its own caption
                        pair[c.name], pair[items[j].name] = items[j], c
                        break
            return pair
        if re.match(r'ctl\w+_Test$', self.d.cls):
            # a module's test page: a label named by a number alone (lbl1...lbl8, which the code captions "Canale 1"...)
            # goes beside the reading of that number
            for l in [l for l in labels if stem(l.name).isdigit() and l.name not in pair]:
                es = [e for e in editors if kind(e) == 'value' and e.short != 'Led' and e.name not in pair and
                      (INDEX_RE.match(stem(e.name)) or [''] * 3)[2] == stem(l.name)]
                if len(es) == 1:
                    pair[l.name], pair[es[0].name] = es[0], l
        rest, beside, lit = {}, {}, set()   # the boxes after a row's first; the controls after a box on its row
        for u, b in units.items():
            beside.setdefault(b.name, []).append(self.d.ctls[u])
        for (p, k), s in numbered.items():
            # a series of labels the code indexes (lblCont0...) captions the members of the other series with the
            # same numbers (lblTot0, Overflow0...), as the code pairs them by index: one row each
            others = sorted([s2 for (p2, k2), s2 in numbered.items() if k2 in ('value', 'check', 'editor', 'button') and
                             len(s2) > 1 and set(s2) <= set(s) and not any(c.name in pair for c in s2.values())],
                            key=lambda s2: (s2[min(s2)].short == 'Led', kind(s2[min(s2)]) != 'value'))
            # (also the one such series the code leaves alone, lblChannel0..7 beside lblValoreFP0..7, no unit's)
            if k != 'label' or len(s) < 2 or not others or any(c.name in pair for c in s.values()) or not re.search(
                    r'GetControlList\b.*\b%s\d+\b|"%s"\s*&' % (re.escape(p), re.escape(p)), self.page_code()) and (
                    any(self.code_set(c) or not caption(c.name) for c in s.values()) or len(s) < len(others[0]) or
                    [k2 for (p2, k2), s2 in numbered.items() if set(s2) == set(s) and not any(
                        c.name in pair for c in s2.values())].count('label') > 1):
                continue
            for n, l in s.items():
                row = [o[n] for o in others if n in o]
                if row:
                    pair[l.name], rest[row[0].name] = row[0], row[1:]
                    for e in row:
                        pair[e.name] = l
                        if kind(e) == 'check':
                            self.texts[e.name] = re.sub(r'\s*\d+$', '', caption(e.name))
                        if e.short == 'Led' and e is not row[0] and not re.search(r'GetControlList\b.*\b%s\d+\b|"%s"\s*&' % (
                                re.escape(p), re.escape(p)), self.page_code()):
                            lit.add(e.name)     # a Led after a row's reading shows its own caption (Err upper lim CH 0)
        for (p, k), s in numbered.items():
            # a button series beside the boxes of its numbers (btnSend0 sends txtNewValueTot0)
            bs = [s2 for (p2, k2), s2 in numbered.items() if k2 == 'button' and set(s2) == set(s)]
            if k == 'editor' and bs and not any(c.name in pair for c in s.values()):
                for n, e in s.items():
                    beside[e.name] = [b[n] for b in bs]     # the button's number names the box
        for (p, k), s in numbered.items():
            # a Led series (Overflow1...) beside the readings of its numbers, the first series of them (lblValUCH1)
            vs = [s2 for (p2, k2), s2 in numbered.items() if k2 == 'value' and set(s2) == set(s) and
                  not any(e.short == 'Led' for e in s2.values())]
            if k == 'value' and vs and all(e.short == 'Led' and e.name not in pair for e in s.values()):
                for n, e in vs[0].items():
                    beside.setdefault(e.name, []).append(s[n])
        editors = [e for e in editors if e.name not in {b.name for bs in beside.values() for b in bs}]
        boxed = set()       # the boxes whose buttons don't name them: they take a label
        for b, e in TEST_BESIDE.get(self.d.cls, {}).items():
            if b in self.d.ctls and self.d.ctls[b] in items and self.d.ctls.get(e) in items:
                beside.setdefault(e, []).append(self.d.ctls[b])
                boxed.add(e)
                self.texts[b] = re.sub(r'\s*\d+$', '', caption(b))     # its box's label names the number
        under = None
        if not test_page:
            self.buttons_named(items, beside)
            under = self.clickable_row(items, pair, beside)
        by_name = dict(pair)
        pair = self.renumber_pairs(zip_captionless(dict(by_name), editors))
        if not test_page:
            pair = self.series_row(pair, items, rest)
        boxes = [e for e in editors if (kind(e) == 'value' and e.short != 'Led') or (
            test_page and kind(e) == 'editor' and e.name not in by_name and e.name not in beside.keys() - boxed and
            any(e in s.values() for s in numbered.values()))]
        if any(e.name not in pair for e in boxes) and any(e.short == 'Led' and e.name not in by_name for e in pair.values()):
            # a Led shows its own caption, a value box only what the code writes in it: when Leds took the
            # caption-less labels that the boxes need, the labels go to the boxes (the ones left over in order)
            pair = zip_captionless(dict(by_name), [e for e in editors if e.short != 'Led'])
            for l, e in zip([c for c in labels if c.name not in pair and not self.text_of(c)],
                            [e for e in boxes if e.name not in pair]):
                pair[l.name], pair[e.name] = e, l
        # a module's test page: a reading box shows only what the code writes in it; those left without a label, or
        # with one whose own words (a unit's, a heading's) don't name them, take the labels that caption nothing else,
        # each label showing its box's caption; when the labels run short, the container's readings share the rows
        # of their series (Valore1, Valore2...; MisVa, MisVb...), as few to a row as the labels allow, the label
        # naming them in order ("Valore 1 / 2 / 3")
        taken = []                  # the labels the readings took, in order
        readings = [e for e in boxes if e.name not in by_name and (e.name not in pair or (
            self.can(pair[e.name], 'Text') and stem(e.name).lower() not in pair[e.name].name.lower()))]
        broken = [e for e in readings if e.name not in pair or self.text_of(pair[e.name])]
        if re.match(r'ctl\w+_Test$', self.d.cls) and broken:
            def unpair(es):
                for e in es:
                    if e.name in pair:
                        del pair[pair.pop(e.name).name]
                return sorted([l for l in labels if l.name not in pair and self.can(l, 'Text') and
                               not UNIT_RE.search(l.name)], key=lambda l: bool(self.text_of(l)))  # caption-less first
            spare = unpair(broken)
            if len(spare) < len(broken):
                spare, broken = unpair(readings), readings
            shared = [[e] for e in broken]
            if len(spare) < len(broken):
                series = {}
                for e in broken:
                    m = INDEX_RE.match(stem(e.name))
                    series.setdefault(m.group(1) if m else e.name, []).append((m.group(2) if m else '', e))
                runs = [[e for _, e in sorted(r, key=lambda x: (0, int(x[0]), '') if x[0].isdigit() else
                                              (1, 0, x[0].lower()))] for r in series.values()]
                for n in range(2, max(len(r) for r in runs) + 1):
                    shared = [r[i:i + n] for r in runs for i in range(0, len(r), n)]
                    if len(shared) <= len(spare):
                        break
            for l, run in zip(spare, shared):
                first = caption(run[0].name).split()
                t = [' '.join(first)]
                for e in run[1:]:
                    w = caption(e.name).split()
                    k = next((i for i, (a, b) in enumerate(zip(first, w)) if a != b), min(len(first), len(w)))
                    t.append(' '.join(w[k:]))
                self.texts[l.name] = ' / '.join(t)
                self.sizes.pop(l.name, None)
                for e in run:
                    pair[e.name] = l
                pair[l.name] = run[0]
                rest[run[0].name] = run[1:]
                taken.append(l)
        # the caption-less labels the pairing left over and the boxes it left without a label: each label beside its
        # box with the box's caption (txtIndirizzo, nudCifre, txtTimeout), also when they are not as many
        spare = [l for l in labels if l.name not in pair and not self.text_of(l) and self.can(l, 'Text') and
                 not self.code_set(l)]
        bare = [e for e in editors if kind(e) == 'editor' and e.name not in pair and caption(e.name)]
        self.pair_nearest(items, spare, bare, pair)
        # the one reading the code writes (lblNome.Text = ...) that stands alone without a caption among captioned
        # ones, beside the one caption-less label left over in its container: the label captions it with the
        # reading's name (frmProprietaProgetti's Label1)
        spare = [l for l in spare if l.name not in pair]
        shown = [e for e in editors if kind(e) == 'value' and e.short != 'Led' and self.code_set(e) and caption(e.name)]
        bare = [e for e in shown if e.name not in pair and e.name not in beside]
        if not test_page and len(spare) == len(bare) == 1 and len(shown) > 2 and \
                all(e.name in pair for e in shown if e is not bare[0]):
            pair[spare[0].name], pair[bare[0].name] = bare[0], spare[0]
        if not test_page:
            self.pair_rest(items, pair, beside)
        for c in labels:
            if not self.text_of(c) and c.name in pair:
                e = pair[c.name]
                t = self.box_caption(e)
                if t:
                    self.texts[c.name] = t
                    self.sizes.pop(c.name, None)
        heads = self.column_heads(numbered, beside, pair) if test_page else {}
        self.paired.update({k: v for k, v in pair.items() if k not in lit})
        for s in ordered.values():
            # a series' members stand in the order of their numbers, in the places the series holds
            at = sorted(items.index(c) for c in s.values())
            for i, n in zip(at, sorted(s)):
                items[i] = s[n]
        # readings that share a row under one label ("Valore 1 / 2") take no unit between them: it stands on its own
        shared = {e.name for l in taken if rest[pair[l.name].name] for e in [pair[l.name]] + rest[pair[l.name].name]}
        for u in [u for u, b in units.items() if b.name in shared]:
            beside[units[u].name].remove(self.d.ctls[u])
            del pair[u]
        dialog = [c for c in items if kind(c) == 'button' and stem(c.name).lower() in DIALOG_BUTTONS]
        rows = []
        done = set()
        later = {b.name for bs in beside.values() for b in bs} | set(heads)    # placed with their box
        for c in items:
            if c.name in done or c in dialog or c.name in later:
                continue
            k = kind(c)
            for h in [h for h, s in heads.items() if c in s.values() and h not in done]:
                rows.append(['pair', None, self.d.ctls[h]])     # the heading over its boxes' column
                done.add(h)
            if k == 'label' and c.name not in pair and not self.text_of(c) and self.can(c, 'Visible') and \
                    not re.search(r'\b%s\b' % re.escape(c.name), self.code_all().replace(read(self.d.path), '')):
                # a caption-less label that captions nothing and that the code never names shows nothing: no blank row
                self.set(c, 'Visible', 'bool', 'False')
                self.caption(c)
                done.add(c.name)
                continue
            if (k in ('label', 'editor', 'value', 'other') or k == 'check' and self.texts.get(c.name) == '') and c.name in pair:
                l = c if k == 'label' else pair[c.name]
                for l in (taken if l in taken else [l]):     # the readings' rows together, in their series' order
                    rows.append(['pair', l] + [y for x in [pair[l.name]] + rest.get(pair[l.name].name, [])
                                               for y in [x] + beside.get(x.name, [])])
                    done.update(x.name for x in rows[-1][1:])
            elif k == 'button' and rows and rows[-1][0] == 'pair' and len(rows[-1]) == 3 and \
                    self.texts.get(rows[-1][2].name) != '':     # not after a check box its label captions
                rows[-1].append(c)
                done.add(c.name)
            elif k == 'button' and rows and rows[-1][0] == 'buttons' and len(rows[-1]) < 5:
                rows[-1].append(c)
                done.add(c.name)
            elif k == 'button':
                rows.append(['buttons', c])
                done.add(c.name)
            elif k in ('editor', 'value', 'other') and (self.natural(c)[0] <= 200 or (test_page and c.short == 'Led') or
                                                        c.name in beside):
                # a test page's Led alone on its row stands in the readings' column, also one wider than the column
                # (which leaves it out of its width)
                rows.append(['pair', None, c] + beside.get(c.name, []))
                done.update(x.name for x in rows[-1][2:])
            else:
                rows.append(['single', c])
                done.add(c.name)
        for (p, k), s in sorted(ordered.items(), key=lambda x: x[0][1] == 'button'):
            # the rows of a series' boxes or captions (not one that names a shared row) (and last of its buttons) in the
            # order of their numbers, in the places they hold
            at = [i for i, r in enumerate(rows) if r[0] == 'pair' and any(c in s.values() for c in r[1 + (r[1] in taken):])]
            srt = sorted((rows[i] for i in at), key=lambda r: min(n for n, c in s.items() if c in r[1 + (r[1] in taken):]))
            for i, r in zip(at, srt):
                rows[i] = r
            if test_page and at and at[-1] - at[0] >= len(at):
                # on a test page, together from the first of their places (Valore 0...7 not split by Temp GF 1...3)
                rows[:] = [r for i, r in enumerate(rows[:at[0]])] + srt + [r for i, r in enumerate(rows) if
                                                                          i > at[0] and i not in at]
        for ss in [ss for ss in sets.values() if len(ss) > 2] if not test_page else []:
            # three or more series of the same numbers (a channel's caption, range, list and group) stand number by number
            num = {c.name: n for s in ss for n, c in s.items()}
            at = [i for i, r in enumerate(rows) if r[0] in ('pair', 'single') and any(c and c.name in num for c in r[1:])]
            srt = sorted((rows[i] for i in at), key=lambda r: min(num[c.name] for c in r[1:] if c and c.name in num))
            for i, r in zip(at, srt):
                rows[i] = r
        # groups with a designer's name titled with a number (GroupBox11, "Modbus TCP 3") stand in the order of it, or
        # titled by the class's properties in the order the class declares them (Data inizio, Data fine, Intervallo)
        props = [words(p) for p in re.findall(r'\bProperty\s+(\w+)', self.code_all())]
        num = {}
        for r in rows:
            t = self.group_title(r[1]) if r[0] == 'single' and GENERIC_RE.match(r[1].name) and \
                r[1].short in ('GroupBox', 'GroupBoxEx') and self.can(r[1], 'Text') else ''
            if re.search(r' \d+$', t) or t in props:
                num[r[1].name] = int(t.split()[-1]) if re.search(r' \d+$', t) else props.index(t)
        at = [i for i, r in enumerate(rows) if r[0] == 'single' and r[1].name in num]
        for i, r in zip(at, sorted((rows[i] for i in at), key=lambda r: num[r[1].name])):
            rows[i] = r
        if test_page:
            self.row_heads(rows)
        for t in tables:
            # each table where its first box stood
            at = next((i for i, r in enumerate(rows) if t['next'] in r[1:]), len(rows))
            rows.insert(at, ['table', t])
        # column groups (wrap long forms into several columns)
        # wrap into columns of at most MAXH; a taller limit when the columns would get too wide
        for i in [i for i, r in enumerate(rows) if r[0] == 'pair' and r[2].name == under]:
            rows[i + 1:i + 1] = [['buttons'] + rows[i][3:]]     # the values and visible boxes under the swatch and box
            del rows[i][3:]
        one = pctl is not None and pctl.name in ONE_COLUMN.get((os.path.relpath(self.d.path, ROOT).split(os.sep)[0],
                                                                  self.d.cls), ())
        for MAXH in ((10 ** 6,) if one else (520, 700, 900, 1400)):
            groups = self.split_rows(rows, MAXH)
            if sum(self.group_width(g) + 14 for g in groups) <= 1000:
                break
        x0 = 8
        total_w, total_h = 0, 0
        nblocks = sum(1 for r in rows if r[0] == 'single' and kind(r[1]) in ('filler', 'container', 'block'))
        for g in groups:
            lw = max([self.natural(r[1])[0] for r in g if r[0] == 'pair' and r[1] is not None] + [0])
            lw = min(lw, 240)
            ew = max([self.natural(r[2])[0] for r in g if r[0] == 'pair' and (r[1] or self.natural(r[2])[0] <= 200)] + [0])
            y = pad_top
            gw = 0
            for r in g:
                rh = self.row_height(r)
                if r[0] == 'pair':
                    x = x0
                    if r[1] is not None:
                        self.place(r[1], x, y + (rh - 20) // 2, lw, 20)
                    ex = x0 + (lw + 6 if lw else 0)
                    w, h = self.natural(r[2])
                    self.place(r[2], ex, y, w, h)
                    for a in self.riders.get(r[2].name, []):
                        self.place(a, ex, y, *self.natural(a))
                    xx = ex + max(ew, self.ride_width(r[2])) + 6
                    for b in r[3:]:
                        bw, bh = self.natural(b)
                        self.place(b, xx, y, bw, bh)
                        xx += bw + 6
                    gw = max(gw, xx - x0)
                elif r[0] == 'heads':
                    # each heading over its column, where the row of the series' first member under it places it
                    row, ex = self.heads[r[1].name][0], x0 + (lw + 6 if lw else 0)
                    xs = [ex, ex + max(ew, self.ride_width(row[2])) + 6]
                    for b in row[3:-1]:
                        xs.append(xs[-1] + self.natural(b)[0] + 6)
                    for h in r[1:]:
                        self.place(h, xs[self.heads[h.name][1]], y, self.natural(h)[0], 20)
                elif r[0] == 'table':
                    self.place_table(r[1], x0, y)
                    gw = max(gw, self.table_cells(r[1])[5])
                elif r[0] == 'buttons':
                    xx = x0
                    for b in r[1:]:
                        bw, bh = self.natural(b)
                        self.place(b, xx, y, bw, bh)
                        xx += bw + 6
                    gw = max(gw, xx - x0)
                else:
                    c = r[1]
                    w, h = self.natural(c)
                    self.place(c, x0, y, w, h)
                    if kind(c) in ('filler',) and len(groups) == 1:
                        anchor = 'Top, Left, Right' + (', Bottom' if nblocks == 1 else '')
                        self.set(c, 'Anchor', 'anchor', anchor)
                    gw = max(gw, w + 6)
                y += rh + 6
            total_w = max(total_w, x0 + gw)
            total_h = max(total_h, y)
            x0 += gw + 14
        if dialog:
            bws = [self.natural(b)[0] for b in dialog]
            bw_total = sum(bws) + 6 * (len(dialog) - 1)
            width = max(total_w, bw_total + 16)
            xx = width - 8 - bw_total
            y = total_h + 4
            for b, bw in zip(dialog, bws):
                self.place(b, xx, y, bw, 25)
                self.set(b, 'Anchor', 'anchor', 'Bottom, Right')
                xx += bw + 6
            total_w, total_h = width, y + 25 + 8
        if one and any(mn.endswith('.%s.resources' % self.d.cls) and pctl.applied + '.AutoScroll' in o
                       for (_, mn), o in OVERRIDES.items()):
            total_w += 17       # the one column and the scroll bar beside it
        return max(total_w, 60), max(total_h, 30)

    def row_heads(self, rows):
        """A test page's labels that stand alone on their rows, each the words of one column of the rows a label series
        captions (ctlZ8NTC_Test: lblChannel0..7 over lblValoreInt, lblValoreFP, lblUdm, ledErrUpperLimCh and
        ledErrLowerLimCh): each heads that column, whose series' name shares a word with its own that no other
        column's has (Integer, Int; FP; Upper; Lower), in one row over the series' first row; their own rows go."""
        def ws(n):
            return [w.lower() for w in re.findall(r'[A-Z]+(?=[A-Z][a-z])|[A-Z]?[a-z]+|[A-Z]+', stem(n))]

        def like(a, b):
            return a == b or (min(len(a), len(b)) >= 3 and (a.startswith(b) or b.startswith(a)))
        self.heads = {}     # heading -> (the first row under it, its column)
        key = lambda r: tuple(re.sub(r'\d+$', '', c.name) for c in r[1:])
        series = [i for i, r in enumerate(rows) if r[0] == 'pair' and r[1] is not None and len(r) > 3 and
                  all(re.search(r'\d$', c.name) for c in r[1:])]
        runs = [i for i in series if i - 1 not in series or key(rows[i - 1]) != key(rows[i])]
        if not runs:
            return
        first = max(runs, key=lambda i: sum(1 for j in series if j >= i and key(rows[j]) == key(rows[i])))
        cols = [ws(p) for p in key(rows[first])[1:]]
        lone = [r[1] for r in rows if r[0] == 'single' and kind(r[1]) == 'label' and self.text_of(r[1]) and
                not self.code_set(r[1]) and not re.search(r'\d$', r[1].name) and not UNIT_RE.search(r[1].name)]
        taken = {}
        for l in lone:
            hit = [j for j, cw in enumerate(cols) if any(like(w, x) for w in ws(l.name) for x in cw if not any(
                like(w, y) for k, ow in enumerate(cols) if k != j for y in ow))]
            if len(hit) == 1 and hit[0] not in taken:
                taken[hit[0]] = l
        if not taken:
            return
        row = rows[first]
        for j, l in taken.items():
            self.heads[l.name] = (row, j)
        rows[:] = [r for r in rows if not (r[0] == 'single' and r[1].name in self.heads)]
        rows.insert(rows.index(row), ['heads'] + [taken[j] for j in sorted(taken)])

    def column_heads(self, numbered, beside, pair):
        """A test page's series of boxes each with its buttons beside it (txtNewValueTot0..4, btnSend0..4) and one
        label only, which captions the first box (lblNewValueTot): the label heads the boxes' column, with the words
        of its own name, the others' numbers in their buttons. Returns {label: series}."""
        heads = {}
        for (p, k), s in numbered.items():
            caps = [pair[e.name] for e in s.values() if e.name in pair and kind(pair[e.name]) == 'label']
            if k == 'editor' and len(s) > 1 and all(e.name in beside for e in s.values()) and len(caps) == 1:
                l = caps[0]
                del pair[pair.pop(l.name).name]
                self.texts[l.name] = caption(l.name) or re.sub(r'\s*\d+$', '', caption(s[min(s)].name))
                self.sizes.pop(l.name, None)
                heads[l.name] = s
        return heads

    def in_series(self, c):
        """A member of a numbered series (txtFS0..3, cmbTipoDI2..8): a sibling of its kind has its name with another
        number. The series lay out as tables of their own."""
        m = re.match(r'^(.*?\D)(\d+)$', c.name)
        return bool(m) and any(o is not c and o.parent == c.parent and kind(o) == kind(c) and
                               re.match(re.escape(m.group(1)) + r'\d+$', o.name) for o in self.d.ctls.values())

    def pair_named(self, items, labels, boxes, pair):
        """A label with its own caption goes to the box left bare that its name names in part, where the words say so
        (lblBlocco, txtBloccoMassimo; lblGiornoFineEstate2, nudGiornoFineEstate; lblUtenteFTP, txtUserFTP): each word
        of the label's name is one of the box's, the same, its translation (SAME) or one with its first five letters;
        the box with fewest other words first, then the nearest. A unit's label, one the code writes into, a series'
        member and a test page's readings take no part."""
        def ws(c):
            return re.findall(r'[A-Z]+(?=[A-Z][a-z])|[A-Z]?[a-z]+|[A-Z]+', stem(c if isinstance(c, str) else c.name))

        def same(a, b):
            a, b = a.lower(), b.lower()
            return a == b or SAME.get(a) == b or SAME.get(b) == a or (len(a) >= 5 and len(b) >= 5 and a[:5] == b[:5])

        def among(a, b):
            return all(any(same(x, y) for y in b) for x in a)
        pos = {c.name: i for i, c in enumerate(items)}
        context = ws(self.d.cls) + (ws(items[0].parent) if items and items[0].parent != '$this' else [])
        cands = []
        for l in labels:
            if l.name in pair or not self.text_of(l) or self.code_set(l) or UNIT_RE.search(l.name) or self.in_series(l):
                continue
            lw = ws(l)
            # a box also by its own words all among the label's: a check box when no other control's are (chkInverted,
            # lblWordInvertite; not chkCSA, lblTimeoutCSA2 beside txtTimeoutCSA), any box when the label's other words
            # name the window or the box's container (lblNomeCanale, txtNome on frmEditCanale; not lblNomeModulo,
            # txtNome on frmVariabili)
            inner = [c for c in self.d.ctls.values() if kind(c) not in ('label', 'none') and ws(c) and among(ws(c), lw)]
            for e in boxes:
                ew = ws(e)
                if e.name not in pair and not self.in_series(e) and kind(e) in ('editor', 'check') and lw and (
                        among(lw, ew) or among(ew, lw) and (kind(e) == 'check' and inner == [e] or
                                                            among([x for x in lw if not among([x], ew)], context))):
                    cands.append((abs(len(ew) - len(lw)), abs(pos[l.name] - pos[e.name]), l, e))
        for _, _, l, e in sorted(cands, key=lambda x: x[:2]):
            if l.name not in pair and e.name not in pair:
                pair[l.name], pair[e.name] = e, l
                if kind(e) == 'check':
                    self.texts[e.name] = ''     # the label captions it on its row

    def pair_rest(self, items, pair, beside):
        """After the pairing: a box left bare of a list's name stands after that list on its row (txtSensibility,
        the value of cbSensibility's last choice); a label left alone that names no control stands before the check
        box next to it, which keeps its own text (lblAnalisi, chkBurnOut: "Analisi [x] Burn out"), unless the code
        reads its text (ctlZ4RTD2's lblCanale)."""
        lists = {stem(c.name).lower(): c for c in items if c.short in ('ComboBox', 'C1Combo') and c.name in pair}
        for e in [e for e in items if kind(e) == 'editor' and e.name not in pair and stem(e.name)]:
            c = lists.get(stem(e.name).lower())
            if c is not None and c is not e and c.name not in beside:
                beside[c.name] = [e]
                pair[e.name] = pair[c.name]
        words_ = {w for c in self.d.ctls.values() if kind(c) != 'label' for w in caption(c.name).lower().split()}
        for i, l in enumerate(items):
            if kind(l) != 'label' or l.name in pair or not self.text_of(l) or self.code_set(l) or \
                    l.name in self.units or any(w in words_ for w in caption(l.name).lower().split()) or \
                    re.search(r'\b%s\.Text\b(?!\s*=)' % l.name, self.code_all()):     # (its text the code reads)
                continue
            c = next((items[j] for j in (i + 1, i - 1) if 0 <= j < len(items) and kind(items[j]) == 'check' and
                      items[j].name not in pair and self.texts.get(items[j].name) != ''), None)
            if c is not None:
                pair[l.name], pair[c.name] = c, l

    def buttons_named(self, items, beside):
        """A button of a box's name (btnVarCMD, txtVarCMD: it picks the box's variable), or of a label the code writes
        what it picks into (btnChiaveClient, lblChiaveClient), stands after the box on its row."""
        taken = {b.name for bs in beside.values() for b in bs}
        boxes = {stem(e.name).lower(): e for e in items if (kind(e) == 'editor' or kind(e) in ('label', 'value') and
                                                            self.code_set(e)) and stem(e.name) and
                 e.name not in beside and self.natural(e)[0] <= 200}
        for b in items:
            e = boxes.get(stem(b.name).lower()) if kind(b) == 'button' and b.name not in taken else None
            if e is not None and stem(b.name).lower() not in DIALOG_BUTTONS:
                beside[e.name] = [b]
                del boxes[stem(b.name).lower()]

    def clickable_row(self, items, pair, beside):
        """Bordered labels the code handles clicks on act as buttons, not captions (ctlPenna's lblColore, a colour
        swatch that opens the colour dialog; lblValori, which opens the values window): beside a container's one box,
        the first stands before it as a legend's swatch, the others and the check boxes on a row under it (a pen's rows:
        colour and channel; values and visible, as narrow as the trend's legend). Returns the box."""
        clicks = [l for l in items if l.short in LABELS and 'BorderStyle' in l.code and l.name not in pair and
                  re.search(r'\bHandles\s+%s\.Click\b' % re.escape(l.name), self.code_all())]
        boxes = [e for e in items if kind(e) == 'editor']
        if clicks and len(boxes) == 1 and boxes[0].name not in pair and boxes[0].name not in beside:
            e = boxes[0]
            pair[clicks[0].name], pair[e.name] = e, clicks[0]
            beside[e.name] = clicks[1:] + [c for c in items if kind(c) == 'check' and c.name not in pair]
            for l in clicks:
                self.sizes[l.name] = (max(60, text_width(caption(l.name)) + 12), 20)    # as wide as a button's words
            items.remove(e)     # the row is the box's, its swatch before it
            items.insert(items.index(clicks[0]), e)
            return e.name

    def pair_nearest(self, items, spare, bare, pair):
        """Labels and boxes paired in order when they are as many, else nearest first in the order the layout takes
        them, a series' members left to their table."""
        if len(spare) == len(bare):
            for l, e in zip(spare, bare):
                pair[l.name], pair[e.name] = e, l
            return
        shown = {self.text_of(l) or caption(pair[l.name].name) for l in items if kind(l) == 'label' and l.name in pair}
        bare = [e for e in bare if not self.in_series(e) and caption(e.name) not in shown]     # no caption twice
        pos = {c.name: i for i, c in enumerate(items)}
        for _, _, l, e in sorted(((abs(pos[l.name] - pos[e.name]), pos[e.name], l, e) for l in spare for e in bare),
                                 key=lambda x: x[:2]):
            if l.name not in pair and e.name not in pair:
                pair[l.name], pair[e.name] = e, l

    def split_rows(self, rows, maxh):
        groups, cur, hsum = [], [], 0
        for r in rows:
            rh = self.row_height(r)
            if cur and hsum + rh > maxh and hsum > 150:
                groups.append(cur)
                cur, hsum = [], 0
            cur.append(r)
            hsum += rh + 6
        if cur:
            groups.append(cur)
        return groups

    def group_width(self, g):
        lw = min(max([self.natural(r[1])[0] for r in g if r[0] == 'pair' and r[1] is not None] + [0]), 240)
        ew = max([self.natural(r[2])[0] for r in g if r[0] == 'pair' and (r[1] or self.natural(r[2])[0] <= 200)] + [0])
        w = 0
        for r in g:
            if r[0] == 'pair':
                w = max(w, (lw + 6 if lw else 0) + max(ew, self.ride_width(r[2])) + sum(self.natural(b)[0] + 6 for b in r[3:]))
            elif r[0] == 'buttons':
                w = max(w, sum(self.natural(b)[0] + 6 for b in r[1:]))
            elif r[0] == 'table':
                w = max(w, self.table_cells(r[1])[5])
            else:
                w = max(w, self.natural(r[1])[0] + 6)
        return w

    def ride_width(self, c):
        """The width of a box and of the boxes that ride on it (flow: cmbOutFault on txtOutFault)."""
        return max([self.natural(c)[0]] + [self.natural(a)[0] for a in self.riders.get(c.name, [])])

    def row_height(self, r):
        if r[0] == 'table':
            return self.table_cells(r[1])[6]
        cells = [c for c in r[1:] if c is not None]
        return max(self.natural(c)[1] for c in cells)

    def place(self, c, x, y, w, h):
        self.set(c, 'Location', 'point', '%d, %d' % (x, y))
        self.set(c, 'Size', 'size', '%d, %d' % (w, h))
        self.sizes[c.name] = (w, h)
        self.caption(c)

    # -- captions -----------------------------------------------------------------------------
    def caption(self, c, parent_stem=''):
        k = kind(c)
        t = c.short
        if t in RELAY:
            # a project control whose code passes its Text on to a title of its own (ctlPortaSeriale's gb): the
            # instance's name without the control's name or its initials (ctlPsSlave: "Slave")
            s = stem(c.name)
            for pre in (stem(t), ''.join(re.findall('[A-Z]', stem(t)))):
                if pre and s.lower().startswith(pre.lower()) and len(s) > len(pre) and not s[len(pre):].isdigit():
                    self.set(c, 'Text', None, words(s[len(pre):]))
                    break
            return
        if k == 'value':
            name = self.walked.get(c.name, c.name)
            txt = '' if c.name in self.paired and kind(self.paired[c.name]) != 'editor' else caption(name)
            if t == 'Led' and not txt and not self.text_of(self.paired.get(c.name, c)) and re.match(r'ctl\w+_Test$', self.d.cls) and \
                    re.match(r'Led\d+$', name) and not re.search(r'\.Testo\s*=', self.page_code()):
                txt = re.search(r'\d+$', name).group(0)     # a test page's Led1... with no label: its number, unless the code names them
            if self.texts.get(c.name) == '':
                txt = ''        # a table's heading and row caption name it (walked_table)
            self.set(c, 'Testo' if t == 'Led' else 'Text', None, txt)
            return
        if k == 'check' and self.texts.get(c.name) == '':
            return      # its label captions it (flow)
        if k in ('label', 'check', 'button', 'item') or t in ('GroupBox', 'GroupBoxEx', 'TabPage', 'C1DockingTabPage',
                                                              'WizardPage', 'DockableWindow', 'NavigationPane'):
            txt = self.texts.get(c.name) or caption(c.name, parent_stem)
            if t in ('GroupBox', 'GroupBoxEx') and c.name not in self.texts and re.search(r'[a-z][A-Z]$', c.name) and \
                    not any(n != c.name and n.startswith(c.name[:-1]) for n in self.d.ctls):
                txt = re.sub(r' [A-Z]$', '', txt)      # a group's last capital that tells it from no other (gbIngressiS)
            if t in ('GroupBox', 'GroupBoxEx') and not txt:
                caps = [self.texts.get(n) or caption(n) for n in self.d.children_of(c.name)]
                series = {re.sub(r'\s*\d+$', '', x) for x in caps if x} if all(
                    re.search(r'\d$', x) for x in caps if x) else ()
                caps = [x.split()[0] for x in caps if x]
                if len(caps) > 1 and len(set(caps)) == 1:
                    # the word its captions begin with, or the words of the one series they make (Num tel 0...)
                    txt = series.pop() if len(series) == 1 else caps[0]
            if not txt and BARE_RE.match(c.name) and t in ('GroupBox', 'GroupBoxEx', 'TabPage', 'WizardPage'):
                txt = self.bare_title(c)
            if not txt and GENERIC_RE.match(c.name) and t in ('GroupBox', 'GroupBoxEx'):
                txt = self.group_title(c)
            if t == 'TabPage' and not txt:
                kids = self.d.children_of(c.name)
                if len(kids) == 1:
                    txt = caption(kids[0]) or words(kids[0])
                if not txt:
                    m = re.search(r'(\d+)$', c.name)
                    txt = 'Pagina %s' % m.group(1)[:1] if m else 'Pagina'
            if txt or k in ('label',):
                prop = 'HeaderText' if t.startswith('DataGrid') and 'Column' in t else 'Text'
                self.set(c, prop, None, txt)
            if t == 'WizardPage':
                # its header shows these localizable captions (Landador's defaults read "Page Title")
                self.set(c, 'HeaderCaption', None, txt)
                self.set(c, 'SubHeaderCaption', None, '')
            if t == 'ExpListColumn':
                # Landador's ExpList captions it by its type: as wide as its own columns of that type
                self.set(c, 'Width', 'int', str({'Name': 180, 'Size': 80, 'Type': 100}.get(
                    c.code.get('ColumnType', '').split('.')[-1], 130)))
            if t == 'ColumnHeader':
                if not txt:
                    m = re.search(r'(\d+)$', c.name)
                    self.set(c, 'Text', None, 'Colonna %s' % (m.group(1) if m else ''))
                self.set(c, 'Width', 'int', '120')
            if t.startswith('ToolStrip') and txt:
                self.set(c, 'ToolTipText', None, txt)
                # image-only buttons have no image here: show the caption instead (ApplyResources runs
                # after the designer's DisplayStyle line, so this value wins)
                if c.code.get('DisplayStyle', '').endswith('.Image') and \
                        c.code_line.get('DisplayStyle', 10 ** 6) < c.applied_line:
                    self.put(c.applied + '.DisplayStyle',
                             'System.Windows.Forms.ToolStripItemDisplayStyle, System.Windows.Forms', 'Text')

    def bare_title(self, c):
        """The title of a group or page named by a prefix alone (gb, page2): the words most of its controls' captions
        share (Separatore data, Formato data: "Data"), or the list it holds (frmVarN's lbVariabili), else the title of
        the page or group it stands in, else the window's own name (ctlPortaSeriale's gb: "Porta seriale")."""
        kids = self.d.children_of(c.name)
        if self.shared_words(kids):
            return self.shared_words(kids)
        lists = [n for n in kids if self.d.ctls[n].short in ('ListBox', 'CheckedListBox', 'ListView') and caption(n)]
        if len(lists) == 1:
            return caption(lists[0])
        p = c.parent
        while p in self.d.ctls:
            if self.d.ctls[p].short in ('GroupBox', 'GroupBoxEx', 'TabPage', 'WizardPage'):
                return self.texts.get(p) or caption(p) or self.bare_title(self.d.ctls[p])
            p = self.d.ctls[p].parent
        return words(stem(self.d.cls) or self.d.cls)

    def group_title(self, c):
        """The title of a group with a designer's name (GroupBox2) and none of its own: the class's property that reads
        or writes its boxes, all of them and no other (ctlTimeSelect's DataInizio sets DateStart and TimeStart: "Data
        inizio"; Intervallo, cmbBoxInt: "Intervallo"), else the words most of its controls' captions share
        (txtSyslogAddress, chkIsSyslog: "Syslog")."""
        kids = self.d.children_of(c.name)
        boxes = {n for n in kids if kind(self.d.ctls[n]) in ('editor', 'value', 'check')}
        for p, body in re.findall(r'\bProperty\s+(\w+)\s*\(.*?\n(.*?)\bEnd\s+Property', self.code_all(), re.S | re.I):
            used = {n for n in self.d.ctls if kind(self.d.ctls[n]) in ('editor', 'value', 'check') and
                    re.search(r'\b%s\b' % re.escape(n), body)}
            if boxes and used == boxes:
                return words(p)
        # with the number all its captions carry (udPortaModbusTCP3, chkEnableModbusTCP3: "Modbus TCP 3")
        caps = [x for x in [self.texts.get(n) or caption(n) for n in kids] if x]
        nums = set.intersection(*[set(re.findall(r'\d+', x)) for x in caps] or [set()])
        return (self.shared_words(kids) + ' ' + nums.pop() if len(nums) == 1 and self.shared_words(kids) else
                self.shared_words(kids))

    def shared_words(self, kids):
        """The words most of the controls' captions share (Separatore data, Formato data: "Data"), or ''."""
        caps = [x for x in [(self.texts.get(n) or caption(n)).lower().split() for n in kids] if x]
        common = [w for w in (max(caps, key=len) if len(caps) > 1 else []) if len(w) > 1 and not w.isdigit() and
                  2 * sum(w in x for x in caps) > len(caps)]
        return words(' '.join(common))

    def box_caption(self, e):
        """A box's caption from its name; a box with a designer's name (RegExTextBox4) among the named boxes of one
        series (txtNumTel0) takes the series' words and its own number ("Num tel 4")."""
        t = caption(e.name)
        m = re.search(r'\d+$', e.name)
        if t or not GENERIC_RE.match(e.name) or not m or kind(e) != 'editor':
            return t
        series = {re.sub(r'\s*\d+$', '', caption(n)) for n in self.d.children_of(e.parent)
                  if kind(self.d.ctls[n]) == 'editor' and caption(n)}
        return '%s %s' % (series.pop(), m.group(0)) if len(series) == 1 else ''

    def page_code(self):
        """The text of the class's code file beside its designer file."""
        f = re.sub(r'\.Designer(\.vb)$', r'\1', self.d.path, flags=re.I)
        return read(f) if f != self.d.path and os.path.exists(f) else ''

    def code_all(self):
        """The text of the class's code files (ctlTWS4.vb, ctlTWS4.TargetEConfig.vb...)."""
        if not hasattr(self.d, 'code_all'):
            f = os.path.join(os.path.dirname(self.d.path), os.path.basename(self.d.path).split('.')[0])
            self.d.code_all = ''.join(read(g) for g in [f + '.vb'] + sorted(glob.glob(f + '.*.vb')) if os.path.exists(g))
        return self.d.code_all

    def code_texts(self, c):
        """The table texts the class's code files set into a label."""
        return [table_text(t, k, 0) for t, k in re.findall(
            r'\b%s\.Text\s*=\s*(?:TestiNs\.)?TestiLoc\.(\w+)\.(\w+)\s*$' % re.escape(c.name), self.code_all(), re.M)]

    def code_set(self, c):
        """Whether the class's code files write into the label a text other than a table's (a reading, a status): it
        captions nothing."""
        return bool(re.search(r'\b%s\.Text\s*&?=(?!\s*(?:TestiNs\.)?TestiLoc\.\w+\.\w+\s*$)' % re.escape(c.name),
                              self.code_all(), re.M))

    def texts_for(self, c, parent_stem=''):
        """Captions of menu/tool items under a strip or menu (recursively)."""
        for n in c.items:
            it = self.d.ctls[n]
            self.caption(it, parent_stem or stem(c.name))
            self.texts_for(it, stem(it.name))
        if c.short == 'ToolStrip' and any(self.d.ctls[n].applied and self.d.ctls[n].applied + '.DisplayStyle' in self.res
                                          for n in c.items):
            # buttons now show words, not icons: let the strip wrap them onto more rows
            self.set(c, 'LayoutStyle', 'System.Windows.Forms.ToolStripLayoutStyle, System.Windows.Forms', 'Flow')

    # -- the form ---------------------------------------------------------------------------------
    def run(self):
        self.sizes = {}
        self.texts = {}
        self.paired = {}
        self.riders = {}
        self.walked = {}        # a control of another name -> the name of its place in the series the code walks (flow)
        # a caption the code takes as its series' words and adds the numbers to (txt = lblDI0.Text,
        # mLblDI(x).Text = txt & (x + 1)): its words alone
        code = self.page_code()
        for v, l in re.findall(r'\b(\w+)(?:\s+As\s+String)?\s*=\s*(\w+)\.Text\b', code):
            if l in self.d.ctls and re.search(r'\.Text\s*=\s*%s\s*&' % re.escape(v), code):
                self.texts[l] = re.sub(r'\s*\d+$', '', caption(l)) + ' '
        # a caption or title the code appends to (lblGruppoIndex.Text &= CStr(mIndex + 1), gbSicurezza.Text &= "Admin"):
        # its words and a space, without the word that stands for the number ("Gruppo 1", "Sicurezza Admin")
        for l in re.findall(r'\b(\w+)\.Text\s*&=[ \t]*(?!ControlChars|vbCrLf|vbNewLine)', code):
            if l in self.d.ctls and kind(self.d.ctls[l]) in ('label', 'container'):
                self.texts[l] = re.sub(r'\s*(index|\d+)$', '', caption(l), flags=re.I) + ' '
        # a control the code shows from the test box (ps.Visible = chkAggiorna.Checked, the box it captions Fine test)
        # shows only while the test runs: hidden before any test
        for c, b in re.findall(r'\b(\w+)\.Visible\s*=\s*(?:Me\.)?(\w+)\.Checked\b', code):
            if c in self.d.ctls and re.search(r'\b%s\.Text\s*=\s*[\w.]*\bFineTest\b' % b, code):
                self.set(self.d.ctls[c], 'Visible', 'bool', 'False')
        # the author's habit in this file: is a label created before its editor (lblX then txtX)?
        first = later = 0
        ed = {stem(c.name).lower(): c for c in self.d.ctls.values()
              if kind(c) in ('editor', 'value') and stem(c.name)}
        for c in self.d.ctls.values():
            e = ed.get(stem(c.name).lower()) if kind(c) == 'label' and stem(c.name) else None
            if e is not None:
                if c.order < e.order:
                    first += 1
                else:
                    later += 1
        self.label_first = True if first > later else False if later > first else None
        d = self.d
        is_form = not re.search(r'UserControl|Control$|Panel|GroupBox|Label|TextBox|Button|ComboBox', d.this_type) \
            and ('Form' in d.this_type or d.cls.lower().startswith('frm'))
        this = Ctl('$this')
        this.applied = getattr(d, 'this_applied', None)
        this.code = d.this_code
        this.type = d.this_type
        w, h = self.layout_children('$this', None)
        # items of menus and context menus that hang from no strip
        for c in list(d.ctls.values()):
            if c.items and kind(c) != 'strip':
                self.texts_for(c)
            if kind(c) == 'item' and c.applied and c.applied + '.Text' not in self.res and \
                    c.applied + '.HeaderText' not in self.res:
                self.caption(c)
        # controls ApplyResources reaches that hang nowhere in the designer: a readable caption at least
        for c in d.ctls.values():
            if c.applied and c.parent is None and kind(c) in ('label', 'check', 'button', 'container'):
                self.caption(c)
        w, h = max(w, 200), max(h, 80)
        scroll = False
        if w > 1180 or h > 760:
            w, h, scroll = min(w, 1180), min(h, 760), True
        if (re.match(r'ctl\w+_Test$', d.cls) or '.'.join(d.ns).endswith('Moduli.Controlli')) and not is_form:
            # a module's page fills the Prog or Test tab of ctlModulo, shorter than its settings or readings
            scroll = True
        if this.applied:
            if is_form:
                if 'ClientSize' not in this.code and 'Size' not in this.code:
                    self.put('$this.ClientSize', TYPES['size'], '%d, %d' % (w, h))
                if 'Text' not in this.code:
                    self.put('$this.Text', None, words(stem(d.cls) or d.cls))
            elif 'Size' not in this.code:
                self.put('$this.Size', TYPES['size'], '%d, %d' % (w, h))
            if scroll and 'AutoScroll' not in this.code:
                self.put('$this.AutoScroll', TYPES['bool'], 'True')
        # tab order: siblings by name, numbers compared as numbers (the code walks Uscita1, Uscita2... with GetNextControl)
        groups = {}
        for c in d.ctls.values():
            if c.parent is not None and kind(c) != 'item':
                groups.setdefault(c.parent, []).append(c)
        for sibs in groups.values():
            sibs.sort(key=lambda c: [int(t) if t.isdigit() else t.lower() for t in re.split(r'(\d+)', c.name)])
            for i, c in enumerate(sibs):
                self.set(c, 'TabIndex', TYPES['int'], str(i))
        NATURAL[d.cls] = (w, h)
        m = re.search(r'Overrides\s+Property\s+Text\b(.*?)End\s+Property', self.code_all(), re.S | re.I)
        if m and re.search(r'\b\w+\.Text\s*=\s*value\b', m.group(1), re.I):
            RELAY.add(d.cls)
        self.get_calls(is_form, (w, h))
        return self

    def get_calls(self, is_form, size):
        """Values for resources.GetObject/GetString calls the code makes outside ApplyResources."""
        d = self.d
        for key, cast, how, line in d.getobj:
            if key in self.res:
                continue
            obj, _, prop = key.rpartition('.')
            c = d.ctls.get(obj)
            if prop in ('Visible', 'Enabled'):
                self.put(key, TYPES['bool'], 'True')
            elif prop == 'Pattern':
                # a RegExTextBox2 pattern; the RegExType the designer sets next rebuilds it
                self.put(key, None, '^(.*)$')
            elif prop == 'Text' or (prop == 'Caption' and obj == '$this'):
                self.put(key, None, words(stem(d.cls) or d.cls) if obj == '$this' else caption(obj))
            elif prop in ('TextAlign',):
                self.put(key, TYPES['align'], 'MiddleLeft')
            elif prop in ('ImageAlign',):
                self.put(key, TYPES['align'], 'MiddleCenter')
            elif prop == 'ImageIndex':
                self.put(key, TYPES['int'], '-1')
            elif prop == 'PromptChar':
                self.put(key, None, '_')
            elif prop == 'AutoScaleBaseSize':
                self.put(key, TYPES['size'], '5, 13')
            elif prop == 'StartPosition':
                self.put(key, TYPES['start'], 'CenterScreen')
            elif prop == 'Anchor':
                self.put(key, TYPES['anchor'], 'Top, Left')
            elif prop == 'ClientSize' and obj == '$this':
                self.put(key, TYPES['size'], '%d, %d' % size)
            elif prop in ('Location', 'Size', 'TabIndex', 'Dock') and c is not None:
                lay = self.sizes.get(obj)
                if prop == 'Size' and lay:
                    self.put(key, TYPES['size'], '%d, %d' % lay)
                elif prop == 'TabIndex':
                    self.put(key, TYPES['int'], str(max(c.index, 0)))
            elif re.match(r'Items\d*$', prop):
                self.put(key, None, self.item_text(obj, prop))
            elif prop == 'Nodes':
                self.put(key, BINARY_MIME, treenode_blob(caption(obj) or words(obj)))
            elif prop == 'ImageStream':
                # an ImageList filled from resources: as many blank images as the designer names keys for
                keys = [int(n) for n in re.findall(r'\b%s\.Images\.SetKeyName\((\d+)' % re.escape(obj), d.body)]
                # and as many as the controls showing its images index (ImageIndex of a control whose ImageList it is)
                for user in re.findall(r'Me\.(\w+)\.ImageList\s*=\s*Me\.%s\b' % re.escape(obj), d.body):
                    keys += [int(n) for n in re.findall(r'Me\.%s\.ImageIndex\s*=\s*(\d+)' % re.escape(user), d.body)]
                m = re.search(r'\b%s\.ImageSize\s*=\s*New\s+(?:System\.Drawing\.)?Size\((\d+),\s*(\d+)\)' % re.escape(obj), d.body)
                self.put(key, BINARY_MIME, imagelist_blob(max(keys) + 1 if keys else 0, int(m.group(1)) if m else 16,
                                                          int(m.group(2)) if m else 16))

    def item_text(self, obj, prop):
        """Combo items the designer adds from resources: named after their position."""
        i = int(prop[5:] or 0)
        n = obj.lower()
        if 'stopbit' in n:
            return str(i + 1)
        if n.endswith('bit'):
            return str(i)
        if 'channel' in n or 'canal' in n:
            return 'Canale %d' % (i + 1)
        count = len([k for k, _, _, _ in self.d.getobj if re.match(re.escape(obj) + r'\.Items\d*$', k)])
        if count == 2 and re.search(r'intelligente|enable|abilit', n):
            return ('Disabilitato', 'Abilitato')[i]
        return '%s %d' % (caption(obj) or 'Voce', i + 1)



# ----------------------------------------------------------------------------------------------
# Strongly typed resource classes (string tables, image tables)
# ----------------------------------------------------------------------------------------------
# parts whose tables other work covers: 002 (CommonRes), 012 (Landador: hidden strings, left alone)
TABLE_SKIP = {'002_Dratefen', '012_Landador'}
# Italian spelled out for the abbreviations the keys use
ABBR = {'err': 'Errore', 'msg': 'Messaggio', 'num': 'Numero', 'desc': 'Descrizione', 'cnf': 'Configurazione',
        'conf': 'Configurazione', 'param': 'Parametro', 'avv': 'Avviso', 'cmd': 'Comando', 'imp': 'Impostazioni',
        'agg': 'Aggiornamento', 'lett': 'Lettura', 'scritt': 'Scrittura', 'tot': 'Totale', 'var': 'Variabile',
        'vars': 'Variabili', 'dom': 'Domanda', 'ana': 'Analogico', 'dig': 'Digitale'}
# the acronyms the keys write before a lower-case word: with WORDS' longer ones, kept whole there (table_text)
ACRONYMS = {'xml', 'mdb'} | {w for w in WORDS if len(w) > 2}
# texts that 015's frmErrori splits on ";" into error; object; position "x,y"; page (Project.controllaVariabili)
ERROR_FIELDS = {('Testi', 'NoVariabile'): ';{0};{1},{2};{3}', ('Testi', 'NoVariabili'): ';{0};{1},{2};{3}',
                ('Testi', 'VarNonTrovata'): ': {0};{1};{2},{3};{4}'}


def png_blank(w=16, h=16, rgba=(0, 0, 0, 0)):
    import zlib
    import struct

    def chunk(tag, data):
        return struct.pack('>I', len(data)) + tag + data + struct.pack('>I', zlib.crc32(tag + data) & 0xffffffff)
    raw = b''.join(b'\x00' + bytes(rgba) * w for _ in range(h))
    return (b'\x89PNG\r\n\x1a\n' + chunk(b'IHDR', struct.pack('>IIBBBBB', w, h, 8, 6, 0, 0, 0)) +
            chunk(b'IDAT', zlib.compress(raw, 9)) + chunk(b'IEND', b''))


def ico_blank():
    import struct
    xor, mask = b'\x00' * (16 * 16 * 4), b'\xff' * (16 * 4)
    bih = struct.pack('<IiiHHIIiiII', 40, 16, 32, 1, 32, 0, len(xor) + len(mask), 0, 0, 0, 0)
    body = bih + xor + mask
    return struct.pack('<HHH', 0, 1, 1) + struct.pack('<BBBBHHII', 16, 16, 0, 0, 1, 32, len(body), 22) + body


BYTES_MIME = 'application/x-microsoft.net.object.bytearray.base64'
BLANK = {'Bitmap': ('System.Drawing.Bitmap, System.Drawing', base64.b64encode(png_blank()).decode('ascii')),
         'Image': ('System.Drawing.Bitmap, System.Drawing', base64.b64encode(png_blank()).decode('ascii')),
         'Icon': ('System.Drawing.Icon, System.Drawing', base64.b64encode(ico_blank()).decode('ascii'))}
# the module tiles (ButtonModulo) take their width from these pictures: the 46x175 panel their type name and
# address sit on, in a plain fill
for _key, _rgba in (('ModuloDratefen', (22, 108, 203, 255)), ('ModuloUser', (96, 96, 96, 255))):
    OVERRIDES.setdefault(('008_ZNET', 'ZNET.AppRes.resources'), {})[_key] = (
        (BLANK['Bitmap'][0], BYTES_MIME), base64.b64encode(png_blank(46, 175, _rgba)).decode('ascii'))


def split_args(text):
    """Top-level arguments of the call whose '(' was just read; None when it does not close."""
    depth, cur, args, i, instr = 1, '', [], 0, False
    while i < len(text):
        ch = text[i]
        if instr:
            if ch == '"':
                instr = False
        elif ch == '"':
            instr = True
        elif ch == '(':
            depth += 1
        elif ch == ')':
            depth -= 1
            if depth == 0:
                args.append(cur)
                return [a for a in args if a.strip()]
        elif ch == ',' and depth == 1:
            args.append(cur)
            cur = ''
            i += 1
            continue
        cur += ch
        i += 1
    return None


class Callers:
    """How the code uses each table entry: how many values it formats into it, whether it is a filter."""

    def __init__(self):
        self.nargs = {}
        self.filters = set()
        for part in parts([]):
            for dirpath, dirs, names in os.walk(os.path.join(ROOT, part)):
                dirs[:] = [x for x in dirs if x not in ('bin', 'obj')]
                for n in names:
                    if n.lower().endswith('.vb'):
                        self.scan(read(os.path.join(dirpath, n)))

    def scan(self, t):
        # Imports GEN = ZNET.TestiNs.TestiLoc.Common: GEN.X stands for Common.X
        for m in re.finditer(r'^\s*Imports\s+(\w+)\s*=\s*[\w.]*?(\w+)\s*$', t, re.M):
            t = re.sub(r'\b%s\.' % re.escape(m.group(1)), m.group(2) + '.', t)
        for m in re.finditer(r'\b(\w+)\.(\w+)\.FormatWith\(', t):
            a = split_args(t[m.end():])
            if a is not None:
                self.note(m.group(1), m.group(2), len(a))
        for m in re.finditer(r'String\.Format\(\s*(?:\w+\.)*?(\w+)\.(\w+)\s*,', t):
            a = split_args(t[m.end():])
            if a is not None:
                self.note(m.group(1), m.group(2), len(a))
        for m in re.finditer(r'\.Filter\s*=\s*(?:\w+\.)*?(\w+)\.(\w+)\s*$', t, re.M):
            self.filters.add((m.group(1), m.group(2)))

    def note(self, cls, key, n):
        self.nargs[(cls, key)] = max(n, self.nargs.get((cls, key), 0))


def table_text(cls, key, nformat, callers=None):
    """Text of a table entry read from its key (Italian like the code), with the {0}.. its callers fill."""
    # a run of capitals that names an acronym keeps its last capital before a lower-case word (StratonXMLupdated,
    # NoCOMlibere, FTPterminata); other runs give it to the word that follows (CSVErrore, FSIng)
    k = re.sub(r'[A-Z]{2,}(?=[a-zà-ù])', lambda m: m.group(0) + ' ' if m.group(0).lower() in ACRONYMS else m.group(0), key)
    ws = re.findall(NAME_RE + r'[A-Z]+(?=[A-Z][a-zà-ù])|[A-Z]?[a-zà-ù]+|[A-Z]+|\d+', k.replace('_', ' ')) or [key]
    out = []
    for i, w in enumerate(ws):
        lw = w.lower()
        if re.match(r'[a-z][A-Z]', w):
            pass       # a unit or a name after its lower-case prefix (mV, uRTU), as written
        elif lw in ABBR:
            w = ABBR[lw].lower()
        elif lw in WORDS and len(lw) > 2:
            w = WORDS[lw]
        elif not (w.isupper() and (len(w) > 1 or (out and out[-1].isupper()))):
            w = lw     # a lone capital stays one after a word of capitals (R_PASS_S_RComm: "R PASS S R comm")
        out.append(w)
    text = ' '.join(out)
    if not re.match(r'[a-z][A-Z]', text):
        text = text[0].upper() + text[1:]
    n = max(nformat, callers.nargs.get((cls, key), 0) if callers else 0)
    if (cls, key) in ERROR_FIELDS and n:     # 015's Testi formats them; 001's Testi.NoVariabile is plain
        return text + ERROR_FIELDS[(cls, key)]
    if n:
        text += ': ' + ', '.join('{%d}' % i for i in range(n))
    if (callers and (cls, key) in callers.filters) or re.search(r'(?:^|_)(Filter|Filtro)$', key):
        text = '%s (*.*)|*.*' % text
    return text


def find_tables(path):
    """Strongly typed resource classes in a file: (class, base name, [(key, kind)], {prop: nargs}); a partial
    piece that only reads ResourceManager.GetString has the base name None (tables_of joins it to its class)."""
    t = read(path)
    if 'ResourceManager("' not in t and 'ResourceManager.GetString(' not in t:
        return []
    out = []
    starts = [m for m in re.finditer(r'^\s*(?:<[^\n]*>\s*)?(?:(?:Partial|Public|Friend|Private|NotInheritable|Shadows)\s+)*'
                                       r'(?:Class|Module)\s+(\w+)', t, re.M | re.I)]
    for i, m in enumerate(starts):
        seg = t[m.start(): starts[i + 1].start() if i + 1 < len(starts) else len(t)]
        mb = re.search(r'ResourceManager\("([^"]+)"', seg)
        entries = []
        if not mb:
            # a nested class (ResourceNames) closes before the last properties of its table
            if out:
                entries = out[-1][2]
            elif re.search(r'\bPartial\b', m.group(0), re.I):
                out.append((m.group(1), None, entries, {}))
            else:
                continue
        else:
            out.append((m.group(1), mb.group(1), entries, {}))
        for mp in re.finditer(r'Property\s+(\w+)\s*\(\)\s*As\s+([\w.]+)(.*?)End\s+Property', seg, re.S | re.I):
            mg = re.search(r'Get(String|Object|Stream)\("([^"]+)"', mp.group(3))
            if mg:
                typ = mp.group(2).split('.')[-1]
                entries.append((mg.group(2), 'str' if mg.group(1) == 'String' else typ))
        fmts = out[-1][3]
        for mf in re.finditer(r'Function\s+(\w+)Format\s*\(([^)]*)\)(.*?)End\s+Function', seg, re.S):
            # only where the entry is the format (ConfigurazioneNonPresenteFormat writes its value after the text)
            if re.search(r'Format\([^,]*,\s*%s\s*,' % mf.group(1), mf.group(3)):
                fmts[mf.group(1)] = len([a for a in mf.group(2).split(',') if a.strip()])
    return out


def tables_of(part, rootns, callers):
    """(manifest name, path, Layout-like entries) of every table class in a part."""
    if part in TABLE_SKIP:
        return []
    res, found, pieces = [], [], {}
    for dirpath, dirs, names in os.walk(os.path.join(ROOT, part)):
        dirs[:] = [x for x in dirs if x not in ('bin', 'obj')]
        for n in sorted(names):
            if n.lower().endswith('.vb'):
                path = os.path.join(dirpath, n)
                for cls, base, entries, fmts in find_tables(path):
                    if base is None:
                        pieces.setdefault(cls, []).append((entries, fmts))
                    else:
                        found.append((path, cls, base, entries, fmts))
    for path, cls, base, entries, fmts in found:
        for more, more_fmts in pieces.get(cls, []):
            entries, fmts = entries + more, dict(fmts, **more_fmts)
        if not entries:
            continue
        lay = Layout.__new__(Layout)
        lay.res, lay.order = {}, []
        for key, kind_ in entries:
            if kind_ == 'str':
                if key == 'ReportDR':
                    continue     # a report layout, not a text: left to the report stand-in
                lay.put(key, None, table_text(cls, key, fmts.get(key, 0), callers))
            elif kind_ in BLANK:
                typ, data = BLANK[kind_]
                lay.res[key] = ((typ, BYTES_MIME), data)
                lay.order.append(key)
        if not lay.order:
            continue
        if rootns and base.startswith(rootns + '.'):
            fname = base[len(rootns) + 1:]
        elif not rootns:
            fname = base
        else:
            fname = None
        res.append((base + '.resources', path, fname, lay))
    return res

# ----------------------------------------------------------------------------------------------
# Output
# ----------------------------------------------------------------------------------------------
def render(lay):
    out = [HEADER]
    for key in lay.order:
        typ, value = lay.res[key]
        name = escape(key, {'"': '&quot;'})
        if isinstance(typ, tuple):
            out.append('  <data name="%s" type="%s" mimetype="%s"><value>%s</value></data>\n' % (name, typ[0], typ[1], value))
        elif typ == BINARY_MIME:
            out.append('  <data name="%s" mimetype="%s"><value>%s</value></data>\n' % (name, typ, value))
        elif typ:
            out.append('  <data name="%s" type="%s"><value>%s</value></data>\n' % (name, typ, escape(value)))
        else:
            sp = ' xml:space="preserve"' if value != value.strip() else ''
            out.append('  <data name="%s"%s><value>%s</value></data>\n' % (name, sp, escape(value)))
    out.append('</root>\n')
    return ''.join(out)


def root_namespace(part):
    for proj in glob.glob(os.path.join(ROOT, part, 'src', '*.vbproj')) + glob.glob(os.path.join(ROOT, part, '**', '*.csproj'), recursive=True):
        with open(proj, encoding='utf-8-sig') as f:
            m = re.search(r'<RootNamespace>([^<]*)</RootNamespace>', f.read())
        if proj.endswith('.vbproj'):
            return m.group(1).strip() if m else ''
        return None     # C# (005): its csproj names the resource with a LogicalName
    return ''


def full_name(d, rootns):
    """GetType(Class).FullName: RootNamespace + the file's namespaces, unless one starts with Global."""
    parts_ = [rootns] if rootns else []
    for n in d.ns:
        if n.lower().startswith('global.'):
            parts_ = [n[7:]]
        else:
            parts_.append(n)
    return '.'.join(parts_ + [d.cls])


def resx_path(d, rootns):
    """Where the .resx goes so that the SDK names it <RootNamespace>.<ns>.<Class>.resources.

    For net48 the SDK does not apply the DependentUpon convention (it is on for .NET Core 3+ only), and
    the VB task names a resx from RootNamespace + its file name, without folders. So the file is named
    after the class's namespace below RootNamespace and the class: Finestre.frmMain.resx in a part with
    RootNamespace ZNET becomes ZNET.Finestre.frmMain.resources, the name GetType(frmMain) asks for.
    C# (005): RootNamespace + folders + file name; the csproj there gives it a LogicalName.
    """
    folder = os.path.dirname(d.path)
    if d.cs:
        return os.path.join(folder, d.cls + '.resx')
    full = full_name(d, rootns)
    if rootns:
        if not full.startswith(rootns + '.'):
            return None
        base = full[len(rootns) + 1:]
    else:
        base = full
    segs = base.split('.')
    if len(segs) > 1 and segs[-1].lower().split('-')[0] in CULTURES:
        return None
    return os.path.join(folder, base + '.resx')


def manifest_name(d, rootns):
    if d.cs:
        return '.'.join(d.ns + [d.cls]) + '.resources'
    return full_name(d, rootns) + '.resources'


def is_form_resx(path):
    """A form resource file of this script (keys like X.Location / $this.Text), not a string table."""
    with open(path, encoding='utf-8-sig', errors='replace') as f:
        t = f.read()
    return bool(re.search(r'<data name="[^"]*\.(Location|Size|Text|Dock|ClientSize|Visible|Testo|Nodes|Items\d*)"', t)) \
        or '<data ' not in t


def parts(args):
    if args:
        return [a.rstrip('/') for a in args]
    return sorted(p for p in os.listdir(ROOT) if re.match(r'\d{3}_', p) and os.path.isdir(os.path.join(ROOT, p)))


def collect(part):
    files = []
    for dirpath, dirs, names in os.walk(os.path.join(ROOT, part)):
        dirs[:] = [x for x in dirs if x not in ('bin', 'obj')]
        for n in names:
            if n.lower().endswith(('.vb', '.cs')):
                files.append(os.path.join(dirpath, n))
    out = []
    for f in sorted(files):
        with open(f, encoding='utf-8-sig', errors='replace') as fh:
            raw = fh.read()
        if 'ComponentResourceManager(' not in raw and 'ResourceManager(GetType(' not in raw:
            continue
        out.extend(find_designers(f, read(f)))
    return out


def main(argv):
    check = '--check' in argv
    args = [a for a in argv if not a.startswith('--')]
    plan = []
    for part in parts(args):
        rootns = root_namespace(part)
        for d in collect(part):
            plan.append((part, rootns, d))
    # the parts that hold other versions of classes built elsewhere first, so that the sizes of the built copies are
    # the ones known where another part places them
    plan.sort(key=lambda x: x[0] not in ('006_ZNET', '013_ZNET', '014_ZNET'))
    # user controls first, so that their natural size is known where they are placed
    for _ in range(2):
        for part, rootns, d in plan:
            Layout(d).run()
    counts, names = {}, {}
    written = []
    callers = Callers()
    tables = {}
    for part in parts(args):
        for mname, src, fname, lay in tables_of(part, root_namespace(part), callers):
            tables.setdefault(part, {})[mname] = (src, fname, lay)
    # 014 holds older copies of 008's tables: 008's copy is the one built
    for mname in list(tables.get('014_ZNET', {})):
        if mname in tables.get('008_ZNET', {}):
            del tables['014_ZNET'][mname]
    total = 0
    for i, (part, rootns, d) in enumerate(plan):
        if i == 0 or plan[i - 1][0] != part:
            # a class that stands in two parts (013's and 016's ctlPenna, 014's and 008's ctlPompa) is placed at the
            # size its host's part gives it
            for d2 in [x[2] for x in plan if x[0] == part]:
                Layout(d2).run()
        lay = Layout(d).run()
        if not lay.order and not d.getobj:
            continue
        path = resx_path(d, rootns)
        mname = manifest_name(d, rootns)
        rel = os.path.relpath(d.path, ROOT)
        if path is None:
            # a namespace outside RootNamespace (Namespace Global.X): the vbproj must name it
            path = os.path.join(os.path.dirname(d.path), mname[:-len('.resources')] + '.resx')
            proj = os.path.join(ROOT, part, 'src')
            print('LOGICALNAME %s/*.vbproj: <EmbeddedResource Update="%s" LogicalName="%s" />'
                  % (part + '/src', os.path.relpath(path, proj), mname))
        if (part, mname) in names:
            print('DUPLICATE %s: %s and %s' % (mname, names[(part, mname)], rel))
        names[(part, mname)] = rel
        for k, v in OVERRIDES.get((part, mname), {}).items():
            lay.put(k, *(v if isinstance(v, tuple) else (None, v)))
        tab = tables.get(part, {}).pop(mname, None)
        if tab is not None:
            # a string table and a form under one name: one resource file holds both
            for k in tab[2].order:
                lay.order.append(k)
                lay.res[k] = tab[2].res[k]
        text = render(lay)
        total += len(text.encode('utf-8'))
        counts[part] = counts.get(part, 0) + 1
        if check:
            print('%s -> %s [%s] %d keys' % (rel, os.path.relpath(path, ROOT), mname, len(lay.order)))
            continue
        if os.path.exists(path):
            with open(path, encoding='utf-8-sig', errors='replace') as f:
                if not f.read().startswith(HEADER):
                    print('KEPT (not written by this script) %s' % os.path.relpath(path, ROOT))
                    continue
        with open(path, 'w', encoding='utf-8', newline='\n') as f:
            f.write(text)
        written.append(os.path.abspath(path))
    for part in sorted(tables):
        for mname, (src, fname, lay) in sorted(tables[part].items()):
            if (part, mname) in names:
                print('DUPLICATE table %s: %s' % (mname, os.path.relpath(src, ROOT)))
                continue
            names[(part, mname)] = src
            for k, v in OVERRIDES.get((part, mname), {}).items():
                lay.put(k, *(v if isinstance(v, tuple) else (None, v)))
            folder = os.path.dirname(src)
            if fname is None:
                path = os.path.join(folder, mname[:-len('.resources')] + '.resx')
                print('LOGICALNAME %s/*.vbproj: <EmbeddedResource Update="%s" LogicalName="%s" />'
                      % (part + '/src', os.path.relpath(path, os.path.join(ROOT, part, 'src')), mname))
            else:
                path = os.path.join(folder, fname + '.resx')
            text = render(lay)
            total += len(text.encode('utf-8'))
            counts[part] = counts.get(part, 0) + 1
            if check:
                print('%s -> %s [%s] %d keys' % (os.path.relpath(src, ROOT), os.path.relpath(path, ROOT), mname,
                                                 len(lay.order)))
                continue
            if os.path.exists(path) and os.path.abspath(path) not in written:
                with open(path, encoding='utf-8-sig', errors='replace') as f:
                    if not f.read().startswith(HEADER):
                        print('KEPT (not written by this script) %s' % os.path.relpath(path, ROOT))
                        continue
            with open(path, 'w', encoding='utf-8', newline='\n') as f:
                f.write(text)
            written.append(os.path.abspath(path))
    if not check and not args:
        # files an earlier run wrote under a name no designer asks for any more
        for part in parts([]):
            for old in glob.glob(os.path.join(ROOT, part, '**', '*.resx'), recursive=True):
                if os.path.abspath(old) in written:
                    continue
                with open(old, encoding='utf-8-sig', errors='replace') as f:
                    head = f.read(len(HEADER))
                if head == HEADER and is_form_resx(old):
                    print('REMOVED stale %s' % os.path.relpath(old, ROOT))
                    os.remove(old)
    for p in sorted(counts):
        print('%s: %d resx' % (p, counts[p]))
    print('total %d files, %d bytes' % (sum(counts.values()), total))


if __name__ == '__main__':
    main(sys.argv[1:])
