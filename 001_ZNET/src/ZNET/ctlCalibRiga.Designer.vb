Namespace ZNET
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlCalibRiga
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
    'Non modificarla mai nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Titolo = New Landador.Controlli.LabelEx
        Me.SuspendLayout()
        '
        'Titolo
        '
        Me.Titolo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Titolo.Location = New System.Drawing.Point(0, 0)
        Me.Titolo.Name = "Titolo"
        Me.Titolo.Size = New System.Drawing.Size(206, 25)
        Me.Titolo.Style.Border3DType = Landador.Controlli.Border3DTypes.Flat
        Me.Titolo.TabIndex = 9
        Me.Titolo.Text = "Misura"
        Me.Titolo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctlCalibRiga
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Titolo)
        Me.MaximumSize = New System.Drawing.Size(205, 25)
        Me.MinimumSize = New System.Drawing.Size(205, 25)
        Me.Name = "ctlCalibRiga"
        Me.Size = New System.Drawing.Size(205, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Titolo As Landador.Controlli.LabelEx

End Class
End Namespace
