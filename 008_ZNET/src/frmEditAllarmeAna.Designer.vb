<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditAllarmeAna
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    'Non modificarla mai nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditAllarmeAna))
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.txtDescrizione = New Landador.Controlli.RegExTextBox2
        Me.txtNomeVar = New Landador.Controlli.RegExTextBox2
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.chkEnabledSMS = New System.Windows.Forms.CheckBox
        Me.btnSceltaVariabile = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNome = New Landador.Controlli.RegExTextBox2
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSogliaInf = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaSup = New Landador.Controlli.RegExTextBox2
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDurataFiltro = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkEnabledMAIL = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        CType(Me.txtDurataFiltro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'txtDescrizione
        '
        Me.txtDescrizione.AccessibleDescription = Nothing
        Me.txtDescrizione.AccessibleName = Nothing
        resources.ApplyResources(Me.txtDescrizione, "txtDescrizione")
        Me.txtDescrizione.BackgroundImage = Nothing
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Pattern = "^(.{0,64})$"
        '
        'txtNomeVar
        '
        Me.txtNomeVar.AccessibleDescription = Nothing
        Me.txtNomeVar.AccessibleName = Nothing
        resources.ApplyResources(Me.txtNomeVar, "txtNomeVar")
        Me.txtNomeVar.BackgroundImage = Nothing
        Me.txtNomeVar.Name = "txtNomeVar"
        Me.txtNomeVar.Pattern = "^(\w{1,32})?$"
        Me.txtNomeVar.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.GENERAL
        Me.txtNomeVar.RegExType = Landador.RegularExpressions.RegExp.Patterns.GENERAL
        Me.txtNomeVar.ZeroOrOne = True
        '
        'Label20
        '
        Me.Label20.AccessibleDescription = Nothing
        Me.Label20.AccessibleName = Nothing
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'btnOK
        '
        Me.btnOK.AccessibleDescription = Nothing
        Me.btnOK.AccessibleName = Nothing
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.BackgroundImage = Nothing
        Me.btnOK.Name = "btnOK"
        '
        'chkEnabledSMS
        '
        Me.chkEnabledSMS.AccessibleDescription = Nothing
        Me.chkEnabledSMS.AccessibleName = Nothing
        resources.ApplyResources(Me.chkEnabledSMS, "chkEnabledSMS")
        Me.chkEnabledSMS.BackgroundImage = Nothing
        Me.chkEnabledSMS.Font = Nothing
        Me.chkEnabledSMS.Name = "chkEnabledSMS"
        '
        'btnSceltaVariabile
        '
        Me.btnSceltaVariabile.AccessibleDescription = Nothing
        Me.btnSceltaVariabile.AccessibleName = Nothing
        resources.ApplyResources(Me.btnSceltaVariabile, "btnSceltaVariabile")
        Me.btnSceltaVariabile.BackgroundImage = Nothing
        Me.btnSceltaVariabile.Font = Nothing
        Me.btnSceltaVariabile.Name = "btnSceltaVariabile"
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtNome
        '
        Me.txtNome.AccessibleDescription = Nothing
        Me.txtNome.AccessibleName = Nothing
        resources.ApplyResources(Me.txtNome, "txtNome")
        Me.txtNome.BackgroundImage = Nothing
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Pattern = "^(\w{1,32})$"
        Me.txtNome.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.GENERAL
        Me.txtNome.RegExType = Landador.RegularExpressions.RegExp.Patterns.GENERAL
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'txtSogliaInf
        '
        Me.txtSogliaInf.AccessibleDescription = Nothing
        Me.txtSogliaInf.AccessibleName = Nothing
        resources.ApplyResources(Me.txtSogliaInf, "txtSogliaInf")
        Me.txtSogliaInf.BackgroundImage = Nothing
        Me.txtSogliaInf.Name = "txtSogliaInf"
        Me.txtSogliaInf.Pattern = "^(\d|-)?(\d|,)*\.?\d*$"
        '
        'txtSogliaSup
        '
        Me.txtSogliaSup.AccessibleDescription = Nothing
        Me.txtSogliaSup.AccessibleName = Nothing
        resources.ApplyResources(Me.txtSogliaSup, "txtSogliaSup")
        Me.txtSogliaSup.BackgroundImage = Nothing
        Me.txtSogliaSup.Name = "txtSogliaSup"
        Me.txtSogliaSup.Pattern = "^(\d|-)?(\d|,)*\.?\d*$"
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'txtDurataFiltro
        '
        Me.txtDurataFiltro.AccessibleDescription = Nothing
        Me.txtDurataFiltro.AccessibleName = Nothing
        resources.ApplyResources(Me.txtDurataFiltro, "txtDurataFiltro")
        Me.txtDurataFiltro.Maximum = New Decimal(New Integer() {1800, 0, 0, 0})
        Me.txtDurataFiltro.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtDurataFiltro.Name = "txtDurataFiltro"
        Me.txtDurataFiltro.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = Nothing
        Me.Label6.AccessibleName = Nothing
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'chkEnabledMAIL
        '
        Me.chkEnabledMAIL.AccessibleDescription = Nothing
        Me.chkEnabledMAIL.AccessibleName = Nothing
        resources.ApplyResources(Me.chkEnabledMAIL, "chkEnabledMAIL")
        Me.chkEnabledMAIL.BackgroundImage = Nothing
        Me.chkEnabledMAIL.Font = Nothing
        Me.chkEnabledMAIL.Name = "chkEnabledMAIL"
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Font = Nothing
        Me.Label3.Name = "Label3"
        '
        'frmEditAllarmeAna
        '
        Me.AcceptButton = Me.btnOK
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDurataFiltro)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtSogliaInf)
        Me.Controls.Add(Me.txtSogliaSup)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.txtDescrizione)
        Me.Controls.Add(Me.txtNomeVar)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnSceltaVariabile)
        Me.Controls.Add(Me.chkEnabledMAIL)
        Me.Controls.Add(Me.chkEnabledSMS)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditAllarmeAna"
        Me.ShowInTaskbar = False
        CType(Me.txtDurataFiltro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents txtDescrizione As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkEnabledSMS As System.Windows.Forms.CheckBox
    Friend WithEvents btnSceltaVariabile As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNomeVar As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtNome As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSogliaInf As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaSup As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtDurataFiltro As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkEnabledMAIL As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
