Imports System.ComponentModel

Namespace Controlli

    ''' <summary>
    ''' Scelta di un colore: un riquadro col colore corrente (e, con TextDisplayed, il suo nome) che
    ''' al clic apre il ColorDialog. Con l'aspetto SelectorComboBox ha anche la freccia di una combo.
    ''' </summary>
    <DefaultEvent("ColorChanged"), DefaultProperty("Color")>
    Public Class ColorPicker
        Inherits UserControl

#Region " Enum "

        Public Enum ColorPickerAppearance
            Button
            SelectorComboBox
        End Enum

#End Region

#Region " Campi "

        Private mColor As Color = Color.Black
        Private mAppearance As ColorPickerAppearance = ColorPickerAppearance.Button
        Private mTextDisplayed As Boolean = True

#End Region

#Region " Eventi "

        Public Event ColorChanged As EventHandler

#End Region

#Region " Costruttore "

        Public Sub New()
            SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            Size = New Size(120, 21)
        End Sub

#End Region

#Region " Proprietà "

        <Category("Appearance")>
        Public Property Color() As Color
            Get
                Return mColor
            End Get
            Set(ByVal value As Color)
                If value = mColor Then Return
                mColor = value
                Invalidate()
                RaiseEvent ColorChanged(Me, EventArgs.Empty)
            End Set
        End Property

        <Category("Appearance"), DefaultValue(GetType(ColorPickerAppearance), "Button")>
        Public Property Appearance() As ColorPickerAppearance
            Get
                Return mAppearance
            End Get
            Set(ByVal value As ColorPickerAppearance)
                mAppearance = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' Mostra il nome del colore sul riquadro.
        ''' </summary>
        <Category("Appearance"), DefaultValue(True)>
        Public Property TextDisplayed() As Boolean
            Get
                Return mTextDisplayed
            End Get
            Set(ByVal value As Boolean)
                mTextDisplayed = value
                Invalidate()
            End Set
        End Property

#End Region

#Region " Shared "

        ''' <summary>
        ''' Colore complementare (stessa trasparenza), leggibile sopra c.
        ''' </summary>
        Public Shared Function GetInvertedColor(ByVal c As Color) As Color
            Return Color.FromArgb(c.A, 255 - c.R, 255 - c.G, 255 - c.B)
        End Function

#End Region

#Region " Interazione e disegno "

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            Using d As New ColorDialog()
                d.Color = mColor
                d.FullOpen = True
                If d.ShowDialog(Me) = DialogResult.OK Then Color = d.Color
            End Using
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Space OrElse e.KeyCode = Keys.Enter OrElse (e.Alt AndAlso e.KeyCode = Keys.Down) Then OnClick(EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim r As Rectangle = ClientRectangle
            If mAppearance = ColorPickerAppearance.SelectorComboBox Then
                ControlPaint.DrawBorder3D(g, r, Border3DStyle.Sunken)
                Dim freccia As New Rectangle(r.Right - 18, r.Top + 2, 16, r.Height - 4)
                ControlPaint.DrawComboButton(g, freccia, If(Enabled, ButtonState.Normal, ButtonState.Inactive))
                r = New Rectangle(r.Left + 3, r.Top + 3, r.Width - 24, r.Height - 6)
            Else
                ControlPaint.DrawButton(g, r, If(Enabled, ButtonState.Normal, ButtonState.Inactive))
                r.Inflate(-4, -4)
            End If
            Using b As New SolidBrush(mColor)
                g.FillRectangle(b, r)
            End Using
            g.DrawRectangle(SystemPens.ControlDarkDark, r.X, r.Y, r.Width - 1, r.Height - 1)
            If mTextDisplayed Then
                Dim nome As String = If(mColor.IsNamedColor, mColor.Name, String.Format("{0}, {1}, {2}", mColor.R, mColor.G, mColor.B))
                TextRenderer.DrawText(g, nome, Font, r, GetInvertedColor(mColor), TextFormatFlags.VerticalCenter Or TextFormatFlags.HorizontalCenter Or TextFormatFlags.EndEllipsis)
            End If
            If Focused Then ControlPaint.DrawFocusRectangle(g, ClientRectangle)
        End Sub

#End Region

    End Class

End Namespace
