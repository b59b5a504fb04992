Imports System.ComponentModel

Namespace Controlli

    ''' <summary>
    ''' GroupBox con il bordo del colore BorderColor.
    ''' </summary>
    Public Class GroupBoxEx
        Inherits GroupBox

        ''' <summary>
        ''' Default border colour; OnPaint reads this field directly rather than the property.
        ''' </summary>
        Private mBorderColor As Color = SystemColors.ControlDark

        Public Sub New()
            ' UserPaint hands all drawing of frame and caption to OnPaint, and ResizeRedraw
            ' repaints after every resize so the rectangle, sized from Width and Height, follows
            ' the new size.
            SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        <Category("Appearance"), Description("Colore del bordo.")>
        Public Property BorderColor() As Color
            Get
                Return mBorderColor
            End Get
            Set(ByVal value As Color)
                mBorderColor = value
                ' Repaints so the new colour shows at once.
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim dimTesto As Size = TextRenderer.MeasureText(g, Text, Font)
            ' The top edge runs through the middle of the caption: text 14 px high gives yBordo 7.
            Dim yBordo As Integer = dimTesto.Height \ 2
            ' One pixel is taken off width and height because DrawRectangle draws one pixel past
            ' the given size, so the right and bottom edges stay inside the control.
            Dim r As New Rectangle(0, yBordo, Width - 1, Height - yBordo - 1)
            Using p As New Pen(mBorderColor)
                g.DrawRectangle(p, r)
            End Using
            If Text.Length > 0 Then
                ' The caption interrupts the top line.
                Dim rTesto As New Rectangle(6, 0, dimTesto.Width, dimTesto.Height)
                ' Filling with BackColor erases the piece of the top line under the caption before
                ' the text is drawn over it.
                Using b As New SolidBrush(BackColor)
                    g.FillRectangle(b, rTesto)
                End Using
                ' A disabled control draws its caption in GrayText.
                TextRenderer.DrawText(g, Text, Font, rTesto, If(Enabled, ForeColor, SystemColors.GrayText))
            End If
        End Sub

    End Class

End Namespace
