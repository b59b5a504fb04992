Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfermaTaraturaSG
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfermaTaraturaSG))
        Me.LbConferma = New System.Windows.Forms.Label()
        Me.BtOK = New System.Windows.Forms.Button()
        Me.BtCancel = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'LbConferma
        '
        resources.ApplyResources(Me.LbConferma, "LbConferma")
        Me.LbConferma.Name = "LbConferma"
        '
        'BtOK
        '
        resources.ApplyResources(Me.BtOK, "BtOK")
        Me.BtOK.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.BtOK.Name = "BtOK"
        Me.BtOK.UseVisualStyleBackColor = True
        '
        'BtCancel
        '
        resources.ApplyResources(Me.BtCancel, "BtCancel")
        Me.BtCancel.DialogResult = System.Windows.Forms.DialogResult.No
        Me.BtCancel.Name = "BtCancel"
        Me.BtCancel.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        '
        'frmConfermaTaraturaSG
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.BtCancel)
        Me.Controls.Add(Me.BtOK)
        Me.Controls.Add(Me.LbConferma)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmConfermaTaraturaSG"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LbConferma As Label
    Friend WithEvents BtOK As Button
    Friend WithEvents BtCancel As Button
    Friend WithEvents TextBox1 As TextBox
End Class
End Namespace
