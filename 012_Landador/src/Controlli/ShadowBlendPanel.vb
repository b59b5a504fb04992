Imports System.Runtime.InteropServices
Namespace Controlli
Public Class ShadowBlendPanel
    Inherits Landador.Controlli.BlendPanel


    Private Sub DrawBottomShadow()
        ' Without a container there is nothing to draw the shadow onto.
        If Me.Parent Is Nothing Then Return

        'Create a Graphics object so we can draw onto the parent
        Dim ParentGraphics As Graphics = Me.Parent.CreateGraphics

        Dim ShadowBrush As New System.Drawing.SolidBrush(Color.FromArgb(128, System.Drawing.Color.Black))
        ' Half-transparent black at the panel's bounds, shifted 4 pixels right and down. The panel
        ' covers most of it, leaving a 4 pixel strip on the right and bottom.
        Dim TranslateMatrix As New Drawing2D.Matrix(1, 0, 0, 1, 4, 4) 'translates the shadow down a bit
        Dim r As New System.Drawing.Rectangle(Me.Left, Me.Top, Me.Width, Me.Height)
        ' The parent repaints the strip first, so the shadow is blended onto its background and not
        ' onto the shadow of the previous paint.
        Me.Parent.Invalidate(New System.Drawing.Rectangle(Me.Left, Me.Top, Me.Width + 4, Me.Height + 4)) : Me.Parent.Update()

        ParentGraphics.Transform = TranslateMatrix
        ParentGraphics.FillRectangle(ShadowBrush, r)

        ParentGraphics.Dispose()
        ShadowBrush.Dispose()
        TranslateMatrix.Dispose()

    End Sub

    <DllImport("user32", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)> _
    Private Shared Function GetWindowDC(ByVal hWnd As IntPtr) As IntPtr
    End Function

    <DllImport("user32", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)> _
    Private Shared Function ReleaseDC(ByVal hWnd As IntPtr, ByVal Dc As IntPtr) As Int32
    End Function

    Private Sub ShadowBlendPanel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Drawing on the parent is not kept, so it is repeated on every paint and on every parent
        ' change.
        Me.DrawBottomShadow()
    End Sub

    Private Sub ThePanel_ParentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ParentChanged
        Me.DrawBottomShadow()
    End Sub
End Class
End Namespace
