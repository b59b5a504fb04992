' Paints the toolbar's buttons itself, on top of the base ToolBar. OnPaint goes through each
' visible button: a separator gets a vertical line, and any other button goes to
' DrawBlendedButton. DrawBlendedButton picks fills from the hover, pressed and toggle state, lays
' out the image and text rectangles according to TextAlign, and then calls the arrow, image and
' text helpers. The rtl field is set in the constructor and again on RightToLeftChanged, and only
' DrawButtonText reads it. Clicks and mouse-up invalidate the control so the state-dependent
' colors are repainted.
Imports System.Windows
Imports System.Windows.Forms
Imports System.Windows.Forms.Design
Imports System.Windows.Forms.ComponentModel
Imports System.Windows.Forms.ComponentModel.Com2Interop
Imports System.Drawing
Imports System.Drawing.Design
Imports System.Drawing.Drawing2D
Imports System.ComponentModel.Design
Imports System.ComponentModel.Design.Serialization
Imports System.CodeDom
Imports System.Resources
Imports System.Runtime.InteropServices

Imports Landador.Controlli.Drawing
Imports Landador.Controlli.ComponentModel

Namespace Controlli
' /// <summary>
' /// Summary of RichToolBar.
' /// </summary>
Public Class RichToolBar
Inherits ToolBar

    ''' <summary>
    ''' selected is true when the pointer is over the button. Pressed state comes from the live
    ''' mouse position and buttons, not from event arguments.
    ''' </summary>
    Private Sub DrawBlendedButton(ByVal g As Graphics, ByVal selected As Boolean, ByVal rect As Rectangle, ByVal button As ToolBarButton)
        ' Shrinks the rectangle by one pixel because DrawRectangle draws one pixel past Width and
        ' Height; this keeps the border inside the button bounds.
        rect = New Rectangle(rect.X, rect.Y, rect.Width - 1, rect.Height - 1)

        Dim wr As Rectangle
        Dim dr As Rectangle

        Dim pt As Point = Control.MousePosition
        pt = PointToClient(pt)

        Dim overdd As Boolean = False
        ' The button counts as pushed only while the left mouse button is down and the pointer is
        ' inside this button.
        Dim pushed As Boolean = (Control.MouseButtons = Windows.Forms.MouseButtons.Left) AndAlso button.Rectangle.Contains(pt)

        If button.Style = ToolBarButtonStyle.DropDownButton Then
            ' The rightmost 12 pixels are the drop-down zone; overdd records whether the pointer
            ' is over the arrow.
            Dim ddrect As Rectangle = New Rectangle(rect.X + rect.Width - 12, rect.Y, 12, rect.Height)
            overdd = ddrect.Contains(pt)
        End If

        If selected AndAlso button.Enabled Then
            DrawBlendedRectangle(g, Colors.VSNetSelectionColor, True, rect)
            If pushed Then
                ' Pressing on the arrow part repaints the whole button in the plain control color
                ' with a border, instead of the pressed color.
                If overdd Then
                    DrawBlendedRectangle(g, SystemColors.Control, True, rect)
                Else
                    DrawBlendedRectangle(g, Colors.VSNetPressedColor, True, rect)
                End If
            End If

            ' The line dividing the body from the arrow is drawn unless the arrow itself is being
            ' pressed.
            If button.Style = ToolBarButtonStyle.DropDownButton AndAlso (Not overdd OrElse Not pushed) Then
                Using p As New Pen(Colors.VSNetSelectionBorderColor)
                    g.DrawLine(p, rect.Right - 13, rect.Top, rect.Right - 13, rect.Bottom)
                End Using
            End If
        Else
            ' A button that is not hovered, or is disabled, gets a borderless plain fill. A toggle
            ' button then overlays its pushed or partial-push color.
            DrawBlendedRectangle(g, SystemColors.Control, False, rect)
            If button.Style = ToolBarButtonStyle.ToggleButton Then
                If button.Pushed Then
                    DrawBlendedRectangle(g, Colors.VSNetSelectionColor, True, rect)
                End If
                If button.PartialPush Then
                    DrawBlendedRectangle(g, Colors.VSNetCheckedColor, True, rect)
                End If
            End If
        End If


        ' Example for a 40x30 rect with 16x16 images: Right puts the image at (X+3, Y+7) and the
        ' text at X+22 with width 18. Underneath puts the image at (X+12, Y+3) and the text at
        ' Y+22 with height 8.
        If TextAlign = ToolBarTextAlign.Right Then
            wr = New Rectangle(rect.X + 3, rect.Y + (rect.Height - ImageSize.Height) \ 2, ImageSize.Width, ImageSize.Height)
            dr = New Rectangle(rect.X + ImageSize.Width + 6, rect.Y, rect.Width - ImageSize.Width - 6, rect.Height)
        Else
            wr = New Rectangle(rect.X + (rect.Width - ImageSize.Width) \ 2, rect.Y + 3, ImageSize.Width, ImageSize.Height)
            dr = New Rectangle(rect.X, rect.Y + ImageSize.Height + 6, rect.Width, rect.Height - ImageSize.Height - 6)
        End If

        ' For a drop-down button, right-aligned text loses the 12-pixel arrow zone, while the
        ' underneath layout shifts the image and text 6 pixels left to centre them in the
        ' remaining width.
        If button.Style = ToolBarButtonStyle.DropDownButton Then
            If TextAlign = ToolBarTextAlign.Right Then
                dr.Width -= 12
            Else
                wr.X -= 6
                dr.X -= 6
            End If
            Dim ddrect As Rectangle = New Rectangle(rect.X + rect.Width - 13, rect.Y, 13, rect.Height)

            DrawDropDownArrow(g, button, ddrect)
        End If

        DrawButtonImage(g, button, pushed, button.Enabled, wr)

        If button.Text.Length <> 0 Then
            DrawButtonText(g, button.Text, pushed, button.Enabled, dr)
        End If
    End Sub


    Private Sub DrawBlendedRectangle(ByVal g As Graphics, ByVal fill As Color, ByVal border As Boolean, ByVal rect As Rectangle)

        Try
            Using b As New SolidBrush(fill)
                g.FillRectangle(b, rect)
            End Using
            If border Then
                Using p As New Pen(Colors.VSNetSelectionBorderColor)
                    g.DrawRectangle(p, rect)
                End Using
            End If
        Catch e As Exception
            Debug.WriteLine(e.ToString())
        End Try
    End Sub


    ''' <summary>
    ''' ImageIndex wins when it is in range, otherwise ImageKey is used. Without an image nothing is
    ''' drawn. selected receives the pushed flag, which nudges the image 1 pixel to look pressed.
    ''' </summary>
    Private Sub DrawButtonImage(ByVal g As Graphics, ByVal button As ToolBarButton, ByVal selected As Boolean, ByVal isEnabled As Boolean, ByVal rect As Rectangle)
        If ImageList Is Nothing Then Return

        Dim img As Image = Nothing
        If button.ImageIndex > -1 AndAlso ImageList.Images.Count > button.ImageIndex Then
            img = ImageList.Images(button.ImageIndex)
        ElseIf button.ImageKey <> String.Empty Then
            img = ImageList.Images(button.ImageKey)
        End If
        If img Is Nothing Then Return

        If selected Then rect = New Rectangle(rect.X + 1, rect.Y + 1, rect.Width, rect.Height)
        If isEnabled Then
            g.DrawImageUnscaled(img, rect)
        Else
            ControlPaint.DrawImageDisabled(g, img, rect.X, rect.Y, Color.Transparent)
        End If
    End Sub


    ''' <summary>
    ''' Text alignment follows the layout in DrawBlendedButton: near and vertically centred for
    ''' Right, centred and bottom-aligned for Underneath.
    ''' </summary>
    Private Sub DrawButtonText(ByVal g As Graphics, ByVal caption As String, ByVal selected As Boolean, ByVal isEnabled As Boolean, ByVal rect As Rectangle)
        If selected Then rect = New Rectangle(rect.X + 1, rect.Y + 1, rect.Width, rect.Height)

        Using fmt As New StringFormat()
        If TextAlign = ToolBarTextAlign.Right Then
            fmt.Alignment = StringAlignment.Near
            fmt.LineAlignment = StringAlignment.Center
        Else
            fmt.Alignment = StringAlignment.Center
            fmt.LineAlignment = StringAlignment.Far
        End If
        If rtl Then fmt.FormatFlags = StringFormatFlags.DirectionRightToLeft
        If isEnabled Then
            g.DrawString(caption, Font, SystemBrushes.ControlText, New RectangleF(rect.X, rect.Y, rect.Width, rect.Height), fmt)
        Else
            Dim layoutRect As RectangleF = New RectangleF(rect.X, rect.Y, rect.Width, rect.Height)
            ControlPaint.DrawStringDisabled(g, caption, Font, SystemColors.GrayText, layoutRect, fmt)
        End If
        End Using
    End Sub


    ''' <summary>
    ''' For a 13x30 arrow rect at X,Y the triangle is (X+3,Y+13), (X+10,Y+13) and (X+6,Y+17),
    ''' pointing down.
    ''' </summary>
    Private Sub DrawDropDownArrow(ByVal g As Graphics, ByVal button As ToolBarButton, ByVal rect As Rectangle)
        Dim p1 As Point, p2 As Point, p3 As Point
        p1 = New Point(rect.X + 3, rect.Y + rect.Height \ 2 - 2)
        p2 = New Point(rect.X + rect.Width - 3, rect.Y + rect.Height \ 2 - 2)
        p3 = New Point(rect.X + rect.Width \ 2, rect.Y + rect.Height \ 2 + 2)
        If button.Enabled Then
            Using b As New SolidBrush(SystemColors.ControlText)
                g.FillPolygon(b, New Point() {p1, p2, p3})
            End Using
        Else
            Using b As New SolidBrush(Colors.VSNetControlColor)
                g.FillPolygon(b, New Point() {p1, p2, p3})
            End Using
        End If
    End Sub


    Private Sub DrawVerticalSeperator(ByVal g As Graphics, ByVal button As ToolBarButton)
    Try
        Using p As New Pen(SystemColors.ControlDarkDark)
            g.DrawLine(p, button.Rectangle.X + 3, button.Rectangle.Y + 3, button.Rectangle.X + 3, button.Rectangle.Bottom - 4)
        End Using
    Catch e As Exception
        Debug.WriteLine(e.ToString())
    End Try
    End Sub


    ''' <summary>
    ''' Starts from the system RightAlignedMenus setting; an explicit Yes or No overrides it, while
    ''' Inherit keeps the system value.
    ''' </summary>
    Private Function HandleRTL() As Boolean
        Dim fmt As Boolean = SystemInformation.RightAlignedMenus
        If RightToLeft = RightToLeft.Yes Then fmt = True
        If RightToLeft = RightToLeft.No Then fmt = False
        Return fmt
    End Function

    Private rtl As Boolean = False

    ''' <summary>
    ''' UserPaint together with double buffering and AllPaintingInWmPaint lets OnPaint draw the
    ''' buttons without flicker.
    ''' </summary>
    Public Sub New()
        rtl = HandleRTL()
        MyBase.SetStyle(ControlStyles.UserPaint, True)
        MyBase.SetStyle(ControlStyles.DoubleBuffer, True)
        MyBase.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Appearance = ToolBarAppearance.Flat
        BorderStyle = BorderStyle.None
    End Sub


    ''' <summary>
    ''' Repaints so the pressed colors computed from the live mouse state are cleared after the
    ''' click.
    ''' </summary>
    Protected Overrides Sub OnButtonClick(ByVal e As ToolBarButtonClickEventArgs)
        MyBase.OnButtonClick(e)
        MyBase.Invalidate()
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        MyBase.Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ' Lets the base paint run first, so the custom button drawing ends up on top.
        MyBase.OnPaint(e)

        Dim pt As Point = Control.MousePosition
        pt = Me.PointToClient(pt)
        Dim button As ToolBarButton
        Dim hover As Boolean

        For Each button In Me.Buttons
            If button.Visible Then
                ' Hover is taken from the current cursor position, because OnPaint receives no
                ' mouse arguments.
                hover = button.Rectangle.Contains(pt)
                If button.Style = ToolBarButtonStyle.Separator Then
                    DrawVerticalSeperator(e.Graphics, button)
                Else
                    DrawBlendedButton(e.Graphics, hover, button.Rectangle, button)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Recomputes rtl, because DrawButtonText reads it when choosing the string direction.
    ''' </summary>
    Protected Overrides Sub OnRightToLeftChanged(ByVal e As System.EventArgs)
        MyBase.OnRightToLeftChanged(e)
        rtl = HandleRTL()
        MyBase.Invalidate()
    End Sub

End Class
End Namespace
