' Draws a flat button whose background colour follows two flags, mouse hover and keyboard focus,
' and which paints its own border, image and text. The four event handlers set the flags and
' switch BackColor among the plain colour and the three configurable colours. OnPaint then reads
' BackColor and the same flags to decide whether to add a border. The plain colour is saved each
' time the button leaves the state with neither flag set, so whatever BackColor was assigned while
' idle is the one restored later. When disabled, the button draws a grey image and ControlDark
' text.
Option Strict On
Option Explicit On 
Namespace Controlli
<System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)> _
Public Class FlatButton
    Inherits Button

    ''' <summary>
    ''' Colour restored when the button is neither hovered nor focused. It is the BackColor in place
    ''' when the button last entered the hovered or focused state from that plain state.
    ''' </summary>
    Dim _UnclickedBackColor As Color
    ''' <summary>
    ''' The two flags together pick BackColor: neither gives the unclicked colour, hover only
    ''' gives HoverColor, focus only gives HighlightColor, and both give HighlightHoverColor.
    ''' </summary>
    Dim _Focused As Boolean = False
    Dim _Hovered As Boolean = False
    ''' <summary>
    ''' These defaults match the DefaultValue attributes on the properties, so the designer treats
    ''' unchanged values as defaults and does not serialize them.
    ''' </summary>
    Dim _HighlightColor As Color = Color.Gainsboro
    Dim _HoverColor As Color = Color.Silver
    Dim _HighlightHoverColor As Color = Color.DarkGray

    ''' <summary>
    ''' Gives _UnclickedBackColor a starting value. The enter and focus handlers overwrite it with
    ''' whatever BackColor is in place when the first flag turns on.
    ''' </summary>
    Sub New()
        _UnclickedBackColor = Me.BackColor
    End Sub


    ''' <summary>
    ''' Setting any of the three colours only stores it. BackColor changes on the next hover or
    ''' focus transition, so a new value is not shown while the button stays in its current state.
    ''' </summary>
    <System.ComponentModel.Category("Appearance")> _
    <System.ComponentModel.Description("BackColor for the button when it has the focus.")> _
    <System.ComponentModel.DefaultValue(GetType(Color), "Gainsboro")> _
    Public Property HighlightColor() As Color
        Get
            Return _HighlightColor
        End Get
        Set(ByVal Value As Color)
            _HighlightColor = Value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    <System.ComponentModel.Description("BackColor for the button when the mouse is hovering over it.")> _
    <System.ComponentModel.DefaultValue(GetType(Color), "Silver")> _
    Public Property HoverColor() As Color
        Get
            Return _HoverColor
        End Get
        Set(ByVal Value As Color)
            _HoverColor = Value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    <System.ComponentModel.Description("BackColor for the button when it has the focus and the mouse is hovering over it.")> _
    <System.ComponentModel.DefaultValue(GetType(Color), "DarkGray")> _
    Public Property HighlightHoverColor() As Color
        Get
            Return _HighlightHoverColor
        End Get
        Set(ByVal Value As Color)
            _HighlightHoverColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Only forwards to the base, because the class keeps nothing disposable of its own, just
    ''' colours and flags.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub


    ''' <summary>
    ''' Paints the whole client area in three layers: the background (with a one-pixel ForeColor
    ''' border when hovered or focused), then the image, then the text. Later layers draw over
    ''' earlier ones.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal pevent As System.Windows.Forms.PaintEventArgs)

        Dim foreBrush As Brush

        If (_Focused = False AndAlso _Hovered = False) Then 'not currently focused or hovering
            Using bgBrush As New SolidBrush(Me.BackColor)
                pevent.Graphics.FillRectangle(bgBrush, New Rectangle(0, 0, Me.Width, Me.Height))
            End Using
        Else
            ' A pen width of 0 draws a single device pixel. The rectangle is one pixel short on
            ' each axis so the right and bottom edges land inside the control, and the fill is
            ' inset by one pixel on every side so that border stays visible.
            Using borderPen As New Pen(Me.ForeColor, 0), bgBrush As New SolidBrush(Me.BackColor)
                pevent.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
                pevent.Graphics.FillRectangle(bgBrush, New Rectangle(1, 1, Me.Width - 2, Me.Height - 2))
            End Using
        End If


        If (Not Me.Image Is Nothing) Then

            If (Me.Enabled = True) Then

                ' Images are drawn at their own size, 5 pixels in from the chosen edges. Centred
                ' coordinates use CInt, which rounds halves to even: a 15-pixel image in a
                ' 100-pixel-wide button gives (100-15)/2 = 42.5, so it is drawn at x = 42.
                Select Case (Me.ImageAlign)

                    Case ContentAlignment.BottomCenter

                        pevent.Graphics.DrawImage(Me.Image, CInt((Me.Width - Me.Image.Width) / 2), Me.Height - Me.Image.Height - 5, Me.Image.Width, Me.Image.Height)

                    Case ContentAlignment.BottomLeft

                        pevent.Graphics.DrawImage(Me.Image, 5, Me.Height - Me.Image.Height - 5, Me.Image.Width, Me.Image.Height)

                    Case ContentAlignment.BottomRight

                        pevent.Graphics.DrawImage(Me.Image, Me.Width - Me.Image.Width - 5, Me.Height - Me.Image.Height - 5, Me.Image.Width, Me.Image.Height)

                    Case ContentAlignment.MiddleCenter

                        pevent.Graphics.DrawImage(Me.Image, CInt((Me.Width - Me.Image.Width) / 2), CInt((Me.Height - Me.Image.Height) / 2), Me.Image.Width, Me.Image.Height)

                    Case ContentAlignment.MiddleLeft

                        pevent.Graphics.DrawImage(Me.Image, 5, CInt((Me.Height - Me.Image.Height) / 2), Me.Image.Width, Me.Image.Height)

                    Case ContentAlignment.MiddleRight

                        pevent.Graphics.DrawImage(Me.Image, Me.Width - Me.Image.Width - 5, CInt((Me.Height - Me.Image.Height) / 2), Me.Image.Width, Me.Image.Height)

                    Case ContentAlignment.TopCenter

                        pevent.Graphics.DrawImage(Me.Image, CInt((Me.Width - Me.Image.Width) / 2), 5, Me.Image.Width, Me.Image.Height)

                    Case ContentAlignment.TopLeft

                        pevent.Graphics.DrawImage(Me.Image, 5, 5, Me.Image.Width, Me.Image.Height)

                    Case ContentAlignment.TopRight

                        pevent.Graphics.DrawImage(Me.Image, Me.Width - Me.Image.Width - 5, 5, Me.Image.Width, Me.Image.Height)

                    Case Else 'Default case to avoid potential runtime error.

                        ' An unlisted alignment is replaced by MiddleCenter, and the paint
                        ' restarts from the top with the same Graphics. The background is filled
                        ' again and the image is then drawn centred. ImageAlign stays changed
                        ' afterwards.
                        Me.ImageAlign = ContentAlignment.MiddleCenter
                        Me.OnPaint(pevent)

                End Select

            Else

                'Shade the image
                Dim ia As New Imaging.ImageAttributes
                ' Each of the red, green and blue outputs becomes a third of R+G+B, so every pixel
                ' turns into its grey average. The alpha entries keep the identity values from the
                ' default constructor, so transparency is unchanged. Example: (90, 150, 30)
                ' becomes (90, 90, 90).
                Dim cm As New Imaging.ColorMatrix
                cm.Matrix00 = 1.0F / 3.0F
                cm.Matrix01 = 1.0F / 3.0F
                cm.Matrix02 = 1.0F / 3.0F
                cm.Matrix10 = 1.0F / 3.0F
                cm.Matrix11 = 1.0F / 3.0F
                cm.Matrix12 = 1.0F / 3.0F
                cm.Matrix20 = 1.0F / 3.0F
                cm.Matrix21 = 1.0F / 3.0F
                cm.Matrix22 = 1.0F / 3.0F
                ia.SetColorMatrix(cm)

                Select Case (Me.ImageAlign)

                    Case ContentAlignment.TopCenter
                        pevent.Graphics.DrawImage(Me.Image, New Rectangle(CInt((Me.Width - Me.Image.Width) / 2), 5, Me.Image.Width, Me.Image.Height), 0, 0, Me.Image.Width, Me.Image.Height, GraphicsUnit.Pixel, ia)

                    Case ContentAlignment.MiddleCenter
                        pevent.Graphics.DrawImage(Me.Image, New Rectangle(CInt((Me.Width - Me.Image.Width) / 2), CInt((Me.Height - Me.Image.Height) / 2), Me.Image.Width, Me.Image.Height), 0, 0, Me.Image.Width, Me.Image.Height, GraphicsUnit.Pixel, ia)
                    Case Else 'Default case: only center alignments are drawn in the disabled state.

                        ' Other alignments are drawn centred without changing ImageAlign.
                        pevent.Graphics.DrawImage(Me.Image, New Rectangle(CInt((Me.Width - Me.Image.Width) / 2), CInt((Me.Height - Me.Image.Height) / 2), Me.Image.Width, Me.Image.Height), 0, 0, Me.Image.Width, Me.Image.Height, GraphicsUnit.Pixel, ia)
                End Select
                ia.Dispose()

            End If

        End If

        'except if disabled, use the ForeColor when drawing text
        If (Me.Enabled) Then
            ' The brush is created before the text check, so the single Dispose at the end covers
            ' empty text as well.
            foreBrush = New SolidBrush(Me.ForeColor)
        Else
            foreBrush = New SolidBrush(SystemColors.ControlDark)
        End If

        If (Not String.IsNullOrEmpty(Me.Text)) Then

            Dim valX, valY As Integer
            Dim textSize As SizeF = pevent.Graphics.MeasureString(Me.Text, Me.Font)
            Dim useWordWrap As Boolean = False

            ' The measurement is of the text on one line. When it is narrower than the button, top
            ' and bottom alignments move the text box by one line height; otherwise every
            ' alignment uses 3-pixel margins.
            If CInt(textSize.Width) < Me.Width Then
                useWordWrap = True
            End If

            ' Trimming.Word cuts at word boundaries, and LineLimit lays out only lines that fit
            ' entirely in the box.
            Dim sf As StringFormat = StringFormat.GenericTypographic
            sf.Trimming = StringTrimming.Word
            sf.FormatFlags = StringFormatFlags.LineLimit

            valX = 3
            valY = 3

            ' The text box is (3, valX, Width-6, Height-valY-valX), so valX is its top and valY
            ' extra space taken off the bottom. Example: a 100x30 button with 13-pixel text that
            ' fits gives (3, 13, 94, 14) for top alignments, (3, 3, 94, 14) for bottom alignments
            ' and (3, 3, 94, 24) for middle ones.
            Select Case (Me.TextAlign)

                Case ContentAlignment.BottomCenter

                    sf.Alignment = StringAlignment.Center
                    sf.LineAlignment = StringAlignment.Far
                    If useWordWrap = True Then valY = CInt(textSize.Height)

                Case ContentAlignment.BottomLeft

                    sf.Alignment = StringAlignment.Near
                    sf.LineAlignment = StringAlignment.Far
                    If useWordWrap = True Then valY = CInt(textSize.Height)

                Case ContentAlignment.BottomRight

                    sf.Alignment = StringAlignment.Far
                    sf.LineAlignment = StringAlignment.Far
                    If useWordWrap = True Then valY = CInt(textSize.Height)

                Case ContentAlignment.MiddleCenter

                    sf.Alignment = StringAlignment.Center
                    sf.LineAlignment = StringAlignment.Center

                Case ContentAlignment.MiddleLeft

                    sf.Alignment = StringAlignment.Near
                    sf.LineAlignment = StringAlignment.Center

                Case ContentAlignment.MiddleRight

                    sf.Alignment = StringAlignment.Far
                    sf.LineAlignment = StringAlignment.Center

                Case ContentAlignment.TopCenter

                    sf.Alignment = StringAlignment.Center
                    sf.LineAlignment = StringAlignment.Near
                    If useWordWrap = True Then valX = CInt(textSize.Height)

                Case ContentAlignment.TopLeft

                    sf.Alignment = StringAlignment.Near
                    sf.LineAlignment = StringAlignment.Near
                    If useWordWrap = True Then valX = CInt(textSize.Height)

                Case ContentAlignment.TopRight

                    sf.Alignment = StringAlignment.Far
                    sf.LineAlignment = StringAlignment.Near
                    If useWordWrap = True Then valX = CInt(textSize.Height)

            End Select

            'define a boundary rectangle for the text
            Dim boundsRect As New Rectangle(3, valX, Me.Bounds.Width - 6, Me.Bounds.Height - valY - valX)

            'draw the text
            pevent.Graphics.DrawString(Me.Text, Me.Font, foreBrush, boundsRect, sf)

        End If

        foreBrush.Dispose()

    End Sub

    ''' <summary>
    ''' The plain colour is saved only when entering from the idle state, because only then does
    ''' BackColor still hold it. Example: idle White; enter saves White and shows Silver; focus
    ''' shows DarkGray; leave shows Gainsboro; losing focus restores White.
    ''' </summary>
    Private Sub flatbutton_mouseenter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter

        _Hovered = True

        If _Focused = True Then
            Me.BackColor = Me._HighlightHoverColor
        Else
            _UnclickedBackColor = Me.BackColor
            Me.BackColor = Me._HoverColor
        End If

    End Sub

    ''' <summary>
    ''' The saved colour comes back only when neither flag remains set. While the button is focused,
    ''' it keeps the focus colour.
    ''' </summary>
    Private Sub flatbutton_mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave

        _Hovered = False

        If _Focused = True Then
            Me.BackColor = Me._HighlightColor
        Else
            Me.BackColor = _UnclickedBackColor
        End If

    End Sub

    ''' <summary>
    ''' Works like the mouse-enter handler with the two flags swapped. A hovered button already
    ''' shows HoverColor, so the plain colour is saved only when not hovered.
    ''' </summary>
    Private Sub flatbutton_gotfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus

        _Focused = True

        If _Hovered = True Then
            Me.BackColor = Me._HighlightHoverColor
        Else
            _UnclickedBackColor = Me.BackColor
            Me.BackColor = Me._HighlightColor
        End If

    End Sub

    ''' <summary>
    ''' Works like the mouse-leave handler: the hover colour stays while the pointer is over the
    ''' button.
    ''' </summary>
    Private Sub flatbutton_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus

        _Focused = False

        If _Hovered = True Then
            Me.BackColor = Me._HoverColor
        Else
            Me.BackColor = _UnclickedBackColor
        End If

    End Sub

End Class
End Namespace
