Namespace ZNET.HTML
Partial Class ctlLabel
    Inherits ctlBase

    Friend WithEvents lbl As System.Windows.Forms.Label

    Private components As System.ComponentModel.IContainer


    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbl
        '
        Me.lbl.AutoSize = True
        Me.lbl.Location = New System.Drawing.Point(21, 5)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(39, 13)
        Me.lbl.TabIndex = 0
        Me.lbl.Text = "Label1"
        '
        'ctlLabel
        '
        Me.Controls.Add(Me.lbl)
        Me.Name = "ctlLabel"
        Me.Size = New System.Drawing.Size(338, 206)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
