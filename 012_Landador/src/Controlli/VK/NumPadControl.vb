' Provides an on-screen numeric keypad that reports each pressed key to its host through the
' SendKey event rather than typing it anywhere itself. The constructor maps the ten digit buttons
' to key codes according to the NumLock checkbox, and clicking that checkbox remaps them.
' Properties for style, colours and background image store a value and then restyle every key
' straight away. A fixed 226-by-308 size is forced on every resize, shortened by the input panel's
' height when that panel is hidden.
Option Strict On
Option Explicit On

Namespace Controlli.VK
Public Class NumPadControl
    Inherits UserControl

    ''' <summary>
    ''' Standard and System differ only in the FlatStyle given to the keys; only Custom applies the
    ''' key colours and background image.
    ''' </summary>
    Public Enum Styles
        [Standard]
        [System]
        [Custom]
    End Enum

    ''' <summary>
    ''' InitializeComponent must run first because both following calls touch the designer-created
    ''' buttons; AdjustNumLockStatus also sets each digit button's Tag, which the digit click
    ''' handler later casts back to Keys.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AdjustNumLockStatus()
        NumericTastieraFormatter()
    End Sub

    Public Event SendKey(ByVal c As Keys)
    ''' <summary>
    ''' SendKey is raised only here, so every key the control reports passes through this method;
    ''' this class does not write keys into InputTextBox itself.
    ''' </summary>
    Private Sub RaiseKey(ByVal c As Keys)
        RaiseEvent SendKey(c)
    End Sub

    ''' <summary>
    ''' Disabling the checkbox stops the user from switching the digit keys between numbers and
    ''' navigation keys.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)> _
    Public Property NumLockEnabled() As Boolean
        Get
            Return NumLockCheckBox.Enabled
        End Get
        Set(ByVal value As Boolean)
            NumLockCheckBox.Enabled = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(GetType(Color), "Yellow")> _
    Public Property HighlightColor() As Color = Color.Yellow
    <System.ComponentModel.DefaultValue(GetType(Styles), "Standard")> _
    Public Property Style() As Styles
        Get
            Return Me.mStyle
        End Get
        Set(ByVal value As Styles)
            Me.mStyle = value
            Me.NumericTastieraFormatter()
        End Set
    End Property
    ''' <summary>
    ''' The image is kept in its own field and never given to the base class, so it is not painted
    ''' behind the control; it reaches only the keys, and only in Custom style.
    ''' </summary>
    Public Overrides Property BackgroundImage() As System.Drawing.Image
        Get
            Return Me.mBackgroundImage
        End Get
        Set(ByVal value As System.Drawing.Image)
            Me.mBackgroundImage = value
            Me.NumericTastieraFormatter()
        End Set
    End Property
    ''' <summary>
    ''' Hidden from the designer; the getter always reports Stretch and the setter ignores the value
    ''' passed and forces Stretch.
    ''' </summary>
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), _
    System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.Browsable(False)> _
    Public Overrides Property BackgroundImageLayout() As System.Windows.Forms.ImageLayout
        Get
            Return ImageLayout.Stretch
        End Get
        Set(ByVal value As System.Windows.Forms.ImageLayout)
            MyBase.BackgroundImageLayout = ImageLayout.Stretch
        End Set
    End Property

    <System.ComponentModel.DefaultValue(GetType(Color), "Transparent")> _
    Public Property BackgroundKeysColor() As Color
        Get
            Return Me.mBackgroundKeyColor
        End Get
        Set(ByVal value As Color)
            Me.mBackgroundKeyColor = value
            Me.NumericTastieraFormatter()
        End Set
    End Property

    <System.ComponentModel.DefaultValue(GetType(Color), "Black")> _
    Public Property ForeKeysColor() As Color
        Get
            Return Me.mForeKeyColor
        End Get
        Set(ByVal value As Color)
            Me.mForeKeyColor = value
            Me.NumericTastieraFormatter()
        End Set
    End Property

    <System.ComponentModel.DefaultValue(True)> _
    Public Property ShowInputTextBox() As Boolean
        Get
            Return Me.mShowInputTextBox
        End Get
        Set(ByVal value As Boolean)
            Me.mShowInputTextBox = value
            TextPanel.Visible = value
            Invalidate()
            ' Resizing right after toggling the panel makes the control grow or shrink by the
            ' panel's height at once.
            Me.ResizeInternalControls()
        End Set
    End Property

    <System.ComponentModel.DefaultValue(GetType(HorizontalAlignment), "Right")> _
    Public Property InputTextBoxAlign() As HorizontalAlignment
        Get
            Return InputTextBox.TextAlign
        End Get
        Set(ByVal value As HorizontalAlignment)
            InputTextBox.TextAlign = value
        End Set
    End Property

#Region " CheckStates "
    ''' <summary>
    ''' These initial values match the DefaultValue attributes above, so the designer treats
    ''' unchanged properties as defaults and does not serialize them.
    ''' </summary>
    Dim mStyle As Styles = Styles.Standard
    Dim mBackgroundImage As System.Drawing.Image
    Dim mBackgroundKeyColor As Color = Color.Transparent
    Dim mForeKeyColor As Color = Color.Black
    Dim mShowInputTextBox As Boolean = True

#End Region

#Region " Methods "

    ''' <summary>
    ''' Reads the checkbox's current Checked state, so it is called at construction and again after
    ''' every click on the checkbox. With NumLock off the digits act like the navigation keys of a
    ''' physical keypad, and Five maps to Keys.None, showing a blank face and raising
    ''' SendKey(Keys.None) when clicked. The returned value is always True.
    ''' </summary>
    Private Function AdjustNumLockStatus() As Boolean
        If NumLockCheckBox.Checked Then
            AdjustKey(Me.ZeroButton, Keys.NumPad0)
            AdjustKey(Me.OneButton, Keys.NumPad1)
            AdjustKey(Me.TwoButton, Keys.NumPad2)
            AdjustKey(Me.ThreeButton, Keys.NumPad3)
            AdjustKey(Me.FourButton, Keys.NumPad4)
            AdjustKey(Me.FiveButton, Keys.NumPad5)
            AdjustKey(Me.SixButton, Keys.NumPad6)
            AdjustKey(Me.SevenButton, Keys.NumPad7)
            AdjustKey(Me.EightButton, Keys.NumPad8)
            AdjustKey(Me.NineButton, Keys.NumPad9)
        Else
            AdjustKey(Me.ZeroButton, Keys.Insert)
            AdjustKey(Me.OneButton, Keys.End)
            AdjustKey(Me.TwoButton, Keys.Down)
            AdjustKey(Me.ThreeButton, Keys.PageDown)
            AdjustKey(Me.FourButton, Keys.Left)
            AdjustKey(Me.FiveButton, Keys.None)
            AdjustKey(Me.SixButton, Keys.Right)
            AdjustKey(Me.SevenButton, Keys.Home)
            AdjustKey(Me.EightButton, Keys.Up)
            AdjustKey(Me.NineButton, Keys.PageUp)
        End If
        Return True
    End Function

    ''' <summary>
    ''' The Keys value stored in Tag is what the click handler raises, while the text is derived
    ''' from it. For NumPad5 (101), subtracting 48 gives 53, the character code of "5", drawn in
    ''' 10-point type; other keys show their enum name, such as "PageDown", in 8-point type.
    ''' </summary>
    Private Sub AdjustKey(ByRef btn As Button, ByVal k As Keys)
        Dim oldFont As Font = btn.Font
        btn.Tag = k
        If k = Keys.None Then
            btn.Text = String.Empty
        ElseIf k >= Keys.NumPad0 AndAlso k <= Keys.NumPad9 Then
            btn.Text = Char.ConvertFromUtf32(Math.Abs(k - 48))
            btn.Font = New Font(btn.Font.FontFamily.Name, 10, btn.Font.Style)
        Else
            btn.Text = System.Enum.GetName(GetType(Keys), k)
            btn.Font = New Font(btn.Font.FontFamily.Name, 8, btn.Font.Style)
        End If
        ' The previous font is disposed only when a new one was created (Keys.None keeps it) and
        ' it is not the parent's font, which other controls may still be using.
        If btn.Parent IsNot Nothing AndAlso btn.Font IsNot oldFont AndAlso oldFont IsNot btn.Parent.Font Then oldFont.Dispose()
        ' Removing before adding keeps exactly one subscription from this method even when the
        ' mode is toggled many times; this is how the digit buttons get hover highlighting,
        ' because the Handles clauses below list only the other keys.
        RemoveHandler btn.MouseEnter, AddressOf btn_MouseEnter
        RemoveHandler btn.MouseLeave, AddressOf btn_MouseLeave
        AddHandler btn.MouseEnter, AddressOf btn_MouseEnter
        AddHandler btn.MouseLeave, AddressOf btn_MouseLeave
    End Sub

    ''' <summary>
    ''' Restyles every key, the ten digits, the NumLock checkbox and the seven operator buttons, and
    ''' is re-run by each appearance setter. Because it sets BackColor directly, any hover highlight
    ''' showing at that moment is replaced.
    ''' </summary>
    Private Function NumericTastieraFormatter() As Boolean

        FormattaButtonTastiera(ZeroButton)
        FormattaButtonTastiera(OneButton)
        FormattaButtonTastiera(TwoButton)
        FormattaButtonTastiera(ThreeButton)
        FormattaButtonTastiera(FourButton)
        FormattaButtonTastiera(FiveButton)
        FormattaButtonTastiera(SixButton)
        FormattaButtonTastiera(SevenButton)
        FormattaButtonTastiera(EightButton)
        FormattaButtonTastiera(NineButton)

        FormattaButtonTastiera(NumLockCheckBox)
        FormattaButtonTastiera(CancelButton)
        FormattaButtonTastiera(DecimalSeparatorButton)
        FormattaButtonTastiera(DivideButton)
        FormattaButtonTastiera(EnterButton)
        FormattaButtonTastiera(MinusButton)
        FormattaButtonTastiera(MultiplyButton)
        FormattaButtonTastiera(PlusButton)
        Return True
    End Function

    Private Function FormattaButtonTastiera(ByVal PB As Button) As Boolean
        Select Case Me.mStyle
            Case Styles.Standard
                PB.FlatStyle = FlatStyle.Standard
                PB.BackgroundImage = Nothing
                ' Nothing for a Color is Color.Empty, which makes the key fall back to its default
                ' colour instead of holding a fixed one.
                PB.BackColor = Nothing
                PB.ForeColor = Nothing
            Case Styles.System
                PB.FlatStyle = FlatStyle.System
                PB.BackgroundImage = Nothing
                PB.BackColor = Nothing
                PB.ForeColor = Nothing
            Case Styles.Custom
                PB.FlatStyle = FlatStyle.Standard
                PB.BackgroundImage = Me.mBackgroundImage
                ' Stretch makes the shared image fill each key whatever its size.
                PB.BackgroundImageLayout = ImageLayout.Stretch
                PB.BackColor = Me.mBackgroundKeyColor
                PB.ForeColor = Me.mForeKeyColor
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Same rules as the Button overload, applied to the NumLock checkbox so it matches the other
    ''' keys.
    ''' </summary>
    Private Function FormattaButtonTastiera(ByVal PB As CheckBox) As Boolean
        Select Case Me.mStyle
            Case Styles.Standard
                PB.FlatStyle = FlatStyle.Standard
                PB.BackgroundImage = Nothing
                PB.BackColor = Nothing
                PB.ForeColor = Nothing
            Case Styles.System
                PB.FlatStyle = FlatStyle.System
                PB.BackgroundImage = Nothing
                PB.BackColor = Nothing
                PB.ForeColor = Nothing
            Case Styles.Custom
                PB.FlatStyle = FlatStyle.Standard
                PB.BackgroundImage = Me.mBackgroundImage
                PB.BackgroundImageLayout = ImageLayout.Stretch
                PB.BackColor = Me.mBackgroundKeyColor
                PB.ForeColor = Me.mForeKeyColor
        End Select
        Return True
    End Function


#End Region

#Region " Evento Pressione Btn Tastiera "

    Private Sub btnEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnterButton.Click
        RaiseKey(Keys.Enter)
    End Sub
    Private Sub btnCanc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        ' The Cancel key is reported as Delete.
        RaiseKey(Keys.Delete)
    End Sub
    Private Sub btnDiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DivideButton.Click
        RaiseKey(Keys.Divide)
    End Sub
    Private Sub btnMult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MultiplyButton.Click
        RaiseKey(Keys.Multiply)
    End Sub
    Private Sub btnMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinusButton.Click
        RaiseKey(Keys.Subtract)
    End Sub
    Private Sub btnPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusButton.Click
        RaiseKey(Keys.Add)
    End Sub
    Private Sub btnDecimalSeparator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DecimalSeparatorButton.Click
        RaiseKey(Keys.Decimal)
    End Sub
    Private Sub btnBlocNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumLockCheckBox.Click
        AdjustNumLockStatus()
    End Sub
    Private Sub btnNumPad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        ZeroButton.Click, _
        OneButton.Click, _
        TwoButton.Click, _
        ThreeButton.Click, _
        FourButton.Click, _
        FiveButton.Click, _
        SixButton.Click, _
        SevenButton.Click, _
        EightButton.Click, _
        NineButton.Click
        ' The Tag holds whichever key AdjustNumLockStatus last assigned, so the same button raises
        ' NumPad8 or Up depending on the NumLock state.
        RaiseKey(CType(CType(sender, Button).Tag, Keys))
    End Sub

#End Region

#Region " Evento MouseEnter/Leave "

    Private Sub btn_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        EnterButton.MouseEnter, _
        CancelButton.MouseEnter, _
        DecimalSeparatorButton.MouseEnter, _
        PlusButton.MouseEnter, _
        MinusButton.MouseEnter, _
        MultiplyButton.MouseEnter, _
        DivideButton.MouseEnter, _
        NumLockCheckBox.MouseEnter
        Select Case Me.mStyle
            Case Styles.Standard, Styles.System
                ' Both branches set the same colour, so in every style the key under the mouse
                ' takes HighlightColor.
                CType(sender, System.Windows.Forms.Control).BackColor = Me.HighlightColor
            Case Styles.Custom
                CType(sender, System.Windows.Forms.Control).BackColor = Me.HighlightColor
        End Select
    End Sub
    Private Sub btn_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        EnterButton.MouseLeave, _
        CancelButton.MouseLeave, _
        DecimalSeparatorButton.MouseLeave, _
        PlusButton.MouseLeave, _
        MinusButton.MouseLeave, _
        MultiplyButton.MouseLeave, _
        DivideButton.MouseLeave, _
        NumLockCheckBox.MouseLeave
        Select Case Me.mStyle
            Case Styles.Standard, Styles.System
                ' Standard and System keys go back to their default colour, while Custom keys get
                ' the configured key colour back so the custom look survives hovering.
                CType(sender, System.Windows.Forms.Control).BackColor = Nothing
            Case Styles.Custom
                CType(sender, System.Windows.Forms.Control).BackColor = Me.mBackgroundKeyColor
        End Select
    End Sub

#End Region

#Region " PnlText/PnlTastiera dimension "
    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        ' ResizeInternalControls sets Size, which raises OnResize once more; that second pass
        ' assigns the same size, so the cycle stops there.
        ResizeInternalControls()
    End Sub

    Private Sub ResizeInternalControls()
        If Me.mShowInputTextBox Then
            Me.Size = New Size(226, 308)
        Else
            ' The width is fixed and the height drops by the panel's height; for a panel 30 pixels
            ' high the control becomes 226 by 278, and any size a user or layout sets is
            ' overridden.
            Me.Size = New Size(226, 308 - TextPanel.Height)
        End If
    End Sub
#End Region

End Class
End Namespace
