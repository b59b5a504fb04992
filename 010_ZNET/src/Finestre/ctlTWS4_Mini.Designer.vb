Imports System.ComponentModel
Imports Landador.Controlli
Imports Dratefen.Controlli

Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _ 
Partial Public Class ctlTWS4_Mini
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents TC As System.Windows.Forms.TabControl
    Friend WithEvents gbWebAdmin As System.Windows.Forms.GroupBox
    Friend WithEvents txtUserAdmin As RegExTextBox2
    Friend WithEvents lblPasswordAdmin As System.Windows.Forms.Label
    Friend WithEvents lblUserAdmin As System.Windows.Forms.Label
    Friend WithEvents txtPasswordAdmin As RegExTextBox2
    Friend WithEvents pnlPulsanti As System.Windows.Forms.Panel
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents tpParam As System.Windows.Forms.TabPage
    Friend WithEvents tpHardware As System.Windows.Forms.TabPage
    Friend WithEvents tpSerial As System.Windows.Forms.TabPage
    Friend WithEvents cmbTarget As System.Windows.Forms.ComboBox
    Friend WithEvents lblTarget As System.Windows.Forms.Label
    Friend WithEvents CtlSerial3 As Controlli.ctlSerial
    Friend WithEvents CtlSerial2 As Controlli.ctlSerial
    Friend WithEvents CtlSerial1 As Controlli.ctlSerial
    Friend WithEvents CtlSerial0 As Controlli.ctlSerial
    Friend WithEvents gbTarget As System.Windows.Forms.GroupBox
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents lblProgSystem As System.Windows.Forms.Label
    Friend WithEvents lblProg As Label
    Friend WithEvents pbCPU As PictureBox

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlTWS4_Mini))
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.TC = New System.Windows.Forms.TabControl()
        Me.tpHardware = New System.Windows.Forms.TabPage()
        Me.gbStraton = New System.Windows.Forms.GroupBox()
        Me.lblSharedMemoryEnabled = New System.Windows.Forms.Label()
        Me.chkSharedMemoryEnabled = New System.Windows.Forms.CheckBox()
        Me.cmbModbusWritePeriodic = New System.Windows.Forms.ComboBox()
        Me.lblModbusWritePeriodic = New System.Windows.Forms.Label()
        Me.lblSlaveAddressTCP = New System.Windows.Forms.Label()
        Me.udSlaveAddressTCP = New Landador.Controlli.NumericUpDownEx()
        Me.gbOther = New System.Windows.Forms.GroupBox()
        Me.lblOraLegale = New System.Windows.Forms.Label()
        Me.chkOraLegale = New System.Windows.Forms.CheckBox()
        Me.txtWebServerPort = New Landador.Controlli.NumericUpDownEx()
        Me.lblWebServerPort = New System.Windows.Forms.Label()
        Me.lblTimeZone = New System.Windows.Forms.Label()
        Me.cmbTimeZone = New System.Windows.Forms.ComboBox()
        Me.gbPPP = New System.Windows.Forms.GroupBox()
        Me.lblDelayBetweenRetriesUdm = New System.Windows.Forms.Label()
        Me.lblPingTimeUdm = New System.Windows.Forms.Label()
        Me.txtDelayBetweenRetries = New Landador.Controlli.NumericUpDownEx()
        Me.lblDelayBetweenRetries = New System.Windows.Forms.Label()
        Me.txtPingRetry = New Landador.Controlli.NumericUpDownEx()
        Me.txtPingTime = New Landador.Controlli.NumericUpDownEx()
        Me.txtTestPing = New Landador.Controlli.RegExTextBox2()
        Me.lblTestPing = New System.Windows.Forms.Label()
        Me.lblPingRetry = New System.Windows.Forms.Label()
        Me.lblPingTime = New System.Windows.Forms.Label()
        Me.lblPingEnable = New System.Windows.Forms.Label()
        Me.chkPingEnable = New System.Windows.Forms.CheckBox()
        Me.gbNTP = New System.Windows.Forms.GroupBox()
        Me.cmbNTPSyncFrequency = New System.Windows.Forms.ComboBox()
        Me.lblNTPSyncFrequency = New System.Windows.Forms.Label()
        Me.txtNTPSecondaryServer = New Landador.Controlli.RegExTextBox2()
        Me.lblNTPSecondaryServer = New System.Windows.Forms.Label()
        Me.txtNTPPrimaryServer = New Landador.Controlli.RegExTextBox2()
        Me.lblNTPPrimaryServer = New System.Windows.Forms.Label()
        Me.lblNTPEnable = New System.Windows.Forms.Label()
        Me.chkNTPEnable = New System.Windows.Forms.CheckBox()
        Me.gbAddress = New System.Windows.Forms.GroupBox()
        Me.chkDHCPClient = New System.Windows.Forms.CheckBox()
        Me.lblDHCPClient = New System.Windows.Forms.Label()
        Me.txtDNS = New Landador.Controlli.RegExTextBox2()
        Me.lblDNS = New System.Windows.Forms.Label()
        Me.txtGateway = New Landador.Controlli.RegExTextBox2()
        Me.lblGateway = New System.Windows.Forms.Label()
        Me.txtNetmask = New Landador.Controlli.RegExTextBox2()
        Me.lblNetmask = New System.Windows.Forms.Label()
        Me.txtAddress = New Landador.Controlli.RegExTextBox2()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.pbCPU = New System.Windows.Forms.PictureBox()
        Me.btnInviaConfig = New System.Windows.Forms.Button()
        Me.gbTarget = New System.Windows.Forms.GroupBox()
        Me.cmbTarget = New System.Windows.Forms.ComboBox()
        Me.lblProg = New System.Windows.Forms.Label()
        Me.lblProgSystem = New System.Windows.Forms.Label()
        Me.lblTarget = New System.Windows.Forms.Label()
        Me.tpSerial = New System.Windows.Forms.TabPage()
        Me.CtlSerial3 = New ZNET.Controlli.ctlSerial()
        Me.CtlSerial2 = New ZNET.Controlli.ctlSerial()
        Me.CtlSerial1 = New ZNET.Controlli.ctlSerial()
        Me.CtlSerial0 = New ZNET.Controlli.ctlSerial()
        Me.tpParam = New System.Windows.Forms.TabPage()
        Me.gbWebAdmin = New System.Windows.Forms.GroupBox()
        Me.txtPasswordAdmin = New Landador.Controlli.RegExTextBox2()
        Me.txtUserAdmin = New Landador.Controlli.RegExTextBox2()
        Me.lblPasswordAdmin = New System.Windows.Forms.Label()
        Me.lblUserAdmin = New System.Windows.Forms.Label()
        Me.tpIO = New System.Windows.Forms.TabPage()
        Me.CtlMiniRTU = New ZNET.Moduli.Controlli.ctlMiniRTU()
        Me.btnApplica = New System.Windows.Forms.Button()
        Me.pnlPulsanti = New System.Windows.Forms.Panel()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.lblNomeModulo = New System.Windows.Forms.Label()
        Me.ZnetImageList1 = New Dratefen.Controlli.ZnetImageList()
        Me.TC.SuspendLayout()
        Me.tpHardware.SuspendLayout()
        Me.gbStraton.SuspendLayout()
        CType(Me.udSlaveAddressTCP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbOther.SuspendLayout()
        CType(Me.txtWebServerPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbPPP.SuspendLayout()
        CType(Me.txtDelayBetweenRetries, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPingRetry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPingTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbNTP.SuspendLayout()
        Me.gbAddress.SuspendLayout()
        CType(Me.pbCPU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTarget.SuspendLayout()
        Me.tpSerial.SuspendLayout()
        Me.tpParam.SuspendLayout()
        Me.gbWebAdmin.SuspendLayout()
        Me.tpIO.SuspendLayout()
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
        'TC
        '
        Me.TC.Controls.Add(Me.tpHardware)
        Me.TC.Controls.Add(Me.tpSerial)
        Me.TC.Controls.Add(Me.tpParam)
        Me.TC.Controls.Add(Me.tpIO)
        resources.ApplyResources(Me.TC, "TC")
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'tpHardware
        '
        resources.ApplyResources(Me.tpHardware, "tpHardware")
        Me.tpHardware.Controls.Add(Me.gbStraton)
        Me.tpHardware.Controls.Add(Me.gbOther)
        Me.tpHardware.Controls.Add(Me.gbPPP)
        Me.tpHardware.Controls.Add(Me.gbNTP)
        Me.tpHardware.Controls.Add(Me.gbAddress)
        Me.tpHardware.Controls.Add(Me.pbCPU)
        Me.tpHardware.Controls.Add(Me.btnInviaConfig)
        Me.tpHardware.Controls.Add(Me.gbTarget)
        Me.tpHardware.Name = "tpHardware"
        Me.tpHardware.Tag = "Guida/Manuali/ConfCPU.htm"
        '
        'gbStraton
        '
        Me.gbStraton.Controls.Add(Me.lblSharedMemoryEnabled)
        Me.gbStraton.Controls.Add(Me.chkSharedMemoryEnabled)
        Me.gbStraton.Controls.Add(Me.cmbModbusWritePeriodic)
        Me.gbStraton.Controls.Add(Me.lblModbusWritePeriodic)
        Me.gbStraton.Controls.Add(Me.lblSlaveAddressTCP)
        Me.gbStraton.Controls.Add(Me.udSlaveAddressTCP)
        resources.ApplyResources(Me.gbStraton, "gbStraton")
        Me.gbStraton.Name = "gbStraton"
        Me.gbStraton.TabStop = False
        '
        'lblSharedMemoryEnabled
        '
        resources.ApplyResources(Me.lblSharedMemoryEnabled, "lblSharedMemoryEnabled")
        Me.lblSharedMemoryEnabled.Name = "lblSharedMemoryEnabled"
        '
        'chkSharedMemoryEnabled
        '
        resources.ApplyResources(Me.chkSharedMemoryEnabled, "chkSharedMemoryEnabled")
        Me.chkSharedMemoryEnabled.Checked = True
        Me.chkSharedMemoryEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSharedMemoryEnabled.Name = "chkSharedMemoryEnabled"
        Me.chkSharedMemoryEnabled.UseVisualStyleBackColor = True
        '
        'cmbModbusWritePeriodic
        '
        Me.cmbModbusWritePeriodic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbModbusWritePeriodic, "cmbModbusWritePeriodic")
        Me.cmbModbusWritePeriodic.Name = "cmbModbusWritePeriodic"
        '
        'lblModbusWritePeriodic
        '
        resources.ApplyResources(Me.lblModbusWritePeriodic, "lblModbusWritePeriodic")
        Me.lblModbusWritePeriodic.Name = "lblModbusWritePeriodic"
        '
        'lblSlaveAddressTCP
        '
        resources.ApplyResources(Me.lblSlaveAddressTCP, "lblSlaveAddressTCP")
        Me.lblSlaveAddressTCP.Name = "lblSlaveAddressTCP"
        '
        'udSlaveAddressTCP
        '
        resources.ApplyResources(Me.udSlaveAddressTCP, "udSlaveAddressTCP")
        Me.udSlaveAddressTCP.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.udSlaveAddressTCP.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udSlaveAddressTCP.Name = "udSlaveAddressTCP"
        Me.udSlaveAddressTCP.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'gbOther
        '
        Me.gbOther.Controls.Add(Me.lblOraLegale)
        Me.gbOther.Controls.Add(Me.chkOraLegale)
        Me.gbOther.Controls.Add(Me.txtWebServerPort)
        Me.gbOther.Controls.Add(Me.lblWebServerPort)
        Me.gbOther.Controls.Add(Me.lblTimeZone)
        Me.gbOther.Controls.Add(Me.cmbTimeZone)
        resources.ApplyResources(Me.gbOther, "gbOther")
        Me.gbOther.Name = "gbOther"
        Me.gbOther.TabStop = False
        '
        'lblOraLegale
        '
        resources.ApplyResources(Me.lblOraLegale, "lblOraLegale")
        Me.lblOraLegale.Name = "lblOraLegale"
        '
        'chkOraLegale
        '
        resources.ApplyResources(Me.chkOraLegale, "chkOraLegale")
        Me.chkOraLegale.Checked = True
        Me.chkOraLegale.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOraLegale.Name = "chkOraLegale"
        Me.chkOraLegale.UseVisualStyleBackColor = True
        '
        'txtWebServerPort
        '
        resources.ApplyResources(Me.txtWebServerPort, "txtWebServerPort")
        Me.txtWebServerPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtWebServerPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtWebServerPort.Name = "txtWebServerPort"
        Me.txtWebServerPort.Value = New Decimal(New Integer() {8080, 0, 0, 0})
        '
        'lblWebServerPort
        '
        resources.ApplyResources(Me.lblWebServerPort, "lblWebServerPort")
        Me.lblWebServerPort.Name = "lblWebServerPort"
        '
        'lblTimeZone
        '
        resources.ApplyResources(Me.lblTimeZone, "lblTimeZone")
        Me.lblTimeZone.Name = "lblTimeZone"
        '
        'cmbTimeZone
        '
        Me.cmbTimeZone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTimeZone, "cmbTimeZone")
        Me.cmbTimeZone.FormattingEnabled = True
        Me.cmbTimeZone.Name = "cmbTimeZone"
        '
        'gbPPP
        '
        Me.gbPPP.Controls.Add(Me.lblDelayBetweenRetriesUdm)
        Me.gbPPP.Controls.Add(Me.lblPingTimeUdm)
        Me.gbPPP.Controls.Add(Me.txtDelayBetweenRetries)
        Me.gbPPP.Controls.Add(Me.lblDelayBetweenRetries)
        Me.gbPPP.Controls.Add(Me.txtPingRetry)
        Me.gbPPP.Controls.Add(Me.txtPingTime)
        Me.gbPPP.Controls.Add(Me.txtTestPing)
        Me.gbPPP.Controls.Add(Me.lblTestPing)
        Me.gbPPP.Controls.Add(Me.lblPingRetry)
        Me.gbPPP.Controls.Add(Me.lblPingTime)
        Me.gbPPP.Controls.Add(Me.lblPingEnable)
        Me.gbPPP.Controls.Add(Me.chkPingEnable)
        resources.ApplyResources(Me.gbPPP, "gbPPP")
        Me.gbPPP.Name = "gbPPP"
        Me.gbPPP.TabStop = False
        '
        'lblDelayBetweenRetriesUdm
        '
        resources.ApplyResources(Me.lblDelayBetweenRetriesUdm, "lblDelayBetweenRetriesUdm")
        Me.lblDelayBetweenRetriesUdm.Name = "lblDelayBetweenRetriesUdm"
        '
        'lblPingTimeUdm
        '
        resources.ApplyResources(Me.lblPingTimeUdm, "lblPingTimeUdm")
        Me.lblPingTimeUdm.Name = "lblPingTimeUdm"
        '
        'txtDelayBetweenRetries
        '
        resources.ApplyResources(Me.txtDelayBetweenRetries, "txtDelayBetweenRetries")
        Me.txtDelayBetweenRetries.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.txtDelayBetweenRetries.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtDelayBetweenRetries.Name = "txtDelayBetweenRetries"
        Me.txtDelayBetweenRetries.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lblDelayBetweenRetries
        '
        resources.ApplyResources(Me.lblDelayBetweenRetries, "lblDelayBetweenRetries")
        Me.lblDelayBetweenRetries.Name = "lblDelayBetweenRetries"
        '
        'txtPingRetry
        '
        resources.ApplyResources(Me.txtPingRetry, "txtPingRetry")
        Me.txtPingRetry.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPingRetry.Name = "txtPingRetry"
        Me.txtPingRetry.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'txtPingTime
        '
        resources.ApplyResources(Me.txtPingTime, "txtPingTime")
        Me.txtPingTime.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtPingTime.Name = "txtPingTime"
        Me.txtPingTime.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'txtTestPing
        '
        resources.ApplyResources(Me.txtTestPing, "txtTestPing")
        Me.txtTestPing.Name = "txtTestPing"
        Me.txtTestPing.Pattern = resources.GetString("txtTestPing.Pattern")
        Me.txtTestPing.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.hostname
        Me.txtTestPing.RegExType = Landador.RegularExpressions.RegExp.Patterns.hostname
        Me.txtTestPing.ZeroOrOne = True
        '
        'lblTestPing
        '
        resources.ApplyResources(Me.lblTestPing, "lblTestPing")
        Me.lblTestPing.Name = "lblTestPing"
        '
        'lblPingRetry
        '
        resources.ApplyResources(Me.lblPingRetry, "lblPingRetry")
        Me.lblPingRetry.Name = "lblPingRetry"
        '
        'lblPingTime
        '
        resources.ApplyResources(Me.lblPingTime, "lblPingTime")
        Me.lblPingTime.Name = "lblPingTime"
        '
        'lblPingEnable
        '
        resources.ApplyResources(Me.lblPingEnable, "lblPingEnable")
        Me.lblPingEnable.Name = "lblPingEnable"
        '
        'chkPingEnable
        '
        resources.ApplyResources(Me.chkPingEnable, "chkPingEnable")
        Me.chkPingEnable.Checked = True
        Me.chkPingEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPingEnable.Name = "chkPingEnable"
        Me.chkPingEnable.UseVisualStyleBackColor = True
        '
        'gbNTP
        '
        Me.gbNTP.Controls.Add(Me.cmbNTPSyncFrequency)
        Me.gbNTP.Controls.Add(Me.lblNTPSyncFrequency)
        Me.gbNTP.Controls.Add(Me.txtNTPSecondaryServer)
        Me.gbNTP.Controls.Add(Me.lblNTPSecondaryServer)
        Me.gbNTP.Controls.Add(Me.txtNTPPrimaryServer)
        Me.gbNTP.Controls.Add(Me.lblNTPPrimaryServer)
        Me.gbNTP.Controls.Add(Me.lblNTPEnable)
        Me.gbNTP.Controls.Add(Me.chkNTPEnable)
        resources.ApplyResources(Me.gbNTP, "gbNTP")
        Me.gbNTP.Name = "gbNTP"
        Me.gbNTP.TabStop = False
        '
        'cmbNTPSyncFrequency
        '
        Me.cmbNTPSyncFrequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbNTPSyncFrequency, "cmbNTPSyncFrequency")
        Me.cmbNTPSyncFrequency.FormattingEnabled = True
        Me.cmbNTPSyncFrequency.Name = "cmbNTPSyncFrequency"
        '
        'lblNTPSyncFrequency
        '
        resources.ApplyResources(Me.lblNTPSyncFrequency, "lblNTPSyncFrequency")
        Me.lblNTPSyncFrequency.Name = "lblNTPSyncFrequency"
        '
        'txtNTPSecondaryServer
        '
        resources.ApplyResources(Me.txtNTPSecondaryServer, "txtNTPSecondaryServer")
        Me.txtNTPSecondaryServer.Name = "txtNTPSecondaryServer"
        Me.txtNTPSecondaryServer.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9" &
    "]|1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtNTPSecondaryServer.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.ip_address
        Me.txtNTPSecondaryServer.RegExType = Landador.RegularExpressions.RegExp.Patterns.ip_address
        '
        'lblNTPSecondaryServer
        '
        resources.ApplyResources(Me.lblNTPSecondaryServer, "lblNTPSecondaryServer")
        Me.lblNTPSecondaryServer.Name = "lblNTPSecondaryServer"
        '
        'txtNTPPrimaryServer
        '
        resources.ApplyResources(Me.txtNTPPrimaryServer, "txtNTPPrimaryServer")
        Me.txtNTPPrimaryServer.Name = "txtNTPPrimaryServer"
        Me.txtNTPPrimaryServer.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9" &
    "]|1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtNTPPrimaryServer.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.ip_address
        Me.txtNTPPrimaryServer.RegExType = Landador.RegularExpressions.RegExp.Patterns.ip_address
        '
        'lblNTPPrimaryServer
        '
        resources.ApplyResources(Me.lblNTPPrimaryServer, "lblNTPPrimaryServer")
        Me.lblNTPPrimaryServer.Name = "lblNTPPrimaryServer"
        '
        'lblNTPEnable
        '
        resources.ApplyResources(Me.lblNTPEnable, "lblNTPEnable")
        Me.lblNTPEnable.Name = "lblNTPEnable"
        '
        'chkNTPEnable
        '
        resources.ApplyResources(Me.chkNTPEnable, "chkNTPEnable")
        Me.chkNTPEnable.Checked = True
        Me.chkNTPEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNTPEnable.Name = "chkNTPEnable"
        Me.chkNTPEnable.UseVisualStyleBackColor = True
        '
        'gbAddress
        '
        Me.gbAddress.Controls.Add(Me.chkDHCPClient)
        Me.gbAddress.Controls.Add(Me.lblDHCPClient)
        Me.gbAddress.Controls.Add(Me.txtDNS)
        Me.gbAddress.Controls.Add(Me.lblDNS)
        Me.gbAddress.Controls.Add(Me.txtGateway)
        Me.gbAddress.Controls.Add(Me.lblGateway)
        Me.gbAddress.Controls.Add(Me.txtNetmask)
        Me.gbAddress.Controls.Add(Me.lblNetmask)
        Me.gbAddress.Controls.Add(Me.txtAddress)
        Me.gbAddress.Controls.Add(Me.lblAddress)
        resources.ApplyResources(Me.gbAddress, "gbAddress")
        Me.gbAddress.Name = "gbAddress"
        Me.gbAddress.TabStop = False
        '
        'chkDHCPClient
        '
        resources.ApplyResources(Me.chkDHCPClient, "chkDHCPClient")
        Me.chkDHCPClient.Name = "chkDHCPClient"
        Me.chkDHCPClient.UseVisualStyleBackColor = True
        '
        'lblDHCPClient
        '
        resources.ApplyResources(Me.lblDHCPClient, "lblDHCPClient")
        Me.lblDHCPClient.Name = "lblDHCPClient"
        '
        'txtDNS
        '
        resources.ApplyResources(Me.txtDNS, "txtDNS")
        Me.txtDNS.Name = "txtDNS"
        Me.txtDNS.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9" &
    "]|1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtDNS.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.ip_address
        Me.txtDNS.RegExType = Landador.RegularExpressions.RegExp.Patterns.ip_address
        '
        'lblDNS
        '
        resources.ApplyResources(Me.lblDNS, "lblDNS")
        Me.lblDNS.Name = "lblDNS"
        '
        'txtGateway
        '
        resources.ApplyResources(Me.txtGateway, "txtGateway")
        Me.txtGateway.Name = "txtGateway"
        Me.txtGateway.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9" &
    "]|1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtGateway.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.ip_address
        Me.txtGateway.RegExType = Landador.RegularExpressions.RegExp.Patterns.ip_address
        '
        'lblGateway
        '
        resources.ApplyResources(Me.lblGateway, "lblGateway")
        Me.lblGateway.Name = "lblGateway"
        '
        'txtNetmask
        '
        resources.ApplyResources(Me.txtNetmask, "txtNetmask")
        Me.txtNetmask.Name = "txtNetmask"
        Me.txtNetmask.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9" &
    "]|1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtNetmask.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.ip_address
        Me.txtNetmask.RegExType = Landador.RegularExpressions.RegExp.Patterns.ip_address
        '
        'lblNetmask
        '
        resources.ApplyResources(Me.lblNetmask, "lblNetmask")
        Me.lblNetmask.Name = "lblNetmask"
        '
        'txtAddress
        '
        resources.ApplyResources(Me.txtAddress, "txtAddress")
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9" &
    "]|1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtAddress.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.ip_address
        Me.txtAddress.RegExType = Landador.RegularExpressions.RegExp.Patterns.ip_address
        '
        'lblAddress
        '
        resources.ApplyResources(Me.lblAddress, "lblAddress")
        Me.lblAddress.Name = "lblAddress"
        '
        'pbCPU
        '
        Me.pbCPU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.pbCPU, "pbCPU")
        Me.pbCPU.Name = "pbCPU"
        Me.pbCPU.TabStop = False
        '
        'btnInviaConfig
        '
        Me.btnInviaConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnInviaConfig, "btnInviaConfig")
        Me.btnInviaConfig.Name = "btnInviaConfig"
        '
        'gbTarget
        '
        Me.gbTarget.Controls.Add(Me.cmbTarget)
        Me.gbTarget.Controls.Add(Me.lblProg)
        Me.gbTarget.Controls.Add(Me.lblProgSystem)
        Me.gbTarget.Controls.Add(Me.lblTarget)
        resources.ApplyResources(Me.gbTarget, "gbTarget")
        Me.gbTarget.Name = "gbTarget"
        Me.gbTarget.TabStop = False
        '
        'cmbTarget
        '
        Me.cmbTarget.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTarget, "cmbTarget")
        Me.cmbTarget.Name = "cmbTarget"
        '
        'lblProg
        '
        resources.ApplyResources(Me.lblProg, "lblProg")
        Me.lblProg.Name = "lblProg"
        '
        'lblProgSystem
        '
        Me.lblProgSystem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblProgSystem, "lblProgSystem")
        Me.lblProgSystem.ForeColor = System.Drawing.Color.Blue
        Me.lblProgSystem.Name = "lblProgSystem"
        '
        'lblTarget
        '
        resources.ApplyResources(Me.lblTarget, "lblTarget")
        Me.lblTarget.Name = "lblTarget"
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
        Me.CtlSerial3.Title = " COM16 - USB"
        '
        'CtlSerial2
        '
        resources.ApplyResources(Me.CtlSerial2, "CtlSerial2")
        Me.CtlSerial2.Name = "CtlSerial2"
        Me.CtlSerial2.Title = " COM 16 - USB"
        '
        'CtlSerial1
        '
        resources.ApplyResources(Me.CtlSerial1, "CtlSerial1")
        Me.CtlSerial1.Name = "CtlSerial1"
        Me.CtlSerial1.Title = " COM 4"
        '
        'CtlSerial0
        '
        resources.ApplyResources(Me.CtlSerial0, "CtlSerial0")
        Me.CtlSerial0.Name = "CtlSerial0"
        Me.CtlSerial0.Title = " COM 2"
        '
        'tpParam
        '
        resources.ApplyResources(Me.tpParam, "tpParam")
        Me.tpParam.Controls.Add(Me.gbWebAdmin)
        Me.tpParam.Name = "tpParam"
        Me.tpParam.Tag = "Guida/Manuali/ParametriCPU.htm"
        '
        'gbWebAdmin
        '
        Me.gbWebAdmin.Controls.Add(Me.txtPasswordAdmin)
        Me.gbWebAdmin.Controls.Add(Me.txtUserAdmin)
        Me.gbWebAdmin.Controls.Add(Me.lblPasswordAdmin)
        Me.gbWebAdmin.Controls.Add(Me.lblUserAdmin)
        resources.ApplyResources(Me.gbWebAdmin, "gbWebAdmin")
        Me.gbWebAdmin.Name = "gbWebAdmin"
        Me.gbWebAdmin.TabStop = False
        '
        'txtPasswordAdmin
        '
        resources.ApplyResources(Me.txtPasswordAdmin, "txtPasswordAdmin")
        Me.txtPasswordAdmin.Name = "txtPasswordAdmin"
        Me.txtPasswordAdmin.Pattern = "^(\w{1,7})$"
        '
        'txtUserAdmin
        '
        resources.ApplyResources(Me.txtUserAdmin, "txtUserAdmin")
        Me.txtUserAdmin.Name = "txtUserAdmin"
        Me.txtUserAdmin.Pattern = "^(\w{1,7})$"
        '
        'lblPasswordAdmin
        '
        resources.ApplyResources(Me.lblPasswordAdmin, "lblPasswordAdmin")
        Me.lblPasswordAdmin.Name = "lblPasswordAdmin"
        '
        'lblUserAdmin
        '
        resources.ApplyResources(Me.lblUserAdmin, "lblUserAdmin")
        Me.lblUserAdmin.Name = "lblUserAdmin"
        '
        'tpIO
        '
        resources.ApplyResources(Me.tpIO, "tpIO")
        Me.tpIO.BackColor = System.Drawing.SystemColors.Control
        Me.tpIO.Controls.Add(Me.CtlMiniRTU)
        Me.tpIO.Name = "tpIO"
        '
        'CtlMiniRTU
        '
        resources.ApplyResources(Me.CtlMiniRTU, "CtlMiniRTU")
        Me.CtlMiniRTU.Name = "CtlMiniRTU"
        '
        'btnApplica
        '
        resources.ApplyResources(Me.btnApplica, "btnApplica")
        Me.btnApplica.Name = "btnApplica"
        '
        'pnlPulsanti
        '
        Me.pnlPulsanti.Controls.Add(Me.btnHelp)
        Me.pnlPulsanti.Controls.Add(Me.lblNomeModulo)
        Me.pnlPulsanti.Controls.Add(Me.btnOK)
        Me.pnlPulsanti.Controls.Add(Me.btnAnnulla)
        Me.pnlPulsanti.Controls.Add(Me.btnApplica)
        resources.ApplyResources(Me.pnlPulsanti, "pnlPulsanti")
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
        'ctlTWS4_Mini
        '
        Me.Controls.Add(Me.TC)
        Me.Controls.Add(Me.pnlPulsanti)
        resources.ApplyResources(Me, "$this")
        Me.Name = "ctlTWS4_Mini"
        Me.TC.ResumeLayout(False)
        Me.tpHardware.ResumeLayout(False)
        Me.gbStraton.ResumeLayout(False)
        Me.gbStraton.PerformLayout()
        CType(Me.udSlaveAddressTCP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbOther.ResumeLayout(False)
        Me.gbOther.PerformLayout()
        CType(Me.txtWebServerPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbPPP.ResumeLayout(False)
        Me.gbPPP.PerformLayout()
        CType(Me.txtDelayBetweenRetries, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPingRetry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPingTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbNTP.ResumeLayout(False)
        Me.gbNTP.PerformLayout()
        Me.gbAddress.ResumeLayout(False)
        Me.gbAddress.PerformLayout()
        CType(Me.pbCPU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTarget.ResumeLayout(False)
        Me.tpSerial.ResumeLayout(False)
        Me.tpParam.ResumeLayout(False)
        Me.gbWebAdmin.ResumeLayout(False)
        Me.gbWebAdmin.PerformLayout()
        Me.tpIO.ResumeLayout(False)
        Me.pnlPulsanti.ResumeLayout(False)
        Me.pnlPulsanti.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbAddress As System.Windows.Forms.GroupBox
    Friend WithEvents txtNetmask As RegExTextBox2
    Friend WithEvents lblNetmask As System.Windows.Forms.Label
    Friend WithEvents txtAddress As RegExTextBox2
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents gbOther As System.Windows.Forms.GroupBox
    Friend WithEvents txtDNS As RegExTextBox2
    Friend WithEvents lblDNS As System.Windows.Forms.Label
    Friend WithEvents txtGateway As RegExTextBox2
    Friend WithEvents lblGateway As System.Windows.Forms.Label
    Friend WithEvents gbPPP As System.Windows.Forms.GroupBox
    Friend WithEvents lblPingRetry As System.Windows.Forms.Label
    Friend WithEvents lblPingTime As System.Windows.Forms.Label
    Friend WithEvents lblPingEnable As System.Windows.Forms.Label
    Friend WithEvents chkPingEnable As System.Windows.Forms.CheckBox
    Friend WithEvents gbNTP As System.Windows.Forms.GroupBox
    Friend WithEvents txtNTPSecondaryServer As RegExTextBox2
    Friend WithEvents lblNTPSecondaryServer As System.Windows.Forms.Label
    Friend WithEvents txtNTPPrimaryServer As RegExTextBox2
    Friend WithEvents lblNTPPrimaryServer As System.Windows.Forms.Label
    Friend WithEvents lblNTPEnable As System.Windows.Forms.Label
    Friend WithEvents chkNTPEnable As System.Windows.Forms.CheckBox
    Friend WithEvents cmbTimeZone As System.Windows.Forms.ComboBox
    Friend WithEvents lblTimeZone As System.Windows.Forms.Label
    Friend WithEvents ZnetImageList1 As Dratefen.Controlli.ZnetImageList
    Friend WithEvents lblSlaveAddressTCP As System.Windows.Forms.Label
    Friend WithEvents udSlaveAddressTCP As Landador.Controlli.NumericUpDownEx
    Friend WithEvents gbStraton As GroupBox
    Friend WithEvents txtWebServerPort As Landador.Controlli.NumericUpDownEx
    Friend WithEvents lblWebServerPort As Label
    Friend WithEvents cmbModbusWritePeriodic As ComboBox
    Friend WithEvents lblModbusWritePeriodic As Label
    Friend WithEvents txtTestPing As RegExTextBox2
    Friend WithEvents lblTestPing As Label
    Friend WithEvents lblOraLegale As Label
    Friend WithEvents chkOraLegale As CheckBox
    Friend WithEvents chkDHCPClient As CheckBox
    Friend WithEvents lblDHCPClient As Label
    Friend WithEvents cmbNTPSyncFrequency As ComboBox
    Friend WithEvents lblNTPSyncFrequency As Label
    Friend WithEvents txtDelayBetweenRetries As NumericUpDownEx
    Friend WithEvents lblDelayBetweenRetries As Label
    Friend WithEvents txtPingRetry As NumericUpDownEx
    Friend WithEvents txtPingTime As NumericUpDownEx
    Friend WithEvents lblDelayBetweenRetriesUdm As System.Windows.Forms.Label
    Friend WithEvents lblPingTimeUdm As System.Windows.Forms.Label
    Friend WithEvents tpIO As System.Windows.Forms.TabPage
    Friend WithEvents CtlMiniRTU As Moduli.Controlli.ctlMiniRTU
    Friend WithEvents lblSharedMemoryEnabled As Label
    Friend WithEvents chkSharedMemoryEnabled As CheckBox
End Class
End Namespace
