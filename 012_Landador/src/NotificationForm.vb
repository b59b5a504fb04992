' Implements a borderless, always-on-top notification form, 155 by 135 pixels, that stacks itself
' beside other open notifications, animates in and out, and reports clicks and closings to its
' owning NotificationWindow. Initialize sets up state, then ShowNotification positions the form
' from the shared list of open notifications and starts the animation timer in the showing
' direction. A timeout, a click or a Close call asks the owner through RaiseClosing; unless the
' owner cancels, BeginAnimation reverses the timer. HideNotification ends it with RaiseClosed and
' disposal. The content panel's paint handler lays out the icon, close button, footer image and
' message text.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports Landador.Win32
Imports Landador.Controlli
Imports System.ComponentModel

Partial Friend NotInheritable Class NotificationForm
    Inherits Form

    ''' <summary>
    ''' Shared by every instance, so ComputePosition can stack each new notification clear of those
    ''' already open; it stays Nothing until the first notification is shown.
    ''' </summary>
    Private Shared _openNotifications As ArrayList

    ''' <summary>
    ''' Receives the OnClosing, OnClosed and OnClick callbacks, each passed _userTag and this form.
    ''' </summary>
    Private _notificationOwner As NotificationWindow

    ''' <summary>
    ''' Inset 5 pixels inside the frame drawn by OnPaint (see OnResize); all content is painted on
    ''' it.
    ''' </summary>
    Private WithEvents _contentPanel As BlendPanel

    ''' <summary>
    ''' Clones of the images passed to Initialize, with the transparent color applied; the icon
    ''' draws at the top and the footer image at the bottom.
    ''' </summary>
    Private _iconImage As Image
    Private _footerImage As Image

    ''' <summary>
    ''' Nothing when Initialize gets a timeout of 0, and then the notification never times out.
    ''' </summary>
    Private WithEvents _displayTimer As Timer
    ''' <summary>
    ''' Runs at 50 ms both to show and to hide; _isShowing picks the direction.
    ''' </summary>
    Private WithEvents _animationTimer As Timer

    ''' <summary>
    ''' Drawn centered between the icon area and the footer image area.
    ''' </summary>
    Private _messageText As String

    ''' <summary>
    ''' Set from the allowHtml argument; when True, hovering draws the message underlined in the
    ''' hot-track color.
    ''' </summary>
    Private _underlineOnHover As Boolean

    Private _messageFont As Font
    Private _messageColor As Color

    ''' <summary>
    ''' Fade and Slide are animated; any other value shows or hides in a single tick.
    ''' </summary>
    Private _showStyle As NotificationShowStyle
    Private _isHovered As Boolean
    ''' <summary>
    ''' True while animating in; BeginAnimation clears it so the next ticks animate out.
    ''' </summary>
    Private _isShowing As Boolean

    ''' <summary>
    ''' Opaque value handed back to the owner with every callback.
    ''' </summary>
    Private _userTag As Object

    Private _showCloseButton As Boolean

    Private _isRightToLeft As Boolean

    ''' <summary>
    ''' True while the pointer is over the close button, whether or not a mouse button is down;
    ''' DrawCloseButton picks the drawn state from it.
    ''' </summary>
    Private _isCloseButtonPressed As Boolean

    ''' <summary>
    ''' Set before the closing animation starts and reported to the owner by HideNotification
    ''' through RaiseClosed.
    ''' </summary>
    Private _closedReason As NotificationClosedReason

    <DllImport("User32.dll", EntryPoint:="ShowWindow", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Public Shared Function ShowWindow(ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Positions the form before adding it to the shared list, so ComputePosition stacks against
    ''' the other notifications and not against itself.
    ''' </summary>
    Public Sub ShowNotification()
        Dim pos As Point = ComputePosition()
        Me.Location = pos

        ' The starting state must be set before the window becomes visible. Fade starts fully
        ' transparent. Slide starts one step tall: 135 / (1000 / 50) = 6.75, which rounds to 7
        ' pixels.
        If _showStyle = NotificationShowStyle.Fade Then
            Opacity = 0
        ElseIf _showStyle = NotificationShowStyle.Slide Then
            Me.Size = New Size(155, CInt(135 / (1000 / _animationTimer.Interval)))
        End If

        _isShowing = True
        _animationTimer.Start()

        ' SW_SHOWNA: show without activating
        ShowWindow(Me.Handle, 8)
        Me.Visible = True

        ' Registering after the form is visible lets later notifications stack beyond this one.
        TrackOpenNotification()
    End Sub

    Private Sub TrackOpenNotification()
        If _openNotifications Is Nothing Then
            _openNotifications = New ArrayList
        End If
        _openNotifications.Add(Me)
    End Sub

    ''' <summary>
    ''' Returns the top-left corner for a new notification. The corner comes from the work-area
    ''' anchor and the UI language direction, and the form is moved one 135-pixel slot past any open
    ''' notification. With a Bottom anchor and a work-area bottom of 1040, the start is 905; an open
    ''' one at Top 905 moves it to 770.
    ''' </summary>
    Private Function ComputePosition() As Point
        Dim pos As Point
        pos.X = 0
        pos.Y = 0

        Dim isRtl As Boolean = IsRightToLeftLanguage()
        Dim anchor As NotificationAnchor
        Dim workArea As Rectangle = SystemInformation.WorkingArea
        anchor = GetScreenAnchor()

        ' Top stacks downward from the work-area top. Bottom stacks upward from the work-area
        ' bottom. Left and Right stack downward for right-to-left languages and upward otherwise.
        Select Case anchor
            Case NotificationAnchor.Top
                If isRtl Then
                    pos.X = 0
                Else
                    pos.X = workArea.Right - 155
                End If
                pos.Y = workArea.Top
                ' Each open notification may only push the position further along the stacking
                ' direction, so the result clears the furthest one.
                If Not _openNotifications Is Nothing Then
                    For Each other As NotificationForm In _openNotifications
                        If other.Top + 135 > pos.Y Then
                            pos.Y = other.Top + 135
                        End If
                    Next
                End If

            Case NotificationAnchor.Bottom
                If isRtl Then
                    pos.X = 0
                Else
                    pos.X = workArea.Right - 155
                End If
                pos.Y = workArea.Bottom - 135
                If Not _openNotifications Is Nothing Then
                    For Each other As NotificationForm In _openNotifications
                        If other.Top - 135 < pos.Y Then
                            pos.Y = other.Top - 135
                        End If
                    Next
                End If

            Case NotificationAnchor.Left
                If isRtl Then
                    pos.Y = workArea.Top
                    If Not _openNotifications Is Nothing Then
                        For Each other As NotificationForm In _openNotifications
                            If other.Top + 135 > pos.Y Then
                                pos.Y = other.Top + 135
                            End If
                        Next
                    End If
                Else
                    pos.Y = workArea.Bottom - 135
                    If Not _openNotifications Is Nothing Then
                        For Each other As NotificationForm In _openNotifications
                            If other.Top - 135 < pos.Y Then
                                pos.Y = other.Top - 135
                            End If
                        Next
                    End If
                End If
                pos.X = workArea.Left

            Case NotificationAnchor.Right
                If isRtl Then
                    pos.Y = workArea.Top
                    If Not _openNotifications Is Nothing Then
                        For Each other As NotificationForm In _openNotifications
                            If other.Top + 135 > pos.Y Then
                                pos.Y = other.Top + 135
                            End If
                        Next
                    End If
                Else
                    pos.Y = workArea.Bottom - 135
                    If Not _openNotifications Is Nothing Then
                        For Each other As NotificationForm In _openNotifications
                            If other.Top - 135 < pos.Y Then
                                pos.Y = other.Top - 135
                            End If
                        Next
                    End If
                End If
                pos.X = workArea.Right - 155
        End Select

        Return pos
    End Function

    ''' <summary>
    ''' Infers which screen edge the work area was trimmed from by comparing the working area with
    ''' the screen. An unshifted, full-width work area gives Bottom; a left edge of 0 with a moved
    ''' top gives Top; a moved left edge with a top of 0 gives Left; anything else gives Right.
    ''' </summary>
    Private Function GetScreenAnchor() As NotificationAnchor
        Dim workArea As Rectangle = SystemInformation.WorkingArea

        ' The non-short-circuit And evaluates all three comparisons, and all must hold.
        If workArea.Top = 0 And workArea.Left = 0 And workArea.Width = SystemInformation.VirtualScreen.Width Then
            Return NotificationAnchor.Bottom
        End If

        If workArea.Left = 0 And workArea.Top <> 0 Then
            Return NotificationAnchor.Top
        End If

        If workArea.Left <> 0 And workArea.Top = 0 Then
            Return NotificationAnchor.Left
        End If

        Return NotificationAnchor.Right
    End Function

    Private Function IsRightToLeftLanguage() As Boolean
        Dim langId As Integer = Kernel32.GetUserDefaultUILanguage()
        ' The low 10 bits of a Windows LANGID are the primary language, so the sublanguage is
        ' masked away.
        Dim primaryLang As Integer = langId And 1023

        ' Arabic or Hebrew
        If primaryLang = 1 OrElse primaryLang = 13 Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Prepares the form before it is shown; ShowNotification relies on the timers and the content
    ''' panel it creates.
    ''' </summary>
    Private Sub Initialize(ByVal text As String, ByVal timeout As Integer, ByVal userData As Object, _
  ByVal minImage As Image, ByVal maxImage As Image, ByVal allowHtml As Boolean, _
  ByVal defaultFont As Font, ByVal defaultColor As Color, ByVal transparentColor As Color, _
  ByVal showControlBox As Boolean, ByVal showStyle As NotificationShowStyle, ByVal backFill As BlendFill, _
  ByVal isRTL As Boolean)
        _userTag = userData

        _showCloseButton = showControlBox
        _isRightToLeft = isRTL

        ' These dimensions are the fixed size assumed by ComputePosition, OnPaint and the Slide
        ' animation.
        Size = New Size(155, 135)
        Location = New Point(100, 100)
        ' Manual start position keeps Windows from overriding the Location computed by
        ' ComputePosition.
        StartPosition = FormStartPosition.Manual

        ControlBox = False
        MinimizeBox = False
        MaximizeBox = False

        FormBorderStyle = FormBorderStyle.None
        ShowInTaskbar = False
        AllowTransparency = True

        SetStyle(System.Windows.Forms.ControlStyles.ResizeRedraw, False)
        SetStyle(System.Windows.Forms.ControlStyles.DoubleBuffer, True)
        SetStyle(System.Windows.Forms.ControlStyles.AllPaintingInWmPaint, True)

        _contentPanel = New BlendPanel
        Controls.Add(_contentPanel)
        _contentPanel.Blend = backFill

        If isRTL Then
            _contentPanel.RightToLeft = RightToLeft.Yes
        Else
            _contentPanel.RightToLeft = RightToLeft.No
        End If

        If Not minImage Is Nothing Then
            ' The images are cloned so that MakeTransparent changes private copies and not the
            ' caller's images.
            _iconImage = CType(minImage.Clone(), Image)
            Dim bm As Bitmap = CType(_iconImage, Bitmap)
            If Not bm Is Nothing Then
                bm.MakeTransparent(transparentColor)
            End If
        End If

        If Not maxImage Is Nothing Then
            _footerImage = CType(maxImage.Clone(), Image)
            Dim bm As Bitmap = CType(_footerImage, Bitmap)
            If Not bm Is Nothing Then
                bm.MakeTransparent(transparentColor)
            End If
        End If

        _messageText = text
        _underlineOnHover = allowHtml

        _messageFont = defaultFont
        _messageColor = defaultColor

        If Not timeout = 0 Then
            _displayTimer = New Timer
            _displayTimer.Interval = timeout
        End If

        _showStyle = showStyle
        _animationTimer = New Timer
        ' A 50 ms interval gives 20 ticks per second, the basis for both animation step sizes in
        ' OnAnimationTick.
        _animationTimer.Interval = 50
        _isHovered = False
    End Sub


    ''' <summary>
    ''' Lays out the panel from top to bottom: icon height first, footer height last, and the
    ''' message in the space left between them.
    ''' </summary>
    Private Sub OnPanelPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles _contentPanel.Paint
        Dim buttonHeight As Integer
        Dim imageHeight As Integer = 0
        buttonHeight = 0

        imageHeight = DrawIcon(e.Graphics)
        buttonHeight = DrawFooterImage(e.Graphics)
        DrawCloseButton(e.Graphics)
        ' With a close button, text starts at least 20 pixels down so it clears the button, whose
        ' bottom is 18. No icon gives 0, which is raised to 20.
        If _showCloseButton AndAlso imageHeight < 20 Then
            imageHeight = 20
        End If

        ' With a 125-pixel panel, a 48-pixel icon (34 with margin) and a 16-pixel footer, the
        ' message area starts at 34 and is 75 pixels tall.
        DrawMessage(e.Graphics, imageHeight, _contentPanel.Height - imageHeight - buttonHeight)
    End Sub

    ''' <summary>
    ''' Draws the icon scaled to at most 32 by 32 pixels, 2 pixels in from the top and from the
    ''' leading side. Returns the vertical space used, which is the height plus a 2-pixel gap, or 0
    ''' when there is no icon.
    ''' </summary>
    Private Function DrawIcon(ByVal graphics As System.Drawing.Graphics) As Integer
        Dim imgHeight As Integer = 0
        Dim imgWidth As Integer = 0

        If Not _iconImage Is Nothing Then

            imgHeight = _iconImage.Height

            If imgHeight > 32 Then
                imgHeight = 32
            End If

            imgWidth = _iconImage.Width

            If imgWidth > 32 Then
                imgWidth = 32
            End If

            Dim destx As Integer
            Dim desty As Integer
            If _isRightToLeft Then
                desty = 2
                destx = _contentPanel.Width - imgWidth - 2
            Else
                desty = 2
                destx = 2
            End If
            graphics.DrawImage(_iconImage, destx, desty, imgWidth, imgHeight)
            imgHeight += 2
        End If

        Return imgHeight
    End Function

    ''' <summary>
    ''' Draws the footer image anchored to the panel bottom and returns its height so the message
    ''' area stops above it.
    ''' </summary>
    Private Function DrawFooterImage(ByVal graphics As System.Drawing.Graphics) As Integer
        Dim imgHeight As Integer = 0
        Dim imgWidth As Integer = 0

        If Not _footerImage Is Nothing Then

            imgHeight = _footerImage.Height

            If imgHeight > 16 Then
                imgHeight = 16
            End If

            imgWidth = _footerImage.Width

            If imgWidth > _contentPanel.Width Then
                imgWidth = _contentPanel.Width
            End If

            Dim xLocation As Integer = (_contentPanel.Width - imgWidth) \ 2

            ' The source rectangle crops the image to at most 16 pixels tall and the panel width,
            ' rather than scaling it.
            Dim srcRect As RectangleF = New RectangleF(0, 0, imgWidth, imgHeight)
            graphics.DrawImage(_footerImage, _
                0, _contentPanel.Height - imgHeight, srcRect, GraphicsUnit.Pixel)
        End If

        Return imgHeight
    End Function

    ''' <summary>
    ''' Draws a native caption close glyph through the device context, in the top corner on the side
    ''' opposite the icon.
    ''' </summary>
    Private Sub DrawCloseButton(ByVal graphics As System.Drawing.Graphics)
        If Not _showCloseButton Then
            Exit Sub
        End If

        Dim uState As Integer
        Dim hdc As IntPtr
        Dim buttonRect As RECT

        If _isRightToLeft Then
            buttonRect.left = 3
            buttonRect.top = 3
            buttonRect.right = 18
            buttonRect.bottom = 18
        Else
            buttonRect.left = _contentPanel.Width - 18
            buttonRect.top = 3
            buttonRect.right = _contentPanel.Width - 3
            buttonRect.bottom = 18
        End If

        ' The two nonzero state flags differ by whether the left mouse button is down, so hovering
        ' and pressing look different.
        If _isCloseButtonPressed Then
            If Control.MouseButtons = Windows.Forms.MouseButtons.Left Then
                uState = 4608
            Else
                uState = 4096
            End If
        Else
            uState = 0
        End If

        ' The HDC must be released before the Graphics object is used again.
        hdc = graphics.GetHdc()

        User32.DrawFrameControl(hdc, buttonRect, CaptionControls.DFC_CAPTION, CType(CaptionButtonStates.DFCS_CAPTION_CLOSE Or uState, DrawFrameControlStates))

        graphics.ReleaseHdc(hdc)
    End Sub

    ''' <summary>
    ''' While hovered with underlining enabled, a temporary underlined font is created and then
    ''' disposed below. _messageFont is never disposed here.
    ''' </summary>
    Private Sub DrawMessage(ByVal graphics As System.Drawing.Graphics, ByVal offsetY As Integer, ByVal availableHeight As Integer)
        Dim txtColor As Color
        Dim font As Font

        If _underlineOnHover And _isHovered Then
            font = New Font(_messageFont, FontStyle.Underline)
            txtColor = SystemColors.HotTrack
        Else
            font = _messageFont
            txtColor = _messageColor
        End If

        Dim drawRect As RectangleF = New RectangleF(0, offsetY, _contentPanel.Width, availableHeight)

        Dim sf As StringFormat
        sf = New StringFormat
        sf.Alignment = StringAlignment.Center

        If _isRightToLeft Then
            sf.FormatFlags = StringFormatFlags.DirectionRightToLeft
        End If
        Dim brush As SolidBrush = New SolidBrush(txtColor)
        graphics.DrawString(_messageText, font, brush, drawRect, sf)
        brush.Dispose()
        sf.Dispose()
        If Not font Is _messageFont Then
            font.Dispose()
        End If

    End Sub


    ''' <summary>
    ''' The countdown starts when the form loads, so it runs alongside the show animation.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        If Not _displayTimer Is Nothing Then
            _displayTimer.Start()
        End If
    End Sub

    Private Function GetCloseButtonRect() As RECT
        Dim closeRect As RECT

        If Not _showCloseButton Then
            Return closeRect
        End If

        closeRect.top = 3
        closeRect.bottom = 18
        If Not _isRightToLeft Then
            closeRect.left = _contentPanel.Width - 18
            closeRect.right = _contentPanel.Width - 3
        Else
            closeRect.left = 3
            closeRect.right = 18
        End If

        Return closeRect
    End Function

    ''' <summary>
    ''' Returns the same 15 by 15 area that DrawCloseButton paints; it is empty when the button is
    ''' hidden, so hit tests against it fail.
    ''' </summary>
    Private Function GetCloseButtonBounds() As System.Drawing.Rectangle
        Dim rect As Rectangle

        If Not _showCloseButton Then
            Return New Rectangle(0, 0, 0, 0)
        End If

        If Not _isRightToLeft Then
            rect = New Rectangle(_contentPanel.Width - 18, 3, 15, 15)
        Else
            rect = New Rectangle(3, 3, 15, 15)
        End If

        Return rect
    End Function

    ''' <summary>
    ''' A cancelled timeout leaves the display timer stopped, because RaiseClosing restarts it only
    ''' when not cancelled. The notification then stays until it is clicked or closed.
    ''' </summary>
    Private Sub OnDisplayTimeout(ByVal sender As Object, ByVal e As EventArgs) Handles _displayTimer.Tick
        _closedReason = NotificationClosedReason.TimedOut

        Dim cancelClose As Boolean = RaiseClosing(NotificationClosedReason.TimedOut)
        If Not cancelClose Then
            BeginAnimation()
        End If
    End Sub

    ''' <summary>
    ''' Stops the countdown so it cannot fire again during the closing animation.
    ''' </summary>
    Private Sub BeginAnimation()
        If Not _displayTimer Is Nothing Then
            _displayTimer.Stop()
        End If
        _isShowing = False
        _animationTimer.Start()
    End Sub

    ''' <summary>
    ''' Last step of every close path. It notifies the owner before hiding and disposing, while the
    ''' form and _userTag are still usable.
    ''' </summary>
    Private Sub HideNotification()
        _animationTimer.Stop()
        RaiseClosed(_closedReason)
        UnregisterFromWindow()
        Me.Hide()
        Dispose()
    End Sub

    Private Sub OnPanelMouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _contentPanel.MouseEnter
        _isHovered = True

        ' Refresh repaints at once so the hover style of the message changes immediately.
        _contentPanel.Refresh()

        _contentPanel.Cursor = Cursors.Hand
    End Sub

    Private Sub OnPanelMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _contentPanel.MouseLeave
        _isHovered = False

        _contentPanel.Refresh()

        _contentPanel.Cursor = Cursors.Default
    End Sub

    Private Sub OnPanelMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _contentPanel.MouseMove
        Dim btnRect As Rectangle = GetCloseButtonBounds()

        ' Strict comparisons leave the button's edge pixels outside the hot area. The button
        ' rectangle is invalidated either way so it repaints in the matching state.
        If e.X > btnRect.Left AndAlso e.X < btnRect.Right AndAlso e.Y > btnRect.Top AndAlso e.Y < btnRect.Bottom Then
            _isCloseButtonPressed = True
            _contentPanel.Invalidate(btnRect)
        Else
            _isCloseButtonPressed = False
            _contentPanel.Invalidate(btnRect)
        End If
    End Sub

    Private Sub OnPanelMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _contentPanel.MouseDown
        Dim btnRect As Rectangle = GetCloseButtonBounds()
        If btnRect.Contains(e.X, e.Y) Then
            _contentPanel.Invalidate(btnRect)
        End If
    End Sub

    ''' <summary>
    ''' Click carries no coordinates, so the current cursor position is converted to panel
    ''' coordinates for the close-button hit test.
    ''' </summary>
    Private Sub OnPanelClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _contentPanel.Click
        Dim cancelClose As Boolean = False
        If GetCloseButtonBounds().Contains(_contentPanel.PointToClient(Control.MousePosition)) Then
            _closedReason = NotificationClosedReason.CloseClicked
            cancelClose = RaiseClosing(NotificationClosedReason.CloseClicked)
        Else
            ' The owner's click handler runs before the closing request, and the closing reason is
            ' WindowClicked.
            RaiseClick()
            _closedReason = NotificationClosedReason.WindowClicked
            cancelClose = RaiseClosing(NotificationClosedReason.WindowClicked)
        End If

        If Not cancelClose Then
            BeginAnimation()
        End If
    End Sub

    ''' <summary>
    ''' Paints a 5-pixel bevelled frame from system colors. The width is fixed at 155, but the
    ''' current height is used so the frame follows the Slide animation.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim graphics As System.Drawing.Graphics = e.Graphics

        Dim h As Integer
        Dim w As Integer = 155
        h = Me.Height

        ' draw top & left edges
        graphics.DrawLine(SystemPens.ControlLight, 0, 0, 0, h - 1) ' 3D
        graphics.DrawLine(SystemPens.ControlLightLight, 1, 1, 1, h - 2) ' 3D
        graphics.DrawLine(SystemPens.Control, 2, 2, 2, h - 3) ' 3D
        graphics.DrawLine(SystemPens.ControlDark, 3, 3, 3, h - 4)
        graphics.DrawLine(SystemPens.ControlDarkDark, 4, 4, 4, h - 5)
        graphics.DrawLine(SystemPens.ControlDarkDark, 4, 4, w - 5, 4)
        graphics.DrawLine(SystemPens.ControlDark, 3, 3, w - 4, 3)
        graphics.DrawLine(SystemPens.Control, 2, 2, w - 3, 2) ' 3D
        graphics.DrawLine(SystemPens.ControlLightLight, 1, 1, w - 2, 1) ' 3D
        graphics.DrawLine(SystemPens.ControlLight, 0, 0, w - 1, 0) ' 3D

        ' draw bottom & right edges
        graphics.DrawLine(SystemPens.ControlDarkDark, w - 1, 0, w - 1, h - 1)
        graphics.DrawLine(SystemPens.ControlDark, w - 2, 1, w - 2, h - 2)
        graphics.DrawLine(SystemPens.Control, w - 3, 2, w - 3, h - 3) ' 3D
        graphics.DrawLine(SystemPens.ControlLight, w - 4, 3, w - 4, h - 4) ' 3D
        graphics.DrawLine(SystemPens.ControlLightLight, w - 5, 4, w - 5, h - 5) ' 3D

        graphics.DrawLine(SystemPens.ControlDarkDark, 0, h - 1, w - 1, h - 1)
        graphics.DrawLine(SystemPens.ControlDark, 1, h - 2, w - 2, h - 2)
        graphics.DrawLine(SystemPens.Control, 2, h - 3, w - 3, h - 3) ' 3D
        graphics.DrawLine(SystemPens.ControlLight, 3, h - 4, w - 4, h - 4) ' 3D
        graphics.DrawLine(SystemPens.ControlLightLight, 4, h - 5, w - 5, h - 5) ' 3D
    End Sub

    Private Sub OnAnimationTick(ByVal sender As Object, ByVal e As EventArgs) Handles _animationTimer.Tick
        If _isShowing Then 'Showing

            Select Case _showStyle
                Case NotificationShowStyle.Fade
                    ' 1000 / 50 / 100 = 0.2 opacity per tick, so a fade takes 5 ticks, about 250
                    ' ms.
                    Dim increment As Double = 1000 / _animationTimer.Interval / 100

                    If Me.Opacity + increment >= 1 Then
                        Me.Opacity = 1
                        _animationTimer.Stop()
                    Else
                        Me.Opacity += increment
                    End If
                Case NotificationShowStyle.Slide
                    ' Step of 7 pixels per tick (135 / 20 rounded), about 20 ticks to reach full
                    ' height.
                    Dim increment As Integer = CInt(135 / (1000 / _animationTimer.Interval))

                    ' The height is clamped to exactly 135 on the last step, and the timer stops.
                    If Me.Height + increment >= 135 Then
                        Me.Height = 135
                        _animationTimer.Stop()
                    Else
                        Me.Height += increment
                    End If
                Case Else
                    Show()
                    _animationTimer.Stop()
            End Select
        Else 'Closing
            Select Case _showStyle
                Case NotificationShowStyle.Fade
                    Dim increment As Double = 1000 / _animationTimer.Interval / 100

                    If Me.Opacity - increment <= 0 Then
                        Me.Opacity = 0
                        HideNotification()
                    Else
                        Me.Opacity -= increment
                    End If
                Case NotificationShowStyle.Slide
                    Dim increment As Integer = CInt(135 / (1000 / _animationTimer.Interval))

                    ' Hiding ends once the height would reach 0, so the last step may be shorter
                    ' than 7 pixels.
                    If Me.Height - increment <= 0 Then
                        Me.Height = 0
                        HideNotification()
                    Else
                        Me.Height -= increment
                    End If
                Case Else
                    Hide()
                    HideNotification()
            End Select
        End If
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams

            ' WS_EX_TOPMOST, WS_EX_NOACTIVATE
            cp.ExStyle = cp.ExStyle Or _
                &H8 Or _
                &H8000000

            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Cancels the standard close and runs the hiding animation instead, reporting CloseMethod;
    ''' disposal happens later in HideNotification.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        e.Cancel = True
        _closedReason = NotificationClosedReason.CloseMethod
        BeginAnimation()
    End Sub


    ''' <summary>
    ''' The panel keeps a 5-pixel margin on every side, matching the frame, and is resized on every
    ''' Slide step. The check is needed because the form can resize before Initialize creates the
    ''' panel.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        If Not _contentPanel Is Nothing Then
            _contentPanel.SetBounds(5, 5, 145, Me.Height - 10)
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the owner cancels closing. The timer is paused while the owner's handler
    ''' runs, so a tick cannot arrive during the callback.
    ''' </summary>
    Private Function RaiseClosing(ByVal reason As NotificationClosedReason) As Boolean

        If Not _displayTimer Is Nothing Then
            _displayTimer.Stop()
        End If

        Dim cancelClose As Boolean = _notificationOwner.OnClosing(reason, _userTag, Me)

        If Not _displayTimer Is Nothing AndAlso Not cancelClose Then
            _displayTimer.Start()
        End If

        Return cancelClose

    End Function

    Private Sub RaiseClosed(ByVal reason As NotificationClosedReason)

        If Not _displayTimer Is Nothing Then
            _displayTimer.Stop()
        End If

        _notificationOwner.OnClosed(reason, _userTag, Me)
    End Sub


    ''' <summary>
    ''' Pauses the countdown while the owner handles the click, then resumes it.
    ''' </summary>
    Private Sub RaiseClick()
        If Not _displayTimer Is Nothing Then
            _displayTimer.Stop()
        End If

        _notificationOwner.OnClick(_userTag, Me)

        If Not _displayTimer Is Nothing Then
            _displayTimer.Start()
        End If

    End Sub

End Class
