Namespace EVLETIX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctlCalibTop
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ctlCalibIntestazione4 = New EVLETIX.ctlCalibIntestazione()
        Me.ctlCalibIntestazione3 = New EVLETIX.ctlCalibIntestazione()
        Me.ctlCalibIntestazione2 = New EVLETIX.ctlCalibIntestazione()
        Me.ctlCalibIntestazione1 = New EVLETIX.ctlCalibIntestazione()
        Me.ctlCalibIntestazione0 = New EVLETIX.ctlCalibIntestazione()
        Me.ctlCalibInt2 = New EVLETIX.ctlCalibIntestazione2()
        Me.SuspendLayout()
        '
        'ctlCalibIntestazione4
        '
        Me.ctlCalibIntestazione4.Location = New System.Drawing.Point(866, 0)
        Me.ctlCalibIntestazione4.Margin = New System.Windows.Forms.Padding(0)
        Me.ctlCalibIntestazione4.MaximumSize = New System.Drawing.Size(165, 75)
        Me.ctlCalibIntestazione4.MinimumSize = New System.Drawing.Size(165, 75)
        Me.ctlCalibIntestazione4.Name = "ctlCalibIntestazione4"
        Me.ctlCalibIntestazione4.Size = New System.Drawing.Size(165, 75)
        Me.ctlCalibIntestazione4.TabIndex = 6
        '
        'ctlCalibIntestazione3
        '
        Me.ctlCalibIntestazione3.Location = New System.Drawing.Point(701, 0)
        Me.ctlCalibIntestazione3.Margin = New System.Windows.Forms.Padding(0)
        Me.ctlCalibIntestazione3.MaximumSize = New System.Drawing.Size(165, 75)
        Me.ctlCalibIntestazione3.MinimumSize = New System.Drawing.Size(165, 75)
        Me.ctlCalibIntestazione3.Name = "ctlCalibIntestazione3"
        Me.ctlCalibIntestazione3.Size = New System.Drawing.Size(165, 75)
        Me.ctlCalibIntestazione3.TabIndex = 5
        '
        'ctlCalibIntestazione2
        '
        Me.ctlCalibIntestazione2.Location = New System.Drawing.Point(536, 0)
        Me.ctlCalibIntestazione2.Margin = New System.Windows.Forms.Padding(0)
        Me.ctlCalibIntestazione2.MaximumSize = New System.Drawing.Size(165, 75)
        Me.ctlCalibIntestazione2.MinimumSize = New System.Drawing.Size(165, 75)
        Me.ctlCalibIntestazione2.Name = "ctlCalibIntestazione2"
        Me.ctlCalibIntestazione2.Size = New System.Drawing.Size(165, 75)
        Me.ctlCalibIntestazione2.TabIndex = 4
        '
        'ctlCalibIntestazione1
        '
        Me.ctlCalibIntestazione1.Location = New System.Drawing.Point(371, 0)
        Me.ctlCalibIntestazione1.Margin = New System.Windows.Forms.Padding(0)
        Me.ctlCalibIntestazione1.MaximumSize = New System.Drawing.Size(165, 75)
        Me.ctlCalibIntestazione1.MinimumSize = New System.Drawing.Size(165, 75)
        Me.ctlCalibIntestazione1.Name = "ctlCalibIntestazione1"
        Me.ctlCalibIntestazione1.Size = New System.Drawing.Size(165, 75)
        Me.ctlCalibIntestazione1.TabIndex = 3
        '
        'ctlCalibIntestazione0
        '
        Me.ctlCalibIntestazione0.Location = New System.Drawing.Point(206, 0)
        Me.ctlCalibIntestazione0.Margin = New System.Windows.Forms.Padding(0)
        Me.ctlCalibIntestazione0.MaximumSize = New System.Drawing.Size(165, 75)
        Me.ctlCalibIntestazione0.MinimumSize = New System.Drawing.Size(165, 75)
        Me.ctlCalibIntestazione0.Name = "ctlCalibIntestazione0"
        Me.ctlCalibIntestazione0.Size = New System.Drawing.Size(165, 75)
        Me.ctlCalibIntestazione0.TabIndex = 2
        '
        'ctlCalibInt2
        '
        Me.ctlCalibInt2.Location = New System.Drawing.Point(0, 0)
        Me.ctlCalibInt2.Margin = New System.Windows.Forms.Padding(0)
        Me.ctlCalibInt2.MaximumSize = New System.Drawing.Size(205, 75)
        Me.ctlCalibInt2.MinimumSize = New System.Drawing.Size(205, 75)
        Me.ctlCalibInt2.Name = "ctlCalibInt2"
        Me.ctlCalibInt2.Size = New System.Drawing.Size(205, 75)
        Me.ctlCalibInt2.TabIndex = 1
        '
        'ctlCalibTop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ctlCalibIntestazione4)
        Me.Controls.Add(Me.ctlCalibIntestazione3)
        Me.Controls.Add(Me.ctlCalibIntestazione2)
        Me.Controls.Add(Me.ctlCalibIntestazione1)
        Me.Controls.Add(Me.ctlCalibIntestazione0)
        Me.Controls.Add(Me.ctlCalibInt2)
        Me.Name = "ctlCalibTop"
        Me.Size = New System.Drawing.Size(1030, 75)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ctlCalibInt2 As ctlCalibIntestazione2
    Friend WithEvents ctlCalibIntestazione3 As ctlCalibIntestazione
    Friend WithEvents ctlCalibIntestazione2 As ctlCalibIntestazione
    Friend WithEvents ctlCalibIntestazione4 As ctlCalibIntestazione
    Friend WithEvents ctlCalibIntestazione1 As ctlCalibIntestazione
    Friend WithEvents ctlCalibIntestazione0 As ctlCalibIntestazione
End Class
End Namespace
