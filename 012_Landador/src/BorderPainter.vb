' Paints control borders onto a GDI+ Graphics: graded multi-pixel bands that shade from a base
' color toward a light or dark color, and 3D styles (raised, sunken, their lite forms, bump,
' etched, thin) for rectangles, ellipses and rounded rectangles. The three public Border3D methods
' dispatch on a Border3DTypes value to private per-style painters. DrawGradientBorder handles its
' three shapes inline, using color ramps built by GenerateGradientColors. The class has no fields,
' so calls share no state and may come in any order. Each painter creates the pens and brushes it
' uses. CreateRoundedRectanglePath builds the outline that the rounded bump and etched styles
' stroke.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Design
Imports Landador.Controlli

''' <summary>
''' Holds only Shared members. The private constructor below prevents instances, and NotInheritable
''' prevents subclasses.
''' </summary>
Friend NotInheritable Class BorderPainter

    Private Sub New()
    End Sub

#Region "2 Colors Border"

    ''' <summary>
    ''' Draws borderWidth nested one-pixel rings, where ring i is inset i pixels and ring 0 is
    ''' outermost. Ring i takes entry borderWidth - i - 1 of each color ramp, so the outermost ring
    ''' gets the light or dark end color and the innermost gets baseColor. Example: with borderWidth
    ''' 3, rings 0, 1 and 2 use ramp entries 2, 1 and 0. Any style other than None needs borderWidth
    ''' of at least 2, because GenerateGradientColors throws below that.
    ''' </summary>
    Public Shared Sub DrawGradientBorder(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal baseColor As Color, ByVal darkColor As Color, ByVal lightColor As Color, ByVal borderWidth As Integer, ByVal style As Gradient3DBorderStyle, ByVal shape As Shapes, ByVal radius As Integer)
        Dim bottomRightColors As Color() ' Gradient colors.
        Dim bottomRightColor As Color
        Dim i As Integer
        ' None returns before any ramp is built, so borderWidth is not checked for this style.
        If style = Gradient3DBorderStyle.None Then Exit Sub
        Dim pen As Pen
        Dim topLeftColor As Color
        ' Setup colors for Raised or Sunken style.
        If style = Gradient3DBorderStyle.Raised Then
            topLeftColor = lightColor
            bottomRightColor = darkColor
        Else
            topLeftColor = darkColor
            bottomRightColor = lightColor
        End If
        ' Generate colors list.
        Dim topLeftColors As Color() = GenerateGradientColors(baseColor, topLeftColor, borderWidth)
        bottomRightColors = GenerateGradientColors(baseColor, bottomRightColor, borderWidth)
        Dim brush As LinearGradientBrush
        Dim diameter, penWidth As Integer
        Dim topLeftShade, bottomRightShade As Color
        Dim angle As Single
        Select Case shape
            Case Shapes.Rectangle
                ' One pen is reused for all lines. Its black color is replaced before the first
                ' line is drawn.
                pen = New Pen(Color.Black)
                For i = 0 To borderWidth - 1
                    pen.Color = topLeftColors(borderWidth - i - 1)
                    ' Left and top edges of ring i, inset i from bounds.Left and bounds.Top.
                    graphics.DrawLine(pen, bounds.Left + i, bounds.Top + i, bounds.Left + i, bounds.Bottom - i)
                    graphics.DrawLine(pen, bounds.Left + i, bounds.Top + i, bounds.Right - i, bounds.Top + i)
                    ' The bottom and right lines are drawn after the left and top ones. They
                    ' therefore overwrite the shared bottom-left and top-right corner pixels with
                    ' the bottom-right shade. The outer ring lies on bounds.Right and
                    ' bounds.Bottom, that is X+Width and Y+Height.
                    pen.Color = bottomRightColors(borderWidth - i - 1)
                    graphics.DrawLine(pen, bounds.Left + i, bounds.Bottom - i, bounds.Right - i, bounds.Bottom - i)
                    graphics.DrawLine(pen, bounds.Right - i, bounds.Top + i, bounds.Right - i, bounds.Bottom - i)
                Next
                pen.Dispose()
                Return
            ' The first loop draws the four corner arcs for every ring, and the second loop draws
            ' the straight edges between them. The top-left arc is solid top-left shade and the
            ' bottom-right arc is solid bottom-right shade. The two mixed corners use a diagonal
            ' gradient so the color changes partway along the arc.
            Case Shapes.RoundedRectangle
                diameter = radius * 2
                For i = 0 To borderWidth - 1
                    topLeftShade = topLeftColors(borderWidth - i - 1)
                    bottomRightShade = bottomRightColors(borderWidth - i - 1)
                    ' Middle rings are stroked 2 pixels wide and the outer and inner rings 1
                    ' pixel. Ring arcs step inward only one pixel each, so the wider middle
                    ' strokes overlap their neighbours.
                    If i = 0 OrElse i = borderWidth - 1 Then
                        penWidth = 1
                    Else
                        penWidth = 2
                    End If
                    Dim arcBounds As Rectangle
                    ' The brush is laid over the top-right radius-by-radius square, shrunk by i.
                    ' Example: with radius 8 and i = 2, the square is 6x6 at (X+W-8, Y+2).
                    arcBounds = New Rectangle(bounds.X + bounds.Width - radius, bounds.Y + i, radius - i, radius - i)
                    brush = New LinearGradientBrush(arcBounds, topLeftShade, bottomRightShade, LinearGradientMode.ForwardDiagonal)
                    pen = New Pen(brush)
                    pen.Width = penWidth
                    ' The arc box is inset i on every side, keeping its right edge i pixels in
                    ' from X+Width. Example: with radius 8 and i = 2, the box is 12x12 at (X+W-14,
                    ' Y+2), and the sweep runs from 270 through 360 degrees (the top-right
                    ' quadrant).
                    graphics.DrawArc(pen, bounds.X + bounds.Width - diameter + i, bounds.Y + i, diameter - 2 * i, diameter - 2 * i, CSng(270), CSng(90))
                    pen.Dispose()
                    brush.Dispose()
                    ' Same gradient treatment for the bottom-left corner, sweeping 90 to 180
                    ' degrees. This brush stays alive until after the solid arcs below.
                    arcBounds = New Rectangle(bounds.X + i, bounds.Y + bounds.Height - radius, radius - i, radius - i)
                    brush = New LinearGradientBrush(arcBounds, topLeftShade, bottomRightShade, LinearGradientMode.ForwardDiagonal)
                    pen = New Pen(brush)
                    pen.Width = penWidth
                    graphics.DrawArc(pen, bounds.X + i, bounds.Y + bounds.Height - diameter + i, diameter - 2 * i, diameter - 2 * i, 90, 90)
                    pen.Dispose()
                    pen = New Pen(topLeftShade)
                    pen.Width = penWidth
                    ' The top-left quadrant (180 to 270 degrees) is drawn in the plain top-left
                    ' shade.
                    graphics.DrawArc(pen, bounds.X + i, bounds.Y + i, diameter - 2 * i, diameter - 2 * i, 180, 90)
                    pen.Color = bottomRightShade
                    ' Starts at 90 degrees and sweeps -90, covering the bottom-right quadrant from
                    ' 0 to 90.
                    graphics.DrawArc(pen, bounds.X + bounds.Width - diameter + i, bounds.Y + bounds.Height - diameter + i, diameter - 2 * i, diameter - 2 * i, 90, -90)
                    brush.Dispose()
                    pen.Dispose()
                Next
                ' The edges repeat the width rule of the first loop. Each edge extends 2 pixels
                ' past the arc tangent points (radius - 2 and radius + 2) so it meets the corner
                ' arcs without a gap. Edge length does not shrink with i.
                For i = 0 To borderWidth - 1
                    topLeftShade = topLeftColors(borderWidth - i - 1)
                    bottomRightShade = bottomRightColors(borderWidth - i - 1)
                    If i = 0 OrElse i = borderWidth - 1 Then
                        penWidth = 1
                    Else
                        penWidth = 2
                    End If
                    pen = New Pen(topLeftShade)
                    pen.Width = penWidth
                    ' The top edge and the left edge (drawn bottom to top) use the top-left shade.
                    graphics.DrawLine(pen, bounds.X + radius - 2, bounds.Y + i, bounds.X + bounds.Width - radius + 2, bounds.Y + i)
                    graphics.DrawLine(pen, bounds.X + i, bounds.Y + bounds.Height - radius + 2, bounds.X + i, bounds.Y + radius - 2)
                    pen.Color = bottomRightShade
                    ' The right edge at X+Width-i and the bottom edge at Y+Height-i use the
                    ' bottom-right shade.
                    graphics.DrawLine(pen, bounds.X + bounds.Width - i, bounds.Y + radius - 2, bounds.X + bounds.Width - i, bounds.Y + bounds.Height - radius + 2)
                    graphics.DrawLine(pen, bounds.X + bounds.Width - radius + 2, bounds.Y + bounds.Height - i, bounds.X + radius - 2, bounds.Y + bounds.Height - i)
                    pen.Dispose()
                Next i
                Return
            ' The gradient angle comes from the bounds' aspect ratio. Example: 200x100 gives
            ' atan(0.5) ≈ 26.57 degrees. 100x200 gives 90 - atan(2) ≈ 90 - 63.43 = 26.57 degrees,
            ' the same angle.
            Case Shapes.Ellipse
                If bounds.Width > bounds.Height Then
                    angle = CSng(Math.Atan(CDbl(bounds.Height) / CDbl(bounds.Width)) * 180 / Math.PI)
                Else
                    angle = 90 - CSng(Math.Atan(CDbl(bounds.Height) / CDbl(bounds.Width)) * 180 / Math.PI)
                End If
                ' The black end colors are never seen. InterpolationColors replaces them for every
                ' ring before anything is drawn.
                Dim gradientBrush = New LinearGradientBrush(bounds, Color.Black, Color.Black, angle)
                Dim blend = New ColorBlend()
                pen = New Pen(gradientBrush)
                ' The stops keep the first 30% of the gradient solid top-left color and the last
                ' 30% solid bottom-right color, with a blend across the middle 40%.
                blend.Positions = New Single() {0.0F, 0.3F, 0.7F, 1.0F}
                For i = 0 To borderWidth - 1
                    If i = 0 OrElse i = borderWidth - 1 Then
                        penWidth = 1
                    Else
                        penWidth = 2
                    End If
                    pen.Width = penWidth
                    Dim topColor, bottomColor As Color
                    topColor = topLeftColors(borderWidth - i - 1)
                    bottomColor = bottomRightColors(borderWidth - i - 1)
                    ' Each ring reloads the blend with its own pair of ramp entries. The brush and
                    ' pen are then reconfigured in place rather than recreated.
                    blend.Colors = New Color() {topColor, topColor, bottomColor, bottomColor}
                    gradientBrush.InterpolationColors = blend
                    pen.Brush = gradientBrush
                    graphics.DrawEllipse(pen, bounds)
                    ' Shrinks the ellipse by one pixel per side for the next ring. The brush's
                    ' gradient rectangle stays at the original bounds. Rectangle is a structure
                    ' passed ByVal, so the caller's rectangle is unchanged.
                    bounds.Inflate(-1, -1)
                Next
                gradientBrush.Dispose()
                pen.Dispose()
                Return
        End Select
    End Sub

    ''' <summary>
    ''' Generate a gradient colors list.
    ''' </summary>
    ''' <param name="startColor">Start color.</param>
    ''' <param name="endColor">End color.</param>
    ''' <param name="sections">Gradient sections.</param>
    Private Shared Function GenerateGradientColors(ByVal startColor As Color, ByVal endColor As Color, ByVal sections As Integer) As Color()
        ' Fewer than two sections throws ArgumentException. Through DrawGradientBorder, that
        ' happens for borderWidth 0 or 1 with any style except None.
        If sections < 2 Then Throw New ArgumentException(StringLookup.sf(207417636))
        ' The array has exactly `sections` entries, indices 0 to sections - 1. The first and last
        ' are fixed to the two input colors.
        Dim colors As Color() = New Color(sections - 1) {}
        Dim index As Integer
        colors(0) = startColor
        colors(colors.Length - 1) = endColor
        Dim rDiff, gDiff, bDiff As Single
        ' Each channel step divides by `sections`, not by sections - 1, so the interior entries
        ' stop short of the end color and the final entry jumps to it. Example: red 100 to 200
        ' with 4 sections gives a step of 25 and reds 100, 125, 150, 200.
        rDiff = (CSng(endColor.R) - startColor.R) / sections
        gDiff = (CSng(endColor.G) - startColor.G) / sections
        bDiff = (CSng(endColor.B) - startColor.B) / sections
        For index = 1 To colors.Length - 1 - 1
            ' The three-argument FromArgb makes interior colors fully opaque, whatever the inputs'
            ' alpha. CInt rounds each channel to the nearest integer. Channels stay in range
            ' because they lie between the two endpoint values.
            colors(index) = Color.FromArgb(CInt(startColor.R + rDiff * index), CInt(startColor.G + gDiff * index), CInt(startColor.B + bDiff * index))
        Next
        Return colors
    End Function

#End Region


#Region "3D Border"

    ''' <summary>
    ''' Draws two nested one-pixel frames. The outer frame is LightLight on top and left and
    ''' DarkDark on bottom and right. The inner frame, one pixel in, is BaseColor on top and left
    ''' and DarkColor on bottom and right. The outer frame's far lines sit at X+Width and Y+Height.
    ''' Because bottom and right are drawn last, the top-right and bottom-left corner pixels end up
    ''' dark.
    ''' </summary>
    Private Shared Sub DrawRaised(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal colors As ControlColors)
        Dim pen As New Pen(colors.LightLightColor)
        graphics.DrawLine(pen, bounds.X, bounds.Y, bounds.X + bounds.Width, bounds.Y)
        graphics.DrawLine(pen, bounds.X, bounds.Y, bounds.X, bounds.Y + bounds.Height)
        pen.Color = colors.DarkDarkColor
        graphics.DrawLine(pen, bounds.X, bounds.Y + bounds.Height, bounds.X + bounds.Width, bounds.Y + bounds.Height)
        graphics.DrawLine(pen, bounds.X + bounds.Width, bounds.Y, bounds.X + bounds.Width, bounds.Y + bounds.Height)
        pen.Color = colors.BaseColor
        graphics.DrawLine(pen, bounds.X + 1, bounds.Y + 1, bounds.X + bounds.Width - 1, bounds.Y + 1)
        graphics.DrawLine(pen, bounds.X + 1, bounds.Y + 1, bounds.X + 1, bounds.Y + bounds.Height - 1)
        pen.Color = colors.DarkColor
        graphics.DrawLine(pen, bounds.X + 1, bounds.Y + bounds.Height - 1, bounds.X + bounds.Width - 1, bounds.Y + bounds.Height - 1)
        graphics.DrawLine(pen, bounds.X + bounds.Width - 1, bounds.Y + 1, bounds.X + bounds.Width - 1, bounds.Y + bounds.Height - 1)
        pen.Dispose()
    End Sub

    ''' <summary>
    ''' Mirror of DrawRaised. The outer frame is Dark on top and left and LightLight on bottom and
    ''' right. The inner frame is DarkDark on top and left and BaseColor on bottom and right.
    ''' </summary>
    Private Shared Sub DrawSunken(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal colors As ControlColors)
        Dim pen As New Pen(colors.DarkColor)
        graphics.DrawLine(pen, bounds.X, bounds.Y, bounds.X + bounds.Width, bounds.Y)
        graphics.DrawLine(pen, bounds.X, bounds.Y, bounds.X, bounds.Y + bounds.Height)
        pen.Color = colors.LightLightColor
        graphics.DrawLine(pen, bounds.X, bounds.Y + bounds.Height, bounds.X + bounds.Width, bounds.Y + bounds.Height)
        graphics.DrawLine(pen, bounds.X + bounds.Width, bounds.Y, bounds.X + bounds.Width, bounds.Y + bounds.Height)
        pen.Color = colors.DarkDarkColor
        graphics.DrawLine(pen, bounds.X + 1, bounds.Y + 1, bounds.X + bounds.Width - 1, bounds.Y + 1)
        graphics.DrawLine(pen, bounds.X + 1, bounds.Y + 1, bounds.X + 1, bounds.Y + bounds.Height - 1)
        pen.Color = colors.BaseColor
        graphics.DrawLine(pen, bounds.X + 1, bounds.Y + bounds.Height - 1, bounds.X + bounds.Width - 1, bounds.Y + bounds.Height - 1)
        graphics.DrawLine(pen, bounds.X + bounds.Width - 1, bounds.Y + 1, bounds.X + bounds.Width - 1, bounds.Y + bounds.Height - 1)
        pen.Dispose()
    End Sub

    ''' <summary>
    ''' A single frame: LightLight on left and top, Dark on right and bottom. The far edges lie on
    ''' bounds.Right and bounds.Bottom.
    ''' </summary>
    Private Shared Sub DrawRaisedLite(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal colors As ControlColors)
        Dim pen As New Pen(colors.LightLightColor)
        graphics.DrawLine(pen, bounds.Left, bounds.Top, bounds.Left, bounds.Bottom)
        graphics.DrawLine(pen, bounds.Left, bounds.Top, bounds.Right, bounds.Top)
        pen.Color = colors.DarkColor
        graphics.DrawLine(pen, bounds.Right, bounds.Top, bounds.Right, bounds.Bottom)
        graphics.DrawLine(pen, bounds.Left, bounds.Bottom, bounds.Right, bounds.Bottom)
        pen.Dispose()
    End Sub

    ''' <summary>
    ''' A single frame with the lite-raised colors swapped: Dark on left and top, LightLight on
    ''' right and bottom.
    ''' </summary>
    Private Shared Sub DrawSunkenLite(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal colors As ControlColors)
        Dim pen As New Pen(colors.DarkColor)
        graphics.DrawLine(pen, bounds.Left, bounds.Top, bounds.Left, bounds.Bottom)
        graphics.DrawLine(pen, bounds.Left, bounds.Top, bounds.Right, bounds.Top)
        pen.Color = colors.LightLightColor
        graphics.DrawLine(pen, bounds.Right, bounds.Top, bounds.Right, bounds.Bottom)
        graphics.DrawLine(pen, bounds.Left, bounds.Bottom, bounds.Right, bounds.Bottom)
        pen.Dispose()
    End Sub

    ''' <summary>
    ''' Three outlines combine into a groove. The dark rectangle, one pixel smaller, overwrites the
    ''' outer light rectangle's top and left lines. The second light rectangle starts one pixel in,
    ''' and its right and bottom coincide with the outer one at X+Width and Y+Height. The result on
    ''' every side is a dark line with a light line just inside or outside it.
    ''' </summary>
    Private Shared Sub DrawEtched(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal colors As ControlColors)
        Dim lightPen As New Pen(ControlPaint.Light(colors.BaseColor, 1))
        Dim darkPen As New Pen(ControlPaint.Dark(colors.BaseColor, 0))
        graphics.DrawRectangle(lightPen, bounds.X, bounds.Y, bounds.Width, bounds.Height)
        graphics.DrawRectangle(lightPen, bounds.X + 1, bounds.Y + 1, bounds.Width - 1, bounds.Height - 1)
        graphics.DrawRectangle(darkPen, bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1)
        lightPen.Dispose()
        darkPen.Dispose()
    End Sub

    ''' <summary>
    ''' Same three outlines as DrawEtched with light and dark swapped, so the edge reads as a raised
    ''' ridge instead of a groove.
    ''' </summary>
    Private Shared Sub DrawBump(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal colors As ControlColors)
        Dim lightPen As New Pen(ControlPaint.Light(colors.BaseColor, 1))
        Dim darkPen As New Pen(ControlPaint.Dark(colors.BaseColor, 0))
        graphics.DrawRectangle(darkPen, bounds.X, bounds.Y, bounds.Width, bounds.Height)
        graphics.DrawRectangle(darkPen, bounds.X + 1, bounds.Y + 1, bounds.Width - 1, bounds.Height - 1)
        graphics.DrawRectangle(lightPen, bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1)
        lightPen.Dispose()
        darkPen.Dispose()
    End Sub

    ''' <summary>
    ''' Entry point for square-cornered 3D borders. BorderThin is handled inline as one DarkColor
    ''' rectangle. A borderType that matches no Case draws nothing.
    ''' </summary>
    Public Shared Sub DrawRectangleBorder3D(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal colors As ControlColors, ByVal borderType As Border3DTypes)
        Select Case borderType
            Case Border3DTypes.Raised
                DrawRaised(graphics, bounds, colors)
            Case Border3DTypes.Sunken
                DrawSunken(graphics, bounds, colors)
            Case Border3DTypes.RaisedLite
                DrawRaisedLite(graphics, bounds, colors)
            Case Border3DTypes.SunkenLite
                DrawSunkenLite(graphics, bounds, colors)
            Case Border3DTypes.Bump
                DrawBump(graphics, bounds, colors)
            Case Border3DTypes.Etched
                DrawEtched(graphics, bounds, colors)
            Case Border3DTypes.BorderThin
                Using p As New Pen(colors.DarkColor)
                    graphics.DrawRectangle(p, bounds)
                End Using
            Case Border3DTypes.None
                Return
        End Select
    End Sub

