Namespace ZNET.HTML
Partial Class ctlLed
    Inherits ctlBase


    Private components As System.ComponentModel.IContainer

    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'ctlLed
        '
        Me.Name = "ctlLed"
        Me.Size = New System.Drawing.Size(33, 33)
        Me.ResumeLayout(False)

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
