' Extends ComboBox with an owner-drawn "flat" look that is active only while DropDownStyle is
' DropDownList and Flat is set. WndProc lets the base control paint each WM_PAINT and then calls
' DrawNonThemed, which draws over the result through CreateGraphics. DrawNonThemed fills the
' background, draws the border and the drop-down button, then feeds a synthetic ComboBoxEdit
' DrawItemEventArgs to OnDrawItem so the selected item's text appears in the edit area.
' Mouse-enter, hover and focus overrides redraw only the border and button in their active or
' resting colours. List rows reach the same DrawComboBoxItem and DrawComboBoxItemText path through
' normal owner-draw notifications.
Imports System.ComponentModel

Imports Landador.Controlli.Drawing

Namespace Controlli

    Partial Public Class ComboBoxEx
        Inherits System.Windows.Forms.ComboBox

        ''' <summary>
        ''' Stored request only; the Flat getter also requires DropDownList before the flat drawing
        ''' is used.
        ''' </summary>
        Private _flat As Boolean = True

        Public Sub New()
            MyBase.New()
            ' OwnerDrawFixed is needed for OnDrawItem to be called for list rows. DropDownList is
            ' set so Flat is in effect from construction.
            MyBase.DrawMode = Windows.Forms.DrawMode.OwnerDrawFixed
            MyBase.DropDownStyle = Windows.Forms.ComboBoxStyle.DropDownList
        End Sub


        Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
            ' The base call comes first so the flat drawing lands on top of what the native paint
            ' produced.
            MyBase.WndProc(m)
            If Me.Flat Then
                Select Case m.Msg
                    Case 15 'WM_PAINT
                        DrawNonThemed()
                End Select
            End If
        End Sub

        Protected Overrides Sub OnDrawItem(ByVal e As System.Windows.Forms.DrawItemEventArgs)
            MyBase.OnDrawItem(e)
            DrawComboBoxItem(e) 'Draw each item, including highlight appearance and focus rectangle
            DrawComboBoxItemText(e) 'Draw item text
        End Sub

        ''' <summary>
        ''' Mouse enter, hover and got-focus all draw the highlighted border and button. Lost focus
        ''' draws the resting look.
        ''' </summary>
        Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
            MyBase.OnMouseEnter(e)
            If Me.Flat Then
                Dim g As Graphics = Me.CreateGraphics()
                DrawBorder(g, Colors.VSNetBorderColor)
                FillClientArea_DDL(g)
                g.Dispose()
            End If
        End Sub
        Protected Overrides Sub OnMouseHover(ByVal e As EventArgs)
            MyBase.OnMouseHover(e)
            If Me.Flat Then
                Dim g As Graphics = Me.CreateGraphics()
                DrawBorder(g, Colors.VSNetBorderColor)
                FillClientArea_DDL(g)
                g.Dispose()
            End If
        End Sub
        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            MyBase.OnLostFocus(e)
            If Me.Flat Then
                Dim g As Graphics = Me.CreateGraphics()
                ' Drawing the border in the window colour makes it blend into the surroundings.
                ' False selects the outlined resting style for the button.
                DrawBorder(g, SystemColors.Window)
                FillClientArea_DDL(g, False)
                g.Dispose()
            End If
        End Sub
        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            If Me.Flat Then
                Dim g As Graphics = Me.CreateGraphics()
                DrawBorder(g, Colors.VSNetBorderColor)
                FillClientArea_DDL(g)
                g.Dispose()
            End If
        End Sub

        <Browsable(False)> _
        Public ReadOnly Property ArrowWidth() As Integer
            Get
                ' One pixel narrower than the system scroll bar. For example, 17 gives 16. It is
                ' used both to place the button and to keep text clear of it.
                Return SystemInformation.VerticalScrollBarWidth - 1
            End Get
        End Property
        ''' <summary>
        ''' Shadowed as read-only and hidden from the designer, so the mode cannot be changed away
        ''' from OwnerDrawFixed through a ComboBoxEx reference.
        ''' </summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
        Public Shadows ReadOnly Property DrawMode() As Windows.Forms.DrawMode
            Get
                Return MyBase.DrawMode
            End Get
        End Property

        <DefaultValue(GetType(Windows.Forms.ComboBoxStyle), "DropDownList")> Public Shadows Property DropDownStyle() As Windows.Forms.ComboBoxStyle
            Get
                Return MyBase.DropDownStyle
            End Get
            Set(ByVal Value As Windows.Forms.ComboBoxStyle)
                ' Any other style makes Flat false, so the user-paint styles are turned off.
                ' Setting DropDownList leaves the styles as they are.
                If Value <> ComboBoxStyle.DropDownList Then
                    Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, False)
                End If
                MyBase.DropDownStyle = Value
            End Set
        End Property


        <Description("Indica la modalità di visualizzazione del controllo."), Category("Appearance"), DefaultValue(True)> Public Property Flat() As Boolean
            Get
                Return ((DropDownStyle = ComboBoxStyle.DropDownList) AndAlso _flat)
            End Get
            Set(ByVal Value As Boolean)
                _flat = Value
                ' This tests the effective Flat rather than Value, so setting True while not in
                ' DropDownList still turns user painting off.
                If Me.Flat Then
                    Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
                Else
                    Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, False)
                End If
                Me.Invalidate()
            End Set
        End Property


        Private Sub FillClientArea_DDL(ByVal g As Graphics, ByVal c As Color)
            Dim rect As Rectangle = Me.ClientRectangle
            ' The fill is inset by one pixel so the border drawn by DrawBorder survives. For
            ' example, a 120x21 client becomes (1,1,118,19).
            rect.Inflate(-1, -1)
            Using fill As New SolidBrush(c)
                g.FillRectangle(fill, rect)
            End Using
        End Sub
        Private Sub DrawBorder(ByVal g As Graphics, ByVal c As Color)
            Dim borderPen As Pen = New Pen(c, 1)
            ' Width and height are reduced by one because DrawRectangle covers width+1 pixels.
            ' Without that, the right and bottom edges would fall outside the client.
            g.DrawRectangle(borderPen, Me.ClientRectangle.Left, Me.ClientRectangle.Top, Me.ClientRectangle.Width - 1, Me.ClientRectangle.Height - 1)
            borderPen.Dispose()
        End Sub
        ''' <summary>
        ''' Resting button. When selected is False, it fills the whole area and outlines it in the
        ''' window colour. When True, it fills one pixel in from the left and top, leaving existing
        ''' edge pixels untouched.
        ''' </summary>
        Private Sub FillClientArea_DDL(ByVal g As Graphics, ByVal selected As Boolean)
            Dim rect As Rectangle = GetDropDownButtonArea()
            Dim ddlfill As SolidBrush = New SolidBrush(Colors.VSNetControlColor)
            If Not selected Then
                g.FillRectangle(ddlfill, rect)
                Using windowPen As New Pen(SystemBrushes.Window, 1)
                    g.DrawRectangle(windowPen, rect)
                End Using
            Else
                g.FillRectangle(ddlfill, rect.Left + 1, rect.Top + 1, rect.Width - 1, rect.Height - 1)
            End If
            ddlfill.Dispose()
            DrawDropArrow(g, rect, selected)
        End Sub
        ''' <summary>
        ''' Active button. It uses the pressed colour while the list is open and the selection
        ''' colour otherwise, always with the border colour outline.
        ''' </summary>
        Private Sub FillClientArea_DDL(ByVal g As Graphics)
            Dim rect As Rectangle = GetDropDownButtonArea()
            If DroppedDown Then
                Using fill As New SolidBrush(Colors.VSNetPressedColor)
                    g.FillRectangle(fill, rect)
                End Using
            Else
                Using fill As New SolidBrush(Colors.VSNetSelectionColor)
                    g.FillRectangle(fill, rect)
                End Using
            End If
            Using borderPen As New Pen(Colors.VSNetBorderColor, 1)
                g.DrawRectangle(borderPen, rect)
            End Using
            DrawDropArrow(g, rect, False)
        End Sub
        Private Function GetDropDownButtonArea() As Rectangle
            Dim rect As Rectangle
            Dim cliRect As Rectangle = Me.ClientRectangle
            ' For a 120x21 client with ArrowWidth 16, this gives X=104, Width=15 and Height=20, so
            ' the outline drawn from it stays inside the client.
            rect.X = cliRect.Right - ArrowWidth
            rect.Y = cliRect.Top
            rect.Width = ArrowWidth - 1
            rect.Height = cliRect.Height - 1
            Return rect
        End Function


        Private Sub DrawNonThemed()
            Dim g As Graphics = Me.CreateGraphics()
            Dim clientRect As Rectangle = Me.ClientRectangle

            If Me.Flat Then
                ' The background is filled first because the border and button drawn after it must
                ' not be overwritten.
                FillClientArea_DDL(g, Me.BackColor)

                If Me.Enabled Then
                    ' Focus anywhere inside the control selects the active look. Disabled controls
                    ' get a ControlDark border and the resting button.
                    If Not Me.ContainsFocus Then
                        DrawBorder(g, SystemColors.Window)
                        FillClientArea_DDL(g, True)
                    Else
                        DrawBorder(g, Colors.VSNetBorderColor)
                        FillClientArea_DDL(g)
                    End If
                Else
                    DrawBorder(g, SystemColors.ControlDark)
                    FillClientArea_DDL(g, True)
                End If
            End If

            ' The client rectangle and ComboBoxEdit state route this call to the edit-area
            ' branches. With SelectedIndex -1, both draw methods exit and no text is drawn.
            Dim e As New DrawItemEventArgs(g, Me.Font, clientRect, Me.SelectedIndex, DrawItemState.ComboBoxEdit)
            Me.OnDrawItem(e)
            g.Dispose()
        End Sub


        Protected Overridable Sub DrawComboBoxItem(ByVal e As DrawItemEventArgs)
            ' An index of -1 means there is no item to draw.
            If e.Index = -1 Then Exit Sub

            If Me.Flat Then

                Dim rect As Rectangle

                Dim g As Graphics = e.Graphics
                Dim isSelected As Boolean = ((e.State And DrawItemState.Selected) > 0)

                ' For the edit area no background is painted here, because DrawNonThemed has
                ' already filled it.
                Dim fromDraw As Boolean = ((e.State And DrawItemState.ComboBoxEdit) > 0)

                If fromDraw Then
                    rect = Me.ClientRectangle
                Else
                    rect = e.Bounds
                    If isSelected Then
                        Dim borderPen As Pen = New Pen(Colors.VSNetBorderColor)
                        Dim selectedFill As SolidBrush = New SolidBrush(Colors.VSNetSelectionColor)
                        g.FillRectangle(selectedFill, rect)
                        ' The outline starts one pixel left of the row bounds.
                        g.DrawRectangle(borderPen, rect.Left - 1, rect.Top, rect.Width + 1, rect.Height)
                        borderPen.Dispose()
                        selectedFill.Dispose()
                    Else
                        Using backFill As New SolidBrush(e.BackColor)
                            g.FillRectangle(backFill, rect.Left, rect.Top, rect.Width, rect.Height + 1)
                        End Using
                    End If
                End If

            Else
                ' Without the flat look, the standard background and focus rectangle are used.
                e.DrawBackground()
                e.DrawFocusRectangle()
            End If
        End Sub
        Protected Overridable Sub DrawComboBoxItemText(ByVal e As DrawItemEventArgs)
            If e.Index = -1 Then Exit Sub

            Dim rect As Rectangle

            Dim g As Graphics = e.Graphics
            Dim fromDrawItem As Boolean = ((e.State And DrawItemState.ComboBoxEdit) > 0)

            If fromDrawItem Then
                rect = Me.ClientRectangle
            Else
                rect = e.Bounds
            End If

            ' The text comes from the item's ToString.
            Dim itemText As String = Items(e.Index).ToString()

            Dim textSize As Size = TextUtil.GetTextSize(g, itemText, Me.Font)

            ' This centres the text vertically, clamped to one pixel below the top. Row height 21
            ' with text 15 gives top+3. Text 25 gives -2, which is clamped to top+1.
            Dim textTop As Integer = rect.Top + (rect.Height - textSize.Height) \ 2
            If (textTop < rect.Top + 1) Then
                textTop = rect.Top + 1
            End If

            Dim textHeight As Integer
            ' The text height is capped at two pixels less than the row. With a height of 21, text
            ' 25 is drawn 19 high.
            If (textSize.Height < rect.Height - 2) Then
                textHeight = textSize.Height
            Else
                textHeight = rect.Height - 2
            End If

            If fromDrawItem Then
                If Me.Flat Then
                    Using textBrush As New SolidBrush(Me.ForeColor)
                        ' The edit-area width excludes the button. For example, 120-1-16 gives
                        ' 103.
                        g.DrawString(itemText, Me.Font, textBrush, New RectangleF(rect.Left + 1, textTop, rect.Width - 1 - ArrowWidth, textHeight))
                    End Using
                Else
                    Using textBrush As New SolidBrush(e.ForeColor)
                        g.DrawString(itemText, Me.Font, textBrush, New RectangleF(rect.Left + 1, textTop, rect.Width - 1 - ArrowWidth, textHeight))
                    End Using
                End If

            Else
                ' Dovrei dare per scontato comunque che se è selezionato si usa la "highlightTextBrush", ma Windows non sembra farlo.
                Using textBrush As New SolidBrush(e.ForeColor)
                    ' List rows use their full bounds, with no button to avoid.
                    g.DrawString(itemText, Me.Font, textBrush, New RectangleF(rect.Left, textTop, rect.Width, textHeight))
                End Using

            End If
        End Sub


    End Class

End Namespace
