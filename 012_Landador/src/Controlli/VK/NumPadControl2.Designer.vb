Namespace Controlli.VK
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NumPadControl2
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.NumbersTextBox = New System.Windows.Forms.TextBox
        Me.BackButton = New System.Windows.Forms.Button
        Me.ClearButton = New System.Windows.Forms.Button
        Me.Digit7Button = New System.Windows.Forms.Button
        Me.Digit4Button = New System.Windows.Forms.Button
        Me.Digit1Button = New System.Windows.Forms.Button
        Me.Digit0Button = New System.Windows.Forms.Button
        Me.Digit8Button = New System.Windows.Forms.Button
        Me.Digit5Button = New System.Windows.Forms.Button
        Me.Digit2Button = New System.Windows.Forms.Button
        Me.PlusMinusButton = New System.Windows.Forms.Button
        Me.Digit9Button = New System.Windows.Forms.Button
        Me.Digit6Button = New System.Windows.Forms.Button
        Me.Digit3Button = New System.Windows.Forms.Button
        Me.DotButton = New System.Windows.Forms.Button
        Me.SeparatorLabel = New System.Windows.Forms.Label
        Me.EnterButton = New System.Windows.Forms.Button
        Me.EscapeButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'NumbersTextBox
        '
        Me.NumbersTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NumbersTextBox.BackColor = System.Drawing.Color.White
        Me.NumbersTextBox.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumbersTextBox.Location = New System.Drawing.Point(2, 3)
        Me.NumbersTextBox.Name = "txtNumbers"
        Me.NumbersTextBox.ReadOnly = True
        Me.NumbersTextBox.Size = New System.Drawing.Size(349, 31)
        Me.NumbersTextBox.TabIndex = 0
        Me.NumbersTextBox.Text = "0"
        Me.NumbersTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BackButton
        '
        Me.BackButton.Location = New System.Drawing.Point(2, 40)
        Me.BackButton.Name = "btnBack"
        Me.BackButton.Size = New System.Drawing.Size(140, 41)
        Me.BackButton.TabIndex = 1
        Me.BackButton.Text = "Backspace"
        Me.BackButton.UseVisualStyleBackColor = True
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(148, 40)
        Me.ClearButton.Name = "btnC"
        Me.ClearButton.Size = New System.Drawing.Size(136, 41)
        Me.ClearButton.TabIndex = 1
        Me.ClearButton.Text = "C"
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'Digit7Button
        '
        Me.Digit7Button.Location = New System.Drawing.Point(2, 98)
        Me.Digit7Button.Name = "btn7"
        Me.Digit7Button.Size = New System.Drawing.Size(90, 41)
        Me.Digit7Button.TabIndex = 1
        Me.Digit7Button.Text = "7"
        Me.Digit7Button.UseVisualStyleBackColor = True
        '
        'Digit4Button
        '
        Me.Digit4Button.Location = New System.Drawing.Point(2, 145)
        Me.Digit4Button.Name = "btn4"
        Me.Digit4Button.Size = New System.Drawing.Size(90, 41)
        Me.Digit4Button.TabIndex = 1
        Me.Digit4Button.Text = "4"
        Me.Digit4Button.UseVisualStyleBackColor = True
        '
        'Digit1Button
        '
        Me.Digit1Button.Location = New System.Drawing.Point(2, 192)
        Me.Digit1Button.Name = "btn1"
        Me.Digit1Button.Size = New System.Drawing.Size(90, 41)
        Me.Digit1Button.TabIndex = 1
        Me.Digit1Button.Text = "1"
        Me.Digit1Button.UseVisualStyleBackColor = True
        '
        'Digit0Button
        '
        Me.Digit0Button.Location = New System.Drawing.Point(2, 239)
        Me.Digit0Button.Name = "btn0"
        Me.Digit0Button.Size = New System.Drawing.Size(90, 41)
        Me.Digit0Button.TabIndex = 1
        Me.Digit0Button.Text = "0"
        Me.Digit0Button.UseVisualStyleBackColor = True
        '
        'Digit8Button
        '
        Me.Digit8Button.Location = New System.Drawing.Point(98, 98)
        Me.Digit8Button.Name = "btn8"
        Me.Digit8Button.Size = New System.Drawing.Size(90, 41)
        Me.Digit8Button.TabIndex = 1
        Me.Digit8Button.Text = "8"
        Me.Digit8Button.UseVisualStyleBackColor = True
        '
        'Digit5Button
        '
        Me.Digit5Button.Location = New System.Drawing.Point(98, 145)
        Me.Digit5Button.Name = "btn5"
        Me.Digit5Button.Size = New System.Drawing.Size(90, 41)
        Me.Digit5Button.TabIndex = 1
        Me.Digit5Button.Text = "5"
        Me.Digit5Button.UseVisualStyleBackColor = True
        '
        'Digit2Button
        '
        Me.Digit2Button.Location = New System.Drawing.Point(98, 192)
        Me.Digit2Button.Name = "btn2"
        Me.Digit2Button.Size = New System.Drawing.Size(90, 41)
        Me.Digit2Button.TabIndex = 1
        Me.Digit2Button.Text = "2"
        Me.Digit2Button.UseVisualStyleBackColor = True
        '
        'PlusMinusButton
        '
        Me.PlusMinusButton.Location = New System.Drawing.Point(98, 239)
        Me.PlusMinusButton.Name = "btnPlusMinus"
        Me.PlusMinusButton.Size = New System.Drawing.Size(90, 41)
        Me.PlusMinusButton.TabIndex = 1
        Me.PlusMinusButton.Text = "+/-"
        Me.PlusMinusButton.UseVisualStyleBackColor = True
        '
        'Digit9Button
        '
        Me.Digit9Button.Location = New System.Drawing.Point(194, 98)
        Me.Digit9Button.Name = "btn9"
        Me.Digit9Button.Size = New System.Drawing.Size(90, 41)
        Me.Digit9Button.TabIndex = 1
        Me.Digit9Button.Text = "9"
        Me.Digit9Button.UseVisualStyleBackColor = True
        '
        'Digit6Button
        '
        Me.Digit6Button.Location = New System.Drawing.Point(194, 145)
        Me.Digit6Button.Name = "btn6"
        Me.Digit6Button.Size = New System.Drawing.Size(90, 41)
        Me.Digit6Button.TabIndex = 1
        Me.Digit6Button.Text = "6"
        Me.Digit6Button.UseVisualStyleBackColor = True
        '
        'Digit3Button
        '
        Me.Digit3Button.Location = New System.Drawing.Point(194, 192)
        Me.Digit3Button.Name = "btn3"
        Me.Digit3Button.Size = New System.Drawing.Size(90, 41)
        Me.Digit3Button.TabIndex = 1
        Me.Digit3Button.Text = "3"
        Me.Digit3Button.UseVisualStyleBackColor = True
        '
        'DotButton
        '
        Me.DotButton.Location = New System.Drawing.Point(194, 239)
        Me.DotButton.Name = "btnDot"
        Me.DotButton.Size = New System.Drawing.Size(90, 41)
        Me.DotButton.TabIndex = 1
        Me.DotButton.Text = "."
        Me.DotButton.UseVisualStyleBackColor = True
        '
        'SeparatorLabel
        '
        Me.SeparatorLabel.BackColor = System.Drawing.Color.LightGray
        Me.SeparatorLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SeparatorLabel.Location = New System.Drawing.Point(3, 88)
        Me.SeparatorLabel.Name = "lblSep"
        Me.SeparatorLabel.Size = New System.Drawing.Size(280, 2)
        Me.SeparatorLabel.TabIndex = 2
        '
        'EnterButton
        '
        Me.EnterButton.Location = New System.Drawing.Point(290, 145)
        Me.EnterButton.Name = "btnEnter"
        Me.EnterButton.Size = New System.Drawing.Size(61, 135)
        Me.EnterButton.TabIndex = 1
        Me.EnterButton.Text = "Enter"
        Me.EnterButton.UseVisualStyleBackColor = True
        '
        'EscapeButton
        '
        Me.EscapeButton.Location = New System.Drawing.Point(290, 40)
        Me.EscapeButton.Name = "btnEsc"
        Me.EscapeButton.Size = New System.Drawing.Size(61, 99)
        Me.EscapeButton.TabIndex = 1
        Me.EscapeButton.Text = "Esc"
        Me.EscapeButton.UseVisualStyleBackColor = True
        '
        'NumPadControl2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.SeparatorLabel)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.EscapeButton)
        Me.Controls.Add(Me.EnterButton)
        Me.Controls.Add(Me.DotButton)
        Me.Controls.Add(Me.PlusMinusButton)
        Me.Controls.Add(Me.Digit0Button)
        Me.Controls.Add(Me.Digit3Button)
        Me.Controls.Add(Me.Digit2Button)
        Me.Controls.Add(Me.Digit1Button)
        Me.Controls.Add(Me.Digit6Button)
        Me.Controls.Add(Me.Digit5Button)
        Me.Controls.Add(Me.Digit4Button)
        Me.Controls.Add(Me.Digit9Button)
        Me.Controls.Add(Me.Digit8Button)
        Me.Controls.Add(Me.Digit7Button)
        Me.Controls.Add(Me.BackButton)
        Me.Controls.Add(Me.NumbersTextBox)
        Me.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "NumPadControl2"
        Me.Size = New System.Drawing.Size(353, 284)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NumbersTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BackButton As System.Windows.Forms.Button
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents Digit7Button As System.Windows.Forms.Button
    Friend WithEvents Digit4Button As System.Windows.Forms.Button
    Friend WithEvents Digit1Button As System.Windows.Forms.Button
    Friend WithEvents Digit0Button As System.Windows.Forms.Button
    Friend WithEvents Digit8Button As System.Windows.Forms.Button
    Friend WithEvents Digit5Button As System.Windows.Forms.Button
    Friend WithEvents Digit2Button As System.Windows.Forms.Button
    Friend WithEvents PlusMinusButton As System.Windows.Forms.Button
    Friend WithEvents Digit9Button As System.Windows.Forms.Button
    Friend WithEvents Digit6Button As System.Windows.Forms.Button
    Friend WithEvents Digit3Button As System.Windows.Forms.Button
    Friend WithEvents DotButton As System.Windows.Forms.Button
    Friend WithEvents SeparatorLabel As System.Windows.Forms.Label
    Friend WithEvents EnterButton As System.Windows.Forms.Button
    Friend WithEvents EscapeButton As System.Windows.Forms.Button

End Class
End Namespace
