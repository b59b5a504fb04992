' Label control that draws its own text, either centred horizontally or rotated to read from
' bottom to top. Text and Verticale store their values in fields and call Invalidate, and so does
' a resize, so every change leads to a new OnPaint. OnPaint measures the text with Measure and
' uses that size to place the string. vLabel is a designer-only class with just a constructor.
Namespace ZNET.HTML
Friend Class vLabel

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'Questa chiamata è richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub

End Class

''' <summary>
''' Sets the icon the designer toolbox shows for this control, taken from the embedded
''' "VerticalLabel.ico" resource.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(ZNET.HTML.VerticalLabel), _
"VerticalLabel.ico")> _
Public Class VerticalLabel

    Private labelText As String
    Private mVerticale As Boolean
    Sub New()
        MyBase.new()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The text size is measured with a new font built from the name and size only, so the font
    ''' style is not included. The pens and brushes are created here on every paint and disposed at
    ''' the end.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim colore As Color
        Dim oPen As New Pen(colore, 0)
        Dim oBrush As New SolidBrush(colore)
        Dim newBrush As New SolidBrush(Me.ForeColor)
        Dim l, w As Single
        Measure(Me.Text, Me.Font.Name, Me.Font.Size, w, l)

        MyBase.OnPaint(e)
        Dim larghezza, altezza As Single
        If mVerticale Then
            larghezza = Me.Size.Width
            altezza = Me.Size.Height

            e.Graphics.DrawRectangle(oPen, 0, 0, larghezza, altezza)
            e.Graphics.FillRectangle(oBrush, 0, 0, larghezza, altezza)
            Dim px As Single = 0
            Dim py As Single = altezza

            ' Moves the origin to the lower-left corner, offset by half the text size. Rotating by
            ' 270 degrees then makes the text run upward.
            e.Graphics.TranslateTransform(px - l / 2, py + w / 2)

            e.Graphics.RotateTransform(270)

            e.Graphics.DrawString(Me.labelText, Me.Font, newBrush, altezza / 2, larghezza / 2)

        Else
            larghezza = Me.Size.Width
            altezza = Me.Size.Height

            e.Graphics.DrawRectangle(oPen, 0, 0, larghezza, altezza)
            e.Graphics.FillRectangle(oBrush, 0, 0, larghezza, altezza)

            ' Centres the text. For example, a width of 100 and a text width of 40 give x = (100 -
            ' 40) / 2 = 30.
            e.Graphics.DrawString(Me.labelText, Me.Font, newBrush, (larghezza - w) / 2, (altezza - l) / 2)
        End If

        oPen.Dispose()
        oBrush.Dispose()
        newBrush.Dispose()
    End Sub
    Private Function DimensioneTesto(ByVal txt As String, ByVal fnt As Font) As Size

    End Function

    Private Sub VTextBox_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.Invalidate()
    End Sub
    ''' <summary>
    ''' Overrides Text so the value is kept in labelText, and every assignment triggers a repaint.
    ''' </summary>
    <System.ComponentModel.Category("VerticalLabel"), _
    System.ComponentModel.Description("Testo mostrato nella label")> _
    Public Overrides Property Text() As String
        Get
            Return labelText
        End Get
        Set(ByVal Value As String)
            labelText = Value
            Me.Invalidate()
        End Set
    End Property

    <System.ComponentModel.Category("VerticalLabel"), _
    System.ComponentModel.Description("Orientamento della label")> _
    Property Verticale() As Boolean
        Get
            Return mVerticale
        End Get
        Set(ByVal Value As Boolean)
            mVerticale = Value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Measures the string on a 1x1 bitmap's Graphics, so it works without the control's own
    ''' drawing surface. It returns the width and height through the ByRef parameters and disposes
    ''' the font, Graphics and bitmap afterwards.
    ''' </summary>
    Private Sub Measure(ByVal BannerText As String, ByVal FontName As String, ByVal FontSize As Single, ByRef Width As Single, ByRef Height As Single)
        Dim fnt As New Font(FontName, FontSize)
        Dim bmp As New Bitmap(1, 1, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
        Dim gr As Graphics = Graphics.FromImage(bmp)
        Dim sz As SizeF

        sz = gr.MeasureString(BannerText, fnt)

        Width = sz.Width
        Height = sz.Height
        gr.Dispose()
        bmp.Dispose()
        fnt.Dispose()
    End Sub


End Class
End Namespace
