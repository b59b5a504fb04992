Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmApriDaZTWS
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmApriDaZTWS))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNomeProgetto = New Landador.Controlli.RegExTextBox2()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblCartellaProgetti = New System.Windows.Forms.Label()
        Me.btnCartellaProgetti = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.SFB = New Landador.Controlli.ShellFolderBrowser()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPort = New System.Windows.Forms.NumericUpDown()
        Me.txtTimeoutTCP = New Landador.Controlli.RegExTextBox2()
        Me.txtIndirizzoTCP = New Landador.Controlli.RegExTextBox2()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtPassword = New Landador.Controlli.RegExTextBox2()
        Me.txtUser = New Landador.Controlli.RegExTextBox2()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbZIP = New System.Windows.Forms.RadioButton()
        Me.rbTWS = New System.Windows.Forms.RadioButton()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.GroupBox11.SuspendLayout()
        CType(Me.txtPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtNomeProgetto
        '
        resources.ApplyResources(Me.txtNomeProgetto, "txtNomeProgetto")
        Me.txtNomeProgetto.Name = "txtNomeProgetto"
        Me.txtNomeProgetto.Pattern = "^((\w{1,32}))$"
        Me.txtNomeProgetto.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Word
        Me.txtNomeProgetto.RegExType = Landador.RegularExpressions.RegExp.Patterns.Word
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'lblCartellaProgetti
        '
        Me.lblCartellaProgetti.BackColor = System.Drawing.Color.White
        Me.lblCartellaProgetti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblCartellaProgetti, "lblCartellaProgetti")
        Me.lblCartellaProgetti.Name = "lblCartellaProgetti"
        '
        'btnCartellaProgetti
        '
        resources.ApplyResources(Me.btnCartellaProgetti, "btnCartellaProgetti")
        Me.btnCartellaProgetti.Name = "btnCartellaProgetti"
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
        'SFB
        '
        Me.SFB.BrowseFlags = Landador.Controlli.BrowseFlags.BIF_RETURNONLYFSDIRS
        Me.SFB.Title = Nothing
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label3)
        Me.GroupBox11.Controls.Add(Me.txtPort)
        Me.GroupBox11.Controls.Add(Me.txtTimeoutTCP)
        Me.GroupBox11.Controls.Add(Me.txtIndirizzoTCP)
        Me.GroupBox11.Controls.Add(Me.Label31)
        Me.GroupBox11.Controls.Add(Me.Label32)
        resources.ApplyResources(Me.GroupBox11, "GroupBox11")
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.TabStop = False
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'txtPort
        '
        resources.ApplyResources(Me.txtPort, "txtPort")
        Me.txtPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Value = New Decimal(New Integer() {21, 0, 0, 0})
        '
        'txtTimeoutTCP
        '
        resources.ApplyResources(Me.txtTimeoutTCP, "txtTimeoutTCP")
        Me.txtTimeoutTCP.MaxValue = "60000"
        Me.txtTimeoutTCP.MinValue = "100"
        Me.txtTimeoutTCP.Name = "txtTimeoutTCP"
        Me.txtTimeoutTCP.Pattern = "^((-?[0-9]+))$"
        Me.txtTimeoutTCP.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IntegerNumber
        Me.txtTimeoutTCP.RegExType = Landador.RegularExpressions.RegExp.Patterns.IntegerNumber
        '
        'txtIndirizzoTCP
        '
        resources.ApplyResources(Me.txtIndirizzoTCP, "txtIndirizzoTCP")
        Me.txtIndirizzoTCP.Name = "txtIndirizzoTCP"
        Me.txtIndirizzoTCP.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtIndirizzoTCP.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
        Me.txtIndirizzoTCP.RegExType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtPassword)
        Me.GroupBox5.Controls.Add(Me.txtUser)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.Label20)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbZIP)
        Me.GroupBox1.Controls.Add(Me.rbTWS)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtNomeProgetto)
        Me.GroupBox1.Controls.Add(Me.btnCartellaProgetti)
        Me.GroupBox1.Controls.Add(Me.lblCartellaProgetti)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'rbZIP
        '
        resources.ApplyResources(Me.rbZIP, "rbZIP")
        Me.rbZIP.Name = "rbZIP"
        Me.rbZIP.UseVisualStyleBackColor = True
        '
        'rbTWS
        '
        resources.ApplyResources(Me.rbTWS, "rbTWS")
        Me.rbTWS.Checked = True
        Me.rbTWS.Name = "rbTWS"
        Me.rbTWS.TabStop = True
        Me.rbTWS.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'frmApriDaZTWS
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmApriDaZTWS"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida/Configuratore/LetturaDaTWS.htm"
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.txtPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCartellaProgetti As System.Windows.Forms.Label
    Friend WithEvents btnCartellaProgetti As System.Windows.Forms.Button
    Friend WithEvents txtNomeProgetto As Landador.Controlli.RegExTextBox2
    Friend WithEvents SFB As Landador.Controlli.ShellFolderBrowser
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTimeoutTCP As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtIndirizzoTCP As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPassword As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtUser As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbZIP As System.Windows.Forms.RadioButton
    Friend WithEvents rbTWS As System.Windows.Forms.RadioButton
    Friend WithEvents txtPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnHelp As System.Windows.Forms.Button
End Class
End Namespace
