Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParametriConn4
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
    'Può essere modificata in Progettazione Windows.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParametriConn4))
        Me.gbAddress = New System.Windows.Forms.GroupBox()
        Me.cmbIndirizzo = New System.Windows.Forms.ComboBox()
        Me.txtTimeoutTCP = New Landador.Controlli.NumericUpDownEx()
        Me.lblTimeoutTCP = New System.Windows.Forms.Label()
        Me.txtIndirizzo = New Landador.Controlli.RegExTextBox2()
        Me.lblIndirizzoIP = New System.Windows.Forms.Label()
        Me.gbSicurezza = New System.Windows.Forms.GroupBox()
        Me.txtFtpPort = New Landador.Controlli.NumericUpDownEx()
        Me.lblFtpPort = New System.Windows.Forms.Label()
        Me.cmbFtpPrococol = New System.Windows.Forms.ComboBox()
        Me.lblFtpPrococol = New System.Windows.Forms.Label()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtUser = New Landador.Controlli.RegExTextBox2()
        Me.txtPassword = New Landador.Controlli.RegExTextBox2()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.lblHttpPort = New System.Windows.Forms.Label()
        Me.gbCGI = New System.Windows.Forms.GroupBox()
        Me.cmbHttpProtocol = New System.Windows.Forms.ComboBox()
        Me.lblHttpProtocol = New System.Windows.Forms.Label()
        Me.txtHttpPort = New Landador.Controlli.NumericUpDownEx()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnApplica = New System.Windows.Forms.Button()
        Me.gbAddress.SuspendLayout()
        CType(Me.txtTimeoutTCP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSicurezza.SuspendLayout()
        CType(Me.txtFtpPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCGI.SuspendLayout()
        CType(Me.txtHttpPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbAddress
        '
        Me.gbAddress.Controls.Add(Me.cmbIndirizzo)
        Me.gbAddress.Controls.Add(Me.txtTimeoutTCP)
        Me.gbAddress.Controls.Add(Me.lblTimeoutTCP)
        Me.gbAddress.Controls.Add(Me.txtIndirizzo)
        Me.gbAddress.Controls.Add(Me.lblIndirizzoIP)
        resources.ApplyResources(Me.gbAddress, "gbAddress")
        Me.gbAddress.Name = "gbAddress"
        Me.gbAddress.TabStop = False
        '
        'cmbIndirizzo
        '
        resources.ApplyResources(Me.cmbIndirizzo, "cmbIndirizzo")
        Me.cmbIndirizzo.FormattingEnabled = True
        Me.cmbIndirizzo.Name = "cmbIndirizzo"
        '
        'txtTimeoutTCP
        '
        resources.ApplyResources(Me.txtTimeoutTCP, "txtTimeoutTCP")
        Me.txtTimeoutTCP.Maximum = New Decimal(New Integer() {600000, 0, 0, 0})
        Me.txtTimeoutTCP.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtTimeoutTCP.Name = "txtTimeoutTCP"
        Me.txtTimeoutTCP.Value = New Decimal(New Integer() {20000, 0, 0, 0})
        '
        'lblTimeoutTCP
        '
        resources.ApplyResources(Me.lblTimeoutTCP, "lblTimeoutTCP")
        Me.lblTimeoutTCP.Name = "lblTimeoutTCP"
        '
        'txtIndirizzo
        '
        Me.txtIndirizzo.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtIndirizzo, "txtIndirizzo")
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Pattern = resources.GetString("txtIndirizzo.Pattern")
        Me.txtIndirizzo.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
        Me.txtIndirizzo.RegExType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
        '
        'lblIndirizzoIP
        '
        resources.ApplyResources(Me.lblIndirizzoIP, "lblIndirizzoIP")
        Me.lblIndirizzoIP.Name = "lblIndirizzoIP"
        '
        'gbSicurezza
        '
        Me.gbSicurezza.Controls.Add(Me.txtFtpPort)
        Me.gbSicurezza.Controls.Add(Me.lblFtpPort)
        Me.gbSicurezza.Controls.Add(Me.cmbFtpPrococol)
        Me.gbSicurezza.Controls.Add(Me.lblFtpPrococol)
        Me.gbSicurezza.Controls.Add(Me.lblPassword)
        Me.gbSicurezza.Controls.Add(Me.txtUser)
        Me.gbSicurezza.Controls.Add(Me.txtPassword)
        Me.gbSicurezza.Controls.Add(Me.lblUser)
        resources.ApplyResources(Me.gbSicurezza, "gbSicurezza")
        Me.gbSicurezza.Name = "gbSicurezza"
        Me.gbSicurezza.TabStop = False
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
        'lblPassword
        '
        resources.ApplyResources(Me.lblPassword, "lblPassword")
        Me.lblPassword.Name = "lblPassword"
        '
        'txtUser
        '
        Me.txtUser.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtUser, "txtUser")
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Pattern = "^(\w{0,64})$"
        '
        'txtPassword
        '
        resources.ApplyResources(Me.txtPassword, "txtPassword")
        Me.txtPassword.MaxValue = "60000"
        Me.txtPassword.MinValue = "100"
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Pattern = "^(.{0,64})$"
        '
        'lblUser
        '
        resources.ApplyResources(Me.lblUser, "lblUser")
        Me.lblUser.Name = "lblUser"
        '
        'lblHttpPort
        '
        resources.ApplyResources(Me.lblHttpPort, "lblHttpPort")
        Me.lblHttpPort.Name = "lblHttpPort"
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
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Name = "btnOK"
        '
        'btnApplica
        '
        resources.ApplyResources(Me.btnApplica, "btnApplica")
        Me.btnApplica.Name = "btnApplica"
        '
        'frmParametriConn4
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.btnApplica)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.gbCGI)
        Me.Controls.Add(Me.gbSicurezza)
        Me.Controls.Add(Me.gbAddress)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmParametriConn4"
        Me.ShowInTaskbar = False
        Me.gbAddress.ResumeLayout(False)
        Me.gbAddress.PerformLayout()
        CType(Me.txtTimeoutTCP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSicurezza.ResumeLayout(False)
        Me.gbSicurezza.PerformLayout()
        CType(Me.txtFtpPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCGI.ResumeLayout(False)
        CType(Me.txtHttpPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbAddress As System.Windows.Forms.GroupBox
    Friend WithEvents lblIndirizzoIP As System.Windows.Forms.Label
    Friend WithEvents txtIndirizzo As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblTimeoutTCP As System.Windows.Forms.Label
    Friend WithEvents gbSicurezza As System.Windows.Forms.GroupBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtUser As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtPassword As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents txtHttpPort As Landador.Controlli.NumericUpDownEx
    Friend WithEvents lblHttpPort As System.Windows.Forms.Label
    Friend WithEvents gbCGI As System.Windows.Forms.GroupBox
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtTimeoutTCP As Landador.Controlli.NumericUpDownEx
    Friend WithEvents cmbIndirizzo As System.Windows.Forms.ComboBox
    Friend WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents txtFtpPort As Landador.Controlli.NumericUpDownEx
    Friend WithEvents lblFtpPort As System.Windows.Forms.Label
    Friend WithEvents cmbFtpPrococol As System.Windows.Forms.ComboBox
    Friend WithEvents lblFtpPrococol As System.Windows.Forms.Label
    Friend WithEvents cmbHttpProtocol As System.Windows.Forms.ComboBox
    Friend WithEvents lblHttpProtocol As System.Windows.Forms.Label
End Class
End Namespace
