Partial Class frmSalvaMovicon
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCartellaProgetti As System.Windows.Forms.Label
    Friend WithEvents btnCartellaProgetti As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnHelp As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalvaMovicon))
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblCartellaProgetti = New System.Windows.Forms.Label
        Me.btnCartellaProgetti = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'lblCartellaProgetti
        '
        Me.lblCartellaProgetti.AccessibleDescription = Nothing
        Me.lblCartellaProgetti.AccessibleName = Nothing
        resources.ApplyResources(Me.lblCartellaProgetti, "lblCartellaProgetti")
        Me.lblCartellaProgetti.BackColor = System.Drawing.Color.White
        Me.lblCartellaProgetti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCartellaProgetti.Name = "lblCartellaProgetti"
        '
        'btnCartellaProgetti
        '
        Me.btnCartellaProgetti.AccessibleDescription = Nothing
        Me.btnCartellaProgetti.AccessibleName = Nothing
        resources.ApplyResources(Me.btnCartellaProgetti, "btnCartellaProgetti")
        Me.btnCartellaProgetti.BackgroundImage = Nothing
        Me.btnCartellaProgetti.Name = "btnCartellaProgetti"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.AccessibleDescription = Nothing
        Me.btnAnnulla.AccessibleName = Nothing
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.BackgroundImage = Nothing
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'btnOK
        '
        Me.btnOK.AccessibleDescription = Nothing
        Me.btnOK.AccessibleName = Nothing
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.BackgroundImage = Nothing
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Name = "btnOK"
        '
        'btnHelp
        '
        Me.btnHelp.AccessibleDescription = Nothing
        Me.btnHelp.AccessibleName = Nothing
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.BackgroundImage = Nothing
        Me.btnHelp.Name = "btnHelp"
        '
        'fbd
        '
        resources.ApplyResources(Me.fbd, "fbd")
        '
        'frmSalvaMovicon
        '
        Me.AcceptButton = Me.btnOK
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCartellaProgetti)
        Me.Controls.Add(Me.lblCartellaProgetti)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = Nothing
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSalvaMovicon"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida/Menu/FileMovicon.htm"
        Me.ResumeLayout(False)

    End Sub

End Class
