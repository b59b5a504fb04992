Namespace EVLETIX.HTML
Partial Friend Class ctlButtonToggle
    Inherits ctlBase

    'Questo passaggio è richiesto dalla Progettazione Windows Form.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btn As System.Windows.Forms.Button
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
        Me.btn = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btn
        '
        Me.btn.Location = New System.Drawing.Point(27, 25)
        Me.btn.Name = "btn"
        Me.btn.Size = New System.Drawing.Size(75, 23)
        Me.btn.TabIndex = 0
        Me.btn.Text = "OFF"
        Me.btn.UseVisualStyleBackColor = True
        '
        'ctlPlotGraph
        '
        Me.Controls.Add(Me.btn)
        Me.Name = "ctlPlotGraph"
        Me.Size = New System.Drawing.Size(137, 95)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
