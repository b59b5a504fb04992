Imports System.Security
Imports System.Runtime.InteropServices
Imports System.Text
Imports ObnoRen.MyResourceManager
Imports Landador.Utility
Imports Landador.Utility.StringEncodingUtility
Imports ZNET.Controlli
Imports PelleTra.FileUtility
Imports Renci.SshNet
Imports PelleTra
Imports System.Math
Imports Microsoft.Win32.SafeHandles
Imports Landador.Win32
Imports Landador.Controlli
Imports Dratefen.Controlli

Namespace Finestre

    Partial Public Class ctlTWS4
        Inherits System.Windows.Forms.UserControl
        Implements ZNET.IChiusura

#Region " Codice generato da Progettazione Windows Form "

        'AVVISO: la procedura che segue è richiesta da Progettazione Windows Form
        'Non modificarla nell'Editor del codice.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlTWS4))
            Me.btnAnnulla = New System.Windows.Forms.Button()
            Me.btnOK = New System.Windows.Forms.Button()
            Me.TC = New System.Windows.Forms.TabControl()
            Me.tpHardware = New System.Windows.Forms.TabPage()
            Me.gbUpsMode = New System.Windows.Forms.GroupBox()
            Me.cmbUpsMode = New System.Windows.Forms.ComboBox()
            Me.lbUpsMode = New System.Windows.Forms.Label()
            Me.gbOperator = New System.Windows.Forms.GroupBox()
            Me.txtOperatorName = New System.Windows.Forms.Label()
            Me.txtOperatorMode = New System.Windows.Forms.Label()
            Me.lblOperatorName = New System.Windows.Forms.Label()
            Me.lblOperatorMode = New System.Windows.Forms.Label()
            Me.gbFwRelease = New System.Windows.Forms.GroupBox()
            Me.lblFwRelease = New System.Windows.Forms.Label()
            Me.gbWebServer = New System.Windows.Forms.GroupBox()
            Me.txtWebServerHttpsPort = New Landador.Controlli.NumericUpDownEx()
            Me.lblWebServerHttpsPort = New System.Windows.Forms.Label()
            Me.txtWebServerHttpUserPort = New Landador.Controlli.NumericUpDownEx()
            Me.lblWebServerHttpUserPort = New System.Windows.Forms.Label()
            Me.txtWebServerPort = New Landador.Controlli.NumericUpDownEx()
            Me.lblWebServerPort = New System.Windows.Forms.Label()
            Me.cmbWebServerProtocol = New System.Windows.Forms.ComboBox()
            Me.lblWebServerProtocol = New System.Windows.Forms.Label()
            Me.gbFileTransfer = New System.Windows.Forms.GroupBox()
            Me.txtSftpPort = New Landador.Controlli.NumericUpDownEx()
            Me.lblSftpPort = New System.Windows.Forms.Label()
            Me.txtFtpPort = New Landador.Controlli.NumericUpDownEx()
            Me.lblFtpPort = New System.Windows.Forms.Label()
            Me.cmbFileTransferProtocol = New System.Windows.Forms.ComboBox()
            Me.lblFileTransferProtocol = New System.Windows.Forms.Label()
            Me.btnLeggiConfig = New System.Windows.Forms.Button()
            Me.gbNetworkRedundancy = New System.Windows.Forms.GroupBox()
            Me.txtNpPingTest = New Landador.Controlli.RegExTextBox2()
            Me.lblNRPingTest = New System.Windows.Forms.Label()
            Me.lblEnableNetworkRedundancy = New System.Windows.Forms.Label()
            Me.chkNetworkRedundancy = New System.Windows.Forms.CheckBox()
            Me.gbNetwork = New System.Windows.Forms.GroupBox()
            Me.cmbDnsMode = New System.Windows.Forms.ComboBox()
            Me.lblDnsMode = New System.Windows.Forms.Label()
            Me.cmbModoEthernet = New System.Windows.Forms.ComboBox()
            Me.lblModoEthernet = New System.Windows.Forms.Label()
            Me.lblDiscovery = New System.Windows.Forms.Label()
            Me.chkDiscovery = New System.Windows.Forms.CheckBox()
            Me.txtDNS = New Landador.Controlli.RegExTextBox2()
            Me.gbAddress = New System.Windows.Forms.GroupBox()
            Me.lblDhcp1 = New System.Windows.Forms.Label()
            Me.chkDhcp1 = New System.Windows.Forms.CheckBox()
            Me.txtNetmask = New Landador.Controlli.RegExTextBox2()
            Me.lblNetmask = New System.Windows.Forms.Label()
            Me.txtAddress = New Landador.Controlli.RegExTextBox2()
            Me.lblAddress = New System.Windows.Forms.Label()
            Me.txtGateway = New Landador.Controlli.RegExTextBox2()
            Me.lblDNS = New System.Windows.Forms.Label()
            Me.gb2Address = New System.Windows.Forms.GroupBox()
            Me.lblDhcp2 = New System.Windows.Forms.Label()
            Me.chkDhcp2 = New System.Windows.Forms.CheckBox()
            Me.txtNetmask2 = New Landador.Controlli.RegExTextBox2()
            Me.lblNetmask2 = New System.Windows.Forms.Label()
            Me.txtAddress2 = New Landador.Controlli.RegExTextBox2()
            Me.lblAddress2 = New System.Windows.Forms.Label()
            Me.lbl2AddressEnable = New System.Windows.Forms.Label()
            Me.chk2AddressEnable = New System.Windows.Forms.CheckBox()
            Me.lblGateway = New System.Windows.Forms.Label()
            Me.gbWarning = New System.Windows.Forms.GroupBox()
            Me.lblWarning = New System.Windows.Forms.Label()
            Me.gbStraton = New System.Windows.Forms.GroupBox()
            Me.cmbSharedMemorySize = New System.Windows.Forms.ComboBox()
            Me.lblSharedMemorySize = New System.Windows.Forms.Label()
            Me.lblSharedMemoryEnabled = New System.Windows.Forms.Label()
            Me.cmbModbusWritePeriodic = New System.Windows.Forms.ComboBox()
            Me.lblModbusWritePeriodic = New System.Windows.Forms.Label()
            Me.chkSharedMemoryEnabled = New System.Windows.Forms.CheckBox()
            Me.txtRedundancyAddress = New Landador.Controlli.RegExTextBox2()
            Me.lblRedundancyEnable = New System.Windows.Forms.Label()
            Me.lblSlaveAddressTCP = New System.Windows.Forms.Label()
            Me.lblRedundancyAddress = New System.Windows.Forms.Label()
            Me.chkRedundancyEnable = New System.Windows.Forms.CheckBox()
            Me.udSlaveAddressTCP = New Landador.Controlli.NumericUpDownEx()
            Me.txtStratonPort = New Landador.Controlli.NumericUpDownEx()
            Me.lblStratonPort = New System.Windows.Forms.Label()
            Me.gbOther = New System.Windows.Forms.GroupBox()
            Me.lblLogFolderShared = New System.Windows.Forms.Label()
            Me.chkLogFolderShared = New System.Windows.Forms.CheckBox()
            Me.lblLogEnabled = New System.Windows.Forms.Label()
            Me.chkLogEnable = New System.Windows.Forms.CheckBox()
            Me.gbWatchdog = New System.Windows.Forms.GroupBox()
            Me.txtWatchdogTimeout = New Landador.Controlli.NumericUpDownEx()
            Me.lblWatchdogTimeout = New System.Windows.Forms.Label()
            Me.lblWatchdogEnabled = New System.Windows.Forms.Label()
            Me.chkWatchdog = New System.Windows.Forms.CheckBox()
            Me.gbVPN = New System.Windows.Forms.GroupBox()
            Me.gbOpenVpnClient = New System.Windows.Forms.GroupBox()
            Me.lblNotaVpn = New System.Windows.Forms.Label()
            Me.btnFileAggiuntivo = New System.Windows.Forms.Button()
            Me.lblFileAggiuntivo = New System.Windows.Forms.Label()
            Me.lblFileAggiuntivoLbl = New System.Windows.Forms.Label()
            Me.lblConfigurazioneLbl = New System.Windows.Forms.Label()
            Me.lblConfigurazione = New System.Windows.Forms.Label()
            Me.btnConfigurazione = New System.Windows.Forms.Button()
            Me.chkVPNEnable = New System.Windows.Forms.CheckBox()
            Me.lblVPNEnable = New System.Windows.Forms.Label()
            Me.btnChiaveClient = New System.Windows.Forms.Button()
            Me.lblChiaveClient = New System.Windows.Forms.Label()
            Me.btnCertificatoClient = New System.Windows.Forms.Button()
            Me.lblChiaveClientLbl = New System.Windows.Forms.Label()
            Me.lblCertificatoCALbl = New System.Windows.Forms.Label()
            Me.lblCertificatoClient = New System.Windows.Forms.Label()
            Me.lblCertificatoCA = New System.Windows.Forms.Label()
            Me.lblCertificatoClientLbl = New System.Windows.Forms.Label()
            Me.btnCertificatoCA = New System.Windows.Forms.Button()
            Me.gbVpnBox = New System.Windows.Forms.GroupBox()
            Me.txtVpnBoxTagName = New Landador.Controlli.RegExTextBox2()
            Me.lblVpnBoxTagName = New System.Windows.Forms.Label()
            Me.txtVpnBoxPassword = New Landador.Controlli.RegExTextBox2()
            Me.lblVpnBoxPassword = New System.Windows.Forms.Label()
            Me.txtVpnBoxServer = New Landador.Controlli.RegExTextBox2()
            Me.lblVpnBoxServer = New System.Windows.Forms.Label()
            Me.lblVpnBoxEnable = New System.Windows.Forms.Label()
            Me.chkVpnBoxEnable = New System.Windows.Forms.CheckBox()
            Me.cmbVpnMode = New System.Windows.Forms.ComboBox()
            Me.lblVPNIsServer = New System.Windows.Forms.Label()
            Me.gbPPP = New System.Windows.Forms.GroupBox()
            Me.cmbApnMode = New System.Windows.Forms.ComboBox()
            Me.lblApnMode = New System.Windows.Forms.Label()
            Me.cmbPPPAutenticazione = New System.Windows.Forms.ComboBox()
            Me.lblPPPAutenticazione = New System.Windows.Forms.Label()
            Me.txtTestPing = New Landador.Controlli.RegExTextBox2()
            Me.lblTestPing = New System.Windows.Forms.Label()
            Me.txtPIN = New Landador.Controlli.RegExTextBox2()
            Me.lblPIN = New System.Windows.Forms.Label()
            Me.txtPPPPasswordGprs = New Landador.Controlli.RegExTextBox2()
            Me.lblPPPPasswordGprs = New System.Windows.Forms.Label()
            Me.cmbModemAvailable = New System.Windows.Forms.ComboBox()
            Me.lblModemAvailable = New System.Windows.Forms.Label()
            Me.txtPPPUserGprs = New Landador.Controlli.RegExTextBox2()
            Me.lblPPPUserGprs = New System.Windows.Forms.Label()
            Me.txtPPPGprsApn = New Landador.Controlli.RegExTextBox2()
            Me.lblPPPGprsApn = New System.Windows.Forms.Label()
            Me.lblPPPEnable = New System.Windows.Forms.Label()
            Me.chkPPPEnable = New System.Windows.Forms.CheckBox()
            Me.gbNTP = New System.Windows.Forms.GroupBox()
            Me.txtNTPSecondaryServer = New Landador.Controlli.RegExTextBox2()
            Me.lblNTPSecondaryServer = New System.Windows.Forms.Label()
            Me.txtNTPPrimaryServer = New Landador.Controlli.RegExTextBox2()
            Me.lblNTPPrimaryServer = New System.Windows.Forms.Label()
            Me.cmbTimeZone = New System.Windows.Forms.ComboBox()
            Me.lblTimeZone = New System.Windows.Forms.Label()
            Me.lblNTPEnable = New System.Windows.Forms.Label()
            Me.chkNTPEnable = New System.Windows.Forms.CheckBox()
            Me.pbCPU = New System.Windows.Forms.PictureBox()
            Me.btnInviaConfig = New System.Windows.Forms.Button()
            Me.gbTarget = New System.Windows.Forms.GroupBox()
            Me.cmbTarget = New System.Windows.Forms.ComboBox()
            Me.lblProg = New System.Windows.Forms.Label()
            Me.lblProgSystem = New System.Windows.Forms.Label()
            Me.lblTarget = New System.Windows.Forms.Label()
            Me.tpDDNS = New System.Windows.Forms.TabPage()
            Me.tpSerial = New System.Windows.Forms.TabPage()
            Me.tpParam = New System.Windows.Forms.TabPage()
            Me.gbWebUserGuest = New System.Windows.Forms.GroupBox()
            Me.txtPasswordWebGuest = New Landador.Controlli.RegExTextBox2()
            Me.txtUserWebGuest = New Landador.Controlli.RegExTextBox2()
            Me.lblPasswordGuest = New System.Windows.Forms.Label()
            Me.lblUserGuest = New System.Windows.Forms.Label()
            Me.gbWebUser = New System.Windows.Forms.GroupBox()
            Me.txtPasswordUser = New Landador.Controlli.RegExTextBox2()
            Me.txtUserUser = New Landador.Controlli.RegExTextBox2()
            Me.lblPasswordUser = New System.Windows.Forms.Label()
            Me.lblUserUser = New System.Windows.Forms.Label()
            Me.gbWebAdmin = New System.Windows.Forms.GroupBox()
            Me.txtPasswordAdmin = New Landador.Controlli.RegExTextBox2()
            Me.txtUserAdmin = New Landador.Controlli.RegExTextBox2()
            Me.lblPasswordAdmin = New System.Windows.Forms.Label()
            Me.lblUserAdmin = New System.Windows.Forms.Label()
            Me.gbFTP = New System.Windows.Forms.GroupBox()
            Me.txtPasswordFTP = New Landador.Controlli.RegExTextBox2()
            Me.txtUserFTP = New Landador.Controlli.RegExTextBox2()
            Me.lblPasswordFTP = New System.Windows.Forms.Label()
            Me.lblUserFTP = New System.Windows.Forms.Label()
            Me.tpRouter = New System.Windows.Forms.TabPage()
            Me.gbDHCP = New System.Windows.Forms.GroupBox()
            Me.txtDhcpLeaseTime = New Landador.Controlli.NumericUpDownEx()
            Me.lblDhcpLeaseTime = New System.Windows.Forms.Label()
            Me.txtDhcplLastAddress = New Landador.Controlli.RegExTextBox2()
            Me.lblDhcplLastAddress = New System.Windows.Forms.Label()
            Me.txtDhcplFirstAddress = New Landador.Controlli.RegExTextBox2()
            Me.lblDhcplFirstAddress = New System.Windows.Forms.Label()
            Me.lblDhcpEnabled = New System.Windows.Forms.Label()
            Me.chkDhcpEnabled = New System.Windows.Forms.CheckBox()
            Me.gbRouterGenerali = New System.Windows.Forms.GroupBox()
            Me.lblMobileAccess = New System.Windows.Forms.Label()
            Me.chkMobileAccess = New System.Windows.Forms.CheckBox()
            Me.lblVpnLanAccess = New System.Windows.Forms.Label()
            Me.chkVpnLanAccess = New System.Windows.Forms.CheckBox()
            Me.lblDNSAbilitato = New System.Windows.Forms.Label()
            Me.chkDNSAbilitato = New System.Windows.Forms.CheckBox()
            Me.lblRouterAbilitato = New System.Windows.Forms.Label()
            Me.chkRouterAbilitato = New System.Windows.Forms.CheckBox()
            Me.tpIO = New System.Windows.Forms.TabPage()
            Me.btnApplica = New System.Windows.Forms.Button()
            Me.pnlPulsanti = New System.Windows.Forms.Panel()
            Me.btnHelp = New System.Windows.Forms.Button()
            Me.lblNomeModulo = New System.Windows.Forms.Label()
            Me.ZnetImageList1 = New Dratefen.Controlli.ZnetImageList()
            Me.ctlDDNS = New ZNET.Controlli.ctlTWS4_DDNS()
            Me.CtlSerial3 = New ZNET.Controlli.ctlSerial()
            Me.CtlSerial2 = New ZNET.Controlli.ctlSerial()
            Me.CtlSerial1 = New ZNET.Controlli.ctlSerial()
            Me.CtlSerial0 = New ZNET.Controlli.ctlSerial()
            Me.CtlPortMapping2 = New ZNET.Controlli.ctlPortMapping()
            Me.CtlPortMapping4 = New ZNET.Controlli.ctlPortMapping()
            Me.CtlPortMapping3 = New ZNET.Controlli.ctlPortMapping()
            Me.CtlPortMapping1 = New ZNET.Controlli.ctlPortMapping()
            Me.CtlPortMapping0 = New ZNET.Controlli.ctlPortMapping()
            Me.ctlR_PASS_S = New ZNET.Controlli.ctlR_PASS_S()
            Me.ctlZ_PASS2S_RT = New ZNET.Controlli.ctlZ_PASS2S_RT()
            Me.ctlZ_TWS4_RT = New ZNET.Controlli.ctlZ_TWS4_RT()
            Me.ctlTWS4_IO = New ZNET.Controlli.ctlTWS4_IO()
            Me.ctlZ_PASS2S_2 = New ZNET.Controlli.ctlZ_PASS2S_2()
            Me.TC.SuspendLayout()
            Me.tpHardware.SuspendLayout()
            Me.gbUpsMode.SuspendLayout()
            Me.gbOperator.SuspendLayout()
            Me.gbFwRelease.SuspendLayout()
            Me.gbWebServer.SuspendLayout()
            CType(Me.txtWebServerHttpsPort, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.txtWebServerHttpUserPort, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.txtWebServerPort, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.gbFileTransfer.SuspendLayout()
            CType(Me.txtSftpPort, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.txtFtpPort, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.gbNetworkRedundancy.SuspendLayout()
            Me.gbNetwork.SuspendLayout()
            Me.gbAddress.SuspendLayout()
            Me.gb2Address.SuspendLayout()
            Me.gbWarning.SuspendLayout()
            Me.gbStraton.SuspendLayout()
            CType(Me.udSlaveAddressTCP, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.txtStratonPort, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.gbOther.SuspendLayout()
            Me.gbWatchdog.SuspendLayout()
            CType(Me.txtWatchdogTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.gbVPN.SuspendLayout()
            Me.gbOpenVpnClient.SuspendLayout()
            Me.gbVpnBox.SuspendLayout()
            Me.gbPPP.SuspendLayout()
            Me.gbNTP.SuspendLayout()
            CType(Me.pbCPU, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.gbTarget.SuspendLayout()
            Me.tpDDNS.SuspendLayout()
            Me.tpSerial.SuspendLayout()
            Me.tpParam.SuspendLayout()
            Me.gbWebUserGuest.SuspendLayout()
            Me.gbWebUser.SuspendLayout()
            Me.gbWebAdmin.SuspendLayout()
            Me.gbFTP.SuspendLayout()
            Me.tpRouter.SuspendLayout()
            Me.gbDHCP.SuspendLayout()
            CType(Me.txtDhcpLeaseTime, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.gbRouterGenerali.SuspendLayout()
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
            Me.TC.Controls.Add(Me.tpDDNS)
            Me.TC.Controls.Add(Me.tpSerial)
            Me.TC.Controls.Add(Me.tpParam)
            Me.TC.Controls.Add(Me.tpRouter)
            Me.TC.Controls.Add(Me.tpIO)
            resources.ApplyResources(Me.TC, "TC")
            Me.TC.Name = "TC"
            Me.TC.SelectedIndex = 0
            '
            'tpHardware
            '
            resources.ApplyResources(Me.tpHardware, "tpHardware")
            Me.tpHardware.Controls.Add(Me.gbUpsMode)
            Me.tpHardware.Controls.Add(Me.gbOperator)
            Me.tpHardware.Controls.Add(Me.gbFwRelease)
            Me.tpHardware.Controls.Add(Me.gbWebServer)
            Me.tpHardware.Controls.Add(Me.gbFileTransfer)
            Me.tpHardware.Controls.Add(Me.btnLeggiConfig)
            Me.tpHardware.Controls.Add(Me.gbNetworkRedundancy)
            Me.tpHardware.Controls.Add(Me.gbNetwork)
            Me.tpHardware.Controls.Add(Me.gbWarning)
            Me.tpHardware.Controls.Add(Me.gbStraton)
            Me.tpHardware.Controls.Add(Me.gbOther)
            Me.tpHardware.Controls.Add(Me.gbWatchdog)
            Me.tpHardware.Controls.Add(Me.gbVPN)
            Me.tpHardware.Controls.Add(Me.gbPPP)
            Me.tpHardware.Controls.Add(Me.gbNTP)
            Me.tpHardware.Controls.Add(Me.pbCPU)
            Me.tpHardware.Controls.Add(Me.btnInviaConfig)
            Me.tpHardware.Controls.Add(Me.gbTarget)
            Me.tpHardware.Name = "tpHardware"
            Me.tpHardware.Tag = "Guida/Manuali/ConfCPU.htm"
            '
            'gbUpsMode
            '
            Me.gbUpsMode.Controls.Add(Me.cmbUpsMode)
            Me.gbUpsMode.Controls.Add(Me.lbUpsMode)
            resources.ApplyResources(Me.gbUpsMode, "gbUpsMode")
            Me.gbUpsMode.Name = "gbUpsMode"
            Me.gbUpsMode.TabStop = False
            '
            'cmbUpsMode
            '
            Me.cmbUpsMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            resources.ApplyResources(Me.cmbUpsMode, "cmbUpsMode")
            Me.cmbUpsMode.Name = "cmbUpsMode"
            '
            'lbUpsMode
            '
            resources.ApplyResources(Me.lbUpsMode, "lbUpsMode")
            Me.lbUpsMode.Name = "lbUpsMode"
            '
            'gbOperator
            '
            Me.gbOperator.Controls.Add(Me.txtOperatorName)
            Me.gbOperator.Controls.Add(Me.txtOperatorMode)
            Me.gbOperator.Controls.Add(Me.lblOperatorName)
            Me.gbOperator.Controls.Add(Me.lblOperatorMode)
            resources.ApplyResources(Me.gbOperator, "gbOperator")
            Me.gbOperator.Name = "gbOperator"
            Me.gbOperator.TabStop = False
            '
            'txtOperatorName
            '
            Me.txtOperatorName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            resources.ApplyResources(Me.txtOperatorName, "txtOperatorName")
            Me.txtOperatorName.Name = "txtOperatorName"
            '
            'txtOperatorMode
            '
            Me.txtOperatorMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            resources.ApplyResources(Me.txtOperatorMode, "txtOperatorMode")
            Me.txtOperatorMode.Name = "txtOperatorMode"
            '
            'lblOperatorName
            '
            resources.ApplyResources(Me.lblOperatorName, "lblOperatorName")
            Me.lblOperatorName.Name = "lblOperatorName"
            '
            'lblOperatorMode
            '
            resources.ApplyResources(Me.lblOperatorMode, "lblOperatorMode")
            Me.lblOperatorMode.Name = "lblOperatorMode"
            '
            'gbFwRelease
            '
            Me.gbFwRelease.Controls.Add(Me.lblFwRelease)
            resources.ApplyResources(Me.gbFwRelease, "gbFwRelease")
            Me.gbFwRelease.Name = "gbFwRelease"
            Me.gbFwRelease.TabStop = False
            '
            'lblFwRelease
            '
            resources.ApplyResources(Me.lblFwRelease, "lblFwRelease")
            Me.lblFwRelease.Name = "lblFwRelease"
            '
            'gbWebServer
            '
            Me.gbWebServer.Controls.Add(Me.txtWebServerHttpsPort)
            Me.gbWebServer.Controls.Add(Me.lblWebServerHttpsPort)
            Me.gbWebServer.Controls.Add(Me.txtWebServerHttpUserPort)
            Me.gbWebServer.Controls.Add(Me.lblWebServerHttpUserPort)
            Me.gbWebServer.Controls.Add(Me.txtWebServerPort)
            Me.gbWebServer.Controls.Add(Me.lblWebServerPort)
            Me.gbWebServer.Controls.Add(Me.cmbWebServerProtocol)
            Me.gbWebServer.Controls.Add(Me.lblWebServerProtocol)
            resources.ApplyResources(Me.gbWebServer, "gbWebServer")
            Me.gbWebServer.Name = "gbWebServer"
            Me.gbWebServer.TabStop = False
            '
            'txtWebServerHttpsPort
            '
            resources.ApplyResources(Me.txtWebServerHttpsPort, "txtWebServerHttpsPort")
            Me.txtWebServerHttpsPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
            Me.txtWebServerHttpsPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
            Me.txtWebServerHttpsPort.Name = "txtWebServerHttpsPort"
            Me.txtWebServerHttpsPort.Value = New Decimal(New Integer() {443, 0, 0, 0})
            '
            'lblWebServerHttpsPort
            '
            resources.ApplyResources(Me.lblWebServerHttpsPort, "lblWebServerHttpsPort")
            Me.lblWebServerHttpsPort.Name = "lblWebServerHttpsPort"
            '
            'txtWebServerHttpUserPort
            '
            resources.ApplyResources(Me.txtWebServerHttpUserPort, "txtWebServerHttpUserPort")
            Me.txtWebServerHttpUserPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
            Me.txtWebServerHttpUserPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
            Me.txtWebServerHttpUserPort.Name = "txtWebServerHttpUserPort"
            Me.txtWebServerHttpUserPort.Value = New Decimal(New Integer() {80, 0, 0, 0})
            '
            'lblWebServerHttpUserPort
            '
            resources.ApplyResources(Me.lblWebServerHttpUserPort, "lblWebServerHttpUserPort")
            Me.lblWebServerHttpUserPort.Name = "lblWebServerHttpUserPort"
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
            'cmbWebServerProtocol
            '
            Me.cmbWebServerProtocol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            resources.ApplyResources(Me.cmbWebServerProtocol, "cmbWebServerProtocol")
            Me.cmbWebServerProtocol.FormattingEnabled = True
            Me.cmbWebServerProtocol.Name = "cmbWebServerProtocol"
            '
            'lblWebServerProtocol
            '
            resources.ApplyResources(Me.lblWebServerProtocol, "lblWebServerProtocol")
            Me.lblWebServerProtocol.Name = "lblWebServerProtocol"
            '
            'gbFileTransfer
            '
            Me.gbFileTransfer.Controls.Add(Me.txtSftpPort)
            Me.gbFileTransfer.Controls.Add(Me.lblSftpPort)
            Me.gbFileTransfer.Controls.Add(Me.txtFtpPort)
            Me.gbFileTransfer.Controls.Add(Me.lblFtpPort)
            Me.gbFileTransfer.Controls.Add(Me.cmbFileTransferProtocol)
            Me.gbFileTransfer.Controls.Add(Me.lblFileTransferProtocol)
            resources.ApplyResources(Me.gbFileTransfer, "gbFileTransfer")
            Me.gbFileTransfer.Name = "gbFileTransfer"
            Me.gbFileTransfer.TabStop = False
            '
            'txtSftpPort
            '
            resources.ApplyResources(Me.txtSftpPort, "txtSftpPort")
            Me.txtSftpPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
            Me.txtSftpPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
            Me.txtSftpPort.Name = "txtSftpPort"
            Me.txtSftpPort.Value = New Decimal(New Integer() {8080, 0, 0, 0})
            '
            'lblSftpPort
            '
            resources.ApplyResources(Me.lblSftpPort, "lblSftpPort")
            Me.lblSftpPort.Name = "lblSftpPort"
            '
            'txtFtpPort
            '
            resources.ApplyResources(Me.txtFtpPort, "txtFtpPort")
            Me.txtFtpPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
            Me.txtFtpPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
            Me.txtFtpPort.Name = "txtFtpPort"
            Me.txtFtpPort.Value = New Decimal(New Integer() {8080, 0, 0, 0})
            '
            'lblFtpPort
            '
            resources.ApplyResources(Me.lblFtpPort, "lblFtpPort")
            Me.lblFtpPort.Name = "lblFtpPort"
            '
            'cmbFileTransferProtocol
            '
            Me.cmbFileTransferProtocol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            resources.ApplyResources(Me.cmbFileTransferProtocol, "cmbFileTransferProtocol")
            Me.cmbFileTransferProtocol.FormattingEnabled = True
            Me.cmbFileTransferProtocol.Name = "cmbFileTransferProtocol"
            '
            'lblFileTransferProtocol
            '
            resources.ApplyResources(Me.lblFileTransferProtocol, "lblFileTransferProtocol")
            Me.lblFileTransferProtocol.Name = "lblFileTransferProtocol"
            '
            'btnLeggiConfig
            '
            Me.btnLeggiConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
            resources.ApplyResources(Me.btnLeggiConfig, "btnLeggiConfig")
            Me.btnLeggiConfig.Name = "btnLeggiConfig"
            '
            'gbNetworkRedundancy
            '
            Me.gbNetworkRedundancy.Controls.Add(Me.txtNpPingTest)
            Me.gbNetworkRedundancy.Controls.Add(Me.lblNRPingTest)
            Me.gbNetworkRedundancy.Controls.Add(Me.lblEnableNetworkRedundancy)
            Me.gbNetworkRedundancy.Controls.Add(Me.chkNetworkRedundancy)
            resources.ApplyResources(Me.gbNetworkRedundancy, "gbNetworkRedundancy")
            Me.gbNetworkRedundancy.Name = "gbNetworkRedundancy"
            Me.gbNetworkRedundancy.TabStop = False
            '
            'txtNpPingTest
            '
            resources.ApplyResources(Me.txtNpPingTest, "txtNpPingTest")
            Me.txtNpPingTest.Name = "txtNpPingTest"
            Me.txtNpPingTest.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
            Me.txtNpPingTest.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
            Me.txtNpPingTest.RegExType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
            '
            'lblNRPingTest
            '
            resources.ApplyResources(Me.lblNRPingTest, "lblNRPingTest")
            Me.lblNRPingTest.Name = "lblNRPingTest"
            '
            'lblEnableNetworkRedundancy
            '
            resources.ApplyResources(Me.lblEnableNetworkRedundancy, "lblEnableNetworkRedundancy")
            Me.lblEnableNetworkRedundancy.Name = "lblEnableNetworkRedundancy"
            '
            'chkNetworkRedundancy
            '
            resources.ApplyResources(Me.chkNetworkRedundancy, "chkNetworkRedundancy")
            Me.chkNetworkRedundancy.Checked = True
            Me.chkNetworkRedundancy.CheckState = System.Windows.Forms.CheckState.Checked
            Me.chkNetworkRedundancy.Name = "chkNetworkRedundancy"
            Me.chkNetworkRedundancy.UseVisualStyleBackColor = True
            '
            'gbNetwork
            '
            Me.gbNetwork.Controls.Add(Me.cmbDnsMode)
            Me.gbNetwork.Controls.Add(Me.lblDnsMode)
            Me.gbNetwork.Controls.Add(Me.cmbModoEthernet)
            Me.gbNetwork.Controls.Add(Me.lblModoEthernet)
            Me.gbNetwork.Controls.Add(Me.lblDiscovery)
            Me.gbNetwork.Controls.Add(Me.chkDiscovery)
            Me.gbNetwork.Controls.Add(Me.txtDNS)
            Me.gbNetwork.Controls.Add(Me.gbAddress)
            Me.gbNetwork.Controls.Add(Me.txtGateway)
            Me.gbNetwork.Controls.Add(Me.lblDNS)
            Me.gbNetwork.Controls.Add(Me.gb2Address)
            Me.gbNetwork.Controls.Add(Me.lblGateway)
            resources.ApplyResources(Me.gbNetwork, "gbNetwork")
            Me.gbNetwork.Name = "gbNetwork"
            Me.gbNetwork.TabStop = False
            '
            'cmbDnsMode
            '
            Me.cmbDnsMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            resources.ApplyResources(Me.cmbDnsMode, "cmbDnsMode")
            Me.cmbDnsMode.FormattingEnabled = True
            Me.cmbDnsMode.Name = "cmbDnsMode"
            '
            'lblDnsMode
            '
            resources.ApplyResources(Me.lblDnsMode, "lblDnsMode")
            Me.lblDnsMode.Name = "lblDnsMode"
            '
            'cmbModoEthernet
            '
            Me.cmbModoEthernet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            resources.ApplyResources(Me.cmbModoEthernet, "cmbModoEthernet")
            Me.cmbModoEthernet.FormattingEnabled = True
            Me.cmbModoEthernet.Name = "cmbModoEthernet"
            '
            'lblModoEthernet
            '
            resources.ApplyResources(Me.lblModoEthernet, "lblModoEthernet")
            Me.lblModoEthernet.Name = "lblModoEthernet"
            '
            'lblDiscovery
            '
            resources.ApplyResources(Me.lblDiscovery, "lblDiscovery")
            Me.lblDiscovery.Name = "lblDiscovery"
            '
            'chkDiscovery
            '
            resources.ApplyResources(Me.chkDiscovery, "chkDiscovery")
            Me.chkDiscovery.Checked = True
            Me.chkDiscovery.CheckState = System.Windows.Forms.CheckState.Checked
            Me.chkDiscovery.Name = "chkDiscovery"
            Me.chkDiscovery.UseVisualStyleBackColor = True
            '
            'txtDNS
            '
            resources.ApplyResources(Me.txtDNS, "txtDNS")
            Me.txtDNS.Name = "txtDNS"
            Me.txtDNS.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
            Me.txtDNS.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
            Me.txtDNS.RegExType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
            '
            'gbAddress
            '
            Me.gbAddress.Controls.Add(Me.lblDhcp1)
            Me.gbAddress.Controls.Add(Me.chkDhcp1)
            Me.gbAddress.Controls.Add(Me.txtNetmask)
            Me.gbAddress.Controls.Add(Me.lblNetmask)
            Me.gbAddress.Controls.Add(Me.txtAddress)
            Me.gbAddress.Controls.Add(Me.lblAddress)
            resources.ApplyResources(Me.gbAddress, "gbAddress")
            Me.gbAddress.Name = "gbAddress"
            Me.gbAddress.TabStop = False
            '
            'lblDhcp1
            '
            resources.ApplyResources(Me.lblDhcp1, "lblDhcp1")
            Me.lblDhcp1.Name = "lblDhcp1"
            '
            'chkDhcp1
            '
            resources.ApplyResources(Me.chkDhcp1, "chkDhcp1")
            Me.chkDhcp1.Checked = True
            Me.chkDhcp1.CheckState = System.Windows.Forms.CheckState.Checked
            Me.chkDhcp1.Name = "chkDhcp1"
            Me.chkDhcp1.UseVisualStyleBackColor = True
            '
            'txtNetmask
            '
            resources.ApplyResources(Me.txtNetmask, "txtNetmask")
            Me.txtNetmask.Name = "txtNetmask"
            Me.txtNetmask.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
            Me.txtNetmask.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
            Me.txtNetmask.RegExType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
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
            Me.txtAddress.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
            Me.txtAddress.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
            Me.txtAddress.RegExType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
            '
            'lblAddress
            '
            resources.ApplyResources(Me.lblAddress, "lblAddress")
            Me.lblAddress.Name = "lblAddress"
            '
            'txtGateway
            '
            resources.ApplyResources(Me.txtGateway, "txtGateway")
            Me.txtGateway.Name = "txtGateway"
            Me.txtGateway.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
            Me.txtGateway.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
            Me.txtGateway.RegExType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
            '
            'lblDNS
            '
            resources.ApplyResources(Me.lblDNS, "lblDNS")
            Me.lblDNS.Name = "lblDNS"
            '
            'gb2Address
            '
            Me.gb2Address.Controls.Add(Me.lblDhcp2)
            Me.gb2Address.Controls.Add(Me.chkDhcp2)
            Me.gb2Address.Controls.Add(Me.txtNetmask2)
            Me.gb2Address.Controls.Add(Me.lblNetmask2)
            Me.gb2Address.Controls.Add(Me.txtAddress2)
            Me.gb2Address.Controls.Add(Me.lblAddress2)
            Me.gb2Address.Controls.Add(Me.lbl2AddressEnable)
            Me.gb2Address.Controls.Add(Me.chk2AddressEnable)
            resources.ApplyResources(Me.gb2Address, "gb2Address")
            Me.gb2Address.Name = "gb2Address"
            Me.gb2Address.TabStop = False
            '
            'lblDhcp2
            '
            resources.ApplyResources(Me.lblDhcp2, "lblDhcp2")
            Me.lblDhcp2.Name = "lblDhcp2"
            '
            'chkDhcp2
            '
            resources.ApplyResources(Me.chkDhcp2, "chkDhcp2")
            Me.chkDhcp2.Checked = True
            Me.chkDhcp2.CheckState = System.Windows.Forms.CheckState.Checked
            Me.chkDhcp2.Name = "chkDhcp2"
            Me.chkDhcp2.UseVisualStyleBackColor = True
            '
            'txtNetmask2
            '
            resources.ApplyResources(Me.txtNetmask2, "txtNetmask2")
            Me.txtNetmask2.Name = "txtNetmask2"
            Me.txtNetmask2.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
            Me.txtNetmask2.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
            Me.txtNetmask2.RegExType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
            '
            'lblNetmask2
            '
            resources.ApplyResources(Me.lblNetmask2, "lblNetmask2")
            Me.lblNetmask2.Name = "lblNetmask2"
            '
            'txtAddress2
            '
            resources.ApplyResources(Me.txtAddress2, "txtAddress2")
            Me.txtAddress2.Name = "txtAddress2"
            Me.txtAddress2.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
            Me.txtAddress2.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
            Me.txtAddress2.RegExType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
            '
            'lblAddress2
            '
            resources.ApplyResources(Me.lblAddress2, "lblAddress2")
            Me.lblAddress2.Name = "lblAddress2"
            '
            'lbl2AddressEnable
            '
            resources.ApplyResources(Me.lbl2AddressEnable, "lbl2AddressEnable")
            Me.lbl2AddressEnable.Name = "lbl2AddressEnable"
            '
            'chk2AddressEnable
            '
            resources.ApplyResources(Me.chk2AddressEnable, "chk2AddressEnable")
            Me.chk2AddressEnable.Checked = True
            Me.chk2AddressEnable.CheckState = System.Windows.Forms.CheckState.Checked
            Me.chk2AddressEnable.Name = "chk2AddressEnable"
            Me.chk2AddressEnable.UseVisualStyleBackColor = True
            '
            'lblGateway
            '
            resources.ApplyResources(Me.lblGateway, "lblGateway")
            Me.lblGateway.Name = "lblGateway"
            '
            'gbWarning
            '
            Me.gbWarning.Controls.Add(Me.lblWarning)
            resources.ApplyResources(Me.gbWarning, "gbWarning")
            Me.gbWarning.Name = "gbWarning"
            Me.gbWarning.TabStop = False
            '
            'lblWarning
            '
            resources.ApplyResources(Me.lblWarning, "lblWarning")
            Me.lblWarning.ForeColor = System.Drawing.Color.Red
            Me.lblWarning.Name = "lblWarning"
            '
            'gbStraton
            '
            Me.gbStraton.Controls.Add(Me.cmbSharedMemorySize)
            Me.gbStraton.Controls.Add(Me.lblSharedMemorySize)
            Me.gbStraton.Controls.Add(Me.lblSharedMemoryEnabled)
            Me.gbStraton.Controls.Add(Me.cmbModbusWritePeriodic)
            Me.gbStraton.Controls.Add(Me.lblModbusWritePeriodic)
            Me.gbStraton.Controls.Add(Me.chkSharedMemoryEnabled)
            Me.gbStraton.Controls.Add(Me.txtRedundancyAddress)
            Me.gbStraton.Controls.Add(Me.lblRedundancyEnable)
            Me.gbStraton.Controls.Add(Me.lblSlaveAddressTCP)
            Me.gbStraton.Controls.Add(Me.lblRedundancyAddress)
            Me.gbStraton.Controls.Add(Me.chkRedundancyEnable)
            Me.gbStraton.Controls.Add(Me.udSlaveAddressTCP)
            Me.gbStraton.Controls.Add(Me.txtStratonPort)
            Me.gbStraton.Controls.Add(Me.lblStratonPort)
            resources.ApplyResources(Me.gbStraton, "gbStraton")
            Me.gbStraton.Name = "gbStraton"
            Me.gbStraton.TabStop = False
            '
            'cmbSharedMemorySize
            '
            Me.cmbSharedMemorySize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            resources.ApplyResources(Me.cmbSharedMemorySize, "cmbSharedMemorySize")
            Me.cmbSharedMemorySize.Name = "cmbSharedMemorySize"
            '
            'lblSharedMemorySize
            '
            resources.ApplyResources(Me.lblSharedMemorySize, "lblSharedMemorySize")
            Me.lblSharedMemorySize.Name = "lblSharedMemorySize"
            '
            'lblSharedMemoryEnabled
            '
            resources.ApplyResources(Me.lblSharedMemoryEnabled, "lblSharedMemoryEnabled")
            Me.lblSharedMemoryEnabled.Name = "lblSharedMemoryEnabled"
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
            'chkSharedMemoryEnabled
            '
            resources.ApplyResources(Me.chkSharedMemoryEnabled, "chkSharedMemoryEnabled")
            Me.chkSharedMemoryEnabled.Checked = True
            Me.chkSharedMemoryEnabled.CheckState = System.Windows.Forms.CheckState.Checked
            Me.chkSharedMemoryEnabled.Name = "chkSharedMemoryEnabled"
            Me.chkSharedMemoryEnabled.UseVisualStyleBackColor = True
            '
            'txtRedundancyAddress
            '
            resources.ApplyResources(Me.txtRedundancyAddress, "txtRedundancyAddress")
            Me.txtRedundancyAddress.Name = "txtRedundancyAddress"
            Me.txtRedundancyAddress.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
            Me.txtRedundancyAddress.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
            Me.txtRedundancyAddress.RegExType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
            '
            'lblRedundancyEnable
            '
            resources.ApplyResources(Me.lblRedundancyEnable, "lblRedundancyEnable")
            Me.lblRedundancyEnable.Name = "lblRedundancyEnable"
            '
            'lblSlaveAddressTCP
            '
            resources.ApplyResources(Me.lblSlaveAddressTCP, "lblSlaveAddressTCP")
            Me.lblSlaveAddressTCP.Name = "lblSlaveAddressTCP"
            '
            'lblRedundancyAddress
            '
            resources.ApplyResources(Me.lblRedundancyAddress, "lblRedundancyAddress")
            Me.lblRedundancyAddress.Name = "lblRedundancyAddress"
            '
            'chkRedundancyEnable
            '
            resources.ApplyResources(Me.chkRedundancyEnable, "chkRedundancyEnable")
            Me.chkRedundancyEnable.Checked = True
            Me.chkRedundancyEnable.CheckState = System.Windows.Forms.CheckState.Checked
            Me.chkRedundancyEnable.Name = "chkRedundancyEnable"
            Me.chkRedundancyEnable.UseVisualStyleBackColor = True
            '
            'udSlaveAddressTCP
            '
            resources.ApplyResources(Me.udSlaveAddressTCP, "udSlaveAddressTCP")
            Me.udSlaveAddressTCP.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
            Me.udSlaveAddressTCP.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
            Me.udSlaveAddressTCP.Name = "udSlaveAddressTCP"
            Me.udSlaveAddressTCP.Value = New Decimal(New Integer() {1, 0, 0, 0})
            '
            'txtStratonPort
            '
            resources.ApplyResources(Me.txtStratonPort, "txtStratonPort")
            Me.txtStratonPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
            Me.txtStratonPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
            Me.txtStratonPort.Name = "txtStratonPort"
            Me.txtStratonPort.Value = New Decimal(New Integer() {80, 0, 0, 0})
            '
            'lblStratonPort
            '
            resources.ApplyResources(Me.lblStratonPort, "lblStratonPort")
            Me.lblStratonPort.Name = "lblStratonPort"
            '
            'gbOther
            '
            Me.gbOther.Controls.Add(Me.lblLogFolderShared)
            Me.gbOther.Controls.Add(Me.chkLogFolderShared)
            Me.gbOther.Controls.Add(Me.lblLogEnabled)
            Me.gbOther.Controls.Add(Me.chkLogEnable)
            resources.ApplyResources(Me.gbOther, "gbOther")
            Me.gbOther.Name = "gbOther"
            Me.gbOther.TabStop = False
            '
            'lblLogFolderShared
            '
            resources.ApplyResources(Me.lblLogFolderShared, "lblLogFolderShared")
            Me.lblLogFolderShared.Name = "lblLogFolderShared"
            '
            'chkLogFolderShared
            '
            resources.ApplyResources(Me.chkLogFolderShared, "chkLogFolderShared")
            Me.chkLogFolderShared.Checked = True
            Me.chkLogFolderShared.CheckState = System.Windows.Forms.CheckState.Checked
            Me.chkLogFolderShared.Name = "chkLogFolderShared"
            Me.chkLogFolderShared.UseVisualStyleBackColor = True
            '
            'lblLogEnabled
            '
            resources.ApplyResources(Me.lblLogEnabled, "lblLogEnabled")
            Me.lblLogEnabled.Name = "lblLogEnabled"
            '
            'chkLogEnable
            '
            resources.ApplyResources(Me.chkLogEnable, "chkLogEnable")
            Me.chkLogEnable.Checked = True
            Me.chkLogEnable.CheckState = System.Windows.Forms.CheckState.Checked
            Me.chkLogEnable.Name = "chkLogEnable"
            Me.chkLogEnable.UseVisualStyleBackColor = True
            '
            'gbWatchdog
            '
            Me.gbWatchdog.Controls.Add(Me.txtWatchdogTimeout)
            Me.gbWatchdog.Controls.Add(Me.lblWatchdogTimeout)
            Me.gbWatchdog.Controls.Add(Me.lblWatchdogEnabled)
            Me.gbWatchdog.Controls.Add(Me.chkWatchdog)
            resources.ApplyResources(Me.gbWatchdog, "gbWatchdog")
            Me.gbWatchdog.Name = "gbWatchdog"
            Me.gbWatchdog.TabStop = False
            '
            'txtWatchdogTimeout
            '
            resources.ApplyResources(Me.txtWatchdogTimeout, "txtWatchdogTimeout")
            Me.txtWatchdogTimeout.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
            Me.txtWatchdogTimeout.Minimum = New Decimal(New Integer() {30, 0, 0, 0})
            Me.txtWatchdogTimeout.Name = "txtWatchdogTimeout"
            Me.txtWatchdogTimeout.Value = New Decimal(New Integer() {60, 0, 0, 0})
            '
            'lblWatchdogTimeout
            '
            resources.ApplyResources(Me.lblWatchdogTimeout, "lblWatchdogTimeout")
            Me.lblWatchdogTimeout.Name = "lblWatchdogTimeout"
            '
            'lblWatchdogEnabled
            '
            resources.ApplyResources(Me.lblWatchdogEnabled, "lblWatchdogEnabled")
            Me.lblWatchdogEnabled.Name = "lblWatchdogEnabled"
            '
            'chkWatchdog
            '
            resources.ApplyResources(Me.chkWatchdog, "chkWatchdog")
            Me.chkWatchdog.Checked = True
            Me.chkWatchdog.CheckState = System.Windows.Forms.CheckState.Checked
            Me.chkWatchdog.Name = "chkWatchdog"
            Me.chkWatchdog.UseVisualStyleBackColor = True
            '
            'gbVPN
            '
            Me.gbVPN.Controls.Add(Me.gbOpenVpnClient)
            Me.gbVPN.Controls.Add(Me.gbVpnBox)
            Me.gbVPN.Controls.Add(Me.cmbVpnMode)
            Me.gbVPN.Controls.Add(Me.lblVPNIsServer)
            resources.ApplyResources(Me.gbVPN, "gbVPN")
            Me.gbVPN.Name = "gbVPN"
            Me.gbVPN.TabStop = False
            '
            'gbOpenVpnClient
            '
            Me.gbOpenVpnClient.Controls.Add(Me.lblNotaVpn)
            Me.gbOpenVpnClient.Controls.Add(Me.btnFileAggiuntivo)
            Me.gbOpenVpnClient.Controls.Add(Me.lblFileAggiuntivo)
            Me.gbOpenVpnClient.Controls.Add(Me.lblFileAggiuntivoLbl)
            Me.gbOpenVpnClient.Controls.Add(Me.lblConfigurazioneLbl)
            Me.gbOpenVpnClient.Controls.Add(Me.lblConfigurazione)
            Me.gbOpenVpnClient.Controls.Add(Me.btnConfigurazione)
            Me.gbOpenVpnClient.Controls.Add(Me.chkVPNEnable)
            Me.gbOpenVpnClient.Controls.Add(Me.lblVPNEnable)
            Me.gbOpenVpnClient.Controls.Add(Me.btnChiaveClient)
            Me.gbOpenVpnClient.Controls.Add(Me.lblChiaveClient)
            Me.gbOpenVpnClient.Controls.Add(Me.btnCertificatoClient)
            Me.gbOpenVpnClient.Controls.Add(Me.lblChiaveClientLbl)
            Me.gbOpenVpnClient.Controls.Add(Me.lblCertificatoCALbl)
            Me.gbOpenVpnClient.Controls.Add(Me.lblCertificatoClient)
            Me.gbOpenVpnClient.Controls.Add(Me.lblCertificatoCA)
            Me.gbOpenVpnClient.Controls.Add(Me.lblCertificatoClientLbl)
            Me.gbOpenVpnClient.Controls.Add(Me.btnCertificatoCA)
            resources.ApplyResources(Me.gbOpenVpnClient, "gbOpenVpnClient")
            Me.gbOpenVpnClient.Name = "gbOpenVpnClient"
            Me.gbOpenVpnClient.TabStop = False
            '
            'lblNotaVpn
            '
            Me.lblNotaVpn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            resources.ApplyResources(Me.lblNotaVpn, "lblNotaVpn")
            Me.lblNotaVpn.ForeColor = System.Drawing.Color.Blue
            Me.lblNotaVpn.Name = "lblNotaVpn"
            '
            'btnFileAggiuntivo
            '
            resources.ApplyResources(Me.btnFileAggiuntivo, "btnFileAggiuntivo")
            Me.ZnetImageList1.SetImageList(Me.btnFileAggiuntivo, CType(resources.GetObject("btnFileAggiuntivo.ImageList"), Boolean))
            Me.btnFileAggiuntivo.Name = "btnFileAggiuntivo"
            Me.btnFileAggiuntivo.UseVisualStyleBackColor = True
            '
            'lblFileAggiuntivo
            '
            Me.lblFileAggiuntivo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            resources.ApplyResources(Me.lblFileAggiuntivo, "lblFileAggiuntivo")
            Me.lblFileAggiuntivo.ForeColor = System.Drawing.Color.Blue
            Me.lblFileAggiuntivo.Name = "lblFileAggiuntivo"
            '
            'lblFileAggiuntivoLbl
            '
            resources.ApplyResources(Me.lblFileAggiuntivoLbl, "lblFileAggiuntivoLbl")
            Me.lblFileAggiuntivoLbl.Name = "lblFileAggiuntivoLbl"
            '
            'lblConfigurazioneLbl
            '
            resources.ApplyResources(Me.lblConfigurazioneLbl, "lblConfigurazioneLbl")
            Me.lblConfigurazioneLbl.Name = "lblConfigurazioneLbl"
            '
            'lblConfigurazione
            '
            Me.lblConfigurazione.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            resources.ApplyResources(Me.lblConfigurazione, "lblConfigurazione")
            Me.lblConfigurazione.ForeColor = System.Drawing.Color.Blue
            Me.lblConfigurazione.Name = "lblConfigurazione"
            '
            'btnConfigurazione
            '
            resources.ApplyResources(Me.btnConfigurazione, "btnConfigurazione")
            Me.ZnetImageList1.SetImageList(Me.btnConfigurazione, CType(resources.GetObject("btnConfigurazione.ImageList"), Boolean))
            Me.btnConfigurazione.Name = "btnConfigurazione"
            Me.btnConfigurazione.UseVisualStyleBackColor = True
            '
            'chkVPNEnable
            '
            resources.ApplyResources(Me.chkVPNEnable, "chkVPNEnable")
            Me.chkVPNEnable.Checked = True
            Me.chkVPNEnable.CheckState = System.Windows.Forms.CheckState.Checked
            Me.chkVPNEnable.Name = "chkVPNEnable"
            Me.chkVPNEnable.UseVisualStyleBackColor = True
            '
            'lblVPNEnable
            '
            resources.ApplyResources(Me.lblVPNEnable, "lblVPNEnable")
            Me.lblVPNEnable.Name = "lblVPNEnable"
            '
            'btnChiaveClient
            '
            resources.ApplyResources(Me.btnChiaveClient, "btnChiaveClient")
            Me.ZnetImageList1.SetImageList(Me.btnChiaveClient, CType(resources.GetObject("btnChiaveClient.ImageList"), Boolean))
            Me.btnChiaveClient.Name = "btnChiaveClient"
            Me.btnChiaveClient.UseVisualStyleBackColor = True
            '
            'lblChiaveClient
            '
            Me.lblChiaveClient.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            resources.ApplyResources(Me.lblChiaveClient, "lblChiaveClient")
            Me.lblChiaveClient.ForeColor = System.Drawing.Color.Blue
            Me.lblChiaveClient.Name = "lblChiaveClient"
            '
            'btnCertificatoClient
            '
            resources.ApplyResources(Me.btnCertificatoClient, "btnCertificatoClient")
            Me.ZnetImageList1.SetImageList(Me.btnCertificatoClient, CType(resources.GetObject("btnCertificatoClient.ImageList"), Boolean))
            Me.btnCertificatoClient.Name = "btnCertificatoClient"
            Me.btnCertificatoClient.UseVisualStyleBackColor = True
            '
            'lblChiaveClientLbl
            '
            resources.ApplyResources(Me.lblChiaveClientLbl, "lblChiaveClientLbl")
            Me.lblChiaveClientLbl.Name = "lblChiaveClientLbl"
            '
            'lblCertificatoCALbl
            '
            resources.ApplyResources(Me.lblCertificatoCALbl, "lblCertificatoCALbl")
            Me.lblCertificatoCALbl.Name = "lblCertificatoCALbl"
            '
            'lblCertificatoClient
            '
            Me.lblCertificatoClient.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            resources.ApplyResources(Me.lblCertificatoClient, "lblCertificatoClient")
            Me.lblCertificatoClient.ForeColor = System.Drawing.Color.Blue
            Me.lblCertificatoClient.Name = "lblCertificatoClient"
            '
            'lblCertificatoCA
            '
            Me.lblCertificatoCA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            resources.ApplyResources(Me.lblCertificatoCA, "lblCertificatoCA")
            Me.lblCertificatoCA.ForeColor = System.Drawing.Color.Blue
            Me.lblCertificatoCA.Name = "lblCertificatoCA"
            '
            'lblCertificatoClientLbl
            '
            resources.ApplyResources(Me.lblCertificatoClientLbl, "lblCertificatoClientLbl")
            Me.lblCertificatoClientLbl.Name = "lblCertificatoClientLbl"
            '
            'btnCertificatoCA
            '
            resources.ApplyResources(Me.btnCertificatoCA, "btnCertificatoCA")
            Me.ZnetImageList1.SetImageList(Me.btnCertificatoCA, CType(resources.GetObject("btnCertificatoCA.ImageList"), Boolean))
            Me.btnCertificatoCA.Name = "btnCertificatoCA"
            Me.btnCertificatoCA.UseVisualStyleBackColor = True
            '
            'gbVpnBox
            '
            Me.gbVpnBox.Controls.Add(Me.txtVpnBoxTagName)
            Me.gbVpnBox.Controls.Add(Me.lblVpnBoxTagName)
            Me.gbVpnBox.Controls.Add(Me.txtVpnBoxPassword)
            Me.gbVpnBox.Controls.Add(Me.lblVpnBoxPassword)
            Me.gbVpnBox.Controls.Add(Me.txtVpnBoxServer)
            Me.gbVpnBox.Controls.Add(Me.lblVpnBoxServer)
            Me.gbVpnBox.Controls.Add(Me.lblVpnBoxEnable)
            Me.gbVpnBox.Controls.Add(Me.chkVpnBoxEnable)
            resources.ApplyResources(Me.gbVpnBox, "gbVpnBox")
            Me.gbVpnBox.Name = "gbVpnBox"
            Me.gbVpnBox.TabStop = False
            '
            'txtVpnBoxTagName
            '
            resources.ApplyResources(Me.txtVpnBoxTagName, "txtVpnBoxTagName")
            Me.txtVpnBoxTagName.Name = "txtVpnBoxTagName"
            Me.txtVpnBoxTagName.Pattern = "^((\w{1,32}))$"
            Me.txtVpnBoxTagName.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Text
            Me.txtVpnBoxTagName.RegExType = Landador.RegularExpressions.RegExp.Patterns.Text
            '
            'lblVpnBoxTagName
            '
            resources.ApplyResources(Me.lblVpnBoxTagName, "lblVpnBoxTagName")
            Me.lblVpnBoxTagName.Name = "lblVpnBoxTagName"
            '
            'txtVpnBoxPassword
            '
            resources.ApplyResources(Me.txtVpnBoxPassword, "txtVpnBoxPassword")
            Me.txtVpnBoxPassword.Name = "txtVpnBoxPassword"
            Me.txtVpnBoxPassword.Pattern = "^((\w{1,32}))$"
            '
            'lblVpnBoxPassword
            '
            resources.ApplyResources(Me.lblVpnBoxPassword, "lblVpnBoxPassword")
            Me.lblVpnBoxPassword.Name = "lblVpnBoxPassword"
            '
            'txtVpnBoxServer
            '
            resources.ApplyResources(Me.txtVpnBoxServer, "txtVpnBoxServer")
            Me.txtVpnBoxServer.Name = "txtVpnBoxServer"
            Me.txtVpnBoxServer.Pattern = resources.GetString("txtVpnBoxServer.Pattern")
            Me.txtVpnBoxServer.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.HostOrIPAddress
            Me.txtVpnBoxServer.RegExType = Landador.RegularExpressions.RegExp.Patterns.HostOrIPAddress
            '
            'lblVpnBoxServer
            '
            resources.ApplyResources(Me.lblVpnBoxServer, "lblVpnBoxServer")
            Me.lblVpnBoxServer.Name = "lblVpnBoxServer"
            '
            'lblVpnBoxEnable
            '
            resources.ApplyResources(Me.lblVpnBoxEnable, "lblVpnBoxEnable")
            Me.lblVpnBoxEnable.Name = "lblVpnBoxEnable"
            '
            'chkVpnBoxEnable
            '
            resources.ApplyResources(Me.chkVpnBoxEnable, "chkVpnBoxEnable")
            Me.chkVpnBoxEnable.Checked = True
            Me.chkVpnBoxEnable.CheckState = System.Windows.Forms.CheckState.Checked
            Me.chkVpnBoxEnable.Name = "chkVpnBoxEnable"
            Me.chkVpnBoxEnable.UseVisualStyleBackColor = True
            '
            'cmbVpnMode
            '
            Me.cmbVpnMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            resources.ApplyResources(Me.cmbVpnMode, "cmbVpnMode")
            Me.cmbVpnMode.Name = "cmbVpnMode"
            '
            'lblVPNIsServer
            '
            resources.ApplyResources(Me.lblVPNIsServer, "lblVPNIsServer")
            Me.lblVPNIsServer.Name = "lblVPNIsServer"
            '
            'gbPPP
            '
            Me.gbPPP.Controls.Add(Me.cmbApnMode)
            Me.gbPPP.Controls.Add(Me.lblApnMode)
            Me.gbPPP.Controls.Add(Me.cmbPPPAutenticazione)
            Me.gbPPP.Controls.Add(Me.lblPPPAutenticazione)
            Me.gbPPP.Controls.Add(Me.txtTestPing)
            Me.gbPPP.Controls.Add(Me.lblTestPing)
            Me.gbPPP.Controls.Add(Me.txtPIN)
            Me.gbPPP.Controls.Add(Me.lblPIN)
            Me.gbPPP.Controls.Add(Me.txtPPPPasswordGprs)
            Me.gbPPP.Controls.Add(Me.lblPPPPasswordGprs)
            Me.gbPPP.Controls.Add(Me.cmbModemAvailable)
            Me.gbPPP.Controls.Add(Me.lblModemAvailable)
            Me.gbPPP.Controls.Add(Me.txtPPPUserGprs)
            Me.gbPPP.Controls.Add(Me.lblPPPUserGprs)
            Me.gbPPP.Controls.Add(Me.txtPPPGprsApn)
            Me.gbPPP.Controls.Add(Me.lblPPPGprsApn)
            Me.gbPPP.Controls.Add(Me.lblPPPEnable)
            Me.gbPPP.Controls.Add(Me.chkPPPEnable)
            resources.ApplyResources(Me.gbPPP, "gbPPP")
            Me.gbPPP.Name = "gbPPP"
            Me.gbPPP.TabStop = False
            '
            'cmbApnMode
            '
            Me.cmbApnMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            resources.ApplyResources(Me.cmbApnMode, "cmbApnMode")
            Me.cmbApnMode.FormattingEnabled = True
            Me.cmbApnMode.Name = "cmbApnMode"
            '
            'lblApnMode
            '
            resources.ApplyResources(Me.lblApnMode, "lblApnMode")
            Me.lblApnMode.Name = "lblApnMode"
            '
            'cmbPPPAutenticazione
            '
            Me.cmbPPPAutenticazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            resources.ApplyResources(Me.cmbPPPAutenticazione, "cmbPPPAutenticazione")
            Me.cmbPPPAutenticazione.FormattingEnabled = True
            Me.cmbPPPAutenticazione.Name = "cmbPPPAutenticazione"
            '
            'lblPPPAutenticazione
            '
            resources.ApplyResources(Me.lblPPPAutenticazione, "lblPPPAutenticazione")
            Me.lblPPPAutenticazione.Name = "lblPPPAutenticazione"
            '
            'txtTestPing
            '
            resources.ApplyResources(Me.txtTestPing, "txtTestPing")
            Me.txtTestPing.Name = "txtTestPing"
            Me.txtTestPing.Pattern = resources.GetString("txtTestPing.Pattern")
            Me.txtTestPing.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.HostOrIPAddress
            Me.txtTestPing.RegExType = Landador.RegularExpressions.RegExp.Patterns.HostOrIPAddress
            Me.txtTestPing.ZeroOrOne = True
            '
            'lblTestPing
            '
            resources.ApplyResources(Me.lblTestPing, "lblTestPing")
            Me.lblTestPing.Name = "lblTestPing"
            '
            'txtPIN
            '
            resources.ApplyResources(Me.txtPIN, "txtPIN")
            Me.txtPIN.Name = "txtPIN"
            Me.txtPIN.Pattern = "^[0-9]{4,6}$"
            '
            'lblPIN
            '
            resources.ApplyResources(Me.lblPIN, "lblPIN")
            Me.lblPIN.Name = "lblPIN"
            '
            'txtPPPPasswordGprs
            '
            resources.ApplyResources(Me.txtPPPPasswordGprs, "txtPPPPasswordGprs")
            Me.txtPPPPasswordGprs.Name = "txtPPPPasswordGprs"
            Me.txtPPPPasswordGprs.Pattern = "^((.{1,32}))$"
            Me.txtPPPPasswordGprs.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Text
            '
            'lblPPPPasswordGprs
            '
            resources.ApplyResources(Me.lblPPPPasswordGprs, "lblPPPPasswordGprs")
            Me.lblPPPPasswordGprs.Name = "lblPPPPasswordGprs"
            '
            'cmbModemAvailable
            '
            Me.cmbModemAvailable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            resources.ApplyResources(Me.cmbModemAvailable, "cmbModemAvailable")
            Me.cmbModemAvailable.FormattingEnabled = True
            Me.cmbModemAvailable.Name = "cmbModemAvailable"
            '
            'lblModemAvailable
            '
            resources.ApplyResources(Me.lblModemAvailable, "lblModemAvailable")
            Me.lblModemAvailable.Name = "lblModemAvailable"
            '
            'txtPPPUserGprs
            '
            resources.ApplyResources(Me.txtPPPUserGprs, "txtPPPUserGprs")
            Me.txtPPPUserGprs.Name = "txtPPPUserGprs"
            Me.txtPPPUserGprs.Pattern = "^((.{1,32}))$"
            Me.txtPPPUserGprs.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Text
            '
            'lblPPPUserGprs
            '
            resources.ApplyResources(Me.lblPPPUserGprs, "lblPPPUserGprs")
            Me.lblPPPUserGprs.Name = "lblPPPUserGprs"
            '
            'txtPPPGprsApn
            '
            resources.ApplyResources(Me.txtPPPGprsApn, "txtPPPGprsApn")
            Me.txtPPPGprsApn.Name = "txtPPPGprsApn"
            Me.txtPPPGprsApn.Pattern = "^([a-zA-Z0-9]){1,2}([a-zA-Z0-9]([a-zA-Z0-9\-]{0,60}[a-zA-Z0-9])?\.)*([a-zA-Z0-9]{2,6})?(:\d{1,5})?$"
            Me.txtPPPGprsApn.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.DomainName
            '
            'lblPPPGprsApn
            '
            resources.ApplyResources(Me.lblPPPGprsApn, "lblPPPGprsApn")
            Me.lblPPPGprsApn.Name = "lblPPPGprsApn"
            '
            'lblPPPEnable
            '
            resources.ApplyResources(Me.lblPPPEnable, "lblPPPEnable")
            Me.lblPPPEnable.Name = "lblPPPEnable"
            '
            'chkPPPEnable
            '
            resources.ApplyResources(Me.chkPPPEnable, "chkPPPEnable")
            Me.chkPPPEnable.Checked = True
            Me.chkPPPEnable.CheckState = System.Windows.Forms.CheckState.Checked
            Me.chkPPPEnable.Name = "chkPPPEnable"
            Me.chkPPPEnable.UseVisualStyleBackColor = True
            '
            'gbNTP
            '
            Me.gbNTP.Controls.Add(Me.txtNTPSecondaryServer)
            Me.gbNTP.Controls.Add(Me.lblNTPSecondaryServer)
            Me.gbNTP.Controls.Add(Me.txtNTPPrimaryServer)
            Me.gbNTP.Controls.Add(Me.lblNTPPrimaryServer)
            Me.gbNTP.Controls.Add(Me.cmbTimeZone)
            Me.gbNTP.Controls.Add(Me.lblTimeZone)
            Me.gbNTP.Controls.Add(Me.lblNTPEnable)
            Me.gbNTP.Controls.Add(Me.chkNTPEnable)
            resources.ApplyResources(Me.gbNTP, "gbNTP")
            Me.gbNTP.Name = "gbNTP"
            Me.gbNTP.TabStop = False
            '
            'txtNTPSecondaryServer
            '
            resources.ApplyResources(Me.txtNTPSecondaryServer, "txtNTPSecondaryServer")
            Me.txtNTPSecondaryServer.Name = "txtNTPSecondaryServer"
            Me.txtNTPSecondaryServer.Pattern = resources.GetString("txtNTPSecondaryServer.Pattern")
            Me.txtNTPSecondaryServer.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.HostOrIPAddress
            Me.txtNTPSecondaryServer.RegExType = Landador.RegularExpressions.RegExp.Patterns.HostOrIPAddress
            Me.txtNTPSecondaryServer.ZeroOrOne = True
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
            Me.txtNTPPrimaryServer.Pattern = resources.GetString("txtNTPPrimaryServer.Pattern")
            Me.txtNTPPrimaryServer.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.HostOrIPAddress
            Me.txtNTPPrimaryServer.RegExType = Landador.RegularExpressions.RegExp.Patterns.HostOrIPAddress
            '
            'lblNTPPrimaryServer
            '
            resources.ApplyResources(Me.lblNTPPrimaryServer, "lblNTPPrimaryServer")
            Me.lblNTPPrimaryServer.Name = "lblNTPPrimaryServer"
            '
            'cmbTimeZone
            '
            Me.cmbTimeZone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            resources.ApplyResources(Me.cmbTimeZone, "cmbTimeZone")
            Me.cmbTimeZone.FormattingEnabled = True
            Me.cmbTimeZone.Name = "cmbTimeZone"
            '
            'lblTimeZone
            '
            resources.ApplyResources(Me.lblTimeZone, "lblTimeZone")
            Me.lblTimeZone.Name = "lblTimeZone"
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
            'tpDDNS
            '
            resources.ApplyResources(Me.tpDDNS, "tpDDNS")
            Me.tpDDNS.BackColor = System.Drawing.SystemColors.Control
            Me.tpDDNS.Controls.Add(Me.ctlDDNS)
            Me.tpDDNS.Name = "tpDDNS"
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
            'tpParam
            '
            resources.ApplyResources(Me.tpParam, "tpParam")
            Me.tpParam.Controls.Add(Me.gbWebUserGuest)
            Me.tpParam.Controls.Add(Me.gbWebUser)
            Me.tpParam.Controls.Add(Me.gbWebAdmin)
            Me.tpParam.Controls.Add(Me.gbFTP)
            Me.tpParam.Name = "tpParam"
            Me.tpParam.Tag = "Guida/Manuali/ParametriCPU.htm"
            '
            'gbWebUserGuest
            '
            Me.gbWebUserGuest.Controls.Add(Me.txtPasswordWebGuest)
            Me.gbWebUserGuest.Controls.Add(Me.txtUserWebGuest)
            Me.gbWebUserGuest.Controls.Add(Me.lblPasswordGuest)
            Me.gbWebUserGuest.Controls.Add(Me.lblUserGuest)
            resources.ApplyResources(Me.gbWebUserGuest, "gbWebUserGuest")
            Me.gbWebUserGuest.Name = "gbWebUserGuest"
            Me.gbWebUserGuest.TabStop = False
            '
            'txtPasswordWebGuest
            '
            resources.ApplyResources(Me.txtPasswordWebGuest, "txtPasswordWebGuest")
            Me.txtPasswordWebGuest.Name = "txtPasswordWebGuest"
            Me.txtPasswordWebGuest.Pattern = "^(\w{0,64})$"
            '
            'txtUserWebGuest
            '
            resources.ApplyResources(Me.txtUserWebGuest, "txtUserWebGuest")
            Me.txtUserWebGuest.Name = "txtUserWebGuest"
            Me.txtUserWebGuest.Pattern = "^(\w{0,64})$"
            '
            'lblPasswordGuest
            '
            resources.ApplyResources(Me.lblPasswordGuest, "lblPasswordGuest")
            Me.lblPasswordGuest.Name = "lblPasswordGuest"
            '
            'lblUserGuest
            '
            resources.ApplyResources(Me.lblUserGuest, "lblUserGuest")
            Me.lblUserGuest.Name = "lblUserGuest"
            '
            'gbWebUser
            '
            Me.gbWebUser.Controls.Add(Me.txtPasswordUser)
            Me.gbWebUser.Controls.Add(Me.txtUserUser)
            Me.gbWebUser.Controls.Add(Me.lblPasswordUser)
            Me.gbWebUser.Controls.Add(Me.lblUserUser)
            resources.ApplyResources(Me.gbWebUser, "gbWebUser")
            Me.gbWebUser.Name = "gbWebUser"
            Me.gbWebUser.TabStop = False
            '
            'txtPasswordUser
            '
            resources.ApplyResources(Me.txtPasswordUser, "txtPasswordUser")
            Me.txtPasswordUser.Name = "txtPasswordUser"
            Me.txtPasswordUser.Pattern = "^(\w{0,64})$"
            '
            'txtUserUser
            '
            resources.ApplyResources(Me.txtUserUser, "txtUserUser")
            Me.txtUserUser.Name = "txtUserUser"
            Me.txtUserUser.Pattern = "^(\w{0,64})$"
            '
            'lblPasswordUser
            '
            resources.ApplyResources(Me.lblPasswordUser, "lblPasswordUser")
            Me.lblPasswordUser.Name = "lblPasswordUser"
            '
            'lblUserUser
            '
            resources.ApplyResources(Me.lblUserUser, "lblUserUser")
            Me.lblUserUser.Name = "lblUserUser"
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
            Me.txtPasswordAdmin.Pattern = "^(\w{0,64})$"
            '
            'txtUserAdmin
            '
            resources.ApplyResources(Me.txtUserAdmin, "txtUserAdmin")
            Me.txtUserAdmin.Name = "txtUserAdmin"
            Me.txtUserAdmin.Pattern = "^(\w{0,64})$"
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
            'gbFTP
            '
            Me.gbFTP.Controls.Add(Me.txtPasswordFTP)
            Me.gbFTP.Controls.Add(Me.txtUserFTP)
            Me.gbFTP.Controls.Add(Me.lblPasswordFTP)
            Me.gbFTP.Controls.Add(Me.lblUserFTP)
            resources.ApplyResources(Me.gbFTP, "gbFTP")
            Me.gbFTP.Name = "gbFTP"
            Me.gbFTP.TabStop = False
            '
            'txtPasswordFTP
            '
            resources.ApplyResources(Me.txtPasswordFTP, "txtPasswordFTP")
            Me.txtPasswordFTP.Name = "txtPasswordFTP"
            Me.txtPasswordFTP.Pattern = "^(\w{0,64})$"
            '
            'txtUserFTP
            '
            resources.ApplyResources(Me.txtUserFTP, "txtUserFTP")
            Me.txtUserFTP.Name = "txtUserFTP"
            Me.txtUserFTP.Pattern = "^(\w{0,64})$"
            '
            'lblPasswordFTP
            '
            resources.ApplyResources(Me.lblPasswordFTP, "lblPasswordFTP")
            Me.lblPasswordFTP.Name = "lblPasswordFTP"
            '
            'lblUserFTP
            '
            resources.ApplyResources(Me.lblUserFTP, "lblUserFTP")
            Me.lblUserFTP.Name = "lblUserFTP"
            '
            'tpRouter
            '
            resources.ApplyResources(Me.tpRouter, "tpRouter")
            Me.tpRouter.Controls.Add(Me.CtlPortMapping2)
            Me.tpRouter.Controls.Add(Me.CtlPortMapping4)
            Me.tpRouter.Controls.Add(Me.CtlPortMapping3)
            Me.tpRouter.Controls.Add(Me.CtlPortMapping1)
            Me.tpRouter.Controls.Add(Me.CtlPortMapping0)
            Me.tpRouter.Controls.Add(Me.gbDHCP)
            Me.tpRouter.Controls.Add(Me.gbRouterGenerali)
            Me.tpRouter.Name = "tpRouter"
            Me.tpRouter.Tag = "Guida/Manuali/Router.htm"
            '
            'gbDHCP
            '
            Me.gbDHCP.Controls.Add(Me.txtDhcpLeaseTime)
            Me.gbDHCP.Controls.Add(Me.lblDhcpLeaseTime)
            Me.gbDHCP.Controls.Add(Me.txtDhcplLastAddress)
            Me.gbDHCP.Controls.Add(Me.lblDhcplLastAddress)
            Me.gbDHCP.Controls.Add(Me.txtDhcplFirstAddress)
            Me.gbDHCP.Controls.Add(Me.lblDhcplFirstAddress)
            Me.gbDHCP.Controls.Add(Me.lblDhcpEnabled)
            Me.gbDHCP.Controls.Add(Me.chkDhcpEnabled)
            resources.ApplyResources(Me.gbDHCP, "gbDHCP")
            Me.gbDHCP.Name = "gbDHCP"
            Me.gbDHCP.TabStop = False
            '
            'txtDhcpLeaseTime
            '
            resources.ApplyResources(Me.txtDhcpLeaseTime, "txtDhcpLeaseTime")
            Me.txtDhcpLeaseTime.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
            Me.txtDhcpLeaseTime.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
            Me.txtDhcpLeaseTime.Name = "txtDhcpLeaseTime"
            Me.txtDhcpLeaseTime.Value = New Decimal(New Integer() {15, 0, 0, 0})
            '
            'lblDhcpLeaseTime
            '
            resources.ApplyResources(Me.lblDhcpLeaseTime, "lblDhcpLeaseTime")
            Me.lblDhcpLeaseTime.Name = "lblDhcpLeaseTime"
            '
            'txtDhcplLastAddress
            '
            resources.ApplyResources(Me.txtDhcplLastAddress, "txtDhcplLastAddress")
            Me.txtDhcplLastAddress.Name = "txtDhcplLastAddress"
            Me.txtDhcplLastAddress.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
            Me.txtDhcplLastAddress.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
            Me.txtDhcplLastAddress.RegExType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
            '
            'lblDhcplLastAddress
            '
            resources.ApplyResources(Me.lblDhcplLastAddress, "lblDhcplLastAddress")
            Me.lblDhcplLastAddress.Name = "lblDhcplLastAddress"
            '
            'txtDhcplFirstAddress
            '
            resources.ApplyResources(Me.txtDhcplFirstAddress, "txtDhcplFirstAddress")
            Me.txtDhcplFirstAddress.Name = "txtDhcplFirstAddress"
            Me.txtDhcplFirstAddress.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
            Me.txtDhcplFirstAddress.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
            Me.txtDhcplFirstAddress.RegExType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
            '
            'lblDhcplFirstAddress
            '
            resources.ApplyResources(Me.lblDhcplFirstAddress, "lblDhcplFirstAddress")
            Me.lblDhcplFirstAddress.Name = "lblDhcplFirstAddress"
            '
            'lblDhcpEnabled
            '
            resources.ApplyResources(Me.lblDhcpEnabled, "lblDhcpEnabled")
            Me.lblDhcpEnabled.Name = "lblDhcpEnabled"
            '
            'chkDhcpEnabled
            '
            resources.ApplyResources(Me.chkDhcpEnabled, "chkDhcpEnabled")
            Me.chkDhcpEnabled.Checked = True
            Me.chkDhcpEnabled.CheckState = System.Windows.Forms.CheckState.Checked
            Me.chkDhcpEnabled.Name = "chkDhcpEnabled"
            Me.chkDhcpEnabled.UseVisualStyleBackColor = True
            '
            'gbRouterGenerali
            '
            Me.gbRouterGenerali.Controls.Add(Me.lblMobileAccess)
            Me.gbRouterGenerali.Controls.Add(Me.chkMobileAccess)
            Me.gbRouterGenerali.Controls.Add(Me.lblVpnLanAccess)
            Me.gbRouterGenerali.Controls.Add(Me.chkVpnLanAccess)
            Me.gbRouterGenerali.Controls.Add(Me.lblDNSAbilitato)
            Me.gbRouterGenerali.Controls.Add(Me.chkDNSAbilitato)
            Me.gbRouterGenerali.Controls.Add(Me.lblRouterAbilitato)
            Me.gbRouterGenerali.Controls.Add(Me.chkRouterAbilitato)
            resources.ApplyResources(Me.gbRouterGenerali, "gbRouterGenerali")
            Me.gbRouterGenerali.Name = "gbRouterGenerali"
            Me.gbRouterGenerali.TabStop = False
            '
            'lblMobileAccess
            '
            resources.ApplyResources(Me.lblMobileAccess, "lblMobileAccess")
            Me.lblMobileAccess.Name = "lblMobileAccess"
            '
            'chkMobileAccess
            '
            resources.ApplyResources(Me.chkMobileAccess, "chkMobileAccess")
            Me.chkMobileAccess.Checked = True
            Me.chkMobileAccess.CheckState = System.Windows.Forms.CheckState.Checked
            Me.chkMobileAccess.Name = "chkMobileAccess"
            Me.chkMobileAccess.UseVisualStyleBackColor = True
            '
            'lblVpnLanAccess
            '
            resources.ApplyResources(Me.lblVpnLanAccess, "lblVpnLanAccess")
            Me.lblVpnLanAccess.Name = "lblVpnLanAccess"
            '
            'chkVpnLanAccess
            '
            resources.ApplyResources(Me.chkVpnLanAccess, "chkVpnLanAccess")
            Me.chkVpnLanAccess.Name = "chkVpnLanAccess"
            Me.chkVpnLanAccess.UseVisualStyleBackColor = True
            '
            'lblDNSAbilitato
            '
            resources.ApplyResources(Me.lblDNSAbilitato, "lblDNSAbilitato")
            Me.lblDNSAbilitato.Name = "lblDNSAbilitato"
            '
            'chkDNSAbilitato
            '
            resources.ApplyResources(Me.chkDNSAbilitato, "chkDNSAbilitato")
            Me.chkDNSAbilitato.Checked = True
            Me.chkDNSAbilitato.CheckState = System.Windows.Forms.CheckState.Checked
            Me.chkDNSAbilitato.Name = "chkDNSAbilitato"
            Me.chkDNSAbilitato.UseVisualStyleBackColor = True
            '
            'lblRouterAbilitato
            '
            resources.ApplyResources(Me.lblRouterAbilitato, "lblRouterAbilitato")
            Me.lblRouterAbilitato.Name = "lblRouterAbilitato"
            '
            'chkRouterAbilitato
            '
            resources.ApplyResources(Me.chkRouterAbilitato, "chkRouterAbilitato")
            Me.chkRouterAbilitato.Checked = True
            Me.chkRouterAbilitato.CheckState = System.Windows.Forms.CheckState.Checked
            Me.chkRouterAbilitato.Name = "chkRouterAbilitato"
            Me.chkRouterAbilitato.UseVisualStyleBackColor = True
            '
            'tpIO
            '
            resources.ApplyResources(Me.tpIO, "tpIO")
            Me.tpIO.BackColor = System.Drawing.SystemColors.Control
            Me.tpIO.Controls.Add(Me.ctlR_PASS_S)
            Me.tpIO.Controls.Add(Me.ctlZ_PASS2S_RT)
            Me.tpIO.Controls.Add(Me.ctlZ_TWS4_RT)
            Me.tpIO.Controls.Add(Me.ctlTWS4_IO)
            Me.tpIO.Controls.Add(Me.ctlZ_PASS2S_2)
            Me.tpIO.Name = "tpIO"
            Me.tpIO.Tag = "Guida/Manuali/ConfCPU.htm"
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
            'ctlDDNS
            '
            resources.ApplyResources(Me.ctlDDNS, "ctlDDNS")
            Me.ctlDDNS.Name = "ctlDDNS"
            '
            'CtlSerial3
            '
            resources.ApplyResources(Me.CtlSerial3, "CtlSerial3")
            Me.CtlSerial3.Name = "CtlSerial3"
            Me.CtlSerial3.Title = " COM16 - USB - NON VISIBILE"
            '
            'CtlSerial2
            '
            resources.ApplyResources(Me.CtlSerial2, "CtlSerial2")
            Me.CtlSerial2.Name = "CtlSerial2"
            Me.CtlSerial2.Title = " COM 4"
            '
            'CtlSerial1
            '
            resources.ApplyResources(Me.CtlSerial1, "CtlSerial1")
            Me.CtlSerial1.Name = "CtlSerial1"
            Me.CtlSerial1.Title = " COM 2"
            '
            'CtlSerial0
            '
            resources.ApplyResources(Me.CtlSerial0, "CtlSerial0")
            Me.CtlSerial0.Name = "CtlSerial0"
            Me.CtlSerial0.Title = " COM 1"
            '
            'CtlPortMapping2
            '
            Me.CtlPortMapping2.Abilita = True
            resources.ApplyResources(Me.CtlPortMapping2, "CtlPortMapping2")
            Me.CtlPortMapping2.Name = "CtlPortMapping2"
            Me.CtlPortMapping2.Title = " Port Mapping / Virtual Server 3"
            '
            'CtlPortMapping4
            '
            Me.CtlPortMapping4.Abilita = True
            resources.ApplyResources(Me.CtlPortMapping4, "CtlPortMapping4")
            Me.CtlPortMapping4.Name = "CtlPortMapping4"
            Me.CtlPortMapping4.Title = " Port Mapping / Virtual Server 5"
            '
            'CtlPortMapping3
            '
            Me.CtlPortMapping3.Abilita = True
            resources.ApplyResources(Me.CtlPortMapping3, "CtlPortMapping3")
            Me.CtlPortMapping3.Name = "CtlPortMapping3"
            Me.CtlPortMapping3.Title = " Port Mapping / Virtual Server 4"
            '
            'CtlPortMapping1
            '
            Me.CtlPortMapping1.Abilita = True
            resources.ApplyResources(Me.CtlPortMapping1, "CtlPortMapping1")
            Me.CtlPortMapping1.Name = "CtlPortMapping1"
            Me.CtlPortMapping1.Title = " Port Mapping / Virtual Server 2"
            '
            'CtlPortMapping0
            '
            Me.CtlPortMapping0.Abilita = True
            resources.ApplyResources(Me.CtlPortMapping0, "CtlPortMapping0")
            Me.CtlPortMapping0.Name = "CtlPortMapping0"
            Me.CtlPortMapping0.Title = " Port Mapping / Virtual Server 1"
            '
            'ctlR_PASS_S
            '
            Me.ctlR_PASS_S.IsReboot = False
            resources.ApplyResources(Me.ctlR_PASS_S, "ctlR_PASS_S")
            Me.ctlR_PASS_S.Name = "ctlR_PASS_S"
            '
            'ctlZ_PASS2S_RT
            '
            Me.ctlZ_PASS2S_RT.IsReboot = False
            resources.ApplyResources(Me.ctlZ_PASS2S_RT, "ctlZ_PASS2S_RT")
            Me.ctlZ_PASS2S_RT.Name = "ctlZ_PASS2S_RT"
            '
            'ctlZ_TWS4_RT
            '
            Me.ctlZ_TWS4_RT.IsReboot = False
            resources.ApplyResources(Me.ctlZ_TWS4_RT, "ctlZ_TWS4_RT")
            Me.ctlZ_TWS4_RT.Name = "ctlZ_TWS4_RT"
            '
            'ctlTWS4_IO
            '
            Me.ctlTWS4_IO.IsReboot = False
            resources.ApplyResources(Me.ctlTWS4_IO, "ctlTWS4_IO")
            Me.ctlTWS4_IO.Name = "ctlTWS4_IO"
            '
            'ctlZ_PASS2S_2
            '
            Me.ctlZ_PASS2S_2.IsReboot = False
            resources.ApplyResources(Me.ctlZ_PASS2S_2, "ctlZ_PASS2S_2")
            Me.ctlZ_PASS2S_2.Name = "ctlZ_PASS2S_2"
            '
            'ctlTWS4
            '
            Me.Controls.Add(Me.TC)
            Me.Controls.Add(Me.pnlPulsanti)
            Me.DoubleBuffered = True
            resources.ApplyResources(Me, "$this")
            Me.Name = "ctlTWS4"
            Me.TC.ResumeLayout(False)
            Me.tpHardware.ResumeLayout(False)
            Me.gbUpsMode.ResumeLayout(False)
            Me.gbOperator.ResumeLayout(False)
            Me.gbFwRelease.ResumeLayout(False)
            Me.gbWebServer.ResumeLayout(False)
            CType(Me.txtWebServerHttpsPort, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.txtWebServerHttpUserPort, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.txtWebServerPort, System.ComponentModel.ISupportInitialize).EndInit()
            Me.gbFileTransfer.ResumeLayout(False)
            CType(Me.txtSftpPort, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.txtFtpPort, System.ComponentModel.ISupportInitialize).EndInit()
            Me.gbNetworkRedundancy.ResumeLayout(False)
            Me.gbNetworkRedundancy.PerformLayout()
            Me.gbNetwork.ResumeLayout(False)
            Me.gbNetwork.PerformLayout()
            Me.gbAddress.ResumeLayout(False)
            Me.gbAddress.PerformLayout()
            Me.gb2Address.ResumeLayout(False)
            Me.gb2Address.PerformLayout()
            Me.gbWarning.ResumeLayout(False)
            Me.gbStraton.ResumeLayout(False)
            Me.gbStraton.PerformLayout()
            CType(Me.udSlaveAddressTCP, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.txtStratonPort, System.ComponentModel.ISupportInitialize).EndInit()
            Me.gbOther.ResumeLayout(False)
            Me.gbOther.PerformLayout()
            Me.gbWatchdog.ResumeLayout(False)
            Me.gbWatchdog.PerformLayout()
            CType(Me.txtWatchdogTimeout, System.ComponentModel.ISupportInitialize).EndInit()
            Me.gbVPN.ResumeLayout(False)
            Me.gbOpenVpnClient.ResumeLayout(False)
            Me.gbOpenVpnClient.PerformLayout()
            Me.gbVpnBox.ResumeLayout(False)
            Me.gbVpnBox.PerformLayout()
            Me.gbPPP.ResumeLayout(False)
            Me.gbPPP.PerformLayout()
            Me.gbNTP.ResumeLayout(False)
            Me.gbNTP.PerformLayout()
            CType(Me.pbCPU, System.ComponentModel.ISupportInitialize).EndInit()
            Me.gbTarget.ResumeLayout(False)
            Me.tpDDNS.ResumeLayout(False)
            Me.tpSerial.ResumeLayout(False)
            Me.tpParam.ResumeLayout(False)
            Me.gbWebUserGuest.ResumeLayout(False)
            Me.gbWebUserGuest.PerformLayout()
            Me.gbWebUser.ResumeLayout(False)
            Me.gbWebUser.PerformLayout()
            Me.gbWebAdmin.ResumeLayout(False)
            Me.gbWebAdmin.PerformLayout()
            Me.gbFTP.ResumeLayout(False)
            Me.gbFTP.PerformLayout()
            Me.tpRouter.ResumeLayout(False)
            Me.gbDHCP.ResumeLayout(False)
            Me.gbDHCP.PerformLayout()
            CType(Me.txtDhcpLeaseTime, System.ComponentModel.ISupportInitialize).EndInit()
            Me.gbRouterGenerali.ResumeLayout(False)
            Me.gbRouterGenerali.PerformLayout()
            Me.tpIO.ResumeLayout(False)
            Me.pnlPulsanti.ResumeLayout(False)
            Me.pnlPulsanti.PerformLayout()
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class

End Namespace
