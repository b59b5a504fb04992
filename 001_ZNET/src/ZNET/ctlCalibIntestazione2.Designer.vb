Namespace ZNET
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlCalibIntestazione2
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
        Me.Label1 = New Landador.Controlli.LabelEx
        Me.LabelEx1 = New Landador.Controlli.LabelEx
        Me.LabelEx4 = New Landador.Controlli.LabelEx
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(206, 25)
        Me.Label1.Style.Border3DType = Landador.Controlli.Border3DTypes.Flat
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Canale"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelEx1
        '
        Me.LabelEx1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEx1.Location = New System.Drawing.Point(0, 51)
        Me.LabelEx1.Name = "LabelEx1"
        Me.LabelEx1.Size = New System.Drawing.Size(206, 25)
        Me.LabelEx1.Style.Border3DType = Landador.Controlli.Border3DTypes.Flat
        Me.LabelEx1.TabIndex = 9
        Me.LabelEx1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelEx4
        '
        Me.LabelEx4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEx4.Location = New System.Drawing.Point(0, 23)
        Me.LabelEx4.Name = "LabelEx4"
        Me.LabelEx4.Size = New System.Drawing.Size(206, 30)
        Me.LabelEx4.Style.Border3DType = Landador.Controlli.Border3DTypes.Flat
        Me.LabelEx4.TabIndex = 12
        Me.LabelEx4.Text = "Valore calibrato"
        Me.LabelEx4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctlCalibIntestazione2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LabelEx1)
        Me.Controls.Add(Me.LabelEx4)
        Me.Controls.Add(Me.Label1)
        Me.MaximumSize = New System.Drawing.Size(205, 75)
        Me.MinimumSize = New System.Drawing.Size(205, 75)
        Me.Name = "ctlCalibIntestazione2"
        Me.Size = New System.Drawing.Size(205, 75)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx1 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx4 As Landador.Controlli.LabelEx

End Class
End Namespace
