Option Infer On

Namespace Controlli

    ''' <summary>
    '''   Numeric up and down control with additional features: 
    '''    When the control retrieves focus the text selects.
    '''    If the control loses focus and the text in numeric box is empty, go back to the current value.
    '''    If you enter a value bigger than the maximum permitted, the control scale the value to the desired one.
    '''    If the Hexadecimal mode is enabled and you enter a number, these is directly converted to the corresponding hexadecimal.
    ''' </summary>
    Public Class NumericUpDownEx : Inherits System.Windows.Forms.NumericUpDown

        Private m_SelectOnEnter As Boolean = True
        <ComponentModel.Category("Behavior"), _
         ComponentModel.DefaultValue(True), _
         ComponentModel.Localizable(False), _
         ComponentModel.Description("Seleziona il testo quando il controllo viene selezionato.")>
        Public Property SelectOnEnter As Boolean
            Get
                Return Me.m_SelectOnEnter
            End Get
            Set(ByVal value As Boolean)
                Me.m_SelectOnEnter = value
            End Set
        End Property

        ''' <summary>
        ''' Raise the <see cref="Windows.Forms.Control.TextChanged"></see> event.
        ''' </summary>
        ''' <param name="e">An <see cref="EventArgs"/>.</param>
        ''' <remarks>Invoked when the Text property value changes. A typical way for a control to raise this event is to implement OnEventName and invoke OnEventNameBase within its implementation.</remarks>
        Protected Overrides Sub OnTextChanged(e As System.EventArgs)
            ' Unparseable text, including an empty box, leaves Value unchanged here; an emptied
            ' box is restored from Value in OnLeave.
            Dim s As String = Me.Text
            Dim val As Decimal
            Dim parsed As Boolean
            If Hexadecimal Then
                Dim hexVal As Long
                parsed = Long.TryParse(s, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, hexVal)
                val = hexVal
            Else
                parsed = Decimal.TryParse(s, val)
            End If
            If parsed Then
                ' Typed values are clamped into Minimum..Maximum instead of being refused, so
                ' typing 500 with Maximum 100 sets Value to 100.
                If val < Me.Minimum Then
                    val = Me.Minimum
                    ' Only in the below-Minimum case is the caret moved to the end of the text,
                    ' with nothing selected.
                    Me.Select(Me.Text.Length, 0)
                ElseIf val > Me.Maximum Then
                    val = Me.Maximum
                End If
                Me.Value = val
            End If
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnEnter(e As System.EventArgs)
            MyBase.OnEnter(e)
            ' Selecting the whole text on entry means the first key typed replaces the old value.
            If SelectOnEnter Then Me.Select(0, Me.Text.Length)
        End Sub

        ''' <summary>
        ''' Raises <see cref="E:System.Windows.Forms.Control.Leave"/>.
        ''' </summary>
        ''' <param name="e">An <see cref="EventArgs"/> </param>
        Protected Overrides Sub OnLeave(e As System.EventArgs)
            MyBase.OnLeave(e)
            ' On leave an empty box shows the current Value again. In hexadecimal mode
            ' Convert.ToInt32 rounds the decimal and throws OverflowException outside the Int32
            ' range; "X" gives uppercase digits.
            If String.IsNullOrEmpty(Me.Text) Then
                If Hexadecimal Then
                    Me.Text = Format(Convert.ToInt32(Me.Value), "X")
                Else
                    Me.Text = Me.Value.ToString()
                End If
            End If
        End Sub

    End Class

End Namespace
