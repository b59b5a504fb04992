Namespace ZNET.HTML
Partial Class ctlModulo
    Inherits ctlBase


    Friend WithEvents lblNumModulo As System.Windows.Forms.Label
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblNome = New System.Windows.Forms.Label
        Me.lblNumModulo = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.DarkGray
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 311)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 34)
        Me.Label1.TabIndex = 7
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNome
        '
        Me.lblNome.BackColor = System.Drawing.Color.Gray
        Me.lblNome.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNome.ForeColor = System.Drawing.Color.Blue
        Me.lblNome.Location = New System.Drawing.Point(14, 17)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(103, 14)
        Me.lblNome.TabIndex = 6
        Me.lblNome.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNumModulo
        '
        Me.lblNumModulo.BackColor = System.Drawing.Color.Gray
        Me.lblNumModulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumModulo.ForeColor = System.Drawing.Color.Lime
        Me.lblNumModulo.Location = New System.Drawing.Point(52, 281)
        Me.lblNumModulo.Name = "lblNumModulo"
        Me.lblNumModulo.Size = New System.Drawing.Size(44, 14)
        Me.lblNumModulo.TabIndex = 5
        Me.lblNumModulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctlModulo
        '
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblNome)
        Me.Controls.Add(Me.lblNumModulo)
        Me.Name = "ctlModulo"
        Me.Size = New System.Drawing.Size(130, 350)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
