' A custom-drawn progress bar control that keeps an integer range Min..Max, a current Value and a
' step, and paints a filled strip whose width is proportional to Value, with an optional centred
' text or an image. The field mUnitSizeInPixel holds pixels per value unit over the Width-2
' interior pixels inside the 1-pixel border, and OnPaint and PerformStep both use it. Property
' setters rebuild the text and its bounds through UpdateDisplayString and then invalidate. OnPaint
' redraws everything from state, while PerformStep paints only the newly filled strip straight
' onto the window. Text and image exclude each other: setting an image switches the text off, and
' any text type other than None is rejected while an image is set.
Option Infer On

Imports System.ComponentModel

Namespace Controlli

    <DefaultEvent("MouseDown")> _
    <Designer(GetType(Design.McDesigner))> _
    <DefaultProperty("Max")> _
    <ToolboxItem(True)> _
    <Serializable()> Public Class ProgressBar : Inherits System.Windows.Forms.UserControl


        ''' <summary>
        '''   Inizialializa una nuova istanza della classe <see cref="ProgressBar"></see>.
        ''' </summary>
        Public Sub New()
            MyBase.New()

            'avoid intial flickering.
            Me.SetStyle(ControlStyles.DoubleBuffer, True)

            ' With the default text type None, InitializeFont creates no font. Of the shown
            ' members, only the Min and Max setters and the size-change handler assign
            ' mUnitSizeInPixel.
            Me.InitializeComponent()
            Me.InitializeFont()
            ' Goes through the Value setter, so the value is clamped into the range and the
            ' display string is refreshed.
            Me.Value = Min
            Me.Invalidate()
        End Sub

        ''' <summary>
        ''' Bold, pixel-sized font used only for the display string. It belongs to this control and
        ''' is disposed whenever InitializeFont replaces it.
        ''' </summary>
        Private mFont As Font

        Private mMax As Integer = 100
        Private mMin As Integer = 0
        Private mStep As Integer = 1
        Private mValue As Integer = 0
        Private mImage As Image = Nothing
        ''' <summary>
        ''' Copy produced by Drawing.Colors.ConvertToBW, drawn over the unfilled area in BWToColor
        ''' mode.
        ''' </summary>
        Private mImageBW As Image = Nothing

        Private mImageSizeMode As ImageStyle
        Private mImageDrawMode As ImageDrawMode

        ''' <summary>
        ''' Pixels per value unit. For example, with Width 202 and a range of 0..100 it is 200 / 100
        ''' = 2.0, so a Value of 30 fills 60 pixels.
        ''' </summary>
        Private mUnitSizeInPixel As Double
        Private mDisplayString As String
        ''' <summary>
        ''' Union of the previous and the current text bounds, so a single invalidation both erases
        ''' the old text and draws the new one.
        ''' </summary>
        Private mDisplayStringRectangle As Rectangle
        Private mTextType As TextType
        Private mTextColor As Color = Color.White
        ''' <summary>
        ''' Native size of the image, used for drawing and for capping the fill in Normal size mode.
        ''' </summary>
        Private mImageWidth, mImageHeight As Integer

        'height of the old text
        Private mOldDSRect As Rectangle


