<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditVariabileCalcolata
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

    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents txtDescrizione As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents lblDescrizione As System.Windows.Forms.Label
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnSceltaVariabile As System.Windows.Forms.Button
    Friend WithEvents lblNomeVar As System.Windows.Forms.Label
    Friend WithEvents txtNomeVar As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtNome As Landador.Controlli.RegExTextBox2
    'Lo stile di Progettazione Windows Form richiede il codice che segue
    'Può essere modificato mediante Progettazione Windows Form.  
    'Non modificarlo tramite l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditVariabileCalcolata))
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.txtDescrizione = New Landador.Controlli.RegExTextBox2()
        Me.txtNomeVar = New Landador.Controlli.RegExTextBox2()
        Me.lblNome = New System.Windows.Forms.Label()
        Me.lblDescrizione = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnSceltaVariabile = New System.Windows.Forms.Button()
        Me.lblNomeVar = New System.Windows.Forms.Label()
        Me.txtNome = New Landador.Controlli.RegExTextBox2()
        Me.lblTipoCalcolo = New System.Windows.Forms.Label()
        Me.cmbTipoCalcolo = New System.Windows.Forms.ComboBox()
        Me.btnApplica = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'txtDescrizione
        '
        resources.ApplyResources(Me.txtDescrizione, "txtDescrizione")
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Pattern = "^(.{0,64})$"
        '
        'txtNomeVar
        '
        resources.ApplyResources(Me.txtNomeVar, "txtNomeVar")
        Me.txtNomeVar.Name = "txtNomeVar"
        Me.txtNomeVar.Pattern = "^((\w{1,32}))?$"
        Me.txtNomeVar.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        Me.txtNomeVar.RegExType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        Me.txtNomeVar.ZeroOrOne = True
        '
        'lblNome
        '
        resources.ApplyResources(Me.lblNome, "lblNome")
        Me.lblNome.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblNome.Name = "lblNome"
        '
        'lblDescrizione
        '
        resources.ApplyResources(Me.lblDescrizione, "lblDescrizione")
        Me.lblDescrizione.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDescrizione.Name = "lblDescrizione"
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Name = "btnOK"
        '
        'btnSceltaVariabile
        '
        resources.ApplyResources(Me.btnSceltaVariabile, "btnSceltaVariabile")
        Me.btnSceltaVariabile.Name = "btnSceltaVariabile"
        '
        'lblNomeVar
        '
        resources.ApplyResources(Me.lblNomeVar, "lblNomeVar")
        Me.lblNomeVar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblNomeVar.Name = "lblNomeVar"
        '
        'txtNome
        '
        resources.ApplyResources(Me.txtNome, "txtNome")
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Pattern = "^((\w{1,32}))$"
        Me.txtNome.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        Me.txtNome.RegExType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        '
        'lblTipoCalcolo
        '
        resources.ApplyResources(Me.lblTipoCalcolo, "lblTipoCalcolo")
        Me.lblTipoCalcolo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTipoCalcolo.Name = "lblTipoCalcolo"
        '
        'cmbTipoCalcolo
        '
        resources.ApplyResources(Me.cmbTipoCalcolo, "cmbTipoCalcolo")
        Me.cmbTipoCalcolo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoCalcolo.Name = "cmbTipoCalcolo"
        '
        'btnApplica
        '
        resources.ApplyResources(Me.btnApplica, "btnApplica")
        Me.btnApplica.Name = "btnApplica"
        '
        'frmEditVariabileCalcolata
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.lblTipoCalcolo)
        Me.Controls.Add(Me.btnApplica)
        Me.Controls.Add(Me.cmbTipoCalcolo)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.txtDescrizione)
        Me.Controls.Add(Me.txtNomeVar)
        Me.Controls.Add(Me.lblNomeVar)
        Me.Controls.Add(Me.btnSceltaVariabile)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblNome)
        Me.Controls.Add(Me.lblDescrizione)
        Me.Controls.Add(Me.btnAnnulla)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditVariabileCalcolata"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTipoCalcolo As System.Windows.Forms.Label
    Friend WithEvents cmbTipoCalcolo As System.Windows.Forms.ComboBox
    Friend WithEvents btnApplica As System.Windows.Forms.Button
End Class
