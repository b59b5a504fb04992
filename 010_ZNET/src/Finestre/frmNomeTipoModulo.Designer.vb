Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNomeTipoModulo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNomeTipoModulo))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.txtNome = New Landador.Controlli.RegExTextBox2
        Me.SuspendLayout()
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Name = "btnOK"
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'txtNome
        '
        resources.ApplyResources(Me.txtNome, "txtNome")
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Pattern = "^((\w{1,32}))$"
        Me.txtNome.RegExMsgType = CType(4, Landador.RegularExpressions.RegExp.Patterns)
        Me.txtNome.RegExType = CType(4, Landador.RegularExpressions.RegExp.Patterns)
        '
        'frmNomeTipoModulo
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNomeTipoModulo"
        Me.ShowInTaskbar = False
        Me.Tag = ""
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents txtNome As Landador.Controlli.RegExTextBox2
End Class
End Namespace