#Region "Properties"
        <Category("Data")> <DefaultValue(0)> <Description("Valore minimo della Progress Bar, il valore di defult è zero.")> Public Property Min() As Integer
            Get
                Return Me.mMin
            End Get
            Set(ByVal Value As Integer)
                ' Negative minimums become 0. If the new minimum reaches Max, Max is pushed to Min
                ' + 1 so the range never becomes zero. For example, with Max 100, setting Min to
                ' 150 gives Max 151.
                If Value < 0 Then Value = 0
                If Value >= Me.mMax Then Me.mMax = Value + 1
                Me.mMin = Value
                ' The divisor is at least 1 here, because of the adjustment above.
                Me.mUnitSizeInPixel = CDbl(Me.Width - 2) / (Me.mMax - Me.mMin)

                'recalculate the DisplayString
                Me.UpdateDisplayString()

                Me.Invalidate()
            End Set
        End Property

        ''' <summary>
        '''   Imposta il massimo.
        ''' </summary>
        ''' <value>L'intero che rappresenta il massimo.</value>
        ''' <returns>Restituisce un intero che rappresenta il massimo.</returns>
        <Description("Valore massimo della Progress Bar."), DefaultValue(100), Category("Data")> Public Property Max() As Integer
            Get
                Return Me.mMax
            End Get
            Set(ByVal Value As Integer)
                ' A maximum below 1 becomes 1. If it falls to Min or below, Min drops to Max - 1.
                ' For example, with Min 50, setting Max to 20 gives Min 19. Together these rules
                ' keep Min at 0 or above and Max greater than Min.
                If Value < 1 Then Value = 1
                If Value <= Me.mMin Then Me.mMin = Value - 1
                Me.mMax = Value
                Me.mUnitSizeInPixel = CDbl(Me.Width - 2) / (Me.mMax - Me.mMin)
                'recalculate the DisplayString

                Me.UpdateDisplayString()

                Me.Invalidate()
            End Set
        End Property


        ''' <summary>
        '''   Imposta la quantità di passo tra due append.
        '''   Tale valore viene utilizzato quando viene richiamato il metodo <see cref="M:ProgressBar.PerformStep">PerformStep</see>.
        ''' </summary>
        ''' <value>L'intero che rappresenta il passo.</value>
        ''' <returns>Restituisce un interno che rappresenta il passo.</returns>
        <Category("Data"), Description("Dimensione del passo, il valore di default è 1."), DefaultValue(1)> Public Property StepValue() As Integer
            Get
                Return Me.mStep
            End Get
            Set(ByVal Value As Integer)
                ' No validation is done. PerformStep uses this value when it gets no argument and
                ' clamps the result, so negative steps also work.
                Me.mStep = Value
            End Set
        End Property

        <Description("Current value of the Progress Bar."), Category("Data"), DefaultValue(0)> Public Property Value() As Integer
            Get
                Return Me.mValue
            End Get
            Set(ByVal Value As Integer)
                ' Clamps into [Min, Max]. For example, with Max 100, assigning 130 stores 100.
                If Value > Me.mMax Then
                    Value = Me.mMax
                ElseIf Value < Me.mMin Then
                    Value = Me.mMin
                End If
                Me.mValue = Value
                'recalculate the DisplayString
                Me.UpdateDisplayString()
                Me.Invalidate()
            End Set
        End Property

        <Category("Appearance"), Description("Style of the size of the image, normal or stretch."), DefaultValue(GetType(ImageStyle), "Normal")> Public Property ImageSize() As ImageStyle
            Get
                Return Me.mImageSizeMode
            End Get
            Set(ByVal Value As ImageStyle)
                ' Stretch sizing needs an image. Without one, the mode is reset to Normal before
                ' the ArgumentException is thrown.
                If Value <> ImageStyle.Normal AndAlso Me.mImage Is Nothing Then
                    Me.mImageSizeMode = ImageStyle.Normal
                    Throw New ArgumentException(ResourceStrings.sf(207408676))
                End If
                Me.mImageSizeMode = Value
                Me.Invalidate()
            End Set
        End Property

        <Category("Appearance"), Description("Style of rendering the image."), DefaultValue(GetType(ImageDrawMode), "Normal")> Public Property ImageDrawStyle() As ImageDrawMode
            Get
                Return Me.mImageDrawMode
            End Get

            Set(ByVal Value As ImageDrawMode)
                ' Same rule as ImageSize: any mode other than Normal is only accepted once an
                ' image is set.
                If Value <> ImageDrawMode.Normal AndAlso Me.mImage Is Nothing Then
                    Me.mImageDrawMode = ImageDrawMode.Normal
                    Throw New ArgumentException(ResourceStrings.sf(207408676))
                End If

                Me.mImageDrawMode = Value
                Me.Invalidate()
            End Set
        End Property

        <Category("Appearance"), DefaultValue(GetType(Image), Nothing), Description("Image to display."), RefreshProperties(RefreshProperties.All)> _
                Public Property Image() As Image
            Get
                Return Me.mImage
            End Get
            Set(ByVal Value As Image)
                ' Assigning the stored image to itself changes nothing.
                If Value Is Me.mImage Then Return
                'dispose the existing bitmap
                If Not Me.mImage Is Nothing Then
                    ' The old image and its black-and-white copy are disposed together, because
                    ' they are always created together below.
                    Me.mImage.Dispose()
                    Me.mImageBW.Dispose()
                End If

                If Not Value Is Nothing Then
                    ' The control keeps its own Bitmap copy, so the caller's image stays separate
                    ' from the one this control disposes.
                    Me.mImage = New Bitmap(Value)
                    ' The DirectCast needs the argument to be a Bitmap; any other Image type
                    ' throws InvalidCastException here.
                    Me.mImageBW = Drawing.Colors.ConvertToBW(DirectCast(Value, Bitmap))
                    Me.mImageWidth = Value.Width
                    Me.mImageHeight = Value.Height
                    'remove the potential displaystring
                    Me.ShowTextType = TextType.None
                Else
                    ' Without an image, the image modes fall back to Normal, matching the checks
                    ' in the ImageSize and ImageDrawStyle setters.
                    Me.mImage = Nothing
                    Me.mImageDrawMode = ImageDrawMode.Normal
                    Me.mImageSizeMode = ImageStyle.Normal
                End If

                'redraw the display
                Me.Invalidate()
            End Set
        End Property

        <DefaultValue(GetType(TextType), "None")> <Description("Type of text that has to be displayed on the control.")> _
                <Category("Appearance")> _
                Public Property ShowTextType() As TextType
            Get
                Return Me.mTextType
            End Get
            Set(ByVal Value As TextType)
                ' A text type other than None is refused while an image is shown, because OnPaint
                ' draws either the text or the image, never both.
                If (Not Me.mImage Is Nothing) AndAlso Not Value = TextType.None Then
                    Throw New ArgumentException(ResourceStrings.sf(207408749))
                End If

                'set  the display text type
                Me.mTextType = Value

                'set the text font
                Me.InitializeFont()

                'recalculate the displaystring
                Me.UpdateDisplayString()

                Me.Invalidate()

            End Set
        End Property

        <Description("This property set the color of the progress indicator string."), DefaultValue(GetType(Color), "White"), Category("Appearance")> _
        Public Property TextColor() As Color
            Get
                Return Me.mTextColor
            End Get
            Set(ByVal Value As Color)
                Me.mTextColor = Value
                ' The display string is only recalculated when text is shown, and only the text
                ' area is repainted.
                If (Not Me.mTextType = TextType.None) Then
                    'recalculate the displaystring
                    Me.UpdateDisplayString()

                    'draw the display string
                    Me.Invalidate(Me.mDisplayStringRectangle)
                End If

            End Set
        End Property

        <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DefaultValue("")> Public Overrides Property Text() As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal Value As String)
                ' The user text only appears when ShowTextType is UserText. For every other text
                ' type the refresh changes nothing visible.
                MyBase.Text = Value

                'recalculate the displaystring
                Me.UpdateDisplayString()

                'draw the display string
                Me.Invalidate(Me.mDisplayStringRectangle)
            End Set
        End Property

        Public Overrides Property Font() As Font
            Get
                Return MyBase.Font
            End Get
            Set(ByVal Value As Font)
                ' InitializeFont keeps only the family of the assigned font. The display string's
                ' size still comes from the control height, and its style is always bold.
                MyBase.Font = Value
                'recalculate the font and the displaystring
                Me.InitializeFont()
            End Set
        End Property

#End Region

#Region "Private Methods"
        Private Sub UpdateDisplayString()
            ' With no text to show, the string and its rectangle are left as they were.
            If mTextType = TextType.None Then Return

            Dim GC As Graphics = Nothing
            Try
                Dim range, percentual As Integer
                Dim rect As Rectangle
                Dim size As SizeF
                Select Case Me.mTextType
                    Case TextType.Percentual
                        range = Me.mMax - Me.mMin
                        percentual = 100
                        ' Integer division truncates. For example, Min 0, Max 200 and Value 50
                        ' give (50 * 100) \ 200 = 25, shown as "25%". A zero range shows "100%".
                        If Not range = 0 Then percentual = ((Me.mValue - Me.mMin) * 100) \ (Me.mMax - Me.mMin)
                        Me.mDisplayString = percentual.ToString() & "%"

                    Case TextType.Value
                        Me.mDisplayString = Me.mValue.ToString()

                    Case TextType.RemainingValue
                        Me.mDisplayString = (Me.mMax - Me.mValue).ToString()

                    Case TextType.UserText
                        Me.mDisplayString = Me.Text

                    Case Else
                        Debug.Assert(False, ResourceStrings.sf(207408808))
                End Select

                'measure the DisplayString
                GC = Graphics.FromHwnd(Me.Handle)
                ' Measuring needs a Graphics for the window, and reading Handle creates the window
                ' handle if it does not exist yet.
                size = GC.MeasureString(Me.mDisplayString, Me.mFont)
                ' Centres the text. For example, a Width of 200 and a text 40 pixels wide give x =
                ' 80.
                rect = New Rectangle(CInt(Me.Width - size.Width) \ 2, CInt(Me.Height - size.Height) \ 2, CInt(size.Width), CInt(size.Height))
                ' The old rectangle is merged in so that shorter new text still clears what the
                ' longer old text left behind.
                Me.mDisplayStringRectangle = Rectangle.Union(Me.mOldDSRect, rect)
                Me.mOldDSRect = rect
            Catch ex As Exception
                ' Failures are only written to debug output, and the Graphics is released in the
                ' Finally block either way.
                Debug.WriteLine(ResourceStrings.sf(207408850) & ex.Message)
            Finally
                If GC IsNot Nothing Then GC.Dispose()
            End Try
        End Sub
        Private Sub InitializeFont()
            'dispose the existing font
            If (Not Me.mFont Is Nothing) Then Me.mFont.Dispose()

            If (Not Me.mTextType = TextType.None) Then
                'calculate the size of the best-fitting font
                Dim fontsize As Integer = Math.Max(Me.Height - Me.Height \ 3, 1)

                'create the font 
                Me.mFont = New Font(Me.Font.FontFamily, fontsize, FontStyle.Bold, GraphicsUnit.Pixel)

                'recalculate the DisplayString
                Me.UpdateDisplayString()

                Me.Invalidate(Me.mDisplayStringRectangle)
            End If
        End Sub
#End Region


        ''' <summary>
        ''' Integer.MinValue is the marker for "no argument" and means StepValue is used instead, so
        ''' that exact number cannot be passed as a real step.
        ''' </summary>
        Public Sub PerformStep(Optional ByVal stepValue As Integer = Integer.MinValue)
            Try
                Dim oldleftwidth, newleftwidth As Integer
                Dim GC As Graphics
                ' Example: Min 0, scale 2.0, Value 30 gives an old width of 60. A step of 5 makes
                ' Value 35, a new width of 70, and a strip at x = 61, 10 pixels wide, after the
                ' 1-pixel border.
                If stepValue = Integer.MinValue Then stepValue = Me.mStep
                'save the previous value of the left rectangle width
                oldleftwidth = CInt((Me.mValue - Me.mMin) * Me.mUnitSizeInPixel)

                'Set the new value
                Me.mValue += stepValue
                ' Both bounds are enforced here. Value is changed directly, bypassing its
                ' setter.
                If Me.mValue > Me.mMax Then Me.mValue = Me.mMax
                ' Clamped the same way as the Value setter, but the display string is refreshed
                ' below, only where it is needed.
                If Me.mValue < Me.mMin Then Me.mValue = Me.mMin
                'calculate the new width
                newleftwidth = CInt((Me.mValue - Me.mMin) * Me.mUnitSizeInPixel)
                ' A shrinking fill cannot be drawn as a strip, so the whole control is repainted.
                If newleftwidth < oldleftwidth Then
                    ' The display string must be current before the full repaint draws it.
                    Me.UpdateDisplayString()
                    Me.Invalidate()
                    Return
                End If

                'ask graphics to be drawed on the control
                GC = Graphics.FromHwnd(Me.Handle)
                ' Painting happens directly on the window, outside a Paint event, and only the
                ' newly filled strip is drawn. When the width does not change, the strip is zero
                ' pixels wide.
                If mImage Is Nothing Then
                    Dim br As New SolidBrush(Me.ForeColor)
                    Dim NewRectangleLeftArea As New Rectangle(oldleftwidth + 1, 1, newleftwidth - oldleftwidth, Me.Height - 2)
                    'draw the portion of the control with the progressbar
                    GC.FillRectangle(br, NewRectangleLeftArea)

                    'draw the DisplayString
                    If Not Me.mTextType = TextType.None Then
                        ' User text does not change with the value, so only the strip is
                        ' invalidated, letting OnPaint redraw the part of the text covered by the
                        ' new fill.
                        If Me.mTextType = TextType.UserText Then
                            Dim RLeft As New Rectangle(oldleftwidth + 1, 1, newleftwidth - oldleftwidth, Me.Height - 2)
                            Me.Invalidate(RLeft)
                        Else

                            'aggiorna la stringa
                            Me.UpdateDisplayString()
                            ' Value-based texts change with every step, so the text is rebuilt and
                            ' its old-plus-new rectangle is repainted.
                            Me.Invalidate(Me.mDisplayStringRectangle)
                        End If
                    End If
                    br.Dispose()
                Else
                    'clip the image
                    Dim portion As New Rectangle(oldleftwidth + 1, 1, newleftwidth - oldleftwidth, Me.Height - 2)
                    ' The clip limits drawing to the new strip, so drawing the whole image reveals
                    ' only that slice of the full-color image.
                    GC.SetClip(portion, Drawing2D.CombineMode.Intersect)

                    Select Case Me.mImageSizeMode
                        Case ImageStyle.Normal
                            'Draw the image
                            GC.DrawImage(Me.mImage, 1, 1, Me.mImageWidth, Me.mImageHeight)

                        Case ImageStyle.Stretch
                            'Draw the image
                            GC.DrawImage(Me.mImage, 1, 1, Me.Width - 2, Me.Height - 2)
                    End Select
                End If
                GC.Dispose()
            Catch ex As Exception
                ' Drawing errors are written to debug output and do not reach the caller.
                Debug.WriteLine(ResourceStrings.sf(207408918) & ex.Message)
            End Try
        End Sub

#Region "Drawing"

        ''' <summary>
        '''   Disegna l'azione di controllo.
        ''' </summary>
        ''' <param name="E">Un insieme di <see cref="PaintEventArgs">PaintEventArgs</see> che specifica gli argomenti dell'evento.</param>
        Protected Overrides Sub OnPaint(E As PaintEventArgs)
            Try
                Dim RLeft As Rectangle
                Dim RRight As Rectangle
                Dim BrLeft As SolidBrush
                Dim BrRight As SolidBrush
                Dim SFormat As StringFormat

                Static I As Integer = 0

                Dim MLeft As Integer        'Massimo dell'area disegnata
                Dim RectWidthLeft As Integer   'Lunghezza dell'area disegnata
                Dim RectWidthRight As Integer  'Lunghezza dell'area non disegnata

                Dim GC As Graphics

                'length of the drawing area
                MLeft = CInt((Me.mValue - Me.mMin) * Me.mUnitSizeInPixel)
                ' In Normal size mode the image ends at its own width, so the fill is capped there
                ' instead of running past the picture.
                If (Not Me.mImage Is Nothing) AndAlso (Me.mImageSizeMode = ImageStyle.Normal) Then MLeft = Math.Min(MLeft, Me.mImageWidth)

                'determine the dimensions of the different areas
                GC = E.Graphics
                RectWidthLeft = MLeft
                RectWidthRight = Me.Width - 2 - RectWidthLeft
                RLeft = New Rectangle(1, 1, RectWidthLeft, Me.Height - 2)
                ' Example: Width 202 and a filled width of 60 give RLeft = x 1, width 60 and
                ' RRight = x 61, width 140, both inside the border.
                RRight = New Rectangle(RectWidthLeft + 1, 1, Me.Width - 2 - RectWidthLeft, Me.Height - 2)

                'Draw the 3D Border
                ControlPaint.DrawBorder3D(GC, Me.ClientRectangle)

                'draw the background
                Me.DrawBackground(GC, RLeft, RRight)

                If Me.mImage Is Nothing Then
                    BrLeft = New SolidBrush(Me.ForeColor)

                    ' Only the part of the filled area inside the invalidated region is repainted.
                    RLeft.Intersect(E.ClipRectangle)
                    GC.FillRectangle(BrLeft, RLeft)

                    'draw the DisplayString
                    If Not Me.mTextType = TextType.None Then
                        'create a new brush
                        BrRight = New SolidBrush(Me.TextColor)

                        'set the alignment of the string
                        SFormat = New StringFormat()
                        SFormat.Alignment = StringAlignment.Center
                        SFormat.LineAlignment = StringAlignment.Center

                        'disegna la proprietà DisplayString su entrambi i rettangoli
                        GC.SetClip(RLeft, Drawing2D.CombineMode.Intersect)
                        ' The text is drawn twice over the whole client area with different clips.
                        ' Over the filled part it uses TextColor, and over the unfilled part it
                        ' uses ForeColor, so each half contrasts with what lies behind it.
                        GC.DrawString(Me.mDisplayString, Me.mFont, BrRight, New RectangleF(Me.ClientRectangle.X, _
                                                    Me.ClientRectangle.Y, Me.ClientRectangle.Width, Me.ClientRectangle.Height), SFormat)

                        ' The clip has to go back to the paint region first. Otherwise the next
                        ' intersection would still be limited to RLeft, and the right-hand text
                        ' would never appear.
                        GC.SetClip(E.ClipRectangle, Drawing2D.CombineMode.Replace)
                        GC.SetClip(RRight, Drawing2D.CombineMode.Intersect)

                        GC.DrawString(Me.mDisplayString.ToString(), Me.mFont, BrLeft, New RectangleF(Me.ClientRectangle.X, _
                                                    Me.ClientRectangle.Y, Me.ClientRectangle.Width, Me.ClientRectangle.Height), SFormat)

                        BrRight.Dispose()
                    End If

                    BrLeft.Dispose()

                Else
                    'Draw image
                    DrawWithImage(GC, RLeft, RRight)
                End If
            Catch ex As Exception

            End Try

            ' Painting errors are swallowed silently, so the base OnPaint, and with it the Paint
            ' event, still runs.
            MyBase.OnPaint(E)
        End Sub

        Protected Sub DrawBackground(ByVal g As Graphics, ByVal RLeft As Rectangle, ByVal RRight As Rectangle)
            'No image
            If mImage Is Nothing Then
                Dim br As New SolidBrush(Me.BackColor)
                'Creates a solidbrush with the color assigned to the background
                g.FillRectangle(br, RRight)
                br.Dispose()
            Else
                'With image

                Select Case Me.ImageDrawStyle
                    ' BWToColor shows the black-and-white copy in the unfilled area, so the color
                    ' image from DrawWithImage appears to replace it as the bar advances.
                    Case ImageDrawMode.BWToColor
                        g.SetClip(RRight, Drawing2D.CombineMode.Replace)

                        Select Case Me.mImageSizeMode
                            Case ImageStyle.Normal

                                'disegna l'immagine in bianco e nero
                                g.DrawImage(Me.mImageBW, 1, 1, Me.mImageWidth, Me.mImageHeight)

                                'riempi il resto con il colore di background
                                Dim RNewImage As New Rectangle(Me.mImageWidth + 1, 1, Me.Width - 2 - Me.mImageWidth, Me.Height - 2)
                                Dim brn As New SolidBrush(Me.BackColor)
                                g.FillRectangle(brn, RNewImage)
                                brn.Dispose()

                            Case ImageStyle.Stretch
                                'disegna l'immagine in bianco e nero
                                g.DrawImage(Me.mImageBW, 1, 1, Me.Width - 2, Me.Height - 2)
                        End Select
                    ' All other draw modes show plain BackColor behind the unfilled area.
                    Case Else
                        Dim brz As New SolidBrush(Me.BackColor)
                        g.FillRectangle(brz, RRight)
                        brz.Dispose()


                End Select
            End If
        End Sub

        Protected Sub DrawWithImage(ByVal g As Graphics, ByVal RLeft As Rectangle, ByVal RRight As Rectangle)

            ' At run time only the filled area shows the image. In the designer the whole interior
            ' is shown, whatever the current Value.
            If (Not Me.DesignMode) Then
                g.SetClip(RLeft, Drawing2D.CombineMode.Replace)
            Else
                Dim R As New Rectangle(1, 1, Me.Width - 2, Me.Height - 2)
                g.SetClip(R, Drawing2D.CombineMode.Replace)
            End If

            Select Case Me.mImageSizeMode
                Case ImageStyle.Normal
                    'Draw the image
                    g.DrawImage(Me.mImage, 1, 1, Me.mImageWidth, Me.mImageHeight)

                Case ImageStyle.Stretch
                    'Draw the image
                    g.DrawImage(Me.mImage, 1, 1, Me.Width - 2, Me.Height - 2)
            End Select
        End Sub

        '''<summary>
        ''' Intentionally non-implemented.
        ''' </summary>
        ''' <param Name="pevent"></param>
        Protected Overrides Sub OnPaintBackground(ByVal pevent As System.Windows.Forms.PaintEventArgs)
        End Sub

        Private Sub MyBase_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
            ' Max - Min is at least 1 because of the Min and Max setters. The width sets the
            ' scale, the height sets the font size, and everything is then repainted.
            Me.mUnitSizeInPixel = CDbl(Me.Width - 2) / (Me.Max - Me.Min)
            Me.InitializeFont()
            Me.UpdateDisplayString()
            Me.Invalidate()
        End Sub

#End Region

    End Class


End Namespace
