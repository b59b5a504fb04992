Partial Class frmTWS
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTWS))
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtFileLogFTP = New Landador.Controlli.RegExTextBox2
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtFileLogWEB = New Landador.Controlli.RegExTextBox2
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtFileLog = New Landador.Controlli.RegExTextBox2
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtIntervalloSalvataggio = New Landador.Controlli.RegExTextBox2
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtBufferSize = New Landador.Controlli.RegExTextBox2
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtFileSize = New Landador.Controlli.RegExTextBox2
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtSampleTime = New Landador.Controlli.RegExTextBox2
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkFTPFlag4 = New System.Windows.Forms.CheckBox
        Me.chkFTPFlag2 = New System.Windows.Forms.CheckBox
        Me.chkFTPFlag1 = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.chkWEBFlag4 = New System.Windows.Forms.CheckBox
        Me.chkWEBFlag2 = New System.Windows.Forms.CheckBox
        Me.chkWEBFlag1 = New System.Windows.Forms.CheckBox
        Me.TC = New TD.SandDock.TabControl
        Me.tpHardware = New TD.SandDock.TabPage
        Me.pbCPU = New System.Windows.Forms.PictureBox
        Me.btnInviaConfig = New System.Windows.Forms.Button
        Me.gbIICFreq = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtIICFreq = New System.Windows.Forms.NumericUpDown
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtScanRate = New Landador.Controlli.RegExTextBox2
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.txtSyslogAddress = New Landador.Controlli.RegExTextBox2
        Me.chkIsSyslog = New System.Windows.Forms.CheckBox
        Me.gbTarget = New System.Windows.Forms.GroupBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.lblProgSystem = New System.Windows.Forms.Label
        Me.cmbTarget = New System.Windows.Forms.ComboBox
        Me.lblTarget = New System.Windows.Forms.Label
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.chkProfiler9 = New System.Windows.Forms.CheckBox
        Me.chkProfiler8 = New System.Windows.Forms.CheckBox
        Me.chkProfiler7 = New System.Windows.Forms.CheckBox
        Me.chkProfiler6 = New System.Windows.Forms.CheckBox
        Me.chkProfiler5 = New System.Windows.Forms.CheckBox
        Me.chkProfiler4 = New System.Windows.Forms.CheckBox
        Me.chkProfiler3 = New System.Windows.Forms.CheckBox
        Me.chkProfiler2 = New System.Windows.Forms.CheckBox
        Me.chkProfiler1 = New System.Windows.Forms.CheckBox
        Me.tpParametriRete = New TD.SandDock.TabPage
        Me.ctlTWSNetwork = New ZNET.ctlTWSNetwork
        Me.tpSerial = New TD.SandDock.TabPage
        Me.CtlSerial3 = New ZNET.Controlli.ctlSerial
        Me.CtlSerial2 = New ZNET.Controlli.ctlSerial
        Me.CtlSerial1 = New ZNET.Controlli.ctlSerial
        Me.CtlSerial0 = New ZNET.Controlli.ctlSerial
        Me.tpConfig = New TD.SandDock.TabPage
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.udTimeoutModbusTCP3 = New System.Windows.Forms.NumericUpDown
        Me.Label32 = New System.Windows.Forms.Label
        Me.udPortaModbusTCP3 = New System.Windows.Forms.NumericUpDown
        Me.Label33 = New System.Windows.Forms.Label
        Me.chkEnableModbusTCP3 = New System.Windows.Forms.CheckBox
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.udTimeoutModbusTCP2 = New System.Windows.Forms.NumericUpDown
        Me.Label31 = New System.Windows.Forms.Label
        Me.udPortaModbusTCP2 = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkEnableModbusTCP2 = New System.Windows.Forms.CheckBox
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.udSlaveAddressTCP = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.udSlaveAddress = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.udTimeoutModbusTCP1 = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.udPortaModbusTCP1 = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkEnableModbusTCP1 = New System.Windows.Forms.CheckBox
        Me.tpParam = New TD.SandDock.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.txtPasswordSys = New Landador.Controlli.RegExTextBox2
        Me.txtUserSys = New Landador.Controlli.RegExTextBox2
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.txtPasswordWrfile = New Landador.Controlli.RegExTextBox2
        Me.txtUserWrfile = New Landador.Controlli.RegExTextBox2
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtUserRdfile = New Landador.Controlli.RegExTextBox2
        Me.txtPasswordRdfile = New Landador.Controlli.RegExTextBox2
        Me.Label30 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.txtPasswordWrite = New Landador.Controlli.RegExTextBox2
        Me.txtUserWrite = New Landador.Controlli.RegExTextBox2
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtPasswordRead = New Landador.Controlli.RegExTextBox2
        Me.txtUserRead = New Landador.Controlli.RegExTextBox2
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtPassword = New Landador.Controlli.RegExTextBox2
        Me.txtUser = New Landador.Controlli.RegExTextBox2
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.tpPPP = New TD.SandDock.TabPage
        Me.chkSetIndirizzoPPP = New System.Windows.Forms.CheckBox
        Me.gbSecretsPPP = New System.Windows.Forms.GroupBox
        Me.btnEliminaSec = New System.Windows.Forms.Button
        Me.btnAggiornaSec = New System.Windows.Forms.Button
        Me.txtPPPInd = New Landador.Controlli.RegExTextBox2
        Me.Label52 = New System.Windows.Forms.Label
        Me.txtPPPPassword = New Landador.Controlli.RegExTextBox2
        Me.Label51 = New System.Windows.Forms.Label
        Me.txtPPPUtente = New Landador.Controlli.RegExTextBox2
        Me.Label50 = New System.Windows.Forms.Label
        Me.lvSecrets = New System.Windows.Forms.ListView
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.btnNuovoSec = New System.Windows.Forms.Button
        Me.chkAbilitazionePPP = New System.Windows.Forms.CheckBox
        Me.gbOptionsPPP = New System.Windows.Forms.GroupBox
        Me.cmbModem = New System.Windows.Forms.ComboBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.txtPPPIndirizzo = New Landador.Controlli.RegExTextBox2
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtPPPNetmask = New Landador.Controlli.RegExTextBox2
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtPPInit = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtPPPNome = New Landador.Controlli.RegExTextBox2
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtPPPDisconnect = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.chkPPPLog = New System.Windows.Forms.CheckBox
        Me.chkPPPDebug = New System.Windows.Forms.CheckBox
        Me.cmbPPPBaudrate = New System.Windows.Forms.ComboBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.grpPortaSeriale = New System.Windows.Forms.GroupBox
        Me.rbPPPPorta2 = New System.Windows.Forms.RadioButton
        Me.rbPPPPorta0 = New System.Windows.Forms.RadioButton
        Me.btnApplica = New System.Windows.Forms.Button
        Me.pnlPulsanti = New System.Windows.Forms.Panel
        Me.btnHelp = New System.Windows.Forms.Button
        Me.lblNomeModulo = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TC.SuspendLayout()
        Me.tpHardware.SuspendLayout()
        CType(Me.pbCPU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbIICFreq.SuspendLayout()
        CType(Me.txtIICFreq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.gbTarget.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.tpParametriRete.SuspendLayout()
        Me.tpSerial.SuspendLayout()
        Me.tpConfig.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.udTimeoutModbusTCP3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPortaModbusTCP3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox16.SuspendLayout()
        CType(Me.udTimeoutModbusTCP2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPortaModbusTCP2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox17.SuspendLayout()
        CType(Me.udSlaveAddressTCP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udSlaveAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox14.SuspendLayout()
        CType(Me.udTimeoutModbusTCP1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPortaModbusTCP1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpParam.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tpPPP.SuspendLayout()
        Me.gbSecretsPPP.SuspendLayout()
        Me.gbOptionsPPP.SuspendLayout()
        Me.grpPortaSeriale.SuspendLayout()
        Me.pnlPulsanti.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.BackColor = System.Drawing.SystemColors.Control
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtFileLogFTP)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtFileLogWEB)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtFileLog)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'txtFileLogFTP
        '
        resources.ApplyResources(Me.txtFileLogFTP, "txtFileLogFTP")
        Me.txtFileLogFTP.Name = "txtFileLogFTP"
        Me.txtFileLogFTP.Pattern = "^((-?[0-9]+))$"
        Me.txtFileLogFTP.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Numero
        Me.txtFileLogFTP.RegExType = Landador.RegularExpressions.RegExp.Patterns.Numero
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'txtFileLogWEB
        '
        resources.ApplyResources(Me.txtFileLogWEB, "txtFileLogWEB")
        Me.txtFileLogWEB.Name = "txtFileLogWEB"
        Me.txtFileLogWEB.Pattern = "^((-?[0-9]+))$"
        Me.txtFileLogWEB.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Numero
        Me.txtFileLogWEB.RegExType = Landador.RegularExpressions.RegExp.Patterns.Numero
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'txtFileLog
        '
        resources.ApplyResources(Me.txtFileLog, "txtFileLog")
        Me.txtFileLog.Name = "txtFileLog"
        Me.txtFileLog.Pattern = "^((-?[0-9]+))$"
        Me.txtFileLog.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Numero
        Me.txtFileLog.RegExType = Landador.RegularExpressions.RegExp.Patterns.Numero
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.txtIntervalloSalvataggio)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txtBufferSize)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtFileSize)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.txtSampleTime)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        '
        'txtIntervalloSalvataggio
        '
        resources.ApplyResources(Me.txtIntervalloSalvataggio, "txtIntervalloSalvataggio")
        Me.txtIntervalloSalvataggio.Name = "txtIntervalloSalvataggio"
        Me.txtIntervalloSalvataggio.Pattern = "^((-?[0-9]+))$"
        Me.txtIntervalloSalvataggio.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Numero
        Me.txtIntervalloSalvataggio.RegExType = Landador.RegularExpressions.RegExp.Patterns.Numero
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'txtBufferSize
        '
        resources.ApplyResources(Me.txtBufferSize, "txtBufferSize")
        Me.txtBufferSize.Name = "txtBufferSize"
        Me.txtBufferSize.Pattern = "^((-?[0-9]+))$"
        Me.txtBufferSize.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Numero
        Me.txtBufferSize.RegExType = Landador.RegularExpressions.RegExp.Patterns.Numero
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'txtFileSize
        '
        resources.ApplyResources(Me.txtFileSize, "txtFileSize")
        Me.txtFileSize.Name = "txtFileSize"
        Me.txtFileSize.Pattern = "^((-?[0-9]+))$"
        Me.txtFileSize.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Numero
        Me.txtFileSize.RegExType = Landador.RegularExpressions.RegExp.Patterns.Numero
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'txtSampleTime
        '
        resources.ApplyResources(Me.txtSampleTime, "txtSampleTime")
        Me.txtSampleTime.Name = "txtSampleTime"
        Me.txtSampleTime.Pattern = "^((-?[0-9]+))$"
        Me.txtSampleTime.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Numero
        Me.txtSampleTime.RegExType = Landador.RegularExpressions.RegExp.Patterns.Numero
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.chkFTPFlag4)
        Me.GroupBox3.Controls.Add(Me.chkFTPFlag2)
        Me.GroupBox3.Controls.Add(Me.chkFTPFlag1)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'chkFTPFlag4
        '
        resources.ApplyResources(Me.chkFTPFlag4, "chkFTPFlag4")
        Me.chkFTPFlag4.Name = "chkFTPFlag4"
        '
        'chkFTPFlag2
        '
        resources.ApplyResources(Me.chkFTPFlag2, "chkFTPFlag2")
        Me.chkFTPFlag2.Name = "chkFTPFlag2"
        '
        'chkFTPFlag1
        '
        resources.ApplyResources(Me.chkFTPFlag1, "chkFTPFlag1")
        Me.chkFTPFlag1.Name = "chkFTPFlag1"
        '
        'GroupBox4
        '
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Controls.Add(Me.chkWEBFlag4)
        Me.GroupBox4.Controls.Add(Me.chkWEBFlag2)
        Me.GroupBox4.Controls.Add(Me.chkWEBFlag1)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'chkWEBFlag4
        '
        resources.ApplyResources(Me.chkWEBFlag4, "chkWEBFlag4")
        Me.chkWEBFlag4.Name = "chkWEBFlag4"
        '
        'chkWEBFlag2
        '
        resources.ApplyResources(Me.chkWEBFlag2, "chkWEBFlag2")
        Me.chkWEBFlag2.Name = "chkWEBFlag2"
        '
        'chkWEBFlag1
        '
        resources.ApplyResources(Me.chkWEBFlag1, "chkWEBFlag1")
        Me.chkWEBFlag1.Name = "chkWEBFlag1"
        '
        'TC
        '
        resources.ApplyResources(Me.TC, "TC")
        Me.TC.Controls.Add(Me.tpHardware)
        Me.TC.Controls.Add(Me.tpParametriRete)
        Me.TC.Controls.Add(Me.tpSerial)
        Me.TC.Controls.Add(Me.tpConfig)
        Me.TC.Controls.Add(Me.tpParam)
        Me.TC.Controls.Add(Me.tpPPP)
        Me.TC.Name = "TC"
        Me.TC.Renderer = New TD.SandDock.Rendering.WhidbeyRenderer
        '
        'tpHardware
        '
        resources.ApplyResources(Me.tpHardware, "tpHardware")
        Me.tpHardware.Controls.Add(Me.pbCPU)
        Me.tpHardware.Controls.Add(Me.btnInviaConfig)
        Me.tpHardware.Controls.Add(Me.gbIICFreq)
        Me.tpHardware.Controls.Add(Me.GroupBox13)
        Me.tpHardware.Controls.Add(Me.GroupBox15)
        Me.tpHardware.Controls.Add(Me.gbTarget)
        Me.tpHardware.Controls.Add(Me.GroupBox4)
        Me.tpHardware.Controls.Add(Me.GroupBox2)
        Me.tpHardware.Controls.Add(Me.GroupBox3)
        Me.tpHardware.Controls.Add(Me.GroupBox1)
        Me.tpHardware.Controls.Add(Me.GroupBox12)
        Me.tpHardware.Name = "tpHardware"
        Me.tpHardware.Tag = "Guida/Manuali/ConfCPU.htm"
        '
        'pbCPU
        '
        resources.ApplyResources(Me.pbCPU, "pbCPU")
        Me.pbCPU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbCPU.Name = "pbCPU"
        Me.pbCPU.TabStop = False
        '
        'btnInviaConfig
        '
        resources.ApplyResources(Me.btnInviaConfig, "btnInviaConfig")
        Me.btnInviaConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnInviaConfig.Name = "btnInviaConfig"
        '
        'gbIICFreq
        '
        resources.ApplyResources(Me.gbIICFreq, "gbIICFreq")
        Me.gbIICFreq.Controls.Add(Me.Label5)
        Me.gbIICFreq.Controls.Add(Me.txtIICFreq)
        Me.gbIICFreq.Name = "gbIICFreq"
        Me.gbIICFreq.TabStop = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'txtIICFreq
        '
        resources.ApplyResources(Me.txtIICFreq, "txtIICFreq")
        Me.txtIICFreq.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIICFreq.Name = "txtIICFreq"
        Me.txtIICFreq.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'GroupBox13
        '
        resources.ApplyResources(Me.GroupBox13, "GroupBox13")
        Me.GroupBox13.Controls.Add(Me.Label41)
        Me.GroupBox13.Controls.Add(Me.txtScanRate)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.TabStop = False
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        '
        'txtScanRate
        '
        resources.ApplyResources(Me.txtScanRate, "txtScanRate")
        Me.txtScanRate.MaxValue = "86400000"
        Me.txtScanRate.MinValue = "10"
        Me.txtScanRate.Name = "txtScanRate"
        Me.txtScanRate.Pattern = "^((-?[0-9]+))$"
        Me.txtScanRate.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Numero
        Me.txtScanRate.RegExType = Landador.RegularExpressions.RegExp.Patterns.Numero
        '
        'GroupBox15
        '
        resources.ApplyResources(Me.GroupBox15, "GroupBox15")
        Me.GroupBox15.Controls.Add(Me.txtSyslogAddress)
        Me.GroupBox15.Controls.Add(Me.chkIsSyslog)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.TabStop = False
        '
        'txtSyslogAddress
        '
        resources.ApplyResources(Me.txtSyslogAddress, "txtSyslogAddress")
        Me.txtSyslogAddress.Name = "txtSyslogAddress"
        Me.txtSyslogAddress.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|" & _
            "1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtSyslogAddress.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Indirizzo_IP
        Me.txtSyslogAddress.RegExType = Landador.RegularExpressions.RegExp.Patterns.Indirizzo_IP
        '
        'chkIsSyslog
        '
        resources.ApplyResources(Me.chkIsSyslog, "chkIsSyslog")
        Me.chkIsSyslog.Name = "chkIsSyslog"
        '
        'gbTarget
        '
        resources.ApplyResources(Me.gbTarget, "gbTarget")
        Me.gbTarget.Controls.Add(Me.Label34)
        Me.gbTarget.Controls.Add(Me.lblProgSystem)
        Me.gbTarget.Controls.Add(Me.cmbTarget)
        Me.gbTarget.Controls.Add(Me.lblTarget)
        Me.gbTarget.Name = "gbTarget"
        Me.gbTarget.TabStop = False
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        '
        'lblProgSystem
        '
        resources.ApplyResources(Me.lblProgSystem, "lblProgSystem")
        Me.lblProgSystem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProgSystem.ForeColor = System.Drawing.Color.Blue
        Me.lblProgSystem.Name = "lblProgSystem"
        '
        'cmbTarget
        '
        resources.ApplyResources(Me.cmbTarget, "cmbTarget")
        Me.cmbTarget.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTarget.Name = "cmbTarget"
        '
        'lblTarget
        '
        resources.ApplyResources(Me.lblTarget, "lblTarget")
        Me.lblTarget.Name = "lblTarget"
        '
        'GroupBox12
        '
        resources.ApplyResources(Me.GroupBox12, "GroupBox12")
        Me.GroupBox12.Controls.Add(Me.chkProfiler9)
        Me.GroupBox12.Controls.Add(Me.chkProfiler8)
        Me.GroupBox12.Controls.Add(Me.chkProfiler7)
        Me.GroupBox12.Controls.Add(Me.chkProfiler6)
        Me.GroupBox12.Controls.Add(Me.chkProfiler5)
        Me.GroupBox12.Controls.Add(Me.chkProfiler4)
        Me.GroupBox12.Controls.Add(Me.chkProfiler3)
        Me.GroupBox12.Controls.Add(Me.chkProfiler2)
        Me.GroupBox12.Controls.Add(Me.chkProfiler1)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.TabStop = False
        '
        'chkProfiler9
        '
        resources.ApplyResources(Me.chkProfiler9, "chkProfiler9")
        Me.chkProfiler9.Name = "chkProfiler9"
        '
        'chkProfiler8
        '
        resources.ApplyResources(Me.chkProfiler8, "chkProfiler8")
        Me.chkProfiler8.Name = "chkProfiler8"
        '
        'chkProfiler7
        '
        resources.ApplyResources(Me.chkProfiler7, "chkProfiler7")
        Me.chkProfiler7.Name = "chkProfiler7"
        '
        'chkProfiler6
        '
        resources.ApplyResources(Me.chkProfiler6, "chkProfiler6")
        Me.chkProfiler6.Name = "chkProfiler6"
        '
        'chkProfiler5
        '
        resources.ApplyResources(Me.chkProfiler5, "chkProfiler5")
        Me.chkProfiler5.Name = "chkProfiler5"
        '
        'chkProfiler4
        '
        resources.ApplyResources(Me.chkProfiler4, "chkProfiler4")
        Me.chkProfiler4.Name = "chkProfiler4"
        '
        'chkProfiler3
        '
        resources.ApplyResources(Me.chkProfiler3, "chkProfiler3")
        Me.chkProfiler3.Name = "chkProfiler3"
        '
        'chkProfiler2
        '
        resources.ApplyResources(Me.chkProfiler2, "chkProfiler2")
        Me.chkProfiler2.Name = "chkProfiler2"
        '
        'chkProfiler1
        '
        resources.ApplyResources(Me.chkProfiler1, "chkProfiler1")
        Me.chkProfiler1.Name = "chkProfiler1"
        '
        'tpParametriRete
        '
        resources.ApplyResources(Me.tpParametriRete, "tpParametriRete")
        Me.tpParametriRete.Controls.Add(Me.ctlTWSNetwork)
        Me.tpParametriRete.Name = "tpParametriRete"
        Me.tpParametriRete.Tag = "Guida/Manuali/ParametriCPU.htm"
        '
        'ctlTWSNetwork
        '
        resources.ApplyResources(Me.ctlTWSNetwork, "ctlTWSNetwork")
        Me.ctlTWSNetwork.Name = "ctlTWSNetwork"
        '
        'tpSerial
        '
        resources.ApplyResources(Me.tpSerial, "tpSerial")
        Me.tpSerial.Controls.Add(Me.CtlSerial3)
        Me.tpSerial.Controls.Add(Me.CtlSerial2)
        Me.tpSerial.Controls.Add(Me.CtlSerial1)
        Me.tpSerial.Controls.Add(Me.CtlSerial0)
        Me.tpSerial.Name = "tpSerial"
        Me.tpSerial.Tag = "Guida/Manuali/PortSerialiCPU.htm"
        '
        'CtlSerial3
        '
        resources.ApplyResources(Me.CtlSerial3, "CtlSerial3")
        Me.CtlSerial3.Name = "CtlSerial3"
        '
        'CtlSerial2
        '
        resources.ApplyResources(Me.CtlSerial2, "CtlSerial2")
        Me.CtlSerial2.Name = "CtlSerial2"
        '
        'CtlSerial1
        '
        resources.ApplyResources(Me.CtlSerial1, "CtlSerial1")
        Me.CtlSerial1.Name = "CtlSerial1"
        '
        'CtlSerial0
        '
        resources.ApplyResources(Me.CtlSerial0, "CtlSerial0")
        Me.CtlSerial0.Name = "CtlSerial0"
        '
        'tpConfig
        '
        resources.ApplyResources(Me.tpConfig, "tpConfig")
        Me.tpConfig.Controls.Add(Me.GroupBox19)
        Me.tpConfig.Name = "tpConfig"
        Me.tpConfig.Tag = "Guida/Manuali/ModbusCPU.htm"
        '
        'GroupBox19
        '
        resources.ApplyResources(Me.GroupBox19, "GroupBox19")
        Me.GroupBox19.Controls.Add(Me.GroupBox11)
        Me.GroupBox19.Controls.Add(Me.GroupBox16)
        Me.GroupBox19.Controls.Add(Me.GroupBox17)
        Me.GroupBox19.Controls.Add(Me.GroupBox14)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.TabStop = False
        '
        'GroupBox11
        '
        resources.ApplyResources(Me.GroupBox11, "GroupBox11")
        Me.GroupBox11.Controls.Add(Me.udTimeoutModbusTCP3)
        Me.GroupBox11.Controls.Add(Me.Label32)
        Me.GroupBox11.Controls.Add(Me.udPortaModbusTCP3)
        Me.GroupBox11.Controls.Add(Me.Label33)
        Me.GroupBox11.Controls.Add(Me.chkEnableModbusTCP3)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.TabStop = False
        '
        'udTimeoutModbusTCP3
        '
        resources.ApplyResources(Me.udTimeoutModbusTCP3, "udTimeoutModbusTCP3")
        Me.udTimeoutModbusTCP3.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.udTimeoutModbusTCP3.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.udTimeoutModbusTCP3.Name = "udTimeoutModbusTCP3"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        '
        'udPortaModbusTCP3
        '
        resources.ApplyResources(Me.udPortaModbusTCP3, "udPortaModbusTCP3")
        Me.udPortaModbusTCP3.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.udPortaModbusTCP3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udPortaModbusTCP3.Name = "udPortaModbusTCP3"
        Me.udPortaModbusTCP3.Value = New Decimal(New Integer() {503, 0, 0, 0})
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        '
        'chkEnableModbusTCP3
        '
        resources.ApplyResources(Me.chkEnableModbusTCP3, "chkEnableModbusTCP3")
        Me.chkEnableModbusTCP3.Name = "chkEnableModbusTCP3"
        '
        'GroupBox16
        '
        resources.ApplyResources(Me.GroupBox16, "GroupBox16")
        Me.GroupBox16.Controls.Add(Me.udTimeoutModbusTCP2)
        Me.GroupBox16.Controls.Add(Me.Label31)
        Me.GroupBox16.Controls.Add(Me.udPortaModbusTCP2)
        Me.GroupBox16.Controls.Add(Me.Label2)
        Me.GroupBox16.Controls.Add(Me.chkEnableModbusTCP2)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.TabStop = False
        '
        'udTimeoutModbusTCP2
        '
        resources.ApplyResources(Me.udTimeoutModbusTCP2, "udTimeoutModbusTCP2")
        Me.udTimeoutModbusTCP2.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.udTimeoutModbusTCP2.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.udTimeoutModbusTCP2.Name = "udTimeoutModbusTCP2"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'udPortaModbusTCP2
        '
        resources.ApplyResources(Me.udPortaModbusTCP2, "udPortaModbusTCP2")
        Me.udPortaModbusTCP2.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.udPortaModbusTCP2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udPortaModbusTCP2.Name = "udPortaModbusTCP2"
        Me.udPortaModbusTCP2.Value = New Decimal(New Integer() {503, 0, 0, 0})
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'chkEnableModbusTCP2
        '
        resources.ApplyResources(Me.chkEnableModbusTCP2, "chkEnableModbusTCP2")
        Me.chkEnableModbusTCP2.Name = "chkEnableModbusTCP2"
        '
        'GroupBox17
        '
        resources.ApplyResources(Me.GroupBox17, "GroupBox17")
        Me.GroupBox17.Controls.Add(Me.udSlaveAddressTCP)
        Me.GroupBox17.Controls.Add(Me.Label3)
        Me.GroupBox17.Controls.Add(Me.udSlaveAddress)
        Me.GroupBox17.Controls.Add(Me.Label4)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.TabStop = False
        '
        'udSlaveAddressTCP
        '
        resources.ApplyResources(Me.udSlaveAddressTCP, "udSlaveAddressTCP")
        Me.udSlaveAddressTCP.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.udSlaveAddressTCP.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udSlaveAddressTCP.Name = "udSlaveAddressTCP"
        Me.udSlaveAddressTCP.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'udSlaveAddress
        '
        resources.ApplyResources(Me.udSlaveAddress, "udSlaveAddress")
        Me.udSlaveAddress.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.udSlaveAddress.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udSlaveAddress.Name = "udSlaveAddress"
        Me.udSlaveAddress.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'GroupBox14
        '
        resources.ApplyResources(Me.GroupBox14, "GroupBox14")
        Me.GroupBox14.Controls.Add(Me.udTimeoutModbusTCP1)
        Me.GroupBox14.Controls.Add(Me.Label6)
        Me.GroupBox14.Controls.Add(Me.udPortaModbusTCP1)
        Me.GroupBox14.Controls.Add(Me.Label1)
        Me.GroupBox14.Controls.Add(Me.chkEnableModbusTCP1)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.TabStop = False
        '
        'udTimeoutModbusTCP1
        '
        resources.ApplyResources(Me.udTimeoutModbusTCP1, "udTimeoutModbusTCP1")
        Me.udTimeoutModbusTCP1.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.udTimeoutModbusTCP1.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.udTimeoutModbusTCP1.Name = "udTimeoutModbusTCP1"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'udPortaModbusTCP1
        '
        resources.ApplyResources(Me.udPortaModbusTCP1, "udPortaModbusTCP1")
        Me.udPortaModbusTCP1.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.udPortaModbusTCP1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udPortaModbusTCP1.Name = "udPortaModbusTCP1"
        Me.udPortaModbusTCP1.Value = New Decimal(New Integer() {502, 0, 0, 0})
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'chkEnableModbusTCP1
        '
        resources.ApplyResources(Me.chkEnableModbusTCP1, "chkEnableModbusTCP1")
        Me.chkEnableModbusTCP1.Name = "chkEnableModbusTCP1"
        '
        'tpParam
        '
        resources.ApplyResources(Me.tpParam, "tpParam")
        Me.tpParam.Controls.Add(Me.GroupBox8)
        Me.tpParam.Controls.Add(Me.GroupBox9)
        Me.tpParam.Controls.Add(Me.GroupBox10)
        Me.tpParam.Controls.Add(Me.GroupBox7)
        Me.tpParam.Controls.Add(Me.GroupBox6)
        Me.tpParam.Controls.Add(Me.GroupBox5)
        Me.tpParam.Name = "tpParam"
        Me.tpParam.Tag = "Guida/Manuali/ParametriCPU.htm"
        '
        'GroupBox8
        '
        resources.ApplyResources(Me.GroupBox8, "GroupBox8")
        Me.GroupBox8.Controls.Add(Me.txtPasswordSys)
        Me.GroupBox8.Controls.Add(Me.txtUserSys)
        Me.GroupBox8.Controls.Add(Me.Label25)
        Me.GroupBox8.Controls.Add(Me.Label26)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.TabStop = False
        '
        'txtPasswordSys
        '
        resources.ApplyResources(Me.txtPasswordSys, "txtPasswordSys")
        Me.txtPasswordSys.Name = "txtPasswordSys"
        Me.txtPasswordSys.Pattern = "^(\w{0,64})$"
        '
        'txtUserSys
        '
        resources.ApplyResources(Me.txtUserSys, "txtUserSys")
        Me.txtUserSys.Name = "txtUserSys"
        Me.txtUserSys.Pattern = "^(\w{0,64})$"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'GroupBox9
        '
        resources.ApplyResources(Me.GroupBox9, "GroupBox9")
        Me.GroupBox9.Controls.Add(Me.txtPasswordWrfile)
        Me.GroupBox9.Controls.Add(Me.txtUserWrfile)
        Me.GroupBox9.Controls.Add(Me.Label27)
        Me.GroupBox9.Controls.Add(Me.Label28)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.TabStop = False
        '
        'txtPasswordWrfile
        '
        resources.ApplyResources(Me.txtPasswordWrfile, "txtPasswordWrfile")
        Me.txtPasswordWrfile.Name = "txtPasswordWrfile"
        Me.txtPasswordWrfile.Pattern = "^(\w{0,64})$"
        '
        'txtUserWrfile
        '
        resources.ApplyResources(Me.txtUserWrfile, "txtUserWrfile")
        Me.txtUserWrfile.Name = "txtUserWrfile"
        Me.txtUserWrfile.Pattern = "^(\w{0,64})$"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'GroupBox10
        '
        resources.ApplyResources(Me.GroupBox10, "GroupBox10")
        Me.GroupBox10.Controls.Add(Me.Label29)
        Me.GroupBox10.Controls.Add(Me.txtUserRdfile)
        Me.GroupBox10.Controls.Add(Me.txtPasswordRdfile)
        Me.GroupBox10.Controls.Add(Me.Label30)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.TabStop = False
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'txtUserRdfile
        '
        resources.ApplyResources(Me.txtUserRdfile, "txtUserRdfile")
        Me.txtUserRdfile.Name = "txtUserRdfile"
        Me.txtUserRdfile.Pattern = "^(\w{0,64})$"
        '
        'txtPasswordRdfile
        '
        resources.ApplyResources(Me.txtPasswordRdfile, "txtPasswordRdfile")
        Me.txtPasswordRdfile.Name = "txtPasswordRdfile"
        Me.txtPasswordRdfile.Pattern = "^(\w{0,64})$"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'GroupBox7
        '
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.Controls.Add(Me.txtPasswordWrite)
        Me.GroupBox7.Controls.Add(Me.txtUserWrite)
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabStop = False
        '
        'txtPasswordWrite
        '
        resources.ApplyResources(Me.txtPasswordWrite, "txtPasswordWrite")
        Me.txtPasswordWrite.Name = "txtPasswordWrite"
        Me.txtPasswordWrite.Pattern = "^(\w{0,64})$"
        '
        'txtUserWrite
        '
        resources.ApplyResources(Me.txtUserWrite, "txtUserWrite")
        Me.txtUserWrite.Name = "txtUserWrite"
        Me.txtUserWrite.Pattern = "^(\w{0,64})$"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'GroupBox6
        '
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Controls.Add(Me.txtPasswordRead)
        Me.GroupBox6.Controls.Add(Me.txtUserRead)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'txtPasswordRead
        '
        resources.ApplyResources(Me.txtPasswordRead, "txtPasswordRead")
        Me.txtPasswordRead.Name = "txtPasswordRead"
        Me.txtPasswordRead.Pattern = "^(\w{0,64})$"
        '
        'txtUserRead
        '
        resources.ApplyResources(Me.txtUserRead, "txtUserRead")
        Me.txtUserRead.Name = "txtUserRead"
        Me.txtUserRead.Pattern = "^(\w{0,64})$"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'GroupBox5
        '
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Controls.Add(Me.txtPassword)
        Me.GroupBox5.Controls.Add(Me.txtUser)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'txtPassword
        '
        resources.ApplyResources(Me.txtPassword, "txtPassword")
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Pattern = "^(\w{0,64})$"
        '
        'txtUser
        '
        resources.ApplyResources(Me.txtUser, "txtUser")
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Pattern = "^(\w{0,64})$"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'tpPPP
        '
        resources.ApplyResources(Me.tpPPP, "tpPPP")
        Me.tpPPP.Controls.Add(Me.chkSetIndirizzoPPP)
        Me.tpPPP.Controls.Add(Me.gbSecretsPPP)
        Me.tpPPP.Controls.Add(Me.chkAbilitazionePPP)
        Me.tpPPP.Controls.Add(Me.gbOptionsPPP)
        Me.tpPPP.Name = "tpPPP"
        Me.tpPPP.Tag = "Guida/Manuali/PPPCPU.htm"
        '
        'chkSetIndirizzoPPP
        '
        resources.ApplyResources(Me.chkSetIndirizzoPPP, "chkSetIndirizzoPPP")
        Me.chkSetIndirizzoPPP.Name = "chkSetIndirizzoPPP"
        '
        'gbSecretsPPP
        '
        resources.ApplyResources(Me.gbSecretsPPP, "gbSecretsPPP")
        Me.gbSecretsPPP.Controls.Add(Me.btnEliminaSec)
        Me.gbSecretsPPP.Controls.Add(Me.btnAggiornaSec)
        Me.gbSecretsPPP.Controls.Add(Me.txtPPPInd)
        Me.gbSecretsPPP.Controls.Add(Me.Label52)
        Me.gbSecretsPPP.Controls.Add(Me.txtPPPPassword)
        Me.gbSecretsPPP.Controls.Add(Me.Label51)
        Me.gbSecretsPPP.Controls.Add(Me.txtPPPUtente)
        Me.gbSecretsPPP.Controls.Add(Me.Label50)
        Me.gbSecretsPPP.Controls.Add(Me.lvSecrets)
        Me.gbSecretsPPP.Controls.Add(Me.btnNuovoSec)
        Me.gbSecretsPPP.Name = "gbSecretsPPP"
        Me.gbSecretsPPP.TabStop = False
        '
        'btnEliminaSec
        '
        resources.ApplyResources(Me.btnEliminaSec, "btnEliminaSec")
        Me.btnEliminaSec.Name = "btnEliminaSec"
        '
        'btnAggiornaSec
        '
        resources.ApplyResources(Me.btnAggiornaSec, "btnAggiornaSec")
        Me.btnAggiornaSec.Name = "btnAggiornaSec"
        '
        'txtPPPInd
        '
        resources.ApplyResources(Me.txtPPPInd, "txtPPPInd")
        Me.txtPPPInd.Name = "txtPPPInd"
        Me.txtPPPInd.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|" & _
            "1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtPPPInd.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Indirizzo_IP
        Me.txtPPPInd.RegExType = Landador.RegularExpressions.RegExp.Patterns.Indirizzo_IP
        '
        'Label52
        '
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.Name = "Label52"
        '
        'txtPPPPassword
        '
        resources.ApplyResources(Me.txtPPPPassword, "txtPPPPassword")
        Me.txtPPPPassword.Name = "txtPPPPassword"
        Me.txtPPPPassword.Pattern = "^((\w{1,32}))$"
        Me.txtPPPPassword.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Stringa
        Me.txtPPPPassword.RegExType = Landador.RegularExpressions.RegExp.Patterns.Stringa
        '
        'Label51
        '
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.Name = "Label51"
        '
        'txtPPPUtente
        '
        resources.ApplyResources(Me.txtPPPUtente, "txtPPPUtente")
        Me.txtPPPUtente.Name = "txtPPPUtente"
        Me.txtPPPUtente.Pattern = "^((\w{1,32}))$"
        Me.txtPPPUtente.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Stringa
        Me.txtPPPUtente.RegExType = Landador.RegularExpressions.RegExp.Patterns.Stringa
        '
        'Label50
        '
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.Name = "Label50"
        '
        'lvSecrets
        '
        resources.ApplyResources(Me.lvSecrets, "lvSecrets")
        Me.lvSecrets.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14})
        Me.lvSecrets.Name = "lvSecrets"
        Me.lvSecrets.UseCompatibleStateImageBehavior = False
        Me.lvSecrets.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader12
        '
        resources.ApplyResources(Me.ColumnHeader12, "ColumnHeader12")
        '
        'ColumnHeader13
        '
        resources.ApplyResources(Me.ColumnHeader13, "ColumnHeader13")
        '
        'ColumnHeader14
        '
        resources.ApplyResources(Me.ColumnHeader14, "ColumnHeader14")
        '
        'btnNuovoSec
        '
        resources.ApplyResources(Me.btnNuovoSec, "btnNuovoSec")
        Me.btnNuovoSec.Name = "btnNuovoSec"
        '
        'chkAbilitazionePPP
        '
        resources.ApplyResources(Me.chkAbilitazionePPP, "chkAbilitazionePPP")
        Me.chkAbilitazionePPP.Name = "chkAbilitazionePPP"
        '
        'gbOptionsPPP
        '
        resources.ApplyResources(Me.gbOptionsPPP, "gbOptionsPPP")
        Me.gbOptionsPPP.Controls.Add(Me.cmbModem)
        Me.gbOptionsPPP.Controls.Add(Me.Label55)
        Me.gbOptionsPPP.Controls.Add(Me.txtPPPIndirizzo)
        Me.gbOptionsPPP.Controls.Add(Me.Label49)
        Me.gbOptionsPPP.Controls.Add(Me.txtPPPNetmask)
        Me.gbOptionsPPP.Controls.Add(Me.Label48)
        Me.gbOptionsPPP.Controls.Add(Me.txtPPInit)
        Me.gbOptionsPPP.Controls.Add(Me.Label47)
        Me.gbOptionsPPP.Controls.Add(Me.txtPPPNome)
        Me.gbOptionsPPP.Controls.Add(Me.Label46)
        Me.gbOptionsPPP.Controls.Add(Me.txtPPPDisconnect)
        Me.gbOptionsPPP.Controls.Add(Me.Label45)
        Me.gbOptionsPPP.Controls.Add(Me.chkPPPLog)
        Me.gbOptionsPPP.Controls.Add(Me.chkPPPDebug)
        Me.gbOptionsPPP.Controls.Add(Me.cmbPPPBaudrate)
        Me.gbOptionsPPP.Controls.Add(Me.Label44)
        Me.gbOptionsPPP.Controls.Add(Me.grpPortaSeriale)
        Me.gbOptionsPPP.Name = "gbOptionsPPP"
        Me.gbOptionsPPP.TabStop = False
        '
        'cmbModem
        '
        resources.ApplyResources(Me.cmbModem, "cmbModem")
        Me.cmbModem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModem.Name = "cmbModem"
        '
        'Label55
        '
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.Name = "Label55"
        '
        'txtPPPIndirizzo
        '
        resources.ApplyResources(Me.txtPPPIndirizzo, "txtPPPIndirizzo")
        Me.txtPPPIndirizzo.Name = "txtPPPIndirizzo"
        Me.txtPPPIndirizzo.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|" & _
            "1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtPPPIndirizzo.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Indirizzo_IP
        Me.txtPPPIndirizzo.RegExType = Landador.RegularExpressions.RegExp.Patterns.Indirizzo_IP
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.Name = "Label49"
        '
        'txtPPPNetmask
        '
        resources.ApplyResources(Me.txtPPPNetmask, "txtPPPNetmask")
        Me.txtPPPNetmask.Name = "txtPPPNetmask"
        Me.txtPPPNetmask.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|" & _
            "1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtPPPNetmask.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Indirizzo_IP
        Me.txtPPPNetmask.RegExType = Landador.RegularExpressions.RegExp.Patterns.Indirizzo_IP
        '
        'Label48
        '
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        '
        'txtPPInit
        '
        resources.ApplyResources(Me.txtPPInit, "txtPPInit")
        Me.txtPPInit.Name = "txtPPInit"
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Name = "Label47"
        '
        'txtPPPNome
        '
        resources.ApplyResources(Me.txtPPPNome, "txtPPPNome")
        Me.txtPPPNome.Name = "txtPPPNome"
        Me.txtPPPNome.Pattern = "^((\w|-){1,16})$"
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        '
        'txtPPPDisconnect
        '
        resources.ApplyResources(Me.txtPPPDisconnect, "txtPPPDisconnect")
        Me.txtPPPDisconnect.Name = "txtPPPDisconnect"
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        '
        'chkPPPLog
        '
        resources.ApplyResources(Me.chkPPPLog, "chkPPPLog")
        Me.chkPPPLog.Name = "chkPPPLog"
        '
        'chkPPPDebug
        '
        resources.ApplyResources(Me.chkPPPDebug, "chkPPPDebug")
        Me.chkPPPDebug.Name = "chkPPPDebug"
        '
        'cmbPPPBaudrate
        '
        resources.ApplyResources(Me.cmbPPPBaudrate, "cmbPPPBaudrate")
        Me.cmbPPPBaudrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPPPBaudrate.Name = "cmbPPPBaudrate"
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        '
        'grpPortaSeriale
        '
        resources.ApplyResources(Me.grpPortaSeriale, "grpPortaSeriale")
        Me.grpPortaSeriale.Controls.Add(Me.rbPPPPorta2)
        Me.grpPortaSeriale.Controls.Add(Me.rbPPPPorta0)
        Me.grpPortaSeriale.Name = "grpPortaSeriale"
        Me.grpPortaSeriale.TabStop = False
        '
        'rbPPPPorta2
        '
        resources.ApplyResources(Me.rbPPPPorta2, "rbPPPPorta2")
        Me.rbPPPPorta2.Name = "rbPPPPorta2"
        '
        'rbPPPPorta0
        '
        resources.ApplyResources(Me.rbPPPPorta0, "rbPPPPorta0")
        Me.rbPPPPorta0.Name = "rbPPPPorta0"
        '
        'btnApplica
        '
        resources.ApplyResources(Me.btnApplica, "btnApplica")
        Me.btnApplica.Name = "btnApplica"
        '
        'pnlPulsanti
        '
        resources.ApplyResources(Me.pnlPulsanti, "pnlPulsanti")
        Me.pnlPulsanti.Controls.Add(Me.btnHelp)
        Me.pnlPulsanti.Controls.Add(Me.lblNomeModulo)
        Me.pnlPulsanti.Controls.Add(Me.btnOK)
        Me.pnlPulsanti.Controls.Add(Me.btnAnnulla)
        Me.pnlPulsanti.Controls.Add(Me.btnApplica)
        Me.pnlPulsanti.Name = "pnlPulsanti"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'lblNomeModulo
        '
        resources.ApplyResources(Me.lblNomeModulo, "lblNomeModulo")
        Me.lblNomeModulo.Name = "lblNomeModulo"
        '
        'frmTWS
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.TC)
        Me.Controls.Add(Me.pnlPulsanti)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTWS"
        Me.ShowInTaskbar = False
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.TC.ResumeLayout(False)
        Me.tpHardware.ResumeLayout(False)
        CType(Me.pbCPU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbIICFreq.ResumeLayout(False)
        CType(Me.txtIICFreq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.gbTarget.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.tpParametriRete.ResumeLayout(False)
        Me.tpSerial.ResumeLayout(False)
        Me.tpConfig.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        CType(Me.udTimeoutModbusTCP3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPortaModbusTCP3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox16.ResumeLayout(False)
        CType(Me.udTimeoutModbusTCP2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPortaModbusTCP2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox17.ResumeLayout(False)
        CType(Me.udSlaveAddressTCP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udSlaveAddress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox14.ResumeLayout(False)
        CType(Me.udTimeoutModbusTCP1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPortaModbusTCP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpParam.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.tpPPP.ResumeLayout(False)
        Me.gbSecretsPPP.ResumeLayout(False)
        Me.gbSecretsPPP.PerformLayout()
        Me.gbOptionsPPP.ResumeLayout(False)
        Me.gbOptionsPPP.PerformLayout()
        Me.grpPortaSeriale.ResumeLayout(False)
        Me.pnlPulsanti.ResumeLayout(False)
        Me.pnlPulsanti.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
