Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCambiaNome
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

    Friend WithEvents lblNuovaCartella As System.Windows.Forms.Label
    Friend WithEvents txtNomeProgetto As Landador.Controlli.RegExTextBox2
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCambiaNome))
        Me.lblNuovaCartella = New System.Windows.Forms.Label()
        Me.txtNomeProgetto = New Landador.Controlli.RegExTextBox2()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.lblTitolo = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblNuovaCartella
        '
        resources.ApplyResources(Me.lblNuovaCartella, "lblNuovaCartella")
        Me.lblNuovaCartella.Name = "lblNuovaCartella"
        '
        'txtNomeProgetto
        '
        resources.ApplyResources(Me.txtNomeProgetto, "txtNomeProgetto")
        Me.txtNomeProgetto.Name = "txtNomeProgetto"
        Me.txtNomeProgetto.Pattern = "^((\w{1,32}))$"
        Me.txtNomeProgetto.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.FileSystemName
        Me.txtNomeProgetto.RegExType = Landador.RegularExpressions.RegExp.Patterns.FileSystemName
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
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'lblTitolo
        '
        Me.lblTitolo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblTitolo, "lblTitolo")
        Me.lblTitolo.Name = "lblTitolo"
        '
        'frmCambiaNome
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.lblTitolo)
        Me.Controls.Add(Me.lblNuovaCartella)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.txtNomeProgetto)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCambiaNome"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida/Configuratore/LetturaDaTWS.htm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitolo As System.Windows.Forms.Label
End Class
End Namespace
