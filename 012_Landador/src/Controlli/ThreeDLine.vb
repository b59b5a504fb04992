Namespace Controlli

    ''' <summary>
    ''' Linea di separazione incisa (effetto 3D): una riga scura e una chiara affiancate,
    ''' orizzontale se il controllo è più largo che alto, altrimenti verticale.
    ''' </summary>
    Public Class ThreeDLine
        Inherits Control

        Public Sub New()
            Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            Me.SetStyle(ControlStyles.Selectable, False)
            Me.TabStop = False
            Me.Size = New Size(100, 2)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using scuro As New Pen(SystemColors.ControlDark), chiaro As New Pen(SystemColors.ControlLightLight)
                If Me.Width >= Me.Height Then
                    Dim y As Integer = Math.Max(0, Me.Height \ 2 - 1)
                    e.Graphics.DrawLine(scuro, 0, y, Me.Width, y)
                    e.Graphics.DrawLine(chiaro, 0, y + 1, Me.Width, y + 1)
                Else
                    Dim x As Integer = Math.Max(0, Me.Width \ 2 - 1)
                    e.Graphics.DrawLine(scuro, x, 0, x, Me.Height)
                    e.Graphics.DrawLine(chiaro, x + 1, 0, x + 1, Me.Height)
                End If
            End Using
        End Sub

    End Class

End Namespace