#End Region


#Region "3D Border Ellipse"

    ''' <summary>
    ''' Strokes two ellipses with the same diagonal gradient stops used by DrawGradientBorder. The
    ''' outer ellipse blends LightLight to DarkDark. The inner one, one pixel smaller, blends Light
    ''' to Dark. The colors passed to the brush constructor are overridden by InterpolationColors
    ''' before each draw.
    ''' </summary>
    Private Shared Sub DrawEllipseRaised(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal colors As ControlColors)
        Dim angle As Single
        If bounds.Width > bounds.Height Then
            angle = CSng(Math.Atan(CDbl(bounds.Height) / CDbl(bounds.Width)) * 180 / Math.PI)
        Else
            angle = 90 - CSng(Math.Atan(CDbl(bounds.Height) / CDbl(bounds.Width)) * 180 / Math.PI)
        End If
        Dim brush As New LinearGradientBrush(bounds, colors.DarkColor, colors.LightLightColor, angle)
        Dim blend As New System.Drawing.Drawing2D.ColorBlend()
        blend.Positions = New Single() {0.0F, 0.3F, 0.7F, 1.0F}
        blend.Colors = New Color() {colors.LightLightColor, colors.LightLightColor, colors.DarkDarkColor, colors.DarkDarkColor}
        brush.InterpolationColors = blend
        Dim pen As New Pen(brush)
        graphics.DrawEllipse(pen, bounds)
        blend.Colors = New Color() {colors.LightColor, colors.LightColor, colors.DarkColor, colors.DarkColor}
        brush.InterpolationColors = blend
        pen.Brush = brush
        bounds.Inflate(-1, -1)
        graphics.DrawEllipse(pen, bounds)
        brush.Dispose()
        pen.Dispose()
    End Sub

    ''' <summary>
    ''' Mirror of DrawEllipseRaised. The outer ellipse blends Dark to LightLight and the inner one
    ''' DarkDark to Light, so the dark side is at the start of the gradient.
    ''' </summary>
    Private Shared Sub DrawEllipseSunken(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal colors As ControlColors)
        Dim angle As Single
        If bounds.Width > bounds.Height Then
            angle = CSng(Math.Atan(CDbl(bounds.Height) / CDbl(bounds.Width)) * 180 / Math.PI)
        Else
            angle = 90 - CSng(Math.Atan(CDbl(bounds.Height) / CDbl(bounds.Width)) * 180 / Math.PI)
        End If
        Dim brush As New LinearGradientBrush(bounds, colors.DarkColor, colors.LightLightColor, angle)
        Dim blend As New System.Drawing.Drawing2D.ColorBlend()
        blend.Positions = New Single() {0.0F, 0.3F, 0.7F, 1.0F}
        blend.Colors = New Color() {colors.DarkColor, colors.DarkColor, colors.LightLightColor, colors.LightLightColor}
        brush.InterpolationColors = blend
        Dim pen As New Pen(brush)
        graphics.DrawEllipse(pen, bounds)
        blend.Colors = New Color() {colors.DarkDarkColor, colors.DarkDarkColor, colors.LightColor, colors.LightColor}
        brush.InterpolationColors = blend
        pen.Brush = brush
        bounds.Inflate(-1, -1)
        graphics.DrawEllipse(pen, bounds)
        brush.Dispose()
        pen.Dispose()
    End Sub

    ''' <summary>
    ''' One ellipse blended from LightLight to Dark, with no inner ring.
    ''' </summary>
    Private Shared Sub DrawEllipseRaisedLite(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal colors As ControlColors)
        Dim angle As Single
        If bounds.Width > bounds.Height Then
            angle = CSng(Math.Atan(CDbl(bounds.Height) / CDbl(bounds.Width)) * 180 / Math.PI)
        Else
            angle = 90 - CSng(Math.Atan(CDbl(bounds.Height) / CDbl(bounds.Width)) * 180 / Math.PI)
        End If
        Dim brush As New LinearGradientBrush(bounds, colors.DarkColor, colors.LightLightColor, angle)
        Dim blend As New System.Drawing.Drawing2D.ColorBlend()
        blend.Positions = New Single() {0.0F, 0.3F, 0.7F, 1.0F}
        blend.Colors = New Color() {colors.LightLightColor, colors.LightLightColor, colors.DarkColor, colors.DarkColor}
        brush.InterpolationColors = blend
        Dim pen As New Pen(brush)
        graphics.DrawEllipse(pen, bounds)
        brush.Dispose()
        pen.Dispose()
    End Sub

    ''' <summary>
    ''' One ellipse blended from Dark to LightLight, the reverse of the raised lite form.
    ''' </summary>
    Private Shared Sub DrawEllipseSunkenLite(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal colors As ControlColors)
        Dim angle As Single
        If bounds.Width > bounds.Height Then
            angle = CSng(Math.Atan(CDbl(bounds.Height) / CDbl(bounds.Width)) * 180 / Math.PI)
        Else
            angle = 90 - CSng(Math.Atan(CDbl(bounds.Height) / CDbl(bounds.Width)) * 180 / Math.PI)
        End If
        Dim brush As New LinearGradientBrush(bounds, colors.DarkColor, colors.LightLightColor, angle)
        Dim blend As New System.Drawing.Drawing2D.ColorBlend()
        blend.Positions = New Single() {0.0F, 0.3F, 0.7F, 1.0F}
        blend.Colors = New Color() {colors.DarkColor, colors.DarkColor, colors.LightLightColor, colors.LightLightColor}
        brush.InterpolationColors = blend
        Dim pen As New Pen(brush)
        graphics.DrawEllipse(pen, bounds)
        brush.Dispose()
        pen.Dispose()
    End Sub

    ''' <summary>
    ''' The same three-outline groove as DrawEtched, with ellipses in place of rectangles.
    ''' </summary>
    Private Shared Sub DrawEllipseEtched(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal colors As ControlColors)
        Dim lightPen As New Pen(ControlPaint.Light(colors.BaseColor, 1))
        Dim darkPen As New Pen(ControlPaint.Dark(colors.BaseColor, 0))
        graphics.DrawEllipse(lightPen, bounds.X, bounds.Y, bounds.Width, bounds.Height)
        graphics.DrawEllipse(lightPen, bounds.X + 1, bounds.Y + 1, bounds.Width - 1, bounds.Height - 1)
        graphics.DrawEllipse(darkPen, bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1)
        lightPen.Dispose()
        darkPen.Dispose()
    End Sub

    ''' <summary>
    ''' The ellipse form of DrawBump: two dark outlines and then one light outline.
    ''' </summary>
    Private Shared Sub DrawEllipseBump(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal colors As ControlColors)
        Dim lightPen As New Pen(ControlPaint.Light(colors.BaseColor, 1))
        Dim darkPen As New Pen(ControlPaint.Dark(colors.BaseColor, 0))
        graphics.DrawEllipse(darkPen, bounds.X, bounds.Y, bounds.Width, bounds.Height)
        graphics.DrawEllipse(darkPen, bounds.X + 1, bounds.Y + 1, bounds.Width - 1, bounds.Height - 1)
        graphics.DrawEllipse(lightPen, bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1)
        lightPen.Dispose()
        darkPen.Dispose()
    End Sub

    ''' <summary>
    ''' Entry point for elliptical 3D borders. This dispatcher has no BorderThin case, so that value
    ''' and any other unmatched value draw nothing.
    ''' </summary>
    Public Shared Sub DrawEllipseBorder3D(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal colors As ControlColors, ByVal borderType As Border3DTypes)
        Select Case borderType
            Case Border3DTypes.Raised
                DrawEllipseRaised(graphics, bounds, colors)
            Case Border3DTypes.Sunken
                DrawEllipseSunken(graphics, bounds, colors)
            Case Border3DTypes.RaisedLite
                DrawEllipseRaisedLite(graphics, bounds, colors)
            Case Border3DTypes.SunkenLite
                DrawEllipseSunkenLite(graphics, bounds, colors)
            Case Border3DTypes.Bump
                DrawEllipseBump(graphics, bounds, colors)
            Case Border3DTypes.Etched
                DrawEllipseEtched(graphics, bounds, colors)
            Case Border3DTypes.None
                Return
        End Select
    End Sub

