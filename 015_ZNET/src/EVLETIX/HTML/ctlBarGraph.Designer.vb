Namespace EVLETIX.HTML
Partial Friend Class ctlBarGraph
    Inherits ctlBase

    'Questo passaggio è richiesto dalla Progettazione Windows Form.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbl100 As ZNET.HTML.VerticalLabel
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form.
    'Può essere modificato in Progettazione Windows Form.  
    'Non modificarlo nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lbl100 = New ZNET.HTML.VerticalLabel
        Me.SuspendLayout()
        '
        'lbl100
        '
        Me.lbl100.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl100.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl100.Location = New System.Drawing.Point(0, 0)
        Me.lbl100.Name = "lbl100"
        Me.lbl100.Size = New System.Drawing.Size(273, 122)
        Me.lbl100.TabIndex = 1
        Me.lbl100.Text = "100%"
        Me.lbl100.Verticale = False
        '
        'ctlBarGraph
        '
        Me.Controls.Add(Me.lbl100)
        Me.Name = "ctlBarGraph"
        Me.Size = New System.Drawing.Size(273, 122)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
