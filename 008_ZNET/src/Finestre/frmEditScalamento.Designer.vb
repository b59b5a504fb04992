Namespace Finestre

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditScalamento
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtISTec As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtFSTec As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtISIng As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtFSIng As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla usando l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditScalamento))
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.chkEnabled = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtISTec = New Landador.Controlli.RegExTextBox2()
        Me.txtFSTec = New Landador.Controlli.RegExTextBox2()
        Me.txtISIng = New Landador.Controlli.RegExTextBox2()
        Me.txtFSIng = New Landador.Controlli.RegExTextBox2()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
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
        'chkEnabled
        '
        resources.ApplyResources(Me.chkEnabled, "chkEnabled")
        Me.chkEnabled.Name = "chkEnabled"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'txtISTec
        '
        Me.txtISTec.Pattern = "^(\d|-)?(\d|,)*\.?\d*$"
        resources.ApplyResources(Me.txtISTec, "txtISTec")
        Me.txtISTec.Name = "txtISTec"
        Me.txtISTec.RegExType = Landador.RegularExpressions.RegExp.Patterns.Numero
        '
        'txtFSTec
        '
        Me.txtFSTec.Pattern = "^(\d|-)?(\d|,)*\.?\d*$"
        resources.ApplyResources(Me.txtFSTec, "txtFSTec")
        Me.txtFSTec.Name = "txtFSTec"
        Me.txtFSTec.RegExType = Landador.RegularExpressions.RegExp.Patterns.Numero
        '
        'txtISIng
        '
        Me.txtISIng.Pattern = "^(\d|-)?(\d|,)*\.?\d*$"
        resources.ApplyResources(Me.txtISIng, "txtISIng")
        Me.txtISIng.Name = "txtISIng"
        Me.txtISIng.RegExType = Landador.RegularExpressions.RegExp.Patterns.Numero
        '
        'txtFSIng
        '
        Me.txtFSIng.Pattern = "^(\d|-)?(\d|,)*\.?\d*$"
        resources.ApplyResources(Me.txtFSIng, "txtFSIng")
        Me.txtFSIng.Name = "txtFSIng"
        Me.txtFSIng.RegExType = Landador.RegularExpressions.RegExp.Patterns.Numero
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'frmEditScalamento
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.txtISTec)
        Me.Controls.Add(Me.txtFSTec)
        Me.Controls.Add(Me.txtISIng)
        Me.Controls.Add(Me.txtFSIng)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.chkEnabled)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAnnulla)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditScalamento"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
