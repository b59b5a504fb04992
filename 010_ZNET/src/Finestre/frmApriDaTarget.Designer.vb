Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmApriDaTarget
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents gbAddress As System.Windows.Forms.GroupBox
    Friend WithEvents txtTimeoutTCP As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtIndirizzoTCP As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblTimeout As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents gbFtp As System.Windows.Forms.GroupBox
    Friend WithEvents txtPassword As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtUser As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents txtFtpPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPort As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmApriDaTarget))
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.gbAddress = New System.Windows.Forms.GroupBox()
        Me.txtTimeoutTCP = New Landador.Controlli.RegExTextBox2()
        Me.txtIndirizzoTCP = New Landador.Controlli.RegExTextBox2()
        Me.lblTimeout = New System.Windows.Forms.Label()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.txtFtpPort = New System.Windows.Forms.NumericUpDown()
        Me.gbFtp = New System.Windows.Forms.GroupBox()
        Me.cmbFtpPrococol = New System.Windows.Forms.ComboBox()
        Me.lblFtpPrococol = New System.Windows.Forms.Label()
        Me.txtPassword = New Landador.Controlli.RegExTextBox2()
        Me.txtUser = New Landador.Controlli.RegExTextBox2()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.gbProjectFolder = New System.Windows.Forms.GroupBox()
        Me.btnCartellaProgetti = New System.Windows.Forms.Button()
        Me.lblCartellaProgetti = New System.Windows.Forms.Label()
        Me.gbAddress.SuspendLayout()
        CType(Me.txtFtpPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFtp.SuspendLayout()
        Me.gbProjectFolder.SuspendLayout()
        Me.SuspendLayout()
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
        Me.btnOK.Name = "btnOK"
        '
        'gbAddress
        '
        resources.ApplyResources(Me.gbAddress, "gbAddress")
        Me.gbAddress.Controls.Add(Me.txtTimeoutTCP)
        Me.gbAddress.Controls.Add(Me.txtIndirizzoTCP)
        Me.gbAddress.Controls.Add(Me.lblTimeout)
        Me.gbAddress.Controls.Add(Me.lblAddress)
        Me.gbAddress.Name = "gbAddress"
        Me.gbAddress.TabStop = False
        '
        'txtTimeoutTCP
        '
        resources.ApplyResources(Me.txtTimeoutTCP, "txtTimeoutTCP")
        Me.txtTimeoutTCP.MaxValue = "60000"
        Me.txtTimeoutTCP.MinValue = "100"
        Me.txtTimeoutTCP.Name = "txtTimeoutTCP"
        Me.txtTimeoutTCP.Pattern = "^((-?[0-9]+))$"
        Me.txtTimeoutTCP.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Numero
        Me.txtTimeoutTCP.RegExType = Landador.RegularExpressions.RegExp.Patterns.Numero
        '
        'txtIndirizzoTCP
        '
        resources.ApplyResources(Me.txtIndirizzoTCP, "txtIndirizzoTCP")
        Me.txtIndirizzoTCP.Name = "txtIndirizzoTCP"
        Me.txtIndirizzoTCP.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1[0" &
    "-9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtIndirizzoTCP.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IP
        Me.txtIndirizzoTCP.RegExType = Landador.RegularExpressions.RegExp.Patterns.IP
        '
        'lblTimeout
        '
        resources.ApplyResources(Me.lblTimeout, "lblTimeout")
        Me.lblTimeout.Name = "lblTimeout"
        '
        'lblAddress
        '
        resources.ApplyResources(Me.lblAddress, "lblAddress")
        Me.lblAddress.Name = "lblAddress"
        '
        'lblPort
        '
        resources.ApplyResources(Me.lblPort, "lblPort")
        Me.lblPort.Name = "lblPort"
        '
        'txtFtpPort
        '
        resources.ApplyResources(Me.txtFtpPort, "txtFtpPort")
        Me.txtFtpPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtFtpPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtFtpPort.Name = "txtFtpPort"
        Me.txtFtpPort.Value = New Decimal(New Integer() {21, 0, 0, 0})
        '
        'gbFtp
        '
        resources.ApplyResources(Me.gbFtp, "gbFtp")
        Me.gbFtp.Controls.Add(Me.lblPort)
        Me.gbFtp.Controls.Add(Me.cmbFtpPrococol)
        Me.gbFtp.Controls.Add(Me.txtFtpPort)
        Me.gbFtp.Controls.Add(Me.lblFtpPrococol)
        Me.gbFtp.Controls.Add(Me.txtPassword)
        Me.gbFtp.Controls.Add(Me.txtUser)
        Me.gbFtp.Controls.Add(Me.lblPassword)
        Me.gbFtp.Controls.Add(Me.lblUser)
        Me.gbFtp.Name = "gbFtp"
        Me.gbFtp.TabStop = False
        '
        'cmbFtpPrococol
        '
        resources.ApplyResources(Me.cmbFtpPrococol, "cmbFtpPrococol")
        Me.cmbFtpPrococol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFtpPrococol.FormattingEnabled = True
        Me.cmbFtpPrococol.Name = "cmbFtpPrococol"
        '
        'lblFtpPrococol
        '
        resources.ApplyResources(Me.lblFtpPrococol, "lblFtpPrococol")
        Me.lblFtpPrococol.Name = "lblFtpPrococol"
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
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'gbProjectFolder
        '
        resources.ApplyResources(Me.gbProjectFolder, "gbProjectFolder")
        Me.gbProjectFolder.Controls.Add(Me.btnCartellaProgetti)
        Me.gbProjectFolder.Controls.Add(Me.lblCartellaProgetti)
        Me.gbProjectFolder.Name = "gbProjectFolder"
        Me.gbProjectFolder.TabStop = False
        '
        'btnCartellaProgetti
        '
        resources.ApplyResources(Me.btnCartellaProgetti, "btnCartellaProgetti")
        Me.btnCartellaProgetti.Name = "btnCartellaProgetti"
        '
        'lblCartellaProgetti
        '
        resources.ApplyResources(Me.lblCartellaProgetti, "lblCartellaProgetti")
        Me.lblCartellaProgetti.BackColor = System.Drawing.Color.White
        Me.lblCartellaProgetti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCartellaProgetti.Name = "lblCartellaProgetti"
        '
        'frmApriDaTarget
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.gbProjectFolder)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.gbAddress)
        Me.Controls.Add(Me.gbFtp)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmApriDaTarget"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida/Configuratore/LetturaDaTWS.htm"
        Me.gbAddress.ResumeLayout(False)
        Me.gbAddress.PerformLayout()
        CType(Me.txtFtpPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFtp.ResumeLayout(False)
        Me.gbFtp.PerformLayout()
        Me.gbProjectFolder.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents gbProjectFolder As GroupBox
    Friend WithEvents btnCartellaProgetti As Button
    Friend WithEvents lblCartellaProgetti As Label
    Friend WithEvents cmbFtpPrococol As ComboBox
    Friend WithEvents lblFtpPrococol As Label
End Class
End Namespace
