' Draws and drives the clickable header of a TaskFrame. It paints a gradient background,
' optionally with notched top corners, then the caption, and toggles the frame's IsExpanded on
' Space, Enter or a click. Only the bottom _expanderHeight pixels respond to the mouse. Moving
' there sets a hot flag, a press there captures the mouse, and a release there completes the
' toggle. Each change of hot or focus state triggers a repaint.
Imports System.Drawing.Drawing2D
Imports Landador.Controlli

#Region "TaskFrameControl"
Partial Friend NotInheritable Class TaskFrameControl
    Inherits Control

    ''' <summary>
    ''' The owning frame. Its Parent must be a TaskPane, because OnPaint reads CornerStyle from it.
    ''' </summary>
    Private _taskFrame As TaskFrame
    Private _isHot As Boolean
    Private _isPressed As Boolean
    Private _expanderHeight As Integer

    ''' <summary>
    ''' InitializeComponent runs only after the base has created the window handle.
    ''' </summary>
    Protected Overrides Sub CreateHandle()
        MyBase.CreateHandle()
        InitializeComponent()
    End Sub

    Protected Overrides Sub OnPaint(a As PaintEventArgs)
        Dim csp As TaskPane = _taskFrame.Parent
        Dim g As Graphics = a.Graphics
        Dim Br As LinearGradientBrush = GetBrush()
        ' When corners are kept, the first row is inset two pixels and the second row one pixel on
        ' each side, which cuts small top corners. Otherwise the whole client area is filled.
        If KeepCorners(csp.CornerStyle) Then
            g.FillRectangle(Br, 2, 0, Me.Width - 4, 1)
            g.FillRectangle(Br, 1, 1, Me.Width - 2, 1)
            g.FillRectangle(Br, 0, 2, Me.Width, Me.Height - 2)
        Else
            g.FillRectangle(Br, New Rectangle(0, 0, Me.Width, Me.Height))
        End If
        Br.Dispose()
        SetTextRenderHint(g)

        Dim oldTRH As Integer = GetTextRenderHint(g)
        SetTextRenderHint(g, oldTRH)
        DrawCaption(g)
    End Sub

    Protected Overrides Sub OnGotFocus(a As EventArgs)
        MyBase.OnGotFocus(a)
        Refresh()
    End Sub

    Protected Overrides Sub OnLostFocus(a As EventArgs)
        MyBase.OnLostFocus(a)
        Refresh()
    End Sub

    Protected Overrides Sub OnKeyPress(a As KeyPressEventArgs)
        If a.KeyChar = ChrW(Keys.Space) Then
            _taskFrame.IsExpanded = Not _taskFrame.IsExpanded
            a.Handled = True
        Else
            MyBase.OnKeyPress(a)
        End If
    End Sub

    Protected Overrides Sub OnKeyDown(a As KeyEventArgs)
        ' Keys.Enter and Keys.Return share one value, so either test alone would match.
        If a.KeyCode = Keys.Enter Or a.KeyCode = Keys.Return Then
            _taskFrame.IsExpanded = Not _taskFrame.IsExpanded
            a.Handled = True
        Else
            MyBase.OnKeyDown(a)
        End If
    End Sub

    Protected Overrides Sub OnMouseMove(a As MouseEventArgs)
        ' Example: with Height 40 and _expanderHeight 24, a Y of 17 or more is hot.
        If a.Y > Me.Height - _expanderHeight Then
            If Not _isHot Then
                _isHot = True
                Me.Refresh()
            End If
        Else
            If _isHot Then
                _isHot = False
                Me.Refresh()
            End If
        End If
    End Sub

    Protected Overrides Sub OnMouseLeave(a As EventArgs)
        If _isHot Then
            _isHot = False
            Me.Refresh()
        End If
    End Sub

    Protected Overrides Sub OnMouseUp(a As MouseEventArgs)
        Dim wasPressed As Boolean = _isPressed
        _isPressed = False
        Capture = False
        ' The toggle needs a press that began in the active strip and a release inside it, so
        ' moving out before release cancels the click. The pressed state and capture are cleared
        ' either way.
        If wasPressed AndAlso a.Y >= Me.Height - _expanderHeight And a.Y < Me.Height Then
            _taskFrame.IsExpanded = Not _taskFrame.IsExpanded
        End If
    End Sub

    Protected Overrides Sub OnMouseDown(a As MouseEventArgs)
        If a.Y >= Me.Height - _expanderHeight Then
            _isPressed = True
            Capture = True
            Focus()
        End If
    End Sub

End Class
#End Region
