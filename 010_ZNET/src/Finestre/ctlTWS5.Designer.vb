Namespace Finestre

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlTWS5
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlTWS5))
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.TC = New System.Windows.Forms.TabControl()
        Me.tpHardware = New System.Windows.Forms.TabPage()
        Me.gbTimeZone = New System.Windows.Forms.GroupBox()
        Me.cmbTimeZone = New System.Windows.Forms.ComboBox()
        Me.lblTimeZone = New System.Windows.Forms.Label()
        Me.gbVPN = New System.Windows.Forms.GroupBox()
        Me.lblVPN_Nota = New System.Windows.Forms.Label()
        Me.btnChiaveClient = New System.Windows.Forms.Button()
        Me.lblChiaveClient = New System.Windows.Forms.Label()
        Me.btnCertificatoClient = New System.Windows.Forms.Button()
        Me.lblChiaveClientLbl = New System.Windows.Forms.Label()
        Me.lblCertificatoClient = New System.Windows.Forms.Label()
        Me.lblCertificatoClientLbl = New System.Windows.Forms.Label()
        Me.btnCertificatoCA = New System.Windows.Forms.Button()
        Me.lblCertificatoCA = New System.Windows.Forms.Label()
        Me.lblCertificatoCALbl = New System.Windows.Forms.Label()
        Me.txtVPNPort = New System.Windows.Forms.NumericUpDown()
        Me.lblVPNPort = New System.Windows.Forms.Label()
        Me.txtVPNServer = New Landador.Controlli.RegExTextBox2()
        Me.lblVPNServer = New System.Windows.Forms.Label()
        Me.lblVPNEnable = New System.Windows.Forms.Label()
        Me.chkVPNEnable = New System.Windows.Forms.CheckBox()
        Me.gbSyslog = New System.Windows.Forms.GroupBox()
        Me.txtSyslogAddress = New Landador.Controlli.RegExTextBox2()
        Me.lblSyslogAddress = New System.Windows.Forms.Label()
        Me.lblLogEnabled = New System.Windows.Forms.Label()
        Me.chkSyslogEnable = New System.Windows.Forms.CheckBox()
        Me.gbOther = New System.Windows.Forms.GroupBox()
        Me.txtModbusSlaveTcpPort = New System.Windows.Forms.NumericUpDown()
        Me.lblStratonPort = New System.Windows.Forms.Label()
        Me.gbPPP = New System.Windows.Forms.GroupBox()
        Me.txtPPPPasswordGprs = New Landador.Controlli.RegExTextBox2()
        Me.lblPPPPasswordGprs = New System.Windows.Forms.Label()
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
        Me.lblNTPEnable = New System.Windows.Forms.Label()
        Me.chkNTPEnable = New System.Windows.Forms.CheckBox()
        Me.gbAddress = New System.Windows.Forms.GroupBox()
        Me.lblTimeoutTCP = New System.Windows.Forms.Label()
        Me.txtTimeoutTCP = New Landador.Controlli.RegExTextBox2()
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
        Me.gbGuest = New System.Windows.Forms.GroupBox()
        Me.txtPasswordUser = New Landador.Controlli.RegExTextBox2()
        Me.txtUserUser = New Landador.Controlli.RegExTextBox2()
        Me.lblPasswordUser = New System.Windows.Forms.Label()
        Me.lblUserUser = New System.Windows.Forms.Label()
        Me.gbAdmin = New System.Windows.Forms.GroupBox()
        Me.txtPasswordAdmin = New Landador.Controlli.RegExTextBox2()
        Me.txtUserAdmin = New Landador.Controlli.RegExTextBox2()
        Me.lblPasswordAdmin = New System.Windows.Forms.Label()
        Me.lblUserAdmin = New System.Windows.Forms.Label()
        Me.btnApplica = New System.Windows.Forms.Button()
        Me.pnlPulsanti = New System.Windows.Forms.Panel()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.lblNomeModulo = New System.Windows.Forms.Label()
        Me.ZnetImageList1 = New Dratefen.Controlli.ZnetImageList()
        Me.TC.SuspendLayout()
        Me.tpHardware.SuspendLayout()
        Me.gbTimeZone.SuspendLayout()
        Me.gbVPN.SuspendLayout()
        CType(Me.txtVPNPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSyslog.SuspendLayout()
        Me.gbOther.SuspendLayout()
        CType(Me.txtModbusSlaveTcpPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbPPP.SuspendLayout()
        Me.gbNTP.SuspendLayout()
        Me.gbAddress.SuspendLayout()
        CType(Me.pbCPU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTarget.SuspendLayout()
        Me.tpSerial.SuspendLayout()
        Me.tpParam.SuspendLayout()
        Me.gbGuest.SuspendLayout()
        Me.gbAdmin.SuspendLayout()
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
        resources.ApplyResources(Me.TC, "TC")
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        '
        'tpHardware
        '
        resources.ApplyResources(Me.tpHardware, "tpHardware")
        Me.tpHardware.Controls.Add(Me.gbTimeZone)
        Me.tpHardware.Controls.Add(Me.gbVPN)
        Me.tpHardware.Controls.Add(Me.gbSyslog)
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
        'gbTimeZone
        '
        Me.gbTimeZone.Controls.Add(Me.cmbTimeZone)
        Me.gbTimeZone.Controls.Add(Me.lblTimeZone)
        resources.ApplyResources(Me.gbTimeZone, "gbTimeZone")
        Me.gbTimeZone.Name = "gbTimeZone"
        Me.gbTimeZone.TabStop = False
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
        'gbVPN
        '
        Me.gbVPN.Controls.Add(Me.lblVPN_Nota)
        Me.gbVPN.Controls.Add(Me.btnChiaveClient)
        Me.gbVPN.Controls.Add(Me.lblChiaveClient)
        Me.gbVPN.Controls.Add(Me.btnCertificatoClient)
        Me.gbVPN.Controls.Add(Me.lblChiaveClientLbl)
        Me.gbVPN.Controls.Add(Me.lblCertificatoClient)
        Me.gbVPN.Controls.Add(Me.lblCertificatoClientLbl)
        Me.gbVPN.Controls.Add(Me.btnCertificatoCA)
        Me.gbVPN.Controls.Add(Me.lblCertificatoCA)
        Me.gbVPN.Controls.Add(Me.lblCertificatoCALbl)
        Me.gbVPN.Controls.Add(Me.txtVPNPort)
        Me.gbVPN.Controls.Add(Me.lblVPNPort)
        Me.gbVPN.Controls.Add(Me.txtVPNServer)
        Me.gbVPN.Controls.Add(Me.lblVPNServer)
        Me.gbVPN.Controls.Add(Me.lblVPNEnable)
        Me.gbVPN.Controls.Add(Me.chkVPNEnable)
        resources.ApplyResources(Me.gbVPN, "gbVPN")
        Me.gbVPN.Name = "gbVPN"
        Me.gbVPN.TabStop = False
        '
        'lblVPN_Nota
        '
        Me.lblVPN_Nota.BackColor = System.Drawing.SystemColors.Window
        Me.lblVPN_Nota.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblVPN_Nota, "lblVPN_Nota")
        Me.lblVPN_Nota.ForeColor = System.Drawing.Color.Blue
        Me.lblVPN_Nota.Name = "lblVPN_Nota"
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
        'lblCertificatoClient
        '
        Me.lblCertificatoClient.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblCertificatoClient, "lblCertificatoClient")
        Me.lblCertificatoClient.ForeColor = System.Drawing.Color.Blue
        Me.lblCertificatoClient.Name = "lblCertificatoClient"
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
        'lblCertificatoCA
        '
        Me.lblCertificatoCA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblCertificatoCA, "lblCertificatoCA")
        Me.lblCertificatoCA.ForeColor = System.Drawing.Color.Blue
        Me.lblCertificatoCA.Name = "lblCertificatoCA"
        '
        'lblCertificatoCALbl
        '
        resources.ApplyResources(Me.lblCertificatoCALbl, "lblCertificatoCALbl")
        Me.lblCertificatoCALbl.Name = "lblCertificatoCALbl"
        '
        'txtVPNPort
        '
        resources.ApplyResources(Me.txtVPNPort, "txtVPNPort")
        Me.txtVPNPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtVPNPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtVPNPort.Name = "txtVPNPort"
        Me.txtVPNPort.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'lblVPNPort
        '
        resources.ApplyResources(Me.lblVPNPort, "lblVPNPort")
        Me.lblVPNPort.Name = "lblVPNPort"
        '
        'txtVPNServer
        '
        resources.ApplyResources(Me.txtVPNServer, "txtVPNServer")
        Me.txtVPNServer.Name = "txtVPNServer"
        Me.txtVPNServer.Pattern = resources.GetString("txtVPNServer.Pattern")
        Me.txtVPNServer.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IPv4Address
        Me.txtVPNServer.RegExType = Landador.RegularExpressions.RegExp.Patterns.IPv4Address
        '
        'lblVPNServer
        '
        resources.ApplyResources(Me.lblVPNServer, "lblVPNServer")
        Me.lblVPNServer.Name = "lblVPNServer"
        '
        'lblVPNEnable
        '
        resources.ApplyResources(Me.lblVPNEnable, "lblVPNEnable")
        Me.lblVPNEnable.Name = "lblVPNEnable"
        '
        'chkVPNEnable
        '
        resources.ApplyResources(Me.chkVPNEnable, "chkVPNEnable")
        Me.chkVPNEnable.Checked = True
        Me.chkVPNEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVPNEnable.Name = "chkVPNEnable"
        Me.chkVPNEnable.UseVisualStyleBackColor = True
        '
        'gbSyslog
        '
        Me.gbSyslog.Controls.Add(Me.txtSyslogAddress)
        Me.gbSyslog.Controls.Add(Me.lblSyslogAddress)
        Me.gbSyslog.Controls.Add(Me.lblLogEnabled)
        Me.gbSyslog.Controls.Add(Me.chkSyslogEnable)
        resources.ApplyResources(Me.gbSyslog, "gbSyslog")
        Me.gbSyslog.Name = "gbSyslog"
        Me.gbSyslog.TabStop = False
        '
        'txtSyslogAddress
        '
        resources.ApplyResources(Me.txtSyslogAddress, "txtSyslogAddress")
        Me.txtSyslogAddress.Name = "txtSyslogAddress"
        Me.txtSyslogAddress.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|" &
    "1[0-9][0-9]|[1-9][0-9]|[0-9])))?$"
        Me.txtSyslogAddress.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IPv4WithZero
        Me.txtSyslogAddress.RegExType = Landador.RegularExpressions.RegExp.Patterns.IPv4WithZero
        Me.txtSyslogAddress.ZeroOrOne = True
        '
        'lblSyslogAddress
        '
        resources.ApplyResources(Me.lblSyslogAddress, "lblSyslogAddress")
        Me.lblSyslogAddress.Name = "lblSyslogAddress"
        '
        'lblLogEnabled
        '
        resources.ApplyResources(Me.lblLogEnabled, "lblLogEnabled")
        Me.lblLogEnabled.Name = "lblLogEnabled"
        '
        'chkSyslogEnable
        '
        resources.ApplyResources(Me.chkSyslogEnable, "chkSyslogEnable")
        Me.chkSyslogEnable.Checked = True
        Me.chkSyslogEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSyslogEnable.Name = "chkSyslogEnable"
        Me.chkSyslogEnable.UseVisualStyleBackColor = True
        '
        'gbOther
        '
        Me.gbOther.Controls.Add(Me.txtModbusSlaveTcpPort)
        Me.gbOther.Controls.Add(Me.lblStratonPort)
        resources.ApplyResources(Me.gbOther, "gbOther")
        Me.gbOther.Name = "gbOther"
        Me.gbOther.TabStop = False
        '
        'txtModbusSlaveTcpPort
        '
        resources.ApplyResources(Me.txtModbusSlaveTcpPort, "txtModbusSlaveTcpPort")
        Me.txtModbusSlaveTcpPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtModbusSlaveTcpPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtModbusSlaveTcpPort.Name = "txtModbusSlaveTcpPort"
        Me.txtModbusSlaveTcpPort.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'lblStratonPort
        '
        resources.ApplyResources(Me.lblStratonPort, "lblStratonPort")
        Me.lblStratonPort.Name = "lblStratonPort"
        '
        'gbPPP
        '
        Me.gbPPP.Controls.Add(Me.txtPPPPasswordGprs)
        Me.gbPPP.Controls.Add(Me.lblPPPPasswordGprs)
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
        'txtPPPPasswordGprs
        '
        resources.ApplyResources(Me.txtPPPPasswordGprs, "txtPPPPasswordGprs")
        Me.txtPPPPasswordGprs.Name = "txtPPPPasswordGprs"
        Me.txtPPPPasswordGprs.Pattern = "^((.{1,32}))?$"
        Me.txtPPPPasswordGprs.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Libero
        Me.txtPPPPasswordGprs.ZeroOrOne = True
        '
        'lblPPPPasswordGprs
        '
        resources.ApplyResources(Me.lblPPPPasswordGprs, "lblPPPPasswordGprs")
        Me.lblPPPPasswordGprs.Name = "lblPPPPasswordGprs"
        '
        'txtPPPUserGprs
        '
        resources.ApplyResources(Me.txtPPPUserGprs, "txtPPPUserGprs")
        Me.txtPPPUserGprs.Name = "txtPPPUserGprs"
        Me.txtPPPUserGprs.Pattern = "^((.{1,32}))?$"
        Me.txtPPPUserGprs.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Libero
        Me.txtPPPUserGprs.ZeroOrOne = True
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
        Me.txtPPPGprsApn.Pattern = "^(([a-zA-Z0-9]([a-zA-Z0-9\-]{0,61}[a-zA-Z0-9])?\.)+[a-zA-Z]{2,6}(:\d{1,5})?)$"
        Me.txtPPPGprsApn.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Dominio
        Me.txtPPPGprsApn.RegExType = Landador.RegularExpressions.RegExp.Patterns.Dominio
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
        Me.txtNTPSecondaryServer.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IPv4Address
        Me.txtNTPSecondaryServer.RegExType = Landador.RegularExpressions.RegExp.Patterns.IPv4Address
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
        Me.txtNTPPrimaryServer.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IPv4Address
        Me.txtNTPPrimaryServer.RegExType = Landador.RegularExpressions.RegExp.Patterns.IPv4Address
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
        Me.gbAddress.Controls.Add(Me.lblTimeoutTCP)
        Me.gbAddress.Controls.Add(Me.txtTimeoutTCP)
        Me.gbAddress.Controls.Add(Me.txtAddress)
        Me.gbAddress.Controls.Add(Me.lblAddress)
        resources.ApplyResources(Me.gbAddress, "gbAddress")
        Me.gbAddress.Name = "gbAddress"
        Me.gbAddress.TabStop = False
        '
        'lblTimeoutTCP
        '
        resources.ApplyResources(Me.lblTimeoutTCP, "lblTimeoutTCP")
        Me.lblTimeoutTCP.Name = "lblTimeoutTCP"
        '
        'txtTimeoutTCP
        '
        resources.ApplyResources(Me.txtTimeoutTCP, "txtTimeoutTCP")
        Me.txtTimeoutTCP.MaxValue = "60000"
        Me.txtTimeoutTCP.MinValue = "100"
        Me.txtTimeoutTCP.Name = "txtTimeoutTCP"
        Me.txtTimeoutTCP.Pattern = "^((-?[0-9]+))$"
        Me.txtTimeoutTCP.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.NumeroInteroSign
        Me.txtTimeoutTCP.RegExType = Landador.RegularExpressions.RegExp.Patterns.NumeroInteroSign
        '
        'txtAddress
        '
        resources.ApplyResources(Me.txtAddress, "txtAddress")
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|" &
    "1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtAddress.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IPv4WithZero
        Me.txtAddress.RegExType = Landador.RegularExpressions.RegExp.Patterns.IPv4WithZero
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
        Me.CtlSerial3.Title = " COM 4"
        '
        'CtlSerial2
        '
        resources.ApplyResources(Me.CtlSerial2, "CtlSerial2")
        Me.CtlSerial2.Name = "CtlSerial2"
        Me.CtlSerial2.Title = " COM 3"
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
        'tpParam
        '
        resources.ApplyResources(Me.tpParam, "tpParam")
        Me.tpParam.Controls.Add(Me.gbGuest)
        Me.tpParam.Controls.Add(Me.gbAdmin)
        Me.tpParam.Name = "tpParam"
        Me.tpParam.Tag = "Guida/Manuali/ParametriCPU.htm"
        '
        'gbGuest
        '
        Me.gbGuest.Controls.Add(Me.txtPasswordUser)
        Me.gbGuest.Controls.Add(Me.txtUserUser)
        Me.gbGuest.Controls.Add(Me.lblPasswordUser)
        Me.gbGuest.Controls.Add(Me.lblUserUser)
        resources.ApplyResources(Me.gbGuest, "gbGuest")
        Me.gbGuest.Name = "gbGuest"
        Me.gbGuest.TabStop = False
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
        'gbAdmin
        '
        Me.gbAdmin.Controls.Add(Me.txtPasswordAdmin)
        Me.gbAdmin.Controls.Add(Me.txtUserAdmin)
        Me.gbAdmin.Controls.Add(Me.lblPasswordAdmin)
        Me.gbAdmin.Controls.Add(Me.lblUserAdmin)
        resources.ApplyResources(Me.gbAdmin, "gbAdmin")
        Me.gbAdmin.Name = "gbAdmin"
        Me.gbAdmin.TabStop = False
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
        'ctlTWS5
        '
        Me.Controls.Add(Me.TC)
        Me.Controls.Add(Me.pnlPulsanti)
        resources.ApplyResources(Me, "$this")
        Me.Name = "ctlTWS5"
        Me.TC.ResumeLayout(False)
        Me.tpHardware.ResumeLayout(False)
        Me.gbTimeZone.ResumeLayout(False)
        Me.gbVPN.ResumeLayout(False)
        Me.gbVPN.PerformLayout()
        CType(Me.txtVPNPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSyslog.ResumeLayout(False)
        Me.gbSyslog.PerformLayout()
        Me.gbOther.ResumeLayout(False)
        CType(Me.txtModbusSlaveTcpPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbPPP.ResumeLayout(False)
        Me.gbPPP.PerformLayout()
        Me.gbNTP.ResumeLayout(False)
        Me.gbNTP.PerformLayout()
        Me.gbAddress.ResumeLayout(False)
        Me.gbAddress.PerformLayout()
        CType(Me.pbCPU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTarget.ResumeLayout(False)
        Me.tpSerial.ResumeLayout(False)
        Me.tpParam.ResumeLayout(False)
        Me.gbGuest.ResumeLayout(False)
        Me.gbGuest.PerformLayout()
        Me.gbAdmin.ResumeLayout(False)
        Me.gbAdmin.PerformLayout()
        Me.pnlPulsanti.ResumeLayout(False)
        Me.pnlPulsanti.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents TC As System.Windows.Forms.TabControl
    Friend WithEvents gbAdmin As System.Windows.Forms.GroupBox
    Friend WithEvents txtUserAdmin As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblPasswordAdmin As System.Windows.Forms.Label
    Friend WithEvents lblUserAdmin As System.Windows.Forms.Label
    Friend WithEvents gbGuest As System.Windows.Forms.GroupBox
    Friend WithEvents lblPasswordUser As System.Windows.Forms.Label
    Friend WithEvents lblUserUser As System.Windows.Forms.Label
    Friend WithEvents txtPasswordAdmin As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtPasswordUser As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtUserUser As Landador.Controlli.RegExTextBox2
    Friend WithEvents pnlPulsanti As System.Windows.Forms.Panel
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents tpParam As System.Windows.Forms.TabPage
    Friend WithEvents tpHardware As System.Windows.Forms.TabPage
    Friend WithEvents tpSerial As System.Windows.Forms.TabPage
    Friend WithEvents cmbTarget As System.Windows.Forms.ComboBox
    Friend WithEvents lblTarget As System.Windows.Forms.Label
    Friend WithEvents CtlSerial3 As ZNET.Controlli.ctlSerial
    Friend WithEvents CtlSerial2 As ZNET.Controlli.ctlSerial
    Friend WithEvents CtlSerial1 As ZNET.Controlli.ctlSerial
    Friend WithEvents CtlSerial0 As ZNET.Controlli.ctlSerial
    Friend WithEvents gbTarget As System.Windows.Forms.GroupBox
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents lblProgSystem As System.Windows.Forms.Label
    Friend WithEvents lblProg As System.Windows.Forms.Label
    Friend WithEvents pbCPU As System.Windows.Forms.PictureBox
    Friend WithEvents gbAddress As System.Windows.Forms.GroupBox
    Friend WithEvents txtAddress As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents gbOther As System.Windows.Forms.GroupBox
    Friend WithEvents lblStratonPort As System.Windows.Forms.Label
    Friend WithEvents txtModbusSlaveTcpPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbPPP As System.Windows.Forms.GroupBox
    Friend WithEvents txtPPPPasswordGprs As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblPPPPasswordGprs As System.Windows.Forms.Label
    Friend WithEvents txtPPPUserGprs As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblPPPUserGprs As System.Windows.Forms.Label
    Friend WithEvents txtPPPGprsApn As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblPPPGprsApn As System.Windows.Forms.Label
    Friend WithEvents lblPPPEnable As System.Windows.Forms.Label
    Friend WithEvents chkPPPEnable As System.Windows.Forms.CheckBox
    Friend WithEvents gbNTP As System.Windows.Forms.GroupBox
    Friend WithEvents txtNTPSecondaryServer As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblNTPSecondaryServer As System.Windows.Forms.Label
    Friend WithEvents txtNTPPrimaryServer As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblNTPPrimaryServer As System.Windows.Forms.Label
    Friend WithEvents lblNTPEnable As System.Windows.Forms.Label
    Friend WithEvents chkNTPEnable As System.Windows.Forms.CheckBox
    Friend WithEvents cmbTimeZone As System.Windows.Forms.ComboBox
    Friend WithEvents lblTimeZone As System.Windows.Forms.Label
    Friend WithEvents ZnetImageList1 As Dratefen.Controlli.ZnetImageList
    Friend WithEvents lblLogEnabled As System.Windows.Forms.Label
    Friend WithEvents chkSyslogEnable As System.Windows.Forms.CheckBox
    Friend WithEvents txtTimeoutTCP As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblTimeoutTCP As Label
    Friend WithEvents gbSyslog As GroupBox
    Friend WithEvents txtSyslogAddress As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblSyslogAddress As Label
    Friend WithEvents gbVPN As GroupBox
    Friend WithEvents btnChiaveClient As Button
    Friend WithEvents lblChiaveClient As Label
    Friend WithEvents btnCertificatoClient As Button
    Friend WithEvents lblChiaveClientLbl As Label
    Friend WithEvents lblCertificatoClient As Label
    Friend WithEvents lblCertificatoClientLbl As Label
    Friend WithEvents btnCertificatoCA As Button
    Friend WithEvents lblCertificatoCA As Label
    Friend WithEvents lblCertificatoCALbl As Label
    Friend WithEvents txtVPNPort As NumericUpDown
    Friend WithEvents lblVPNPort As Label
    Friend WithEvents txtVPNServer As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblVPNServer As Label
    Friend WithEvents lblVPNEnable As Label
    Friend WithEvents chkVPNEnable As CheckBox
    Friend WithEvents gbTimeZone As GroupBox
    Friend WithEvents lblVPN_Nota As Label
End Class
End Namespace
