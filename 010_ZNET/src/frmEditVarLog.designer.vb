<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditVarLog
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditVarLog))
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.txtDescrizione = New Landador.Controlli.RegExTextBox2
        Me.txtNome = New Landador.Controlli.RegExTextBox2
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtUdM = New Landador.Controlli.RegExTextBox2
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.chkEnabled = New System.Windows.Forms.CheckBox
        Me.btnSceltaVariabile = New System.Windows.Forms.Button
        Me.txtNomeVar = New Landador.Controlli.RegExTextBox2
        Me.Label2 = New System.Windows.Forms.Label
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
        'txtNome
        '
        Me.txtNome.AccessibleDescription = Nothing
        Me.txtNome.AccessibleName = Nothing
        resources.ApplyResources(Me.txtNome, "txtNome")
        Me.txtNome.BackgroundImage = Nothing
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Pattern = "^(\w{1,32})$"
        Me.txtNome.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Alfanumerico
        Me.txtNome.RegExType = Landador.RegularExpressions.RegExp.Patterns.Alfanumerico
        '
        'Label20
        '
        Me.Label20.AccessibleDescription = Nothing
        Me.Label20.AccessibleName = Nothing
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'txtUdM
        '
        Me.txtUdM.AccessibleDescription = Nothing
        Me.txtUdM.AccessibleName = Nothing
        resources.ApplyResources(Me.txtUdM, "txtUdM")
        Me.txtUdM.BackgroundImage = Nothing
        Me.txtUdM.Name = "txtUdM"
        Me.txtUdM.Pattern = "^(\w{0,16})$"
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
        'chkEnabled
        '
        Me.chkEnabled.AccessibleDescription = Nothing
        Me.chkEnabled.AccessibleName = Nothing
        resources.ApplyResources(Me.chkEnabled, "chkEnabled")
        Me.chkEnabled.BackgroundImage = Nothing
        Me.chkEnabled.Font = Nothing
        Me.chkEnabled.Name = "chkEnabled"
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
        'txtNomeVar
        '
        Me.txtNomeVar.AccessibleDescription = Nothing
        Me.txtNomeVar.AccessibleName = Nothing
        resources.ApplyResources(Me.txtNomeVar, "txtNomeVar")
        Me.txtNomeVar.BackgroundImage = Nothing
        Me.txtNomeVar.Name = "txtNomeVar"
        Me.txtNomeVar.Pattern = "^(\w{0,32})$"
        Me.txtNomeVar.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Alfanumerico
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'frmEditVarLog
        '
        Me.AcceptButton = Me.btnOK
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.txtNomeVar)
        Me.Controls.Add(Me.txtDescrizione)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.txtUdM)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnSceltaVariabile)
        Me.Controls.Add(Me.chkEnabled)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnAnnulla)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditVarLog"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents txtDescrizione As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtNome As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label20 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txtUdM As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label1 As Label
    Protected WithEvents btnOK As Button
    Friend WithEvents chkEnabled As CheckBox
    Friend WithEvents btnSceltaVariabile As Button
    Friend WithEvents txtNomeVar As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label2 As Label
End Class
