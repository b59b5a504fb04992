Namespace EVLETIX.HTML
Partial Class ctlPlotGraph
    Inherits ctlBase

#Region " Componenti "

    Friend WithEvents pnlLabel As System.Windows.Forms.Panel
    Friend WithEvents lblVar1 As System.Windows.Forms.Label
    Friend WithEvents lblVar2 As System.Windows.Forms.Label
    Friend WithEvents lblVar3 As System.Windows.Forms.Label
    Friend WithEvents lblVar4 As System.Windows.Forms.Label
    Friend WithEvents lblVar5 As System.Windows.Forms.Label
    Friend WithEvents lblVar6 As System.Windows.Forms.Label
    Friend WithEvents lblVar7 As System.Windows.Forms.Label
    Friend WithEvents lblVar8 As System.Windows.Forms.Label
    Friend WithEvents pnlColori As System.Windows.Forms.Panel
    Friend WithEvents lblColoreVar1 As System.Windows.Forms.Label
    Friend WithEvents lblColoreVar2 As System.Windows.Forms.Label
    Friend WithEvents lblColoreVar3 As System.Windows.Forms.Label
    Friend WithEvents lblColoreVar4 As System.Windows.Forms.Label
    Friend WithEvents lbColorelVar5 As System.Windows.Forms.Label
    Friend WithEvents lblColoreVar6 As System.Windows.Forms.Label
    Friend WithEvents lblColoreVar7 As System.Windows.Forms.Label
    Friend WithEvents lblColoreVar8 As System.Windows.Forms.Label
    Friend WithEvents AsseY As System.Windows.Forms.Label
    Friend WithEvents AsseX As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer
#End Region

