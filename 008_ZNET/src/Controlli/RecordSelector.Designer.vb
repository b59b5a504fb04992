Namespace Controlli
Partial Class RecordSelector

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblLabel As System.Windows.Forms.Label
    Friend WithEvents btn0 As System.Windows.Forms.Button
    Friend WithEvents btn1 As System.Windows.Forms.Button
    Friend WithEvents btn5 As System.Windows.Forms.Button
    Friend WithEvents btn4 As System.Windows.Forms.Button
    Friend WithEvents btn3 As System.Windows.Forms.Button
    Friend WithEvents btn2 As System.Windows.Forms.Button
    Friend WithEvents btn7 As System.Windows.Forms.Button
    Friend WithEvents btn6 As System.Windows.Forms.Button
    Friend WithEvents btn8 As System.Windows.Forms.Button
    Friend WithEvents ilColor As System.Windows.Forms.ImageList
    Friend WithEvents ilClassic As System.Windows.Forms.ImageList
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(RecordSelector))
        Me.ilColor = New System.Windows.Forms.ImageList(components)
        Me.lblLabel = New System.Windows.Forms.Label
        Me.btn0 = New System.Windows.Forms.Button
        Me.btn1 = New System.Windows.Forms.Button
        Me.btn5 = New System.Windows.Forms.Button
        Me.btn4 = New System.Windows.Forms.Button
        Me.btn3 = New System.Windows.Forms.Button
        Me.btn2 = New System.Windows.Forms.Button
        Me.btn7 = New System.Windows.Forms.Button
        Me.btn6 = New System.Windows.Forms.Button
        Me.ilClassic = New System.Windows.Forms.ImageList(components)
        Me.btn8 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ilColor
        '
        Me.ilColor.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ilColor.ImageSize = New System.Drawing.Size(16, 16)
        Me.ilColor.ImageStream = CType(resources.GetObject("ilColor.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilColor.TransparentColor = System.Drawing.Color.Transparent
        '
        'lblLabel
        '
        Me.lblLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLabel.Location = New System.Drawing.Point(64, 4)
        Me.lblLabel.Name = "lblLabel"
        Me.lblLabel.Size = New System.Drawing.Size(184, 28)
        Me.lblLabel.TabIndex = 3
        Me.lblLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn0
        '
        Me.btn0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn0.ImageIndex = 0
        Me.btn0.ImageList = Me.ilColor
        Me.btn0.Location = New System.Drawing.Point(4, 4)
        Me.btn0.Name = "btn0"
        Me.btn0.Size = New System.Drawing.Size(28, 28)
        Me.btn0.TabIndex = 4
        '
        'btn1
        '
        Me.btn1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn1.ImageIndex = 1
        Me.btn1.ImageList = Me.ilColor
        Me.btn1.Location = New System.Drawing.Point(32, 4)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(28, 28)
        Me.btn1.TabIndex = 5
        '
        'btn5
        '
        Me.btn5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn5.ImageIndex = 5
        Me.btn5.ImageList = Me.ilColor
        Me.btn5.Location = New System.Drawing.Point(344, 4)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(28, 28)
        Me.btn5.TabIndex = 7
        '
        'btn4
        '
        Me.btn4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn4.ImageIndex = 4
        Me.btn4.ImageList = Me.ilColor
        Me.btn4.Location = New System.Drawing.Point(316, 4)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(28, 28)
        Me.btn4.TabIndex = 6
        '
        'btn3
        '
        Me.btn3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn3.ImageIndex = 3
        Me.btn3.ImageList = Me.ilColor
        Me.btn3.Location = New System.Drawing.Point(280, 4)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(28, 28)
        Me.btn3.TabIndex = 11
        '
        'btn2
        '
        Me.btn2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn2.ImageIndex = 2
        Me.btn2.ImageList = Me.ilColor
        Me.btn2.Location = New System.Drawing.Point(252, 4)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(28, 28)
        Me.btn2.TabIndex = 10
        '
        'btn7
        '
        Me.btn7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn7.ImageIndex = 7
        Me.btn7.ImageList = Me.ilColor
        Me.btn7.Location = New System.Drawing.Point(436, 4)
        Me.btn7.Name = "btn7"
        Me.btn7.Size = New System.Drawing.Size(28, 28)
        Me.btn7.TabIndex = 9
        '
        'btn6
        '
        Me.btn6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn6.ImageIndex = 6
        Me.btn6.ImageList = Me.ilColor
        Me.btn6.Location = New System.Drawing.Point(408, 4)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(28, 28)
        Me.btn6.TabIndex = 8
        '
        'ilClassic
        '
        Me.ilClassic.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ilClassic.ImageSize = New System.Drawing.Size(16, 16)
        Me.ilClassic.ImageStream = CType(resources.GetObject("ilClassic.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilClassic.TransparentColor = System.Drawing.Color.Transparent
        '
        'btn8
        '
        Me.btn8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn8.ImageIndex = 8
        Me.btn8.ImageList = Me.ilColor
        Me.btn8.Location = New System.Drawing.Point(372, 4)
        Me.btn8.Name = "btn8"
        Me.btn8.Size = New System.Drawing.Size(28, 28)
        Me.btn8.TabIndex = 12
        '
        'RecordSelector
        '
        Me.Controls.Add(Me.btn8)
        Me.Controls.Add(Me.lblLabel)
        Me.Controls.Add(Me.btn6)
        Me.Controls.Add(Me.btn3)
        Me.Controls.Add(Me.btn2)
        Me.Controls.Add(Me.btn7)
        Me.Controls.Add(Me.btn4)
        Me.Controls.Add(Me.btn1)
        Me.Controls.Add(Me.btn0)
        Me.Controls.Add(Me.btn5)
        Me.Name = "RecordSelector"
        Me.Size = New System.Drawing.Size(468, 36)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
