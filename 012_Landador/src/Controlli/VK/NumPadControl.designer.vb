Namespace Controlli.VK
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NumPadControl
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.EnterButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.DecimalSeparatorButton = New System.Windows.Forms.Button
        Me.PlusButton = New System.Windows.Forms.Button
        Me.ZeroButton = New System.Windows.Forms.Button
        Me.MinusButton = New System.Windows.Forms.Button
        Me.NineButton = New System.Windows.Forms.Button
        Me.MultiplyButton = New System.Windows.Forms.Button
        Me.EightButton = New System.Windows.Forms.Button
        Me.DivideButton = New System.Windows.Forms.Button
        Me.SevenButton = New System.Windows.Forms.Button
        Me.SixButton = New System.Windows.Forms.Button
        Me.FiveButton = New System.Windows.Forms.Button
        Me.FourButton = New System.Windows.Forms.Button
        Me.ThreeButton = New System.Windows.Forms.Button
        Me.TwoButton = New System.Windows.Forms.Button
        Me.OneButton = New System.Windows.Forms.Button
        Me.NumLockCheckBox = New System.Windows.Forms.CheckBox
        Me.KeyboardPanel = New System.Windows.Forms.Panel
        Me.TextPanel = New System.Windows.Forms.Panel
        Me.InputTextBox = New System.Windows.Forms.TextBox
        Me.KeyboardPanel.SuspendLayout()
        Me.TextPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'EnterButton
        '
        Me.EnterButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnterButton.Location = New System.Drawing.Point(172, 172)
        Me.EnterButton.Name = "btnEnter"
        Me.EnterButton.Size = New System.Drawing.Size(50, 106)
        Me.EnterButton.TabIndex = 37
        Me.EnterButton.Text = "↵"
        Me.EnterButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(172, 116)
        Me.CancelButton.Name = "btnCanc"
        Me.CancelButton.Size = New System.Drawing.Size(50, 50)
        Me.CancelButton.TabIndex = 36
        Me.CancelButton.Text = "←"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'DecimalSeparatorButton
        '
        Me.DecimalSeparatorButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalSeparatorButton.Location = New System.Drawing.Point(116, 228)
        Me.DecimalSeparatorButton.Name = "btnDecimalSeparator"
        Me.DecimalSeparatorButton.Size = New System.Drawing.Size(50, 50)
        Me.DecimalSeparatorButton.TabIndex = 52
        Me.DecimalSeparatorButton.Text = "."
        Me.DecimalSeparatorButton.UseVisualStyleBackColor = True
        '
        'PlusButton
        '
        Me.PlusButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlusButton.Location = New System.Drawing.Point(172, 60)
        Me.PlusButton.Name = "btnPlus"
        Me.PlusButton.Size = New System.Drawing.Size(50, 50)
        Me.PlusButton.TabIndex = 50
        Me.PlusButton.Text = "+"
        Me.PlusButton.UseVisualStyleBackColor = True
        '
        'ZeroButton
        '
        Me.ZeroButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZeroButton.Location = New System.Drawing.Point(4, 228)
        Me.ZeroButton.Name = "btn0"
        Me.ZeroButton.Size = New System.Drawing.Size(106, 50)
        Me.ZeroButton.TabIndex = 55
        Me.ZeroButton.Text = "Ins"
        Me.ZeroButton.UseVisualStyleBackColor = True
        '
        'MinusButton
        '
        Me.MinusButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinusButton.Location = New System.Drawing.Point(172, 4)
        Me.MinusButton.Name = "btnMinus"
        Me.MinusButton.Size = New System.Drawing.Size(50, 50)
        Me.MinusButton.TabIndex = 49
        Me.MinusButton.Text = "-"
        Me.MinusButton.UseVisualStyleBackColor = True
        '
        'NineButton
        '
        Me.NineButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NineButton.Location = New System.Drawing.Point(116, 60)
        Me.NineButton.Name = "btn9"
        Me.NineButton.Size = New System.Drawing.Size(50, 50)
        Me.NineButton.TabIndex = 45
        Me.NineButton.Text = "PgUp"
        Me.NineButton.UseVisualStyleBackColor = True
        '
        'MultiplyButton
        '
        Me.MultiplyButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MultiplyButton.Location = New System.Drawing.Point(116, 4)
        Me.MultiplyButton.Name = "btnMult"
        Me.MultiplyButton.Size = New System.Drawing.Size(50, 50)
        Me.MultiplyButton.TabIndex = 48
        Me.MultiplyButton.Text = "*"
        Me.MultiplyButton.UseVisualStyleBackColor = True
        '
        'EightButton
        '
        Me.EightButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EightButton.Location = New System.Drawing.Point(60, 60)
        Me.EightButton.Name = "btn8"
        Me.EightButton.Size = New System.Drawing.Size(50, 50)
        Me.EightButton.TabIndex = 47
        Me.EightButton.Text = "↑"
        Me.EightButton.UseVisualStyleBackColor = True
        '
        'DivideButton
        '
        Me.DivideButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DivideButton.Location = New System.Drawing.Point(60, 4)
        Me.DivideButton.Name = "btnDiv"
        Me.DivideButton.Size = New System.Drawing.Size(50, 50)
        Me.DivideButton.TabIndex = 10
        Me.DivideButton.Text = "/"
        Me.DivideButton.UseVisualStyleBackColor = True
        '
        'SevenButton
        '
        Me.SevenButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SevenButton.Location = New System.Drawing.Point(4, 60)
        Me.SevenButton.Name = "btn7"
        Me.SevenButton.Size = New System.Drawing.Size(50, 50)
        Me.SevenButton.TabIndex = 9
        Me.SevenButton.Text = "Home"
        Me.SevenButton.UseVisualStyleBackColor = True
        '
        'SixButton
        '
        Me.SixButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SixButton.Location = New System.Drawing.Point(116, 116)
        Me.SixButton.Name = "btn6"
        Me.SixButton.Size = New System.Drawing.Size(50, 50)
        Me.SixButton.TabIndex = 11
        Me.SixButton.Text = "→"
        Me.SixButton.UseVisualStyleBackColor = True
        '
        'FiveButton
        '
        Me.FiveButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FiveButton.Location = New System.Drawing.Point(60, 116)
        Me.FiveButton.Name = "btn5"
        Me.FiveButton.Size = New System.Drawing.Size(50, 50)
        Me.FiveButton.TabIndex = 1
        Me.FiveButton.Text = "5"
        Me.FiveButton.UseVisualStyleBackColor = True
        '
        'FourButton
        '
        Me.FourButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FourButton.Location = New System.Drawing.Point(4, 116)
        Me.FourButton.Name = "btn4"
        Me.FourButton.Size = New System.Drawing.Size(50, 50)
        Me.FourButton.TabIndex = 14
        Me.FourButton.Text = "←"
        Me.FourButton.UseVisualStyleBackColor = True
        '
        'ThreeButton
        '
        Me.ThreeButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThreeButton.Location = New System.Drawing.Point(116, 172)
        Me.ThreeButton.Name = "btn3"
        Me.ThreeButton.Size = New System.Drawing.Size(50, 50)
        Me.ThreeButton.TabIndex = 27
        Me.ThreeButton.Text = "PgDn"
        Me.ThreeButton.UseVisualStyleBackColor = True
        '
        'TwoButton
        '
        Me.TwoButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TwoButton.Location = New System.Drawing.Point(60, 172)
        Me.TwoButton.Name = "btn2"
        Me.TwoButton.Size = New System.Drawing.Size(50, 50)
        Me.TwoButton.TabIndex = 20
        Me.TwoButton.Text = "↓"
        Me.TwoButton.UseVisualStyleBackColor = True
        '
        'OneButton
        '
        Me.OneButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OneButton.Location = New System.Drawing.Point(4, 172)
        Me.OneButton.Name = "btn1"
        Me.OneButton.Size = New System.Drawing.Size(50, 50)
        Me.OneButton.TabIndex = 18
        Me.OneButton.Text = "End"
        Me.OneButton.UseVisualStyleBackColor = True
        '
        'NumLockCheckBox
        '
        Me.NumLockCheckBox.Appearance = System.Windows.Forms.Appearance.Button
        Me.NumLockCheckBox.Checked = True
        Me.NumLockCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.NumLockCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.NumLockCheckBox.Location = New System.Drawing.Point(4, 4)
        Me.NumLockCheckBox.Name = "btnBlocNum"
        Me.NumLockCheckBox.Size = New System.Drawing.Size(50, 50)
        Me.NumLockCheckBox.TabIndex = 57
        Me.NumLockCheckBox.Text = "NumLk"
        Me.NumLockCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.NumLockCheckBox.UseVisualStyleBackColor = True
        '
        'KeyboardPanel
        '
        Me.KeyboardPanel.Controls.Add(Me.NumLockCheckBox)
        Me.KeyboardPanel.Controls.Add(Me.OneButton)
        Me.KeyboardPanel.Controls.Add(Me.EnterButton)
        Me.KeyboardPanel.Controls.Add(Me.TwoButton)
        Me.KeyboardPanel.Controls.Add(Me.CancelButton)
        Me.KeyboardPanel.Controls.Add(Me.ThreeButton)
        Me.KeyboardPanel.Controls.Add(Me.DecimalSeparatorButton)
        Me.KeyboardPanel.Controls.Add(Me.FourButton)
        Me.KeyboardPanel.Controls.Add(Me.PlusButton)
        Me.KeyboardPanel.Controls.Add(Me.FiveButton)
        Me.KeyboardPanel.Controls.Add(Me.ZeroButton)
        Me.KeyboardPanel.Controls.Add(Me.SixButton)
        Me.KeyboardPanel.Controls.Add(Me.MinusButton)
        Me.KeyboardPanel.Controls.Add(Me.SevenButton)
        Me.KeyboardPanel.Controls.Add(Me.NineButton)
        Me.KeyboardPanel.Controls.Add(Me.DivideButton)
        Me.KeyboardPanel.Controls.Add(Me.MultiplyButton)
        Me.KeyboardPanel.Controls.Add(Me.EightButton)
        Me.KeyboardPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KeyboardPanel.Location = New System.Drawing.Point(0, 26)
        Me.KeyboardPanel.Name = "pnlKeyboard"
        Me.KeyboardPanel.Size = New System.Drawing.Size(226, 282)
        Me.KeyboardPanel.TabIndex = 58
        '
        'TextPanel
        '
        Me.TextPanel.Controls.Add(Me.InputTextBox)
        Me.TextPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextPanel.Location = New System.Drawing.Point(0, 0)
        Me.TextPanel.Name = "pnlText"
        Me.TextPanel.Size = New System.Drawing.Size(226, 26)
        Me.TextPanel.TabIndex = 59
        '
        'InputTextBox
        '
        Me.InputTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InputTextBox.Location = New System.Drawing.Point(4, 2)
        Me.InputTextBox.Name = "txt"
        Me.InputTextBox.Size = New System.Drawing.Size(218, 20)
        Me.InputTextBox.TabIndex = 58
        Me.InputTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NumPadControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.KeyboardPanel)
        Me.Controls.Add(Me.TextPanel)
        Me.Name = "NumPadControl"
        Me.Size = New System.Drawing.Size(226, 308)
        Me.KeyboardPanel.ResumeLayout(False)
        Me.TextPanel.ResumeLayout(False)
        Me.TextPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EnterButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents DecimalSeparatorButton As System.Windows.Forms.Button
    Friend WithEvents PlusButton As System.Windows.Forms.Button
    Friend WithEvents ZeroButton As System.Windows.Forms.Button
    Friend WithEvents MinusButton As System.Windows.Forms.Button
    Friend WithEvents NineButton As System.Windows.Forms.Button
    Friend WithEvents MultiplyButton As System.Windows.Forms.Button
    Friend WithEvents EightButton As System.Windows.Forms.Button
    Friend WithEvents DivideButton As System.Windows.Forms.Button
    Friend WithEvents SevenButton As System.Windows.Forms.Button
    Friend WithEvents SixButton As System.Windows.Forms.Button
    Friend WithEvents FiveButton As System.Windows.Forms.Button
    Friend WithEvents FourButton As System.Windows.Forms.Button
    Friend WithEvents ThreeButton As System.Windows.Forms.Button
    Friend WithEvents TwoButton As System.Windows.Forms.Button
    Friend WithEvents OneButton As System.Windows.Forms.Button
    Friend WithEvents NumLockCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents KeyboardPanel As System.Windows.Forms.Panel
    Friend WithEvents TextPanel As System.Windows.Forms.Panel
    Friend WithEvents InputTextBox As System.Windows.Forms.TextBox

End Class
End Namespace
