Imports Landador.Controlli
Imports Landador.RegularExpressions
Imports Xunit

''' <summary>Input validation of the RegExTextBox2 fields through the predefined patterns; the ShadowBlendPanel's shadow.</summary>
Public Class RegExpTests

    <Fact>
    Public Sub IpAddressField_AcceptsDottedQuads_AndRefusesTheRest()
        Using tb As New RegExTextBox2()
            ' RegExType selects a predefined pattern, and IsValid reflects the current Text
            ' against it.
            tb.RegExType = RegExp.Patterns.IPAddress
            tb.Text = "192.168.0.1"
            Assert.True(tb.IsValid)
            ' Refused cases: an octet above 255, only three parts, trailing text, and an empty
            ' field, since ZeroOrOne is left off.
            For Each bad As String In New String() {"256.1.1.1", "192.168.0", "192.168.0.1a", ""}
                tb.Text = bad
                Assert.False(tb.IsValid, bad)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub IntegerField_ChecksThePatternAndTheRange()
        Using tb As New RegExTextBox2()
            tb.RegExType = RegExp.Patterns.Integer
            ' The bounds are given as strings. "5" falls inside 0 to 10, while "11" matches the
            ' integer pattern but fails the range.
            tb.MinValue = "0"
            tb.MaxValue = "10"
            tb.Text = "5"
            Assert.True(tb.IsValid)
            tb.Text = "11"
            Assert.False(tb.IsValid)
            ' "1.5" fails the integer pattern itself, before any range check matters.
            tb.Text = "1.5"
            Assert.False(tb.IsValid)
            ' an empty field is valid only where the pattern allows it (a port left unset)
            tb.Text = ""
            Assert.False(tb.IsValid)
            ' ZeroOrOne makes the pattern optional, so the same empty text becomes valid.
            tb.ZeroOrOne = True
            Assert.True(tb.IsValid)
        End Using
    End Sub

    <Fact>
    Public Sub NumberFields_WithoutBounds_CheckThePatternAlone()
        ' MinValue and MaxValue left at their empty default set no limit
        For Each tipo As RegExp.Patterns In New RegExp.Patterns() {RegExp.Patterns.Integer, RegExp.Patterns.numeric, RegExp.Patterns.money}
            ' "5x" is refused under each type, so every pattern must match the whole text.
            Using tb As New RegExTextBox2()
                tb.RegExType = tipo
                tb.Text = "5"
                Assert.True(tb.IsValid, tipo.ToString())
                tb.Text = "5x"
                Assert.False(tb.IsValid, tipo.ToString())
            End Using
        Next
    End Sub

    <Fact>
    Public Sub CustomPattern_KeptWhenZeroOrOneChanges()
        ' as the DDNS page does: a host name pattern, optional only while no DDNS type is chosen
        Using tb As New RegExTextBox2()
            ' Setting Pattern directly replaces any predefined type, and its anchors require a
            ' full match.
            tb.Pattern = "^([a-z]+\.[a-z]{2,6})$"
            tb.ZeroOrOne = True
            tb.Text = ""
            Assert.True(tb.IsValid)
            tb.Text = "a b"
            Assert.False(tb.IsValid)
            ' Turning ZeroOrOne off keeps the custom pattern: "impianto.org" still matches later,
            ' while "" now fails.
            tb.ZeroOrOne = False
            Assert.False(tb.IsValid)
            tb.Text = ""
            Assert.False(tb.IsValid)
            tb.Text = "impianto.org"
            Assert.True(tb.IsValid)
        End Using
    End Sub

    <Fact>
    Public Sub Patterns_HonourZeroOrOneAndMaxLength()
        ' The last argument is a maximum length. With 0 a name of any length matches, while 3
        ' accepts "abc" and refuses "abcd". "1Var" fails because a variable name may not start
        ' with a digit.
        Dim nome As New Text.RegularExpressions.Regex(RegExp.GetPattern(RegExp.Patterns.nome_variabile, True, True, True, 0))
        Assert.True(nome.IsMatch(""))
        Assert.True(nome.IsMatch("Var_1"))
        Assert.False(nome.IsMatch("1Var"))
        Dim testo As New Text.RegularExpressions.Regex(RegExp.GetPattern(RegExp.Patterns.Testo, True, True, False, 3))
        Assert.True(testo.IsMatch("abc"))
        Assert.False(testo.IsMatch("abcd"))
    End Sub

    <Fact>
    Public Sub ShadowBlendPanel_RidisegnatoPiuVolte_OmbraNonSiScurisce()
        ' The form is placed at the screen origin so it is visible where CopyFromScreen reads. The
        ' white background makes any shadow show as a non-white pixel.
        Using f As New Form() With {.BackColor = Color.White, .StartPosition = FormStartPosition.Manual, .Location = New Point(0, 0)}
            Dim p As New ShadowBlendPanel() With {.Bounds = New Rectangle(20, 20, 100, 60)}
            f.Controls.Add(p)
            f.Show()
            Application.DoEvents()
            ' a pixel of the 4 pixel strip to the panel's right, read from the screen
            Dim pixel As Func(Of Integer) = Function()
                                                Using b As New Bitmap(1, 1)
                                                    Using g As Graphics = Graphics.FromImage(b)
                                                        ' The panel spans x 20 to 119, so client point (122,
                                                        ' 50) lies 3 pixels into the strip on its right and
                                                        ' inside its height of 20 to 79.
                                                        g.CopyFromScreen(f.PointToScreen(New Point(122, 50)), Point.Empty, New Size(1, 1))
                                                    End Using
                                                    Return b.GetPixel(0, 0).ToArgb()
                                                End Using
                                            End Function
            ' Refresh repaints synchronously, so the pixel is read after the panel has been drawn.
            p.Refresh()
            Dim prima As Integer = pixel()
            Assert.NotEqual(Color.White.ToArgb(), prima)
            ' Three more repaints. If each one blended over the previous shadow, the pixel would
            ' darken, so equality shows every paint starts from the same background.
            For i As Integer = 1 To 3
                p.Refresh()
            Next
            Assert.Equal(prima, pixel())
        End Using
    End Sub

End Class
