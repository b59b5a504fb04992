Partial Class frmSalvaConNome
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalvaConNome))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtNomeProgetto = New Landador.Controlli.RegExTextBox2
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblCartellaProgetti = New System.Windows.Forms.Label
        Me.btnCartellaProgetti = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.SFB = New Landador.Controlli.ShellFolderBrowser
        Me.btnHelp = New System.Windows.Forms.Button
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
        Me.txtNomeProgetto.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.NomeFileTWS
        Me.txtNomeProgetto.RegExType = Landador.RegularExpressions.RegExp.Patterns.NomeFileTWS
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'lblCartellaProgetti
        '
        resources.ApplyResources(Me.lblCartellaProgetti, "lblCartellaProgetti")
        Me.lblCartellaProgetti.BackColor = System.Drawing.Color.White
        Me.lblCartellaProgetti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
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
        Me.SFB.Title = "Cartella dei Progetti TWS"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'frmSalvaConNome
        '
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCartellaProgetti)
        Me.Controls.Add(Me.lblCartellaProgetti)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNomeProgetto)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSalvaConNome"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida/Menu/SalvaFileNuovo.htm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCartellaProgetti As System.Windows.Forms.Label
    Friend WithEvents btnCartellaProgetti As System.Windows.Forms.Button
    Friend WithEvents txtNomeProgetto As Landador.Controlli.RegExTextBox2
    Friend WithEvents SFB As Landador.Controlli.ShellFolderBrowser
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
End Class
