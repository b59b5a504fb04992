Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParametriConn
inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParametriConn))
        Me.gbAddress = New System.Windows.Forms.GroupBox()
        Me.cmbIndirizzo = New System.Windows.Forms.ComboBox()
        Me.txtTimeoutTCP = New Landador.Controlli.NumericUpDownEx()
        Me.lblTimeoutTCP = New System.Windows.Forms.Label()
        Me.txtIndirizzo = New Landador.Controlli.RegExTextBox2()
        Me.lblIndirizzoIP = New System.Windows.Forms.Label()
        Me.gbSicurezza = New System.Windows.Forms.GroupBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtUser = New Landador.Controlli.RegExTextBox2()
        Me.txtPassword = New Landador.Controlli.RegExTextBox2()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.txtCGIPort = New Landador.Controlli.NumericUpDownEx()
        Me.lblCGIPort = New System.Windows.Forms.Label()
        Me.gbCGI = New System.Windows.Forms.GroupBox()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnApplica = New System.Windows.Forms.Button()
        Me.gbAddress.SuspendLayout()
        CType(Me.txtTimeoutTCP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSicurezza.SuspendLayout()
        CType(Me.txtCGIPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCGI.SuspendLayout()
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
        Me.txtIndirizzo.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1" &
    "[0-9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtIndirizzo.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Indirizzo
        Me.txtIndirizzo.RegExType = Landador.RegularExpressions.RegExp.Patterns.Indirizzo
        '
        'lblIndirizzoIP
        '
        resources.ApplyResources(Me.lblIndirizzoIP, "lblIndirizzoIP")
        Me.lblIndirizzoIP.Name = "lblIndirizzoIP"
        '
        'gbSicurezza
        '
        Me.gbSicurezza.Controls.Add(Me.lblPassword)
        Me.gbSicurezza.Controls.Add(Me.txtUser)
        Me.gbSicurezza.Controls.Add(Me.txtPassword)
        Me.gbSicurezza.Controls.Add(Me.lblUser)
        resources.ApplyResources(Me.gbSicurezza, "gbSicurezza")
        Me.gbSicurezza.Name = "gbSicurezza"
        Me.gbSicurezza.TabStop = False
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
        'txtCGIPort
        '
        resources.ApplyResources(Me.txtCGIPort, "txtCGIPort")
        Me.txtCGIPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtCGIPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtCGIPort.Name = "txtCGIPort"
        Me.txtCGIPort.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'lblCGIPort
        '
        resources.ApplyResources(Me.lblCGIPort, "lblCGIPort")
        Me.lblCGIPort.Name = "lblCGIPort"
        '
        'gbCGI
        '
        Me.gbCGI.Controls.Add(Me.txtCGIPort)
        Me.gbCGI.Controls.Add(Me.lblCGIPort)
        resources.ApplyResources(Me.gbCGI, "gbCGI")
        Me.gbCGI.Name = "gbCGI"
        Me.gbCGI.TabStop = False
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'btnApplica
        '
        resources.ApplyResources(Me.btnApplica, "btnApplica")
        Me.btnApplica.Name = "btnApplica"
        '
        'frmParametriConn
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
        Me.Name = "frmParametriConn"
        Me.ShowInTaskbar = False
        Me.gbAddress.ResumeLayout(False)
        Me.gbAddress.PerformLayout()
        CType(Me.txtTimeoutTCP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSicurezza.ResumeLayout(False)
        Me.gbSicurezza.PerformLayout()
        CType(Me.txtCGIPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCGI.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gbAddress As GroupBox
    Friend WithEvents lblIndirizzoIP As Label
    Friend WithEvents txtIndirizzo As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblTimeoutTCP As Label
    Friend WithEvents gbSicurezza As GroupBox
    Friend WithEvents lblPassword As Label
    Friend WithEvents txtUser As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtPassword As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblUser As Label
    Friend WithEvents txtCGIPort As Landador.Controlli.NumericUpDownEx
    Friend WithEvents lblCGIPort As Label
    Friend WithEvents gbCGI As GroupBox
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtTimeoutTCP As Landador.Controlli.NumericUpDownEx
    Friend WithEvents cmbIndirizzo As ComboBox
    Friend WithEvents btnApplica As Button
End Class
End Namespace
