Imports System.ComponentModel

Namespace Controlli

    ''' <summary>
    ''' ListView con i colori dell'intestazione delle colonne (HeaderBackColor, HeaderForeColor). Le
    ''' intestazioni si disegnano con OwnerDraw = True; le righe restano quelle standard.
    ''' </summary>
    Public Class ListViewEx
        Inherits ListView

        ''' <summary>
        ''' Header colours, read only by OnDrawColumnHeader, which runs only while OwnerDraw is
        ''' True.
        ''' </summary>
        Private mHeaderBackColor As Color = SystemColors.Control
        Private mHeaderForeColor As Color = SystemColors.ControlText

        <Category("Appearance"), Description("Colore di sfondo delle intestazioni.")>
        Public Property HeaderBackColor() As Color
            Get
                Return mHeaderBackColor
            End Get
            Set(ByVal value As Color)
                mHeaderBackColor = value
                ' Repaints so the headers pick up the new colour.
                Invalidate()
            End Set
        End Property

        <Category("Appearance"), Description("Colore del testo delle intestazioni.")>
        Public Property HeaderForeColor() As Color
            Get
                Return mHeaderForeColor
            End Get
            Set(ByVal value As Color)
                mHeaderForeColor = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' Paint order: the background fill, then an etched right and bottom edge as the column
        ''' separator, then the caption.
        ''' </summary>
        Protected Overrides Sub OnDrawColumnHeader(ByVal e As DrawListViewColumnHeaderEventArgs)
            Using b As New SolidBrush(mHeaderBackColor)
                e.Graphics.FillRectangle(b, e.Bounds)
            End Using
            ControlPaint.DrawBorder3D(e.Graphics, e.Bounds, Border3DStyle.Etched, Border3DSide.Right Or Border3DSide.Bottom)
            ' TextFormatFlags.Left is the zero value, so OR-ing in HorizontalCenter or Right below
            ' is enough to change the alignment.
            Dim flag As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.Left
            If e.Header.TextAlign = HorizontalAlignment.Center Then flag = flag Or TextFormatFlags.HorizontalCenter
            If e.Header.TextAlign = HorizontalAlignment.Right Then flag = flag Or TextFormatFlags.Right
            Dim r As Rectangle = e.Bounds
            ' Keeps the text 3 px from each side: a 100 px column leaves a 94 px text area.
            r.Inflate(-3, 0)
            TextRenderer.DrawText(e.Graphics, e.Header.Text, Font, r, mHeaderForeColor, flag)
            ' The base call raises DrawColumnHeader after this drawing, so a handler of that event
            ' paints over it.
            MyBase.OnDrawColumnHeader(e)
        End Sub

        Protected Overrides Sub OnDrawItem(ByVal e As DrawListViewItemEventArgs)
            ' Rows are left to the system's own drawing, so under OwnerDraw only the headers look
            ' different.
            e.DrawDefault = True
            MyBase.OnDrawItem(e)
        End Sub

        Protected Overrides Sub OnDrawSubItem(ByVal e As DrawListViewSubItemEventArgs)
            ' Sub-items are also left to the system's own drawing, as in OnDrawItem.
            e.DrawDefault = True
            MyBase.OnDrawSubItem(e)
        End Sub

    End Class

End Namespace
