' Shared helpers for WinForms controls: a splitter that leaves bracketed groups intact,
' right-to-left resolution through the parent chain, and color and icon conversions. The functions
' are independent, and none keeps state between calls.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Imaging

Module ControlUtilities

    ''' <summary>
    ''' Walks the string once and tracks bracket depth in nested. A separator splits only at depth
    ''' zero, and each piece is trimmed; a piece that begins with start also loses its first and
    ''' last characters. Example: "a, (b, c), d" with ",", "(", ")" gives "a", "b, c", "d". The tail
    ''' after the last separator is always added, so an empty input yields one empty element.
    ''' </summary>
    Public Function SplitQuoted(ByVal str As String, ByVal sep As String, ByVal start As String, ByVal [end] As String) As String()

        Dim elements As New ArrayList
        Dim i As Integer
        Dim nested As Integer
        Dim tmp As String
        Dim idx As Integer

        While i < str.Length

            ' Manage possibly nested parenthesis or quotes
            If str(i) = start Then
                nested += 1
            ElseIf str(i) = [end] Then
                nested -= 1
            End If

            If str(i) = sep AndAlso nested = 0 Then
                tmp = str.Substring(idx, i - idx).Trim()
                If tmp.Length > 0 AndAlso tmp(0) = start Then tmp = tmp.Substring(1, tmp.Length - 2)
                elements.Add(tmp)
                idx = i + 1
            End If

            i = i + 1

        End While

        ' Add last element
        tmp = str.Substring(idx, i - idx).Trim()
        If tmp.Length > 0 AndAlso tmp(0) = start Then tmp = tmp.Substring(1, tmp.Length - 2)
        elements.Add(tmp)

        Return elements.ToArray(GetType(String))

    End Function

    ''' <summary>
    ''' Yes and No answer directly. A control with no parent counts as left-to-right. Inherit climbs
    ''' to the parent until some control gives an explicit answer.
    ''' </summary>
    Public Function IsRightToLeft(ByVal ctrl As Control) As Boolean

        If ctrl.RightToLeft = RightToLeft.Yes Then Return True

        If ctrl.RightToLeft = RightToLeft.No Then Return False

        If ctrl.Parent Is Nothing Then Return False

        If ctrl.RightToLeft = RightToLeft.Inherit Then Return IsRightToLeft(ctrl.Parent)

    End Function

    Public Function InvertColor(ByVal c As Color) As Color
        ' Keeps alpha and flips each channel, so ARGB (255, 10, 200, 0) becomes (255, 245, 55,
        ' 255).
        Return Color.FromArgb(c.A, 255 - c.R, 255 - c.G, 255 - c.B)
    End Function

    ''' <summary>
    ''' Draws the icon over a black fill and then makes black transparent, so any pure black pixels
    ''' of the icon itself also turn transparent.
    ''' </summary>
    Public Function IconToTransparentBitmap(ByVal c As Color, ByVal ico As Icon) As Bitmap

        Dim bm As New Bitmap(ico.Width, ico.Height, PixelFormat.Format32bppPArgb)
        Dim g As Graphics = Graphics.FromImage(bm)
        Using b As New SolidBrush(Color.Black)
            g.FillRectangle(b, New Rectangle(0, 0, bm.Width, bm.Height))
        End Using
        g.DrawIcon(ico, 0, 0)

        g.Dispose()
        bm.MakeTransparent(Color.Black)
        Return bm

    End Function

    ''' <summary>
    ''' Alters the Brightness of a Color by scaling each of RGB
    ''' 100 is the original color, lower values are darker, higher values are lighter
    ''' </summary>
    Public Function ShadeColor(ByVal c As Color, ByVal [mod] As Integer) As Color

        Dim _Green As Integer
        Dim _Blue As Integer

        ' Example: mod 50 turns red 200 into 100, while mod 150 gives 300, which is clamped to
        ' 255.
        Dim _Scale As Double = [mod] / 100.0

        Dim _Red As Integer = CInt(c.R * _Scale)
        If _Red > 255 Then _Red = 255
        If _Green < 0 Then _Green = 0

        _Green = CInt(c.G * _Scale)
        If _Green > 255 Then _Green = 255
        If _Green < 0 Then _Green = 0

        _Blue = CInt(c.B * _Scale)
        If _Blue > 255 Then _Blue = 255
        If _Blue < 0 Then _Blue = 0

        Return Color.FromArgb(CInt(c.A), _Red, _Green, _Blue)

    End Function

End Module