#End Region

#Region "Rounded3D Border"

    ''' <summary>
    ''' A radius of 0 or 1 falls back to the square DrawRaised. Otherwise it draws an outer ring in
    ''' LightLight and DarkDark, then an inner ring in Base and Dark one pixel in. Example: with
    ''' radius 6 and bounds (0,0,100,40), the outer arcs use 12x12 boxes. The inner ring uses bounds
    ''' (1,1,98,38) with radius 5 and 10x10 boxes.
    ''' </summary>
    Private Shared Sub DrawRoundedRaised(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal radius As Integer, ByVal colors As ControlColors)
        If radius <= 1 Then
            DrawRaised(graphics, bounds, colors)
            Return
        End If

        Dim brush As LinearGradientBrush
        Dim diameter As Integer = radius * 2
        Dim pen As Pen

        ' The top-right arc gets a diagonal gradient over its radius-sized square. It shifts from
        ' the light top edge to the dark right edge along the quarter circle.
        Dim cornerBounds As Rectangle = New Rectangle(bounds.X + bounds.Width - radius, bounds.Y, radius, radius)
        brush = New LinearGradientBrush(cornerBounds, colors.LightLightColor, colors.DarkDarkColor, LinearGradientMode.ForwardDiagonal)
        pen = New Pen(brush)
        graphics.DrawArc(pen, bounds.X + bounds.Width - diameter, bounds.Y, diameter, diameter, 270, 90)
        pen.Dispose()
        brush.Dispose()

        cornerBounds = New Rectangle(bounds.X, bounds.Y + bounds.Height - radius, radius, radius)
        brush = New LinearGradientBrush(cornerBounds, colors.LightLightColor, colors.DarkDarkColor, LinearGradientMode.ForwardDiagonal)
        pen = New Pen(brush)
        graphics.DrawArc(pen, bounds.X, bounds.Y + bounds.Height - diameter, diameter, diameter, 90, 90)
        pen.Dispose()

        pen = New Pen(colors.LightLightColor)
        ' Straight edges run between the arcs' tangent points, radius in from each corner. Top,
        ' left and the top-left arc are solid light. Right, bottom and the bottom-right arc (0 to
        ' 90 degrees) are solid dark.
        graphics.DrawLine(pen, bounds.X + radius, bounds.Y, bounds.X + bounds.Width - radius, bounds.Y)
        graphics.DrawLine(pen, bounds.X, bounds.Y + bounds.Height - radius, bounds.X, bounds.Y + radius)
        graphics.DrawArc(pen, bounds.X, bounds.Y, diameter, diameter, 180, 90)
        pen.Color = colors.DarkDarkColor
        graphics.DrawLine(pen, bounds.X + bounds.Width, bounds.Y + radius, bounds.X + bounds.Width, bounds.Y + bounds.Height - radius)
        graphics.DrawLine(pen, bounds.X + bounds.Width - radius, bounds.Y + bounds.Height, bounds.X + radius, bounds.Y + bounds.Height)
        graphics.DrawArc(pen, bounds.X + bounds.Width - diameter, bounds.Y + bounds.Height - diameter, diameter, diameter, 0, 90)
        brush.Dispose()
        pen.Dispose()

        ' Decreasing radius by 1 together with Inflate(-1,-1) keeps the inner arcs concentric with
        ' the outer ones. For example, the top-right center stays at X+W-r for both rings.
        radius = radius - 1
        diameter = radius * 2
        bounds.Inflate(-1, -1)

        cornerBounds = New Rectangle(bounds.X + bounds.Width - radius, bounds.Y, radius, radius)
        brush = New LinearGradientBrush(cornerBounds, colors.BaseColor, colors.DarkColor, LinearGradientMode.ForwardDiagonal)
        pen = New Pen(brush)
        graphics.DrawArc(pen, bounds.X + bounds.Width - diameter, bounds.Y, diameter, diameter, 270, 90)
        pen.Dispose()
        brush.Dispose()

        cornerBounds = New Rectangle(bounds.X, bounds.Y + bounds.Height - radius, radius, radius)
        brush = New LinearGradientBrush(cornerBounds, colors.BaseColor, colors.DarkColor, LinearGradientMode.ForwardDiagonal)
        pen = New Pen(brush)
        graphics.DrawArc(pen, bounds.X, bounds.Y + bounds.Height - diameter, diameter, diameter, 90, 90)
        pen.Dispose()

        pen = New Pen(colors.BaseColor)
        graphics.DrawLine(pen, bounds.X + radius, bounds.Y, bounds.X + bounds.Width - radius, bounds.Y)
        graphics.DrawLine(pen, bounds.X, bounds.Y + bounds.Height - radius, bounds.X, bounds.Y + radius)
        graphics.DrawArc(pen, bounds.X, bounds.Y, diameter, diameter, 180, 90)
        pen.Color = colors.DarkColor
        graphics.DrawLine(pen, bounds.X + bounds.Width, bounds.Y + radius, bounds.X + bounds.Width, bounds.Y + bounds.Height - radius)
        graphics.DrawLine(pen, bounds.X + bounds.Width - radius, bounds.Y + bounds.Height, bounds.X + radius, bounds.Y + bounds.Height)
        graphics.DrawArc(pen, bounds.X + bounds.Width - diameter, bounds.Y + bounds.Height - diameter, diameter, diameter, 0, 90)
        brush.Dispose()
        pen.Dispose()
    End Sub

    ''' <summary>
    ''' Mirror of DrawRoundedRaised, including the fallback for radius 0 or 1. The outer ring is
    ''' DarkDark to LightLight and the inner ring Dark to Base, with dark on top and left.
    ''' </summary>
    Private Shared Sub DrawRoundedSunken(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal radius As Integer, ByVal colors As ControlColors)
        If radius <= 1 Then
            DrawSunken(graphics, bounds, colors)
            Return
        End If

        Dim brush As LinearGradientBrush
        Dim diameter As Integer = radius * 2
        Dim pen As Pen

        Dim cornerBounds As Rectangle = New Rectangle(bounds.X + bounds.Width - radius, bounds.Y, radius, radius)
        brush = New LinearGradientBrush(cornerBounds, colors.DarkDarkColor, colors.LightLightColor, LinearGradientMode.ForwardDiagonal)
        pen = New Pen(brush)
        graphics.DrawArc(pen, bounds.X + bounds.Width - diameter, bounds.Y, diameter, diameter, 270, 90)
        pen.Dispose()
        brush.Dispose()

        cornerBounds = New Rectangle(bounds.X, bounds.Y + bounds.Height - radius, radius, radius)
        brush = New LinearGradientBrush(cornerBounds, colors.DarkDarkColor, colors.LightLightColor, LinearGradientMode.ForwardDiagonal)
        pen = New Pen(brush)
        graphics.DrawArc(pen, bounds.X, bounds.Y + bounds.Height - diameter, diameter, diameter, 90, 90)
        pen.Dispose()

        pen = New Pen(colors.DarkDarkColor)
        graphics.DrawLine(pen, bounds.X + radius, bounds.Y, bounds.X + bounds.Width - radius, bounds.Y)
        graphics.DrawLine(pen, bounds.X, bounds.Y + bounds.Height - radius, bounds.X, bounds.Y + radius)
        graphics.DrawArc(pen, bounds.X, bounds.Y, diameter, diameter, 180, 90)
        pen.Color = colors.LightLightColor
        graphics.DrawLine(pen, bounds.X + bounds.Width, bounds.Y + radius, bounds.X + bounds.Width, bounds.Y + bounds.Height - radius)
        graphics.DrawLine(pen, bounds.X + bounds.Width - radius, bounds.Y + bounds.Height, bounds.X + radius, bounds.Y + bounds.Height)
        graphics.DrawArc(pen, bounds.X + bounds.Width - diameter, bounds.Y + bounds.Height - diameter, diameter, diameter, 0, 90)
        brush.Dispose()
        pen.Dispose()

        radius = radius - 1
        diameter = radius * 2
        bounds.Inflate(-1, -1)

        cornerBounds = New Rectangle(bounds.X + bounds.Width - radius, bounds.Y, radius, radius)
        brush = New LinearGradientBrush(cornerBounds, colors.DarkColor, colors.BaseColor, LinearGradientMode.ForwardDiagonal)
        pen = New Pen(brush)
        graphics.DrawArc(pen, bounds.X + bounds.Width - diameter, bounds.Y, diameter, diameter, 270, 90)
        pen.Dispose()
        brush.Dispose()

        cornerBounds = New Rectangle(bounds.X, bounds.Y + bounds.Height - radius, radius, radius)
        brush = New LinearGradientBrush(cornerBounds, colors.DarkColor, colors.BaseColor, LinearGradientMode.ForwardDiagonal)
        pen = New Pen(brush)
        graphics.DrawArc(pen, bounds.X, bounds.Y + bounds.Height - diameter, diameter, diameter, 90, 90)
        pen.Dispose()

        pen = New Pen(colors.DarkColor)
        graphics.DrawLine(pen, bounds.X + radius, bounds.Y, bounds.X + bounds.Width - radius, bounds.Y)
        graphics.DrawLine(pen, bounds.X, bounds.Y + bounds.Height - radius, bounds.X, bounds.Y + radius)
        graphics.DrawArc(pen, bounds.X, bounds.Y, diameter, diameter, 180, 90)
        pen.Color = colors.BaseColor
        graphics.DrawLine(pen, bounds.X + bounds.Width, bounds.Y + radius, bounds.X + bounds.Width, bounds.Y + bounds.Height - radius)
        graphics.DrawLine(pen, bounds.X + bounds.Width - radius, bounds.Y + bounds.Height, bounds.X + radius, bounds.Y + bounds.Height)
        graphics.DrawArc(pen, bounds.X + bounds.Width - diameter, bounds.Y + bounds.Height - diameter, diameter, diameter, 0, 90)
        brush.Dispose()
        pen.Dispose()
    End Sub


    ''' <summary>
    ''' Falls back to the square form only when radius is below 1, so radius 1 still takes the
    ''' rounded path here. Draws a single ring of LightLight on top and left and Dark on bottom and
    ''' right.
    ''' </summary>
    Private Shared Sub DrawRoundedRaisedLite(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal radius As Integer, ByVal colors As ControlColors)
        If radius < 1 Then
            DrawRaisedLite(graphics, bounds, colors)
            Return
        End If

        Dim brush As LinearGradientBrush
        Dim diameter As Integer = radius * 2
        Dim pen As Pen

        Dim cornerBounds As Rectangle = New Rectangle(bounds.X + bounds.Width - radius, bounds.Y, radius, radius)
        brush = New LinearGradientBrush(cornerBounds, colors.LightLightColor, colors.DarkColor, LinearGradientMode.ForwardDiagonal)
        pen = New Pen(brush)
        graphics.DrawArc(pen, bounds.X + bounds.Width - diameter, bounds.Y, diameter, diameter, 270, 90)
        pen.Dispose()
        brush.Dispose()

        cornerBounds = New Rectangle(bounds.X, bounds.Y + bounds.Height - radius, radius, radius)
        brush = New LinearGradientBrush(cornerBounds, colors.LightLightColor, colors.DarkColor, LinearGradientMode.ForwardDiagonal)
        pen = New Pen(brush)
        graphics.DrawArc(pen, bounds.X, bounds.Y + bounds.Height - diameter, diameter, diameter, 90, 90)
        pen.Dispose()

        pen = New Pen(colors.LightLightColor)
        graphics.DrawLine(pen, bounds.X + radius, bounds.Y, bounds.X + bounds.Width - radius, bounds.Y)
        graphics.DrawLine(pen, bounds.X, bounds.Y + bounds.Height - radius, bounds.X, bounds.Y + radius)
        graphics.DrawArc(pen, bounds.X, bounds.Y, diameter, diameter, 180, 90)
        pen.Color = colors.DarkColor
        graphics.DrawLine(pen, bounds.X + bounds.Width, bounds.Y + radius, bounds.X + bounds.Width, bounds.Y + bounds.Height - radius)
        graphics.DrawLine(pen, bounds.X + bounds.Width - radius, bounds.Y + bounds.Height, bounds.X + radius, bounds.Y + bounds.Height)
        graphics.DrawArc(pen, bounds.X + bounds.Width - diameter, bounds.Y + bounds.Height - diameter, diameter, diameter, 0, 90)
        brush.Dispose()
        pen.Dispose()
    End Sub

    ''' <summary>
    ''' The single-ring lite form with the colors swapped: Dark on top and left and LightLight on
    ''' bottom and right. It uses the same radius-below-1 fallback.
    ''' </summary>
    Private Shared Sub DrawRoundedSunkenLite(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal radius As Integer, ByVal colors As ControlColors)
        If radius < 1 Then
            DrawSunkenLite(graphics, bounds, colors)
            Return
        End If

        Dim brush As LinearGradientBrush
        Dim diameter As Integer = radius * 2
        Dim pen As Pen

        Dim cornerBounds As Rectangle = New Rectangle(bounds.X + bounds.Width - radius, bounds.Y, radius, radius)
        brush = New LinearGradientBrush(cornerBounds, colors.DarkColor, colors.LightLightColor, LinearGradientMode.ForwardDiagonal)
        pen = New Pen(brush)
        graphics.DrawArc(pen, bounds.X + bounds.Width - diameter, bounds.Y, diameter, diameter, 270, 90)
        pen.Dispose()
        brush.Dispose()

        cornerBounds = New Rectangle(bounds.X, bounds.Y + bounds.Height - radius, radius, radius)
        brush = New LinearGradientBrush(cornerBounds, colors.DarkColor, colors.LightLightColor, LinearGradientMode.ForwardDiagonal)
        pen = New Pen(brush)
        graphics.DrawArc(pen, bounds.X, bounds.Y + bounds.Height - diameter, diameter, diameter, 90, 90)
        pen.Dispose()

        pen = New Pen(colors.DarkColor)
        graphics.DrawLine(pen, bounds.X + radius, bounds.Y, bounds.X + bounds.Width - radius, bounds.Y)
        graphics.DrawLine(pen, bounds.X, bounds.Y + bounds.Height - radius, bounds.X, bounds.Y + radius)
        graphics.DrawArc(pen, bounds.X, bounds.Y, diameter, diameter, 180, 90)
        pen.Color = colors.LightLightColor
        graphics.DrawLine(pen, bounds.X + bounds.Width, bounds.Y + radius, bounds.X + bounds.Width, bounds.Y + bounds.Height - radius)
        graphics.DrawLine(pen, bounds.X + bounds.Width - radius, bounds.Y + bounds.Height, bounds.X + radius, bounds.Y + bounds.Height)
        graphics.DrawArc(pen, bounds.X + bounds.Width - diameter, bounds.Y + bounds.Height - diameter, diameter, diameter, 0, 90)
        brush.Dispose()
        pen.Dispose()
    End Sub

    ''' <summary>
    ''' Applies DrawBump's three offset outlines to rounded paths. There is no radius fallback
    ''' because CreateRoundedRectanglePath turns radius 0 into a plain rectangle. The radius is not
    ''' reduced for the shifted and shrunk outlines.
    ''' </summary>
    Private Shared Sub DrawRoundedBump(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal radius As Integer, ByVal colors As ControlColors)
        Dim lightPen As New Pen(ControlPaint.Light(colors.BaseColor, 1))
        Dim darkPen As New Pen(ControlPaint.Dark(colors.BaseColor, 0))
        Using path As GraphicsPath = CreateRoundedRectanglePath(bounds.X, bounds.Y, bounds.Width, bounds.Height, radius)
            graphics.DrawPath(darkPen, path)
        End Using
        Using path As GraphicsPath = CreateRoundedRectanglePath(bounds.X + 1, bounds.Y + 1, bounds.Width - 1, bounds.Height - 1, radius)
            graphics.DrawPath(darkPen, path)
        End Using
        Using path As GraphicsPath = CreateRoundedRectanglePath(bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1, radius)
            graphics.DrawPath(lightPen, path)
        End Using
        lightPen.Dispose()
        darkPen.Dispose()
    End Sub

    ''' <summary>
    ''' Applies DrawEtched's light, light, dark outline sequence to rounded paths, with the same
    ''' offsets and the same unchanged radius.
    ''' </summary>
    Private Shared Sub DrawRoundedEtched(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal radius As Integer, ByVal colors As ControlColors)
        Dim lightPen As New Pen(ControlPaint.Light(colors.BaseColor, 1))
        Dim darkPen As New Pen(ControlPaint.Dark(colors.BaseColor, 0))
        Using path As GraphicsPath = CreateRoundedRectanglePath(bounds.X, bounds.Y, bounds.Width, bounds.Height, radius)
            graphics.DrawPath(lightPen, path)
        End Using
        Using path As GraphicsPath = CreateRoundedRectanglePath(bounds.X + 1, bounds.Y + 1, bounds.Width - 1, bounds.Height - 1, radius)
            graphics.DrawPath(lightPen, path)
        End Using
        Using path As GraphicsPath = CreateRoundedRectanglePath(bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1, radius)
            graphics.DrawPath(darkPen, path)
        End Using
        lightPen.Dispose()
        darkPen.Dispose()
    End Sub

    ''' <summary>
    ''' Entry point for rounded 3D borders. Raised and Sunken revert to square corners for radius 0
    ''' or 1, and the lite forms for radius 0. BorderThin and other unmatched values draw nothing.
    ''' </summary>
    Public Shared Sub DrawRoundedBorder3D(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal radius As Integer, ByVal colors As ControlColors, ByVal borderType As Border3DTypes)
        Select Case borderType
            Case Border3DTypes.Raised
                DrawRoundedRaised(graphics, bounds, radius, colors)
            Case Border3DTypes.Sunken
                DrawRoundedSunken(graphics, bounds, radius, colors)
            Case Border3DTypes.RaisedLite
                DrawRoundedRaisedLite(graphics, bounds, radius, colors)
            Case Border3DTypes.SunkenLite
                DrawRoundedSunkenLite(graphics, bounds, radius, colors)
            Case Border3DTypes.Bump
                DrawRoundedBump(graphics, bounds, radius, colors)
            Case Border3DTypes.Etched
                DrawRoundedEtched(graphics, bounds, radius, colors)
            Case Border3DTypes.None
                Return
        End Select

    End Sub

    ''' <summary>
    ''' Builds the outline clockwise, starting at the end of the top-left corner: top edge, then the
    ''' top-right arc, right edge, bottom-right arc, bottom edge, bottom-left arc, left edge and
    ''' top-left arc. All segments go into one figure, and the last arc ends at (x+radius, y), where
    ''' the first line starts. Example: with (0,0,100,40) and radius 5, the top line runs from x = 5
    ''' to 95 and the first arc box is (90,0,10,10).
    ''' </summary>
    Friend Shared Function CreateRoundedRectanglePath(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal radius As Integer) As GraphicsPath
        Dim path As New GraphicsPath
        Dim diameter As Integer

        If radius = 0 Then
            path.AddRectangle(New Rectangle(x, y, width, height))
        Else
            diameter = radius * 2
            path.AddLine(x + radius, y, x + width - radius, y)
            path.AddArc(x + width - diameter, y, diameter, diameter, 270, 90)
            path.AddLine(x + width, y + radius, x + width, y + height - radius)
            path.AddArc(x + width - diameter, y + height - diameter, diameter, diameter, 0, 90)
            path.AddLine(x + width - radius, y + height, x + radius, y + height)
            path.AddArc(x, y + height - diameter, diameter, diameter, 90, 90)
            path.AddLine(x, y + height - radius, x, y + radius)
            path.AddArc(x, y, diameter, diameter, 180, 90)
        End If

        Return path
    End Function

    ''' <summary>
    ''' Rectangle.IsEmpty is true only when X, Y, Width and Height are all zero, and then the result
    ''' is a path with no figures. A zero-size rectangle at a non-zero location still goes to the
    ''' integer overload.
    ''' </summary>
    Friend Shared Function CreateRoundedRectanglePath(ByVal bounds As Rectangle, ByVal radius As Integer) As GraphicsPath
        If bounds.IsEmpty Then Return New GraphicsPath
        Return CreateRoundedRectanglePath(bounds.X, bounds.Y, bounds.Width, bounds.Height, radius)
    End Function

#End Region

End Class
