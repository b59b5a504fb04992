Imports Landador.Controlli

Namespace EVLETIX.HTML
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNuovoProgetto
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
    Friend WithEvents lblNomeFile As System.Windows.Forms.Label
    Friend WithEvents lblDirectory As System.Windows.Forms.Label
    Friend WithEvents btnSfoglia As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNuovoProgetto))
        Me.lblNomeFile = New System.Windows.Forms.Label
        Me.lblDirectory = New System.Windows.Forms.Label
        Me.btnSfoglia = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.SFB = New Landador.Controlli.ShellFolderBrowser
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtDirProgetti = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtNomeProgetto = New Landador.Controlli.RegExTextBox2
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtNomeUtente = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtIndirizzoTWS = New Landador.Controlli.RegExTextBox2
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblNomeFile
        '
        Me.lblNomeFile.AccessibleDescription = Nothing
        Me.lblNomeFile.AccessibleName = Nothing
        resources.ApplyResources(Me.lblNomeFile, "lblNomeFile")
        Me.lblNomeFile.Name = "lblNomeFile"
        '
        'lblDirectory
        '
        Me.lblDirectory.AccessibleDescription = Nothing
        Me.lblDirectory.AccessibleName = Nothing
        resources.ApplyResources(Me.lblDirectory, "lblDirectory")
        Me.lblDirectory.Name = "lblDirectory"
        '
        'btnSfoglia
        '
        Me.btnSfoglia.AccessibleDescription = Nothing
        Me.btnSfoglia.AccessibleName = Nothing
        resources.ApplyResources(Me.btnSfoglia, "btnSfoglia")
        Me.btnSfoglia.BackgroundImage = Nothing
        Me.btnSfoglia.Name = "btnSfoglia"
        '
        'btnOK
        '
        Me.btnOK.AccessibleDescription = Nothing
        Me.btnOK.AccessibleName = Nothing
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.BackgroundImage = Nothing
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Font = Nothing
        Me.btnOK.Name = "btnOK"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.AccessibleDescription = Nothing
        Me.btnAnnulla.AccessibleName = Nothing
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.BackgroundImage = Nothing
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Font = Nothing
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'SFB
        '
        Me.SFB.BrowseFlags = Landador.Controlli.BrowseFlags.brsRetOnlyFS
        Me.SFB.Title = Nothing
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Controls.Add(Me.btnSfoglia)
        Me.GroupBox1.Controls.Add(Me.lblDirectory)
        Me.GroupBox1.Controls.Add(Me.txtDirProgetti)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'txtDirProgetti
        '
        Me.txtDirProgetti.AccessibleDescription = Nothing
        Me.txtDirProgetti.AccessibleName = Nothing
        resources.ApplyResources(Me.txtDirProgetti, "txtDirProgetti")
        Me.txtDirProgetti.BackColor = System.Drawing.Color.White
        Me.txtDirProgetti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDirProgetti.Font = Nothing
        Me.txtDirProgetti.Name = "txtDirProgetti"
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = Nothing
        Me.GroupBox2.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.BackgroundImage = Nothing
        Me.GroupBox2.Controls.Add(Me.txtNomeProgetto)
        Me.GroupBox2.Controls.Add(Me.lblNomeFile)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'txtNomeProgetto
        '
        Me.txtNomeProgetto.AccessibleDescription = Nothing
        Me.txtNomeProgetto.AccessibleName = Nothing
        resources.ApplyResources(Me.txtNomeProgetto, "txtNomeProgetto")
        Me.txtNomeProgetto.BackgroundImage = Nothing
        Me.txtNomeProgetto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNomeProgetto.ForeColor = System.Drawing.Color.Red
        Me.txtNomeProgetto.Name = "txtNomeProgetto"
        Me.txtNomeProgetto.Pattern = "^(\w{1,32})$"
        Me.txtNomeProgetto.RegExType = Landador.RegularExpressions.RegExp.Patterns.Custom
        '
        'GroupBox3
        '
        Me.GroupBox3.AccessibleDescription = Nothing
        Me.GroupBox3.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.BackgroundImage = Nothing
        Me.GroupBox3.Controls.Add(Me.txtPassword)
        Me.GroupBox3.Controls.Add(Me.txtNomeUtente)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.txtIndirizzoTWS)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'txtPassword
        '
        Me.txtPassword.AccessibleDescription = Nothing
        Me.txtPassword.AccessibleName = Nothing
        resources.ApplyResources(Me.txtPassword, "txtPassword")
        Me.txtPassword.BackgroundImage = Nothing
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.Font = Nothing
        Me.txtPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPassword.Name = "txtPassword"
        '
        'txtNomeUtente
        '
        Me.txtNomeUtente.AccessibleDescription = Nothing
        Me.txtNomeUtente.AccessibleName = Nothing
        resources.ApplyResources(Me.txtNomeUtente, "txtNomeUtente")
        Me.txtNomeUtente.BackgroundImage = Nothing
        Me.txtNomeUtente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNomeUtente.Font = Nothing
        Me.txtNomeUtente.Name = "txtNomeUtente"
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtIndirizzoTWS
        '
        Me.txtIndirizzoTWS.AccessibleDescription = Nothing
        Me.txtIndirizzoTWS.AccessibleName = Nothing
        resources.ApplyResources(Me.txtIndirizzoTWS, "txtIndirizzoTWS")
        Me.txtIndirizzoTWS.BackgroundImage = Nothing
        Me.txtIndirizzoTWS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIndirizzoTWS.ForeColor = System.Drawing.Color.Red
        Me.txtIndirizzoTWS.Name = "txtIndirizzoTWS"
        Me.txtIndirizzoTWS.Pattern = "^(((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9]))$"
        Me.txtIndirizzoTWS.RegExType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
        '
        'frmNuovoProgetto
        '
        Me.AcceptButton = Me.btnOK
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNuovoProgetto"
        Me.ShowInTaskbar = False
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SFB As Landador.Controlli.ShellFolderBrowser
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNomeProgetto As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtDirProgetti As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtIndirizzoTWS As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNomeUtente As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
End Class
End Namespace
