Partial Class frmEditContatore
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtContatoreModulo As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtIngressoDigitale As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtContatoreRitentivo As Landador.Controlli.RegExTextBox2
    Friend WithEvents chkModuloEsterno As System.Windows.Forms.CheckBox
    Friend WithEvents txtReset As Landador.Controlli.RegExTextBox2
    Friend WithEvents btnIngressoDigitale As System.Windows.Forms.Button
    Friend WithEvents btnContatoreRitentivo As System.Windows.Forms.Button
    Friend WithEvents btnContatoreModulo As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditContatore))
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.txtContatoreModulo = New Landador.Controlli.RegExTextBox2
        Me.txtIngressoDigitale = New Landador.Controlli.RegExTextBox2
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnIngressoDigitale = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtContatoreRitentivo = New Landador.Controlli.RegExTextBox2
        Me.chkModuloEsterno = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtReset = New Landador.Controlli.RegExTextBox2
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnContatoreRitentivo = New System.Windows.Forms.Button
        Me.btnContatoreModulo = New System.Windows.Forms.Button
        Me.btnReset = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'txtContatoreModulo
        '
        resources.ApplyResources(Me.txtContatoreModulo, "txtContatoreModulo")
        Me.txtContatoreModulo.Name = "txtContatoreModulo"
        Me.txtContatoreModulo.Pattern = "^(\w{1,32})?$"
        Me.txtContatoreModulo.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.VariabileST
        Me.txtContatoreModulo.RegExType = Landador.RegularExpressions.RegExp.Patterns.VariabileST
        Me.txtContatoreModulo.ZeroOrOne = True
        '
        'txtIngressoDigitale
        '
        resources.ApplyResources(Me.txtIngressoDigitale, "txtIngressoDigitale")
        Me.txtIngressoDigitale.Name = "txtIngressoDigitale"
        Me.txtIngressoDigitale.Pattern = "^(\w{1,32})?$"
        Me.txtIngressoDigitale.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.VariabileST
        Me.txtIngressoDigitale.RegExType = Landador.RegularExpressions.RegExp.Patterns.VariabileST
        Me.txtIngressoDigitale.ZeroOrOne = True
        '
        'Label20
        '
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'btnIngressoDigitale
        '
        resources.ApplyResources(Me.btnIngressoDigitale, "btnIngressoDigitale")
        Me.btnIngressoDigitale.Name = "btnIngressoDigitale"
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtContatoreRitentivo
        '
        resources.ApplyResources(Me.txtContatoreRitentivo, "txtContatoreRitentivo")
        Me.txtContatoreRitentivo.Name = "txtContatoreRitentivo"
        Me.txtContatoreRitentivo.Pattern = "^(\w{1,32})?$"
        Me.txtContatoreRitentivo.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.VariabileST
        Me.txtContatoreRitentivo.RegExType = Landador.RegularExpressions.RegExp.Patterns.VariabileST
        Me.txtContatoreRitentivo.ZeroOrOne = True
        '
        'chkModuloEsterno
        '
        resources.ApplyResources(Me.chkModuloEsterno, "chkModuloEsterno")
        Me.chkModuloEsterno.Name = "chkModuloEsterno"
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'txtReset
        '
        resources.ApplyResources(Me.txtReset, "txtReset")
        Me.txtReset.Name = "txtReset"
        Me.txtReset.Pattern = "^(\w{1,32})?$"
        Me.txtReset.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.VariabileST
        Me.txtReset.RegExType = Landador.RegularExpressions.RegExp.Patterns.VariabileST
        Me.txtReset.ZeroOrOne = True
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'btnContatoreRitentivo
        '
        resources.ApplyResources(Me.btnContatoreRitentivo, "btnContatoreRitentivo")
        Me.btnContatoreRitentivo.Name = "btnContatoreRitentivo"
        '
        'btnContatoreModulo
        '
        resources.ApplyResources(Me.btnContatoreModulo, "btnContatoreModulo")
        Me.btnContatoreModulo.Name = "btnContatoreModulo"
        '
        'btnReset
        '
        resources.ApplyResources(Me.btnReset, "btnReset")
        Me.btnReset.Name = "btnReset"
        '
        'frmEditContatore
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnContatoreModulo)
        Me.Controls.Add(Me.btnContatoreRitentivo)
        Me.Controls.Add(Me.txtReset)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.chkModuloEsterno)
        Me.Controls.Add(Me.txtContatoreRitentivo)
        Me.Controls.Add(Me.txtContatoreModulo)
        Me.Controls.Add(Me.txtIngressoDigitale)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnIngressoDigitale)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnAnnulla)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditContatore"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
