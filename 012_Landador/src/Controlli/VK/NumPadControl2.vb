' Implements a touch numeric keypad whose buttons edit a single text box in place, while only the
' Enter and Escape keys are passed outward through the SendKey event. The host reads or presets
' the number through Value. The digit, sign, separator, back and clear handlers all rewrite
' NumbersTextBox.Text. The TextChanged handler then puts "0" back whenever the text becomes empty,
' which the sign and back handlers rely on. Style and key colours are stored in fields and pushed
' to every key by ApplySettings whenever the setters change them; the hover handlers read the same
' fields.
Namespace Controlli.VK
Public Class NumPadControl2

    ''' <summary>
    ''' Only Keys.Enter and Keys.Escape are ever raised, from the Enter and Escape buttons; digit
    ''' keys never leave the control.
    ''' </summary>
    Public Delegate Sub SendKeyEventHandler(ByVal c As Keys)
    Public Event SendKey As SendKeyEventHandler

    Private Sub OnSendKey(ByVal k As Keys)
        RaiseEvent SendKey(k)
    End Sub

    Private Sub TouchKeyboard_Load(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles Me.Load
    End Sub

#Region "Proprieta'"
    Public Enum Styles
        Standard
        System
        Custom
    End Enum

    ''' <summary>
    ''' Exposes the text box content directly, so setting an empty string still ends as "0" through
    ''' the TextChanged handler.
    ''' </summary>
    Public Property Value() As String
        Get
            Return NumbersTextBox.Text
        End Get
        Set(ByVal v As String)
            NumbersTextBox.Text = v
        End Set
    End Property

    ''' <summary>
    ''' Read by ApplyCustomStyleToKey and by both hover handlers, so changing it changes how keys
    ''' are painted and how they react to the mouse.
    ''' </summary>
    Private _Style As Styles = Styles.Standard
    <System.ComponentModel.DefaultValue(GetType(Styles), "Standard")> _
       Public Property Style() As Styles
        Get
            Return _Style
        End Get
        Set(ByVal value As Styles)
            _Style = value
            ApplySettings()
        End Set
    End Property

    ''' <summary>
    ''' Used only in the Custom style, both when styling the keys and as the colour restored on
    ''' mouse leave.
    ''' </summary>
    Private _BackgroundKeysColor As Color = Color.Transparent
    <System.ComponentModel.DefaultValue(GetType(Color), "Transparent")> _
       Public Property BackgroundKeysColor() As Color
        Get
            Return _BackgroundKeysColor
        End Get
        Set(ByVal value As Color)
            _BackgroundKeysColor = value
            ApplySettings()
        End Set
    End Property

    Private _ForeKeysColor As Color = Color.Black
    <System.ComponentModel.DefaultValue(GetType(Color), "Black")> _
       Public Property ForeKeysColor() As Color
        Get
            Return _ForeKeysColor
        End Get
        Set(ByVal value As Color)
            _ForeKeysColor = value
            ApplySettings()
        End Set
    End Property

    ''' <summary>
    ''' Its setter does not call ApplySettings because the colour is only read when the mouse enters
    ''' a key.
    ''' </summary>
    Private _HighlightColor As Color = Color.Yellow
    <System.ComponentModel.DefaultValue(GetType(Color), "Yellow")> _
  Public Property HighlightColor() As Color
        Get
            Return _HighlightColor
        End Get
        Set(ByVal value As Color)
            _HighlightColor = value
        End Set
    End Property

    ''' <summary>
    ''' Applica lo stile scelto a tutti i tasti
    ''' </summary>
    Private Function ApplySettings() As Boolean
        ' Restyles all sixteen keys with the current _Style and colour fields; called from each
        ' style and key colour setter, so the keys update as soon as a property changes.
        ApplyCustomStyleToKey(Digit0Button)
        ApplyCustomStyleToKey(Digit1Button)
        ApplyCustomStyleToKey(Digit2Button)
        ApplyCustomStyleToKey(Digit3Button)
        ApplyCustomStyleToKey(Digit4Button)
        ApplyCustomStyleToKey(Digit5Button)
        ApplyCustomStyleToKey(Digit6Button)
        ApplyCustomStyleToKey(Digit7Button)
        ApplyCustomStyleToKey(Digit8Button)
        ApplyCustomStyleToKey(Digit9Button)
        ApplyCustomStyleToKey(EnterButton)
        ApplyCustomStyleToKey(ClearButton)
        ApplyCustomStyleToKey(EscapeButton)
        ApplyCustomStyleToKey(PlusMinusButton)
        ApplyCustomStyleToKey(DotButton)
        ApplyCustomStyleToKey(BackButton)
        Return True
    End Function

    ''' <summary>
    ''' Applica le proprieta' di stile al tasto in base al tema scelto
    ''' </summary>
    Private Function ApplyCustomStyleToKey(ByVal btn As Button) As Boolean
        ' Assigning Nothing to a Color gives Color.Empty, so in Standard and System the key drops
        ' back to its default colours. Custom sets both colours but leaves any BackgroundImage in
        ' place.
        Select Case _Style
            Case Styles.Standard
                btn.FlatStyle = FlatStyle.Standard
                btn.BackgroundImage = Nothing
                btn.BackColor = Nothing
                btn.ForeColor = Nothing
            Case Styles.System
                btn.FlatStyle = FlatStyle.System
                btn.BackgroundImage = Nothing
                btn.BackColor = Nothing
                btn.ForeColor = Nothing
            Case Styles.Custom
                btn.FlatStyle = FlatStyle.Standard
                btn.BackColor = _BackgroundKeysColor
                btn.ForeColor = _ForeKeysColor
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Applies the same style rules as the Button overload to a CheckBox key.
    ''' </summary>
    Private Function ApplyCustomStyleToKey(ByVal btn As CheckBox) As Boolean
        Select Case _Style
            Case Styles.Standard
                btn.FlatStyle = FlatStyle.Standard
                btn.BackgroundImage = Nothing
                btn.BackColor = Nothing
                btn.ForeColor = Nothing
            Case Styles.System
                btn.FlatStyle = FlatStyle.System
                btn.BackgroundImage = Nothing
                btn.BackColor = Nothing
                btn.ForeColor = Nothing
            Case Styles.Custom
                btn.FlatStyle = FlatStyle.Standard
                btn.BackColor = _BackgroundKeysColor
                btn.ForeColor = _ForeKeysColor
        End Select
        Return True
    End Function

#End Region

#Region "Pulsanti"
    ''' <summary>
    ''' Handles only the 0 key. When the text is exactly "0" nothing changes, so repeated presses
    ''' never give "00".
    ''' </summary>
    Private Sub PulsanteClicked(ByVal sender As Object, ByVal e As EventArgs) _
        Handles Digit0Button.Click
        Dim cName As String = CType(sender, Button).Name
        ' The digit comes from the last character of the button name, e.g. Digit0Button gives "0",
        ' so renaming a key button changes what it types.
        Dim cCarattere As String = cName.Substring(cName.Length - 1, 1)
        Dim cActual As String = NumbersTextBox.Text
        If cActual <> "0" Then
            ' A selection is replaced by the digit: with "123" and "2" selected (start 1, length
            ' 1), pressing 9 gives "193"; without a selection the digit is appended.
            If NumbersTextBox.SelectionLength > 0 Then
                cActual = cActual.Remove(NumbersTextBox.SelectionStart, NumbersTextBox.SelectionLength)
                cActual = cActual.Insert(NumbersTextBox.SelectionStart, cCarattere)
            Else
                cActual += cCarattere
            End If
        End If
        NumbersTextBox.Text = cActual
    End Sub

    Private Sub DoubleZeroRemoveZero(ByVal sender As Object, _
                                           ByVal e As EventArgs) _
        Handles Digit7Button.Click, Digit4Button.Click, Digit1Button.Click, Digit8Button.Click, Digit5Button.Click, _
                Digit2Button.Click, Digit9Button.Click, Digit6Button.Click, Digit3Button.Click
        Dim cName As String = CType(sender, Button).Name
        Dim cCarattere As String = cName.Substring(cName.Length - 1, 1)
        Dim cActual As String = NumbersTextBox.Text
        ' A lone "0" is replaced rather than extended, so pressing 5 on "0" gives "5", not "05".
        If cActual = "0" Then
            cActual = cCarattere
        Else
            If NumbersTextBox.SelectionLength > 0 Then
                cActual = cActual.Remove(NumbersTextBox.SelectionStart, NumbersTextBox.SelectionLength)
                cActual = cActual.Insert(NumbersTextBox.SelectionStart, cCarattere)
            Else
                cActual += cCarattere
            End If
        End If
        NumbersTextBox.Text = cActual
    End Sub

    Private Sub PulsanteSignClicked(ByVal sender As Object, ByVal e As EventArgs) _
        Handles PlusMinusButton.Click
        ' Text is never empty here because of the TextChanged handler, so Text(0) is valid; "0" is
        ' left unsigned.
        If NumbersTextBox.Text = "0" Then
            Exit Sub
        End If
        ' Toggles a leading minus, e.g. "12" becomes "-12" and "-12" becomes "12".
        If NumbersTextBox.Text(0) = "-"c Then
            NumbersTextBox.Text = NumbersTextBox.Text.Remove(0, 1)
        Else
            NumbersTextBox.Text = "-" + NumbersTextBox.Text
        End If
    End Sub

    Private Sub PulsanteSeparatoreClicked(ByVal sender As Object, ByVal e As EventArgs) _
        Handles DotButton.Click
        ' Uses the current culture's decimal separator and adds it only once, always at the end of
        ' the text regardless of any selection; with a comma culture "12" becomes "12,".
        If NumbersTextBox.Text.Contains(Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator) = False Then
            NumbersTextBox.Text += Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        End If
    End Sub

    Private Sub PulsanteBackSpaceClicked(ByVal sender As Object, ByVal e As EventArgs) _
        Handles BackButton.Click
        ' Removing the last character of a one-character text leaves it empty, and the TextChanged
        ' handler then turns it into "0", e.g. "5" becomes "0".
        NumbersTextBox.Text = NumbersTextBox.Text.Remove(NumbersTextBox.Text.Length - 1, 1)
        ' Covers a negative number losing its last digit, e.g. "-5" becomes "-", which is reset to
        ' "0".
        If NumbersTextBox.Text = "-" Then
            NumbersTextBox.Text = "0"
        End If
    End Sub

    Private Sub PulsanteSoloZeroClicked(ByVal sender As Object, ByVal e As EventArgs) _
        Handles ClearButton.Click
        NumbersTextBox.Text = "0"
    End Sub

    Private Sub ControlloLunghezzaTesto(ByVal sender As Object, _
        ByVal e As EventArgs) Handles NumbersTextBox.TextChanged
        ' Keeps the invariant that the text is never empty, which the sign and back handlers
        ' depend on when they index or remove characters.
        If NumbersTextBox.Text.Length < 1 Then
            NumbersTextBox.Text = "0"
        End If
    End Sub

    Private Sub PulsanteInvioClicked(ByVal sender As Object, _
        ByVal e As EventArgs) Handles EnterButton.Click
        Me.OnSendKey(Keys.Enter)
    End Sub

    Private Sub PulsanteEscapeClicked(ByVal sender As Object, _
        ByVal e As EventArgs) Handles EscapeButton.Click
        Me.OnSendKey(Keys.Escape)
    End Sub

    Private Sub PulsanteMouseEnter(ByVal sender As Object, ByVal e As EventArgs) _
        Handles EnterButton.MouseEnter, Digit8Button.MouseEnter, Digit7Button.MouseEnter, Digit6Button.MouseEnter, Digit5Button.MouseEnter, _
                 Digit4Button.MouseEnter, Digit3Button.MouseEnter, Digit2Button.MouseEnter, Digit1Button.MouseEnter, Digit9Button.MouseEnter, _
                 Digit0Button.MouseEnter, PlusMinusButton.MouseEnter, DotButton.MouseEnter, ClearButton.MouseEnter, BackButton.MouseEnter, EscapeButton.MouseEnter
        ' Both branches set the same highlight colour, so hover looks the same in every style.
        Select Case _Style
            Case Styles.Standard, Styles.System
                CType(sender, Control).BackColor = _HighlightColor
            Case Styles.Custom
                CType(sender, Control).BackColor = _HighlightColor
        End Select
    End Sub

    Private Sub PulsanteMouseLeave(ByVal sender As Object, ByVal e As EventArgs) _
      Handles EnterButton.MouseLeave, Digit8Button.MouseLeave, Digit7Button.MouseLeave, Digit6Button.MouseLeave, Digit5Button.MouseLeave, _
               Digit4Button.MouseLeave, Digit3Button.MouseLeave, Digit2Button.MouseLeave, Digit1Button.MouseLeave, Digit9Button.MouseLeave, _
               Digit0Button.MouseLeave, PlusMinusButton.MouseLeave, DotButton.MouseLeave, ClearButton.MouseLeave, BackButton.MouseLeave, EscapeButton.MouseLeave
        ' On leave, Standard and System restore Color.Empty (the default look), while Custom
        ' restores the configured key background.
        Select Case _Style
            Case Styles.Standard, Styles.System
                CType(sender, Control).BackColor = Nothing
            Case Styles.Custom
                CType(sender, Control).BackColor = _BackgroundKeysColor
        End Select
    End Sub
#End Region

End Class
End Namespace
