''' <summary>
''' Builds a shading palette from a background color for custom painting, filling the fields once in
''' the constructor. When the background equals SystemColors.Control, the four shades come from the
''' matching system colors, so they follow the Windows theme. Any other color is shaded by
''' ControlPaint's Dark, DarkDark, Light and LightLight. A Color made from the same ARGB values does
''' not match, because Color equality also compares known-color identity.
''' </summary>
Friend NotInheritable Class ControlColors

    Friend BaseColor As System.Drawing.Color
    Friend DarkColor As System.Drawing.Color
    Friend DarkDarkColor As System.Drawing.Color
    Friend LightColor As System.Drawing.Color
    Friend LightLightColor As System.Drawing.Color
    Friend HighlightColor As System.Drawing.Color

    Public Sub New(ByVal foreColor As System.Drawing.Color, ByVal backColor As System.Drawing.Color)
        SetColors(foreColor, backColor)
    End Sub

    Private Sub SetColors(ByVal foreColor As System.Drawing.Color, ByVal backColor As System.Drawing.Color)
        BaseColor = backColor
        If backColor = System.Drawing.SystemColors.Control Then
            DarkColor = System.Drawing.SystemColors.ControlDark
            DarkDarkColor = System.Drawing.SystemColors.ControlDarkDark
            LightColor = System.Drawing.SystemColors.ControlLight
            LightLightColor = System.Drawing.SystemColors.ControlLightLight
        Else
            DarkColor = System.Windows.Forms.ControlPaint.Dark(backColor)
            DarkDarkColor = System.Windows.Forms.ControlPaint.DarkDark(backColor)
            LightColor = System.Windows.Forms.ControlPaint.Light(backColor)
            LightLightColor = System.Windows.Forms.ControlPaint.LightLight(backColor)
        End If
    End Sub

End Class
