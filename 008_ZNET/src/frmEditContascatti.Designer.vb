<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditContascatti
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
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtReset As Landador.Controlli.RegExTextBox2
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents txtMin As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSec As Landador.Controlli.RegExTextBox2
    Friend WithEvents btnSec As System.Windows.Forms.Button
    Friend WithEvents txtOre As Landador.Controlli.RegExTextBox2
    Friend WithEvents btnOre As System.Windows.Forms.Button
    Friend WithEvents btnMin As System.Windows.Forms.Button
    Friend WithEvents txtAvviamenti As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnAvviamenti As System.Windows.Forms.Button
    Friend WithEvents btnInput As System.Windows.Forms.Button
    Friend WithEvents txtInput As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label5 As System.Windows.Forms.Label
    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditContascatti))
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.txtMin = New Landador.Controlli.RegExTextBox2
        Me.txtSec = New Landador.Controlli.RegExTextBox2
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnSec = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtOre = New Landador.Controlli.RegExTextBox2
        Me.txtReset = New Landador.Controlli.RegExTextBox2
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnOre = New System.Windows.Forms.Button
        Me.btnMin = New System.Windows.Forms.Button
        Me.btnReset = New System.Windows.Forms.Button
        Me.txtAvviamenti = New Landador.Controlli.RegExTextBox2
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnAvviamenti = New System.Windows.Forms.Button
        Me.btnInput = New System.Windows.Forms.Button
        Me.txtInput = New Landador.Controlli.RegExTextBox2
        Me.Label5 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'txtMin
        '
        resources.ApplyResources(Me.txtMin, "txtMin")
        Me.txtMin.Name = "txtMin"
        Me.txtMin.Pattern = "^(\w{1,32})?$"
        Me.txtMin.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.InputNoMin
        Me.txtMin.RegExType = Landador.RegularExpressions.RegExp.Patterns.InputNoMin
        Me.txtMin.ZeroOrOne = True
        '
        'txtSec
        '
        resources.ApplyResources(Me.txtSec, "txtSec")
        Me.txtSec.Name = "txtSec"
        Me.txtSec.Pattern = "^(\w{1,32})?$"
        Me.txtSec.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.InputNoMin
        Me.txtSec.RegExType = Landador.RegularExpressions.RegExp.Patterns.InputNoMin
        Me.txtSec.ZeroOrOne = True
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
        'btnSec
        '
        resources.ApplyResources(Me.btnSec, "btnSec")
        Me.btnSec.Name = "btnSec"
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtOre
        '
        resources.ApplyResources(Me.txtOre, "txtOre")
        Me.txtOre.Name = "txtOre"
        Me.txtOre.Pattern = "^(\w{1,32})?$"
        Me.txtOre.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.InputNoMin
        Me.txtOre.RegExType = Landador.RegularExpressions.RegExp.Patterns.InputNoMin
        Me.txtOre.ZeroOrOne = True
        '
        'txtReset
        '
        resources.ApplyResources(Me.txtReset, "txtReset")
        Me.txtReset.Name = "txtReset"
        Me.txtReset.Pattern = "^(\w{1,32})?$"
        Me.txtReset.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.InputNoMin
        Me.txtReset.RegExType = Landador.RegularExpressions.RegExp.Patterns.InputNoMin
        Me.txtReset.ZeroOrOne = True
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'btnOre
        '
        resources.ApplyResources(Me.btnOre, "btnOre")
        Me.btnOre.Name = "btnOre"
        '
        'btnMin
        '
        resources.ApplyResources(Me.btnMin, "btnMin")
        Me.btnMin.Name = "btnMin"
        '
        'btnReset
        '
        resources.ApplyResources(Me.btnReset, "btnReset")
        Me.btnReset.Name = "btnReset"
        '
        'txtAvviamenti
        '
        resources.ApplyResources(Me.txtAvviamenti, "txtAvviamenti")
        Me.txtAvviamenti.Name = "txtAvviamenti"
        Me.txtAvviamenti.Pattern = "^(\w{1,32})?$"
        Me.txtAvviamenti.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.InputNoMin
        Me.txtAvviamenti.RegExType = Landador.RegularExpressions.RegExp.Patterns.InputNoMin
        Me.txtAvviamenti.ZeroOrOne = True
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'btnAvviamenti
        '
        resources.ApplyResources(Me.btnAvviamenti, "btnAvviamenti")
        Me.btnAvviamenti.Name = "btnAvviamenti"
        '
        'btnInput
        '
        resources.ApplyResources(Me.btnInput, "btnInput")
        Me.btnInput.Name = "btnInput"
        '
        'txtInput
        '
        resources.ApplyResources(Me.txtInput, "txtInput")
        Me.txtInput.Name = "txtInput"
        Me.txtInput.Pattern = "^(\w{1,32})?$"
        Me.txtInput.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.InputNoMin
        Me.txtInput.RegExType = Landador.RegularExpressions.RegExp.Patterns.InputNoMin
        Me.txtInput.ZeroOrOne = True
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'frmEditContascatti
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.btnInput)
        Me.Controls.Add(Me.txtInput)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtAvviamenti)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnAvviamenti)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnMin)
        Me.Controls.Add(Me.btnOre)
        Me.Controls.Add(Me.txtReset)
        Me.Controls.Add(Me.txtOre)
        Me.Controls.Add(Me.txtMin)
        Me.Controls.Add(Me.txtSec)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnSec)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnAnnulla)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditContascatti"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
