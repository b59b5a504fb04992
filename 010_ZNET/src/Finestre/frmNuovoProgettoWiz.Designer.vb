Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNuovoProgettoWiz
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNuovoProgettoWiz))
        Me.wizard = New Landador.Controlli.Wizard()
        Me.pgModuli = New Landador.Controlli.WizardPage()
        Me.btnProgettoVuoto = New System.Windows.Forms.Button()
        Me.btnInserimentoBus = New System.Windows.Forms.Button()
        Me.btnInserimentoOffline = New System.Windows.Forms.Button()
        Me.pgSetting4 = New Landador.Controlli.WizardPage()
        Me.gbCGI = New System.Windows.Forms.GroupBox()
        Me.cmbHttpProtocol = New System.Windows.Forms.ComboBox()
        Me.lblHttpProtocol = New System.Windows.Forms.Label()
        Me.txtHttpPort = New Landador.Controlli.NumericUpDownEx()
        Me.lblHttpPort = New System.Windows.Forms.Label()
        Me.grpComunicazione4 = New System.Windows.Forms.GroupBox()
        Me.txtTimeout4 = New Landador.Controlli.RegExTextBox2()
        Me.lblTimeoutCom4 = New System.Windows.Forms.Label()
        Me.cmbBaudRate4 = New System.Windows.Forms.ComboBox()
        Me.lblBaudrate4 = New System.Windows.Forms.Label()
        Me.gbFtp = New System.Windows.Forms.GroupBox()
        Me.txtFtpPort = New Landador.Controlli.NumericUpDownEx()
        Me.lblFtpPort = New System.Windows.Forms.Label()
        Me.cmbFtpPrococol = New System.Windows.Forms.ComboBox()
        Me.lblFtpPrococol = New System.Windows.Forms.Label()
        Me.txtPassword4 = New Landador.Controlli.RegExTextBox2()
        Me.txtUser4 = New Landador.Controlli.RegExTextBox2()
        Me.lblPassword4 = New System.Windows.Forms.Label()
        Me.lblUser4 = New System.Windows.Forms.Label()
        Me.gbAddress4 = New System.Windows.Forms.GroupBox()
        Me.txtTimeoutTCP4 = New Landador.Controlli.RegExTextBox2()
        Me.lblTimeout4 = New System.Windows.Forms.Label()
        Me.txtIndirizzoTCP4 = New Landador.Controlli.RegExTextBox2()
        Me.lblAddress4 = New System.Windows.Forms.Label()
        Me.pgTarget = New Landador.Controlli.WizardPage()
        Me.pbCPU = New System.Windows.Forms.PictureBox()
        Me.cmbTarget = New System.Windows.Forms.ComboBox()
        Me.lblCPUDratefen = New System.Windows.Forms.Label()
        Me.pgSetting = New Landador.Controlli.WizardPage()
        Me.grpComunicazione = New System.Windows.Forms.GroupBox()
        Me.txtTimeout = New Landador.Controlli.RegExTextBox2()
        Me.lblTimeoutCom = New System.Windows.Forms.Label()
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox()
        Me.lblBaudrate = New System.Windows.Forms.Label()
        Me.gbUser = New System.Windows.Forms.GroupBox()
        Me.txtPassword = New Landador.Controlli.RegExTextBox2()
        Me.txtUser = New Landador.Controlli.RegExTextBox2()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.gbAddressIP = New System.Windows.Forms.GroupBox()
        Me.txtTimeoutTCP = New Landador.Controlli.RegExTextBox2()
        Me.lblTimeout = New System.Windows.Forms.Label()
        Me.txtIndirizzoTCP = New Landador.Controlli.RegExTextBox2()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.pgTipo = New Landador.Controlli.WizardPage()
        Me.btnStraton = New System.Windows.Forms.Button()
        Me.btnCodesys = New System.Windows.Forms.Button()
        Me.pgNome = New Landador.Controlli.WizardPage()
        Me.btnProjectIO = New System.Windows.Forms.Button()
        Me.btnProjectCPU = New System.Windows.Forms.Button()
        Me.btnCartellaProgetti = New System.Windows.Forms.Button()
        Me.lblCartellaProgetti = New System.Windows.Forms.Label()
        Me.lblPosizione = New System.Windows.Forms.Label()
        Me.txtNomeProgetto = New Landador.Controlli.RegExTextBox2()
        Me.lblNomeProgetto = New System.Windows.Forms.Label()
        Me.wizard.SuspendLayout()
        Me.pgModuli.SuspendLayout()
        Me.pgSetting4.SuspendLayout()
        Me.gbCGI.SuspendLayout()
        CType(Me.txtHttpPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpComunicazione4.SuspendLayout()
        Me.gbFtp.SuspendLayout()
        CType(Me.txtFtpPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAddress4.SuspendLayout()
        Me.pgTarget.SuspendLayout()
        CType(Me.pbCPU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgSetting.SuspendLayout()
        Me.grpComunicazione.SuspendLayout()
        Me.gbUser.SuspendLayout()
        Me.gbAddressIP.SuspendLayout()
        Me.pgTipo.SuspendLayout()
        Me.pgNome.SuspendLayout()
        Me.SuspendLayout()
        '
        'wizard
        '
        Me.wizard.BannerImage = CType(resources.GetObject("wizard.BannerImage"), System.Drawing.Image)
        resources.ApplyResources(Me.wizard, "wizard")
        Me.wizard.Controls.Add(Me.pgModuli)
        Me.wizard.Controls.Add(Me.pgSetting4)
        Me.wizard.Controls.Add(Me.pgSetting)
        Me.wizard.Controls.Add(Me.pgTarget)
        Me.wizard.Controls.Add(Me.pgTipo)
        Me.wizard.Controls.Add(Me.pgNome)
        Me.wizard.HasHelpButton = False
        Me.wizard.Name = "wizard"
        Me.wizard.Pages.Add(Me.pgNome)
        Me.wizard.Pages.Add(Me.pgTipo)
        Me.wizard.Pages.Add(Me.pgTarget)
        Me.wizard.Pages.Add(Me.pgSetting)
        Me.wizard.Pages.Add(Me.pgSetting4)
        Me.wizard.Pages.Add(Me.pgModuli)
        '
        'pgModuli
        '
        Me.pgModuli.Controls.Add(Me.btnProgettoVuoto)
        Me.pgModuli.Controls.Add(Me.btnInserimentoBus)
        Me.pgModuli.Controls.Add(Me.btnInserimentoOffline)
        Me.pgModuli.HasNextButton = False
        resources.ApplyResources(Me.pgModuli, "pgModuli")
        Me.pgModuli.Name = "pgModuli"
        '
        'btnProgettoVuoto
        '
        resources.ApplyResources(Me.btnProgettoVuoto, "btnProgettoVuoto")
        Me.btnProgettoVuoto.Name = "btnProgettoVuoto"
        '
        'btnInserimentoBus
        '
        resources.ApplyResources(Me.btnInserimentoBus, "btnInserimentoBus")
        Me.btnInserimentoBus.Name = "btnInserimentoBus"
        '
        'btnInserimentoOffline
        '
        resources.ApplyResources(Me.btnInserimentoOffline, "btnInserimentoOffline")
        Me.btnInserimentoOffline.Name = "btnInserimentoOffline"
        '
        'pgSetting4
        '
        Me.pgSetting4.Controls.Add(Me.gbCGI)
        Me.pgSetting4.Controls.Add(Me.grpComunicazione4)
        Me.pgSetting4.Controls.Add(Me.gbFtp)
        Me.pgSetting4.Controls.Add(Me.gbAddress4)
        resources.ApplyResources(Me.pgSetting4, "pgSetting4")
        Me.pgSetting4.Name = "pgSetting4"
        Me.pgSetting4.PreviousPage = Me.pgTarget
        '
        'gbCGI
        '
        Me.gbCGI.Controls.Add(Me.cmbHttpProtocol)
        Me.gbCGI.Controls.Add(Me.lblHttpProtocol)
        Me.gbCGI.Controls.Add(Me.txtHttpPort)
        Me.gbCGI.Controls.Add(Me.lblHttpPort)
        resources.ApplyResources(Me.gbCGI, "gbCGI")
        Me.gbCGI.Name = "gbCGI"
        Me.gbCGI.TabStop = False
        '
        'cmbHttpProtocol
        '
        Me.cmbHttpProtocol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbHttpProtocol, "cmbHttpProtocol")
        Me.cmbHttpProtocol.FormattingEnabled = True
        Me.cmbHttpProtocol.Name = "cmbHttpProtocol"
        '
        'lblHttpProtocol
        '
        resources.ApplyResources(Me.lblHttpProtocol, "lblHttpProtocol")
        Me.lblHttpProtocol.Name = "lblHttpProtocol"
        '
        'txtHttpPort
        '
        resources.ApplyResources(Me.txtHttpPort, "txtHttpPort")
        Me.txtHttpPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtHttpPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtHttpPort.Name = "txtHttpPort"
        Me.txtHttpPort.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'lblHttpPort
        '
        resources.ApplyResources(Me.lblHttpPort, "lblHttpPort")
        Me.lblHttpPort.Name = "lblHttpPort"
        '
        'grpComunicazione4
        '
        Me.grpComunicazione4.Controls.Add(Me.txtTimeout4)
        Me.grpComunicazione4.Controls.Add(Me.lblTimeoutCom4)
        Me.grpComunicazione4.Controls.Add(Me.cmbBaudRate4)
        Me.grpComunicazione4.Controls.Add(Me.lblBaudrate4)
        resources.ApplyResources(Me.grpComunicazione4, "grpComunicazione4")
        Me.grpComunicazione4.Name = "grpComunicazione4"
        Me.grpComunicazione4.TabStop = False
        '
        'txtTimeout4
        '
        resources.ApplyResources(Me.txtTimeout4, "txtTimeout4")
        Me.txtTimeout4.MaxValue = "10000"
        Me.txtTimeout4.MinValue = "10"
        Me.txtTimeout4.Name = "txtTimeout4"
        Me.txtTimeout4.Pattern = "^((-?[0-9]+))$"
        Me.txtTimeout4.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.RE_NUMERIC_RANGE
        Me.txtTimeout4.RegExType = Landador.RegularExpressions.RegExp.Patterns.RE_NUMERIC_RANGE
        '
        'lblTimeoutCom4
        '
        resources.ApplyResources(Me.lblTimeoutCom4, "lblTimeoutCom4")
        Me.lblTimeoutCom4.Name = "lblTimeoutCom4"
        '
        'cmbBaudRate4
        '
        Me.cmbBaudRate4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbBaudRate4, "cmbBaudRate4")
        Me.cmbBaudRate4.Name = "cmbBaudRate4"
        '
        'lblBaudrate4
        '
        resources.ApplyResources(Me.lblBaudrate4, "lblBaudrate4")
        Me.lblBaudrate4.Name = "lblBaudrate4"
        '
        'gbFtp
        '
        Me.gbFtp.Controls.Add(Me.txtFtpPort)
        Me.gbFtp.Controls.Add(Me.lblFtpPort)
        Me.gbFtp.Controls.Add(Me.cmbFtpPrococol)
        Me.gbFtp.Controls.Add(Me.lblFtpPrococol)
        Me.gbFtp.Controls.Add(Me.txtPassword4)
        Me.gbFtp.Controls.Add(Me.txtUser4)
        Me.gbFtp.Controls.Add(Me.lblPassword4)
        Me.gbFtp.Controls.Add(Me.lblUser4)
        resources.ApplyResources(Me.gbFtp, "gbFtp")
        Me.gbFtp.Name = "gbFtp"
        Me.gbFtp.TabStop = False
        '
        'txtFtpPort
        '
        resources.ApplyResources(Me.txtFtpPort, "txtFtpPort")
        Me.txtFtpPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtFtpPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtFtpPort.Name = "txtFtpPort"
        Me.txtFtpPort.Value = New Decimal(New Integer() {21, 0, 0, 0})
        '
        'lblFtpPort
        '
        resources.ApplyResources(Me.lblFtpPort, "lblFtpPort")
        Me.lblFtpPort.Name = "lblFtpPort"
        '
        'cmbFtpPrococol
        '
        Me.cmbFtpPrococol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFtpPrococol, "cmbFtpPrococol")
        Me.cmbFtpPrococol.FormattingEnabled = True
        Me.cmbFtpPrococol.Name = "cmbFtpPrococol"
        '
        'lblFtpPrococol
        '
        resources.ApplyResources(Me.lblFtpPrococol, "lblFtpPrococol")
        Me.lblFtpPrococol.Name = "lblFtpPrococol"
        '
        'txtPassword4
        '
        resources.ApplyResources(Me.txtPassword4, "txtPassword4")
        Me.txtPassword4.Name = "txtPassword4"
        Me.txtPassword4.Pattern = "^(\w{0,64})$"
        '
        'txtUser4
        '
        resources.ApplyResources(Me.txtUser4, "txtUser4")
        Me.txtUser4.Name = "txtUser4"
        Me.txtUser4.Pattern = "^(\w{0,64})$"
        '
        'lblPassword4
        '
        resources.ApplyResources(Me.lblPassword4, "lblPassword4")
        Me.lblPassword4.Name = "lblPassword4"
        '
        'lblUser4
        '
        resources.ApplyResources(Me.lblUser4, "lblUser4")
        Me.lblUser4.Name = "lblUser4"
        '
        'gbAddress4
        '
        Me.gbAddress4.Controls.Add(Me.txtTimeoutTCP4)
        Me.gbAddress4.Controls.Add(Me.lblTimeout4)
        Me.gbAddress4.Controls.Add(Me.txtIndirizzoTCP4)
        Me.gbAddress4.Controls.Add(Me.lblAddress4)
        resources.ApplyResources(Me.gbAddress4, "gbAddress4")
        Me.gbAddress4.Name = "gbAddress4"
        Me.gbAddress4.TabStop = False
        '
        'txtTimeoutTCP4
        '
        resources.ApplyResources(Me.txtTimeoutTCP4, "txtTimeoutTCP4")
        Me.txtTimeoutTCP4.MaxValue = "60000"
        Me.txtTimeoutTCP4.MinValue = "100"
        Me.txtTimeoutTCP4.Name = "txtTimeoutTCP4"
        Me.txtTimeoutTCP4.Pattern = "^((-?[0-9]+))$"
        Me.txtTimeoutTCP4.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.RE_NUMERIC_RANGE
        Me.txtTimeoutTCP4.RegExType = Landador.RegularExpressions.RegExp.Patterns.RE_NUMERIC_RANGE
        '
        'lblTimeout4
        '
        resources.ApplyResources(Me.lblTimeout4, "lblTimeout4")
        Me.lblTimeout4.Name = "lblTimeout4"
        '
        'txtIndirizzoTCP4
        '
        resources.ApplyResources(Me.txtIndirizzoTCP4, "txtIndirizzoTCP4")
        Me.txtIndirizzoTCP4.Name = "txtIndirizzoTCP4"
        Me.txtIndirizzoTCP4.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]" & _
    "|1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtIndirizzoTCP4.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.RE_IP
        Me.txtIndirizzoTCP4.RegExType = Landador.RegularExpressions.RegExp.Patterns.RE_IP
        '
        'lblAddress4
        '
        resources.ApplyResources(Me.lblAddress4, "lblAddress4")
        Me.lblAddress4.Name = "lblAddress4"
        '
        'pgTarget
        '
        Me.pgTarget.Controls.Add(Me.pbCPU)
        Me.pgTarget.Controls.Add(Me.cmbTarget)
        Me.pgTarget.Controls.Add(Me.lblCPUDratefen)
        resources.ApplyResources(Me.pgTarget, "pgTarget")
        Me.pgTarget.Name = "pgTarget"
        '
        'pbCPU
        '
        Me.pbCPU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.pbCPU, "pbCPU")
        Me.pbCPU.Name = "pbCPU"
        Me.pbCPU.TabStop = False
        '
        'cmbTarget
        '
        Me.cmbTarget.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTarget, "cmbTarget")
        Me.cmbTarget.Name = "cmbTarget"
        '
        'lblCPUDratefen
        '
        resources.ApplyResources(Me.lblCPUDratefen, "lblCPUDratefen")
        Me.lblCPUDratefen.Name = "lblCPUDratefen"
        '
        'pgSetting
        '
        Me.pgSetting.Controls.Add(Me.grpComunicazione)
        Me.pgSetting.Controls.Add(Me.gbUser)
        Me.pgSetting.Controls.Add(Me.gbAddressIP)
        resources.ApplyResources(Me.pgSetting, "pgSetting")
        Me.pgSetting.Name = "pgSetting"
        Me.pgSetting.NextPage = Me.pgModuli
        '
        'grpComunicazione
        '
        Me.grpComunicazione.Controls.Add(Me.txtTimeout)
        Me.grpComunicazione.Controls.Add(Me.lblTimeoutCom)
        Me.grpComunicazione.Controls.Add(Me.cmbBaudRate)
        Me.grpComunicazione.Controls.Add(Me.lblBaudrate)
        resources.ApplyResources(Me.grpComunicazione, "grpComunicazione")
        Me.grpComunicazione.Name = "grpComunicazione"
        Me.grpComunicazione.TabStop = False
        '
        'txtTimeout
        '
        resources.ApplyResources(Me.txtTimeout, "txtTimeout")
        Me.txtTimeout.MaxValue = "10000"
        Me.txtTimeout.MinValue = "10"
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Pattern = "^((-?[0-9]+))$"
        Me.txtTimeout.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.RE_NUMERIC_RANGE
        Me.txtTimeout.RegExType = Landador.RegularExpressions.RegExp.Patterns.RE_NUMERIC_RANGE
        '
        'lblTimeoutCom
        '
        resources.ApplyResources(Me.lblTimeoutCom, "lblTimeoutCom")
        Me.lblTimeoutCom.Name = "lblTimeoutCom"
        '
        'cmbBaudRate
        '
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbBaudRate, "cmbBaudRate")
        Me.cmbBaudRate.Name = "cmbBaudRate"
        '
        'lblBaudrate
        '
        resources.ApplyResources(Me.lblBaudrate, "lblBaudrate")
        Me.lblBaudrate.Name = "lblBaudrate"
        '
        'gbUser
        '
        Me.gbUser.Controls.Add(Me.txtPassword)
        Me.gbUser.Controls.Add(Me.txtUser)
        Me.gbUser.Controls.Add(Me.lblPassword)
        Me.gbUser.Controls.Add(Me.lblUser)
        resources.ApplyResources(Me.gbUser, "gbUser")
        Me.gbUser.Name = "gbUser"
        Me.gbUser.TabStop = False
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
        'lblPassword
        '
        resources.ApplyResources(Me.lblPassword, "lblPassword")
        Me.lblPassword.Name = "lblPassword"
        '
        'lblUser
        '
        resources.ApplyResources(Me.lblUser, "lblUser")
        Me.lblUser.Name = "lblUser"
        '
        'gbAddressIP
        '
        Me.gbAddressIP.Controls.Add(Me.txtTimeoutTCP)
        Me.gbAddressIP.Controls.Add(Me.lblTimeout)
        Me.gbAddressIP.Controls.Add(Me.txtIndirizzoTCP)
        Me.gbAddressIP.Controls.Add(Me.lblAddress)
        resources.ApplyResources(Me.gbAddressIP, "gbAddressIP")
        Me.gbAddressIP.Name = "gbAddressIP"
        Me.gbAddressIP.TabStop = False
        '
        'txtTimeoutTCP
        '
        resources.ApplyResources(Me.txtTimeoutTCP, "txtTimeoutTCP")
        Me.txtTimeoutTCP.MaxValue = "60000"
        Me.txtTimeoutTCP.MinValue = "100"
        Me.txtTimeoutTCP.Name = "txtTimeoutTCP"
        Me.txtTimeoutTCP.Pattern = "^((-?[0-9]+))$"
        Me.txtTimeoutTCP.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.RE_NUMERIC_RANGE
        Me.txtTimeoutTCP.RegExType = Landador.RegularExpressions.RegExp.Patterns.RE_NUMERIC_RANGE
        '
        'lblTimeout
        '
        resources.ApplyResources(Me.lblTimeout, "lblTimeout")
        Me.lblTimeout.Name = "lblTimeout"
        '
        'txtIndirizzoTCP
        '
        resources.ApplyResources(Me.txtIndirizzoTCP, "txtIndirizzoTCP")
        Me.txtIndirizzoTCP.Name = "txtIndirizzoTCP"
        Me.txtIndirizzoTCP.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]" & _
    "|1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtIndirizzoTCP.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.RE_IP
        Me.txtIndirizzoTCP.RegExType = Landador.RegularExpressions.RegExp.Patterns.RE_IP
        '
        'lblAddress
        '
        resources.ApplyResources(Me.lblAddress, "lblAddress")
        Me.lblAddress.Name = "lblAddress"
        '
        'pgTipo
        '
        Me.pgTipo.Controls.Add(Me.btnStraton)
        Me.pgTipo.Controls.Add(Me.btnCodesys)
        Me.pgTipo.HasNextButton = False
        resources.ApplyResources(Me.pgTipo, "pgTipo")
        Me.pgTipo.Name = "pgTipo"
        '
        'btnStraton
        '
        resources.ApplyResources(Me.btnStraton, "btnStraton")
        Me.btnStraton.Name = "btnStraton"
        '
        'btnCodesys
        '
        resources.ApplyResources(Me.btnCodesys, "btnCodesys")
        Me.btnCodesys.Name = "btnCodesys"
        '
        'pgNome
        '
        Me.pgNome.Controls.Add(Me.btnProjectIO)
        Me.pgNome.Controls.Add(Me.btnProjectCPU)
        Me.pgNome.Controls.Add(Me.btnCartellaProgetti)
        Me.pgNome.Controls.Add(Me.lblCartellaProgetti)
        Me.pgNome.Controls.Add(Me.lblPosizione)
        Me.pgNome.Controls.Add(Me.txtNomeProgetto)
        Me.pgNome.Controls.Add(Me.lblNomeProgetto)
        Me.pgNome.HasNextButton = False
        Me.pgNome.HasPreviousButton = False
        resources.ApplyResources(Me.pgNome, "pgNome")
        Me.pgNome.Name = "pgNome"
        '
        'btnProjectIO
        '
        resources.ApplyResources(Me.btnProjectIO, "btnProjectIO")
        Me.btnProjectIO.Name = "btnProjectIO"
        '
        'btnProjectCPU
        '
        resources.ApplyResources(Me.btnProjectCPU, "btnProjectCPU")
        Me.btnProjectCPU.Name = "btnProjectCPU"
        '
        'btnCartellaProgetti
        '
        resources.ApplyResources(Me.btnCartellaProgetti, "btnCartellaProgetti")
        Me.btnCartellaProgetti.Name = "btnCartellaProgetti"
        '
        'lblCartellaProgetti
        '
        Me.lblCartellaProgetti.BackColor = System.Drawing.Color.White
        Me.lblCartellaProgetti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblCartellaProgetti, "lblCartellaProgetti")
        Me.lblCartellaProgetti.Name = "lblCartellaProgetti"
        '
        'lblPosizione
        '
        resources.ApplyResources(Me.lblPosizione, "lblPosizione")
        Me.lblPosizione.Name = "lblPosizione"
        '
        'txtNomeProgetto
        '
        resources.ApplyResources(Me.txtNomeProgetto, "txtNomeProgetto")
        Me.txtNomeProgetto.Name = "txtNomeProgetto"
        Me.txtNomeProgetto.Pattern = "^(([a-zA-Z]{1})(\w{2,15}))$"
        Me.txtNomeProgetto.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.RE_LETTERA_SEGUITO_DA_LETTERE_NUMERI_O_SIMBOLI
        '
        'lblNomeProgetto
        '
        resources.ApplyResources(Me.lblNomeProgetto, "lblNomeProgetto")
        Me.lblNomeProgetto.Name = "lblNomeProgetto"
        '
        'frmNuovoProgettoWiz
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.wizard)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNuovoProgettoWiz"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida\Configuratore\WizardInserimento.htm"
        Me.wizard.ResumeLayout(False)
        Me.pgModuli.ResumeLayout(False)
        Me.pgSetting4.ResumeLayout(False)
        Me.gbCGI.ResumeLayout(False)
        CType(Me.txtHttpPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpComunicazione4.ResumeLayout(False)
        Me.grpComunicazione4.PerformLayout()
        Me.gbFtp.ResumeLayout(False)
        Me.gbFtp.PerformLayout()
        CType(Me.txtFtpPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAddress4.ResumeLayout(False)
        Me.gbAddress4.PerformLayout()
        Me.pgTarget.ResumeLayout(False)
        CType(Me.pbCPU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgSetting.ResumeLayout(False)
        Me.grpComunicazione.ResumeLayout(False)
        Me.grpComunicazione.PerformLayout()
        Me.gbUser.ResumeLayout(False)
        Me.gbUser.PerformLayout()
        Me.gbAddressIP.ResumeLayout(False)
        Me.gbAddressIP.PerformLayout()
        Me.pgTipo.ResumeLayout(False)
        Me.pgNome.ResumeLayout(False)
        Me.pgNome.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wizard As Landador.Controlli.Wizard
    Friend WithEvents pgTipo As Landador.Controlli.WizardPage
    Friend WithEvents pgTarget As Landador.Controlli.WizardPage
    Friend WithEvents lblCPUDratefen As System.Windows.Forms.Label
    Friend WithEvents cmbTarget As System.Windows.Forms.ComboBox
    Friend WithEvents pgNome As Landador.Controlli.WizardPage
    Friend WithEvents btnCartellaProgetti As System.Windows.Forms.Button
    Friend WithEvents lblCartellaProgetti As System.Windows.Forms.Label
    Friend WithEvents lblPosizione As System.Windows.Forms.Label
    Friend WithEvents txtNomeProgetto As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblNomeProgetto As System.Windows.Forms.Label
    Friend WithEvents btnProjectIO As System.Windows.Forms.Button
    Friend WithEvents btnProjectCPU As System.Windows.Forms.Button
    Friend WithEvents btnStraton As System.Windows.Forms.Button
    Friend WithEvents btnCodesys As System.Windows.Forms.Button
    Friend WithEvents pgModuli As Landador.Controlli.WizardPage
    Friend WithEvents btnInserimentoBus As System.Windows.Forms.Button
    Friend WithEvents btnInserimentoOffline As System.Windows.Forms.Button
    Friend WithEvents pbCPU As System.Windows.Forms.PictureBox
    Friend WithEvents btnProgettoVuoto As System.Windows.Forms.Button
    Friend WithEvents pgSetting As Landador.Controlli.WizardPage
    Friend WithEvents gbAddressIP As System.Windows.Forms.GroupBox
    Friend WithEvents txtTimeoutTCP As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblTimeout As System.Windows.Forms.Label
    Friend WithEvents txtIndirizzoTCP As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents grpComunicazione As System.Windows.Forms.GroupBox
    Friend WithEvents txtTimeout As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblTimeoutCom As System.Windows.Forms.Label
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents lblBaudrate As System.Windows.Forms.Label
    Friend WithEvents gbUser As System.Windows.Forms.GroupBox
    Friend WithEvents txtPassword As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtUser As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents pgSetting4 As Landador.Controlli.WizardPage
    Friend WithEvents grpComunicazione4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTimeout4 As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblTimeoutCom4 As System.Windows.Forms.Label
    Friend WithEvents cmbBaudRate4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblBaudrate4 As System.Windows.Forms.Label
    Friend WithEvents gbFtp As System.Windows.Forms.GroupBox
    Friend WithEvents txtPassword4 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtUser4 As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblPassword4 As System.Windows.Forms.Label
    Friend WithEvents lblUser4 As System.Windows.Forms.Label
    Friend WithEvents gbAddress4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTimeoutTCP4 As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblTimeout4 As System.Windows.Forms.Label
    Friend WithEvents txtIndirizzoTCP4 As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblAddress4 As System.Windows.Forms.Label
    Friend WithEvents txtFtpPort As Landador.Controlli.NumericUpDownEx
    Friend WithEvents lblFtpPort As System.Windows.Forms.Label
    Friend WithEvents cmbFtpPrococol As System.Windows.Forms.ComboBox
    Friend WithEvents lblFtpPrococol As System.Windows.Forms.Label
    Friend WithEvents gbCGI As System.Windows.Forms.GroupBox
    Friend WithEvents cmbHttpProtocol As System.Windows.Forms.ComboBox
    Friend WithEvents lblHttpProtocol As System.Windows.Forms.Label
    Friend WithEvents txtHttpPort As Landador.Controlli.NumericUpDownEx
    Friend WithEvents lblHttpPort As System.Windows.Forms.Label

End Class
End Namespace
