Partial Public Class ButtonModulo
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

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
    Private WithEvents mLabel As System.Windows.Forms.Label
    Friend WithEvents pnlImage As System.Windows.Forms.Panel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.mLabel = New System.Windows.Forms.Label
        Me.pnlImage = New System.Windows.Forms.Panel
        Me.SuspendLayout()
        '
        'mLabel
        '
        Me.mLabel.BackColor = System.Drawing.Color.White
        Me.mLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mLabel.Location = New System.Drawing.Point(12, 127)
        Me.mLabel.Name = "mLabel"
        Me.mLabel.Size = New System.Drawing.Size(30, 17)
        Me.mLabel.TabIndex = 1
        Me.mLabel.Text = "33"
        Me.mLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlImage
        '
        Me.pnlImage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlImage.Location = New System.Drawing.Point(4, 4)
        Me.pnlImage.Name = "pnlImage"
        Me.pnlImage.Size = New System.Drawing.Size(46, 145)
        Me.pnlImage.TabIndex = 3
        '
        'ButtonModulo
        '
        Me.AllowDrop = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Controls.Add(Me.mLabel)
        Me.Controls.Add(Me.pnlImage)
        Me.Name = "ButtonModulo"
        Me.Size = New System.Drawing.Size(54, 153)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
