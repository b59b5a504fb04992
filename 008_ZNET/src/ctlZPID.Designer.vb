<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZPID
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Protected WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtZero As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtSpan As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkRitardoRisposta As System.Windows.Forms.CheckBox
    Friend WithEvents chkEstrazioneRadice As System.Windows.Forms.CheckBox
    Friend WithEvents chkRipristinoRegistri As System.Windows.Forms.CheckBox
    Friend WithEvents chkOutput4_20 As System.Windows.Forms.CheckBox
    Friend WithEvents lblUdMFS As System.Windows.Forms.Label
    Friend WithEvents lblUdMIS As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFSCALA As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtISCALA As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtFSCAM As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtISCAM As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbFiltro As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoIngresso As System.Windows.Forms.ComboBox
    Friend WithEvents chkQuattroFili As System.Windows.Forms.CheckBox
    Friend WithEvents chkRotturaSensore As System.Windows.Forms.CheckBox
    Protected WithEvents txtIndirizzoLetto As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkResetTimer As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtTIMEOUT As Landador.Controlli.RegExTextBox2
    Friend WithEvents chkAzioneInversa As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutomatico As System.Windows.Forms.CheckBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtOUTPUT As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtMANRST As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtOUTLLIM As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtOUTHLIM As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtDERTIME As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtINTTIME As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtGAIN As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtSETPOINT As Landador.Controlli.RegExTextBox2
    Protected WithEvents btnLeggiConfig As System.Windows.Forms.Button
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata mediante Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZPID))
        Me.btnReset = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtZero = New System.Windows.Forms.NumericUpDown
        Me.txtSpan = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkRitardoRisposta = New System.Windows.Forms.CheckBox
        Me.chkEstrazioneRadice = New System.Windows.Forms.CheckBox
        Me.chkRipristinoRegistri = New System.Windows.Forms.CheckBox
        Me.chkOutput4_20 = New System.Windows.Forms.CheckBox
        Me.lblUdMFS = New System.Windows.Forms.Label
        Me.lblUdMIS = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtFSCALA = New Landador.Controlli.RegExTextBox2
        Me.txtISCALA = New Landador.Controlli.RegExTextBox2
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtFSCAM = New Landador.Controlli.RegExTextBox2
        Me.txtISCAM = New Landador.Controlli.RegExTextBox2
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbFiltro = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbTipoIngresso = New System.Windows.Forms.ComboBox
        Me.chkQuattroFili = New System.Windows.Forms.CheckBox
        Me.chkRotturaSensore = New System.Windows.Forms.CheckBox
        Me.txtIndirizzoLetto = New System.Windows.Forms.NumericUpDown
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.chkResetTimer = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtTIMEOUT = New Landador.Controlli.RegExTextBox2
        Me.chkAzioneInversa = New System.Windows.Forms.CheckBox
        Me.chkAutomatico = New System.Windows.Forms.CheckBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtOUTPUT = New Landador.Controlli.RegExTextBox2
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtMANRST = New Landador.Controlli.RegExTextBox2
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtOUTLLIM = New Landador.Controlli.RegExTextBox2
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtOUTHLIM = New Landador.Controlli.RegExTextBox2
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtDERTIME = New Landador.Controlli.RegExTextBox2
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtINTTIME = New Landador.Controlli.RegExTextBox2
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtGAIN = New Landador.Controlli.RegExTextBox2
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtSETPOINT = New Landador.Controlli.RegExTextBox2
        Me.btnLeggiConfig = New System.Windows.Forms.Button
        Me.btnInviaConfig = New System.Windows.Forms.Button
        Me.GroupBox4.SuspendLayout()
        CType(Me.txtZero, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnReset
        '
        resources.ApplyResources(Me.btnReset, "btnReset")
        Me.btnReset.Name = "btnReset"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtZero)
        Me.GroupBox4.Controls.Add(Me.txtSpan)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label11)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'txtZero
        '
        resources.ApplyResources(Me.txtZero, "txtZero")
        Me.txtZero.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.txtZero.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.txtZero.Name = "txtZero"
        Me.txtZero.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'txtSpan
        '
        resources.ApplyResources(Me.txtSpan, "txtSpan")
        Me.txtSpan.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.txtSpan.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.txtSpan.Name = "txtSpan"
        Me.txtSpan.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkRitardoRisposta)
        Me.GroupBox1.Controls.Add(Me.chkEstrazioneRadice)
        Me.GroupBox1.Controls.Add(Me.chkRipristinoRegistri)
        Me.GroupBox1.Controls.Add(Me.chkOutput4_20)
        Me.GroupBox1.Controls.Add(Me.lblUdMFS)
        Me.GroupBox1.Controls.Add(Me.lblUdMIS)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtFSCALA)
        Me.GroupBox1.Controls.Add(Me.txtISCALA)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtFSCAM)
        Me.GroupBox1.Controls.Add(Me.txtISCAM)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmbFiltro)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cmbTipoIngresso)
        Me.GroupBox1.Controls.Add(Me.chkQuattroFili)
        Me.GroupBox1.Controls.Add(Me.chkRotturaSensore)
        Me.GroupBox1.Controls.Add(Me.txtIndirizzoLetto)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.cmbBaudRate)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.chkResetTimer)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'chkRitardoRisposta
        '
        resources.ApplyResources(Me.chkRitardoRisposta, "chkRitardoRisposta")
        Me.chkRitardoRisposta.Name = "chkRitardoRisposta"
        '
        'chkEstrazioneRadice
        '
        resources.ApplyResources(Me.chkEstrazioneRadice, "chkEstrazioneRadice")
        Me.chkEstrazioneRadice.Name = "chkEstrazioneRadice"
        '
        'chkRipristinoRegistri
        '
        resources.ApplyResources(Me.chkRipristinoRegistri, "chkRipristinoRegistri")
        Me.chkRipristinoRegistri.Name = "chkRipristinoRegistri"
        '
        'chkOutput4_20
        '
        resources.ApplyResources(Me.chkOutput4_20, "chkOutput4_20")
        Me.chkOutput4_20.Name = "chkOutput4_20"
        '
        'lblUdMFS
        '
        resources.ApplyResources(Me.lblUdMFS, "lblUdMFS")
        Me.lblUdMFS.Name = "lblUdMFS"
        '
        'lblUdMIS
        '
        resources.ApplyResources(Me.lblUdMIS, "lblUdMIS")
        Me.lblUdMIS.Name = "lblUdMIS"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'txtFSCALA
        '
        resources.ApplyResources(Me.txtFSCALA, "txtFSCALA")
        Me.txtFSCALA.MaxValue = "32000"
        Me.txtFSCALA.MinValue = "0"
        Me.txtFSCALA.Name = "txtFSCALA"
        Me.txtFSCALA.Pattern = "^((-?[0-9]+))$"
        Me.txtFSCALA.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Integer
        Me.txtFSCALA.RegExType = Landador.RegularExpressions.RegExp.Patterns.Integer
        '
        'txtISCALA
        '
        resources.ApplyResources(Me.txtISCALA, "txtISCALA")
        Me.txtISCALA.MaxValue = "32000"
        Me.txtISCALA.MinValue = "0"
        Me.txtISCALA.Name = "txtISCALA"
        Me.txtISCALA.Pattern = "^((-?[0-9]+))$"
        Me.txtISCALA.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Integer
        Me.txtISCALA.RegExType = Landador.RegularExpressions.RegExp.Patterns.Integer
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'txtFSCAM
        '
        resources.ApplyResources(Me.txtFSCAM, "txtFSCAM")
        Me.txtFSCAM.MaxValue = "32000"
        Me.txtFSCAM.MinValue = "-32000"
        Me.txtFSCAM.Name = "txtFSCAM"
        Me.txtFSCAM.Pattern = "^((-?[0-9]+))$"
        Me.txtFSCAM.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Integer
        Me.txtFSCAM.RegExType = Landador.RegularExpressions.RegExp.Patterns.Integer
        '
        'txtISCAM
        '
        resources.ApplyResources(Me.txtISCAM, "txtISCAM")
        Me.txtISCAM.MaxValue = "32000"
        Me.txtISCAM.MinValue = "-32000"
        Me.txtISCAM.Name = "txtISCAM"
        Me.txtISCAM.Pattern = "^((-?[0-9]+))$"
        Me.txtISCAM.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Integer
        Me.txtISCAM.RegExType = Landador.RegularExpressions.RegExp.Patterns.Integer
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'cmbFiltro
        '
        Me.cmbFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFiltro, "cmbFiltro")
        Me.cmbFiltro.Name = "cmbFiltro"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cmbTipoIngresso
        '
        Me.cmbTipoIngresso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoIngresso, "cmbTipoIngresso")
        Me.cmbTipoIngresso.Name = "cmbTipoIngresso"
        '
        'chkQuattroFili
        '
        resources.ApplyResources(Me.chkQuattroFili, "chkQuattroFili")
        Me.chkQuattroFili.Name = "chkQuattroFili"
        '
        'chkRotturaSensore
        '
        resources.ApplyResources(Me.chkRotturaSensore, "chkRotturaSensore")
        Me.chkRotturaSensore.Name = "chkRotturaSensore"
        '
        'txtIndirizzoLetto
        '
        resources.ApplyResources(Me.txtIndirizzoLetto, "txtIndirizzoLetto")
        Me.txtIndirizzoLetto.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtIndirizzoLetto.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzoLetto.Name = "txtIndirizzoLetto"
        Me.txtIndirizzoLetto.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'cmbBaudRate
        '
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbBaudRate, "cmbBaudRate")
        Me.cmbBaudRate.Name = "cmbBaudRate"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'chkResetTimer
        '
        resources.ApplyResources(Me.chkResetTimer, "chkResetTimer")
        Me.chkResetTimer.Name = "chkResetTimer"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.txtTIMEOUT)
        Me.GroupBox3.Controls.Add(Me.chkAzioneInversa)
        Me.GroupBox3.Controls.Add(Me.chkAutomatico)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.txtOUTPUT)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.txtMANRST)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.txtOUTLLIM)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.txtOUTHLIM)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.txtDERTIME)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.txtINTTIME)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.txtGAIN)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtSETPOINT)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'txtTIMEOUT
        '
        resources.ApplyResources(Me.txtTIMEOUT, "txtTIMEOUT")
        Me.txtTIMEOUT.MaxValue = "250"
        Me.txtTIMEOUT.MinValue = "10"
        Me.txtTIMEOUT.Name = "txtTIMEOUT"
        Me.txtTIMEOUT.Pattern = "^((-?[0-9]+))$"
        Me.txtTIMEOUT.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Integer
        Me.txtTIMEOUT.RegExType = Landador.RegularExpressions.RegExp.Patterns.Integer
        '
        'chkAzioneInversa
        '
        resources.ApplyResources(Me.chkAzioneInversa, "chkAzioneInversa")
        Me.chkAzioneInversa.Name = "chkAzioneInversa"
        '
        'chkAutomatico
        '
        resources.ApplyResources(Me.chkAutomatico, "chkAutomatico")
        Me.chkAutomatico.Name = "chkAutomatico"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'txtOUTPUT
        '
        resources.ApplyResources(Me.txtOUTPUT, "txtOUTPUT")
        Me.txtOUTPUT.MaxValue = "10000"
        Me.txtOUTPUT.MinValue = "0"
        Me.txtOUTPUT.Name = "txtOUTPUT"
        Me.txtOUTPUT.Pattern = "^((-?[0-9]+))$"
        Me.txtOUTPUT.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Integer
        Me.txtOUTPUT.RegExType = Landador.RegularExpressions.RegExp.Patterns.Integer
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'txtMANRST
        '
        resources.ApplyResources(Me.txtMANRST, "txtMANRST")
        Me.txtMANRST.MaxValue = "10000"
        Me.txtMANRST.MinValue = "0"
        Me.txtMANRST.Name = "txtMANRST"
        Me.txtMANRST.Pattern = "^((-?[0-9]+))$"
        Me.txtMANRST.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Integer
        Me.txtMANRST.RegExType = Landador.RegularExpressions.RegExp.Patterns.Integer
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'txtOUTLLIM
        '
        resources.ApplyResources(Me.txtOUTLLIM, "txtOUTLLIM")
        Me.txtOUTLLIM.MaxValue = "10000"
        Me.txtOUTLLIM.MinValue = "0"
        Me.txtOUTLLIM.Name = "txtOUTLLIM"
        Me.txtOUTLLIM.Pattern = "^((-?[0-9]+))$"
        Me.txtOUTLLIM.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Integer
        Me.txtOUTLLIM.RegExType = Landador.RegularExpressions.RegExp.Patterns.Integer
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'txtOUTHLIM
        '
        resources.ApplyResources(Me.txtOUTHLIM, "txtOUTHLIM")
        Me.txtOUTHLIM.MaxValue = "10000"
        Me.txtOUTHLIM.MinValue = "0"
        Me.txtOUTHLIM.Name = "txtOUTHLIM"
        Me.txtOUTHLIM.Pattern = "^((-?[0-9]+))$"
        Me.txtOUTHLIM.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Integer
        Me.txtOUTHLIM.RegExType = Landador.RegularExpressions.RegExp.Patterns.Integer
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'txtDERTIME
        '
        resources.ApplyResources(Me.txtDERTIME, "txtDERTIME")
        Me.txtDERTIME.MaxValue = "9999"
        Me.txtDERTIME.MinValue = "0"
        Me.txtDERTIME.Name = "txtDERTIME"
        Me.txtDERTIME.Pattern = "^((-?[0-9]+))$"
        Me.txtDERTIME.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Integer
        Me.txtDERTIME.RegExType = Landador.RegularExpressions.RegExp.Patterns.Integer
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'txtINTTIME
        '
        resources.ApplyResources(Me.txtINTTIME, "txtINTTIME")
        Me.txtINTTIME.MaxValue = "6000"
        Me.txtINTTIME.MinValue = "0"
        Me.txtINTTIME.Name = "txtINTTIME"
        Me.txtINTTIME.Pattern = "^((-?[0-9]+))$"
        Me.txtINTTIME.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Integer
        Me.txtINTTIME.RegExType = Landador.RegularExpressions.RegExp.Patterns.Integer
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'txtGAIN
        '
        resources.ApplyResources(Me.txtGAIN, "txtGAIN")
        Me.txtGAIN.MaxValue = "9999"
        Me.txtGAIN.MinValue = "0"
        Me.txtGAIN.Name = "txtGAIN"
        Me.txtGAIN.Pattern = "^((-?[0-9]+))$"
        Me.txtGAIN.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Integer
        Me.txtGAIN.RegExType = Landador.RegularExpressions.RegExp.Patterns.Integer
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'txtSETPOINT
        '
        resources.ApplyResources(Me.txtSETPOINT, "txtSETPOINT")
        Me.txtSETPOINT.MaxValue = "10000"
        Me.txtSETPOINT.MinValue = "0"
        Me.txtSETPOINT.Name = "txtSETPOINT"
        Me.txtSETPOINT.Pattern = "^((-?[0-9]+))$"
        Me.txtSETPOINT.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Integer
        Me.txtSETPOINT.RegExType = Landador.RegularExpressions.RegExp.Patterns.Integer
        '
        'btnLeggiConfig
        '
        Me.btnLeggiConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnLeggiConfig, "btnLeggiConfig")
        Me.btnLeggiConfig.Name = "btnLeggiConfig"
        '
        'btnInviaConfig
        '
        Me.btnInviaConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnInviaConfig, "btnInviaConfig")
        Me.btnInviaConfig.Name = "btnInviaConfig"
        '
        'ctlZPID
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Name = "ctlZPID"
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.txtZero, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