#Region " Codice Automatico "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pnlLabel = New System.Windows.Forms.Panel
        Me.lblVar1 = New System.Windows.Forms.Label
        Me.lblVar2 = New System.Windows.Forms.Label
        Me.lblVar3 = New System.Windows.Forms.Label
        Me.lblVar4 = New System.Windows.Forms.Label
        Me.lblVar5 = New System.Windows.Forms.Label
        Me.lblVar6 = New System.Windows.Forms.Label
        Me.lblVar7 = New System.Windows.Forms.Label
        Me.lblVar8 = New System.Windows.Forms.Label
        Me.pnlColori = New System.Windows.Forms.Panel
        Me.lblColoreVar1 = New System.Windows.Forms.Label
        Me.lblColoreVar2 = New System.Windows.Forms.Label
        Me.lblColoreVar3 = New System.Windows.Forms.Label
        Me.lblColoreVar4 = New System.Windows.Forms.Label
        Me.lbColorelVar5 = New System.Windows.Forms.Label
        Me.lblColoreVar6 = New System.Windows.Forms.Label
        Me.lblColoreVar7 = New System.Windows.Forms.Label
        Me.lblColoreVar8 = New System.Windows.Forms.Label
        Me.AsseY = New System.Windows.Forms.Label
        Me.AsseX = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlLabel.SuspendLayout()
        Me.pnlColori.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlLabel
        '
        Me.pnlLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLabel.Controls.Add(Me.lblVar1)
        Me.pnlLabel.Controls.Add(Me.lblVar2)
        Me.pnlLabel.Controls.Add(Me.lblVar3)
        Me.pnlLabel.Controls.Add(Me.lblVar4)
        Me.pnlLabel.Controls.Add(Me.lblVar5)
        Me.pnlLabel.Controls.Add(Me.lblVar6)
        Me.pnlLabel.Controls.Add(Me.lblVar7)
        Me.pnlLabel.Controls.Add(Me.lblVar8)
        Me.pnlLabel.Location = New System.Drawing.Point(439, 10)
        Me.pnlLabel.Name = "pnlLabel"
        Me.pnlLabel.Size = New System.Drawing.Size(71, 247)
        Me.pnlLabel.TabIndex = 5
        '
        'lblVar1
        '
        Me.lblVar1.AutoSize = True
        Me.lblVar1.Location = New System.Drawing.Point(3, 3)
        Me.lblVar1.Name = "lblVar1"
        Me.lblVar1.Size = New System.Drawing.Size(39, 13)
        Me.lblVar1.TabIndex = 0
        Me.lblVar1.Text = "Label1"
        Me.lblVar1.Visible = False
        '
        'lblVar2
        '
        Me.lblVar2.AutoSize = True
        Me.lblVar2.Location = New System.Drawing.Point(3, 35)
        Me.lblVar2.Name = "lblVar2"
        Me.lblVar2.Size = New System.Drawing.Size(39, 13)
        Me.lblVar2.TabIndex = 1
        Me.lblVar2.Text = "Label2"
        Me.lblVar2.Visible = False
        '
        'lblVar3
        '
        Me.lblVar3.AutoSize = True
        Me.lblVar3.Location = New System.Drawing.Point(3, 67)
        Me.lblVar3.Name = "lblVar3"
        Me.lblVar3.Size = New System.Drawing.Size(39, 13)
        Me.lblVar3.TabIndex = 2
        Me.lblVar3.Text = "Label3"
        Me.lblVar3.Visible = False
        '
        'lblVar4
        '
        Me.lblVar4.AutoSize = True
        Me.lblVar4.Location = New System.Drawing.Point(3, 99)
        Me.lblVar4.Name = "lblVar4"
        Me.lblVar4.Size = New System.Drawing.Size(39, 13)
        Me.lblVar4.TabIndex = 3
        Me.lblVar4.Text = "Label4"
        Me.lblVar4.Visible = False
        '
        'lblVar5
        '
        Me.lblVar5.AutoSize = True
        Me.lblVar5.Location = New System.Drawing.Point(3, 131)
        Me.lblVar5.Name = "lblVar5"
        Me.lblVar5.Size = New System.Drawing.Size(39, 13)
        Me.lblVar5.TabIndex = 4
        Me.lblVar5.Text = "Label5"
        Me.lblVar5.Visible = False
        '
        'lblVar6
        '
        Me.lblVar6.AutoSize = True
        Me.lblVar6.Location = New System.Drawing.Point(3, 163)
        Me.lblVar6.Name = "lblVar6"
        Me.lblVar6.Size = New System.Drawing.Size(39, 13)
        Me.lblVar6.TabIndex = 5
        Me.lblVar6.Text = "Label6"
        Me.lblVar6.Visible = False
        '
        'lblVar7
        '
        Me.lblVar7.AutoSize = True
        Me.lblVar7.Location = New System.Drawing.Point(3, 195)
        Me.lblVar7.Name = "lblVar7"
        Me.lblVar7.Size = New System.Drawing.Size(39, 13)
        Me.lblVar7.TabIndex = 6
        Me.lblVar7.Text = "Label7"
        Me.lblVar7.Visible = False
        '
        'lblVar8
        '
        Me.lblVar8.AutoSize = True
        Me.lblVar8.Location = New System.Drawing.Point(3, 227)
        Me.lblVar8.Name = "lblVar8"
        Me.lblVar8.Size = New System.Drawing.Size(39, 13)
        Me.lblVar8.TabIndex = 7
        Me.lblVar8.Text = "Label8"
        Me.lblVar8.Visible = False
        '
        'pnlColori
        '
        Me.pnlColori.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlColori.Controls.Add(Me.lblColoreVar1)
        Me.pnlColori.Controls.Add(Me.lblColoreVar2)
        Me.pnlColori.Controls.Add(Me.lblColoreVar3)
        Me.pnlColori.Controls.Add(Me.lblColoreVar4)
        Me.pnlColori.Controls.Add(Me.lbColorelVar5)
        Me.pnlColori.Controls.Add(Me.lblColoreVar6)
        Me.pnlColori.Controls.Add(Me.lblColoreVar7)
        Me.pnlColori.Controls.Add(Me.lblColoreVar8)
        Me.pnlColori.Location = New System.Drawing.Point(409, 3)
        Me.pnlColori.Name = "pnlColori"
        Me.pnlColori.Size = New System.Drawing.Size(29, 260)
        Me.pnlColori.TabIndex = 4
        '
        'lblColoreVar1
        '
        Me.lblColoreVar1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColoreVar1.Location = New System.Drawing.Point(3, 6)
        Me.lblColoreVar1.Name = "lblColoreVar1"
        Me.lblColoreVar1.Size = New System.Drawing.Size(21, 22)
        Me.lblColoreVar1.TabIndex = 0
        Me.lblColoreVar1.Visible = False
        '
        'lblColoreVar2
        '
        Me.lblColoreVar2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColoreVar2.Location = New System.Drawing.Point(3, 38)
        Me.lblColoreVar2.Name = "lblColoreVar2"
        Me.lblColoreVar2.Size = New System.Drawing.Size(21, 22)
        Me.lblColoreVar2.TabIndex = 1
        Me.lblColoreVar2.Visible = False
        '
        'lblColoreVar3
        '
        Me.lblColoreVar3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColoreVar3.Location = New System.Drawing.Point(3, 70)
        Me.lblColoreVar3.Name = "lblColoreVar3"
        Me.lblColoreVar3.Size = New System.Drawing.Size(21, 22)
        Me.lblColoreVar3.TabIndex = 2
        Me.lblColoreVar3.Visible = False
        '
        'lblColoreVar4
        '
        Me.lblColoreVar4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColoreVar4.Location = New System.Drawing.Point(3, 102)
        Me.lblColoreVar4.Name = "lblColoreVar4"
        Me.lblColoreVar4.Size = New System.Drawing.Size(21, 22)
        Me.lblColoreVar4.TabIndex = 3
        Me.lblColoreVar4.Visible = False
        '
        'lbColorelVar5
        '
        Me.lbColorelVar5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbColorelVar5.Location = New System.Drawing.Point(3, 134)
        Me.lbColorelVar5.Name = "lbColorelVar5"
        Me.lbColorelVar5.Size = New System.Drawing.Size(21, 22)
        Me.lbColorelVar5.TabIndex = 4
        Me.lbColorelVar5.Visible = False
        '
        'lblColoreVar6
        '
        Me.lblColoreVar6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColoreVar6.Location = New System.Drawing.Point(3, 166)
        Me.lblColoreVar6.Name = "lblColoreVar6"
        Me.lblColoreVar6.Size = New System.Drawing.Size(21, 22)
        Me.lblColoreVar6.TabIndex = 5
        Me.lblColoreVar6.Visible = False
        '
        'lblColoreVar7
        '
        Me.lblColoreVar7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColoreVar7.Location = New System.Drawing.Point(3, 198)
        Me.lblColoreVar7.Name = "lblColoreVar7"
        Me.lblColoreVar7.Size = New System.Drawing.Size(21, 22)
        Me.lblColoreVar7.TabIndex = 6
        Me.lblColoreVar7.Visible = False
        '
        'lblColoreVar8
        '
        Me.lblColoreVar8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColoreVar8.Location = New System.Drawing.Point(3, 230)
        Me.lblColoreVar8.Name = "lblColoreVar8"
        Me.lblColoreVar8.Size = New System.Drawing.Size(21, 22)
        Me.lblColoreVar8.TabIndex = 7
        Me.lblColoreVar8.Visible = False
        '
        'AsseY
        '
        Me.AsseY.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AsseY.BackColor = System.Drawing.SystemColors.ControlText
        Me.AsseY.Location = New System.Drawing.Point(12, 10)
        Me.AsseY.Name = "AsseY"
        Me.AsseY.Size = New System.Drawing.Size(2, 262)
        Me.AsseY.TabIndex = 6
        '
        'AsseX
        '
        Me.AsseX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AsseX.BackColor = System.Drawing.Color.Black
        Me.AsseX.Location = New System.Drawing.Point(12, 271)
        Me.AsseX.Name = "AsseX"
        Me.AsseX.Size = New System.Drawing.Size(382, 3)
        Me.AsseX.TabIndex = 7
        Me.AsseX.Text = "Label2"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 281)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "PLOTGRAPH"
        '
        'ctlPlotGraph
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.AsseY)
        Me.Controls.Add(Me.AsseX)
        Me.Controls.Add(Me.pnlLabel)
        Me.Controls.Add(Me.pnlColori)
        Me.Name = "ctlPlotGraph"
        Me.Size = New System.Drawing.Size(514, 300)
        Me.pnlLabel.ResumeLayout(False)
        Me.pnlLabel.PerformLayout()
        Me.pnlColori.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
End Namespace
