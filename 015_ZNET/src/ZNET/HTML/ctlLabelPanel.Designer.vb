Namespace ZNET.HTML
Partial Class ctlLabelPanel
    Inherits ctlBase


    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblStato As System.Windows.Forms.Label


    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblStato = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblStato
        '
        Me.lblStato.AutoSize = True
        Me.lblStato.Location = New System.Drawing.Point(13, 12)
        Me.lblStato.Name = "lblStato"
        Me.lblStato.Size = New System.Drawing.Size(0, 13)
        Me.lblStato.TabIndex = 0
        '
        'ctlLabelPanel
        '
        Me.Controls.Add(Me.lblStato)
        Me.Name = "ctlLabelPanel"
        Me.Size = New System.Drawing.Size(78, 57)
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
