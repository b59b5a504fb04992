<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZDIN_Test
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZDIN_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox
        Me.ps = New Landador.Controlli.ProgressSpinning
        Me.gbIngressi = New System.Windows.Forms.GroupBox
        Me.Ingresso5 = New ZNET.CheckBoxONOFF
        Me.Ingresso4 = New ZNET.CheckBoxONOFF
        Me.Ingresso3 = New ZNET.CheckBoxONOFF
        Me.Ingresso2 = New ZNET.CheckBoxONOFF
        Me.Ingresso1 = New ZNET.CheckBoxONOFF
        Me.Overflow5 = New ZNET.Led
        Me.Overflow4 = New ZNET.Led
        Me.Overflow3 = New ZNET.Led
        Me.Overflow2 = New ZNET.Led
        Me.Overflow1 = New ZNET.Led
        Me.lblTot5 = New System.Windows.Forms.Label
        Me.lblTot4 = New System.Windows.Forms.Label
        Me.lblTot3 = New System.Windows.Forms.Label
        Me.lblTot2 = New System.Windows.Forms.Label
        Me.lblTot1 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.gbIngressi.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkAggiorna
        '
        Me.chkAggiorna.AccessibleDescription = Nothing
        Me.chkAggiorna.AccessibleName = Nothing
        resources.ApplyResources(Me.chkAggiorna, "chkAggiorna")
        Me.chkAggiorna.BackgroundImage = Nothing
        Me.chkAggiorna.Font = Nothing
        Me.chkAggiorna.Name = "chkAggiorna"
        Me.chkAggiorna.UseVisualStyleBackColor = True
        '
        'ps
        '
        Me.ps.AccessibleDescription = Nothing
        Me.ps.AccessibleName = Nothing
        resources.ApplyResources(Me.ps, "ps")
        Me.ps.AutoIncrement = False
        Me.ps.BackgroundImage = Nothing
        Me.ps.BehindTransistionSegmentIsActive = False
        Me.ps.Font = Nothing
        Me.ps.Name = "ps"
        Me.ps.TransistionSegment = 5
        '
        'gbIngressi
        '
        Me.gbIngressi.AccessibleDescription = Nothing
        Me.gbIngressi.AccessibleName = Nothing
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.BackgroundImage = Nothing
        Me.gbIngressi.Controls.Add(Me.Ingresso5)
        Me.gbIngressi.Controls.Add(Me.Ingresso4)
        Me.gbIngressi.Controls.Add(Me.Ingresso3)
        Me.gbIngressi.Controls.Add(Me.Ingresso2)
        Me.gbIngressi.Controls.Add(Me.Ingresso1)
        Me.gbIngressi.Controls.Add(Me.Overflow5)
        Me.gbIngressi.Controls.Add(Me.Overflow4)
        Me.gbIngressi.Controls.Add(Me.Overflow3)
        Me.gbIngressi.Controls.Add(Me.Overflow2)
        Me.gbIngressi.Controls.Add(Me.Overflow1)
        Me.gbIngressi.Controls.Add(Me.lblTot5)
        Me.gbIngressi.Controls.Add(Me.lblTot4)
        Me.gbIngressi.Controls.Add(Me.lblTot3)
        Me.gbIngressi.Controls.Add(Me.lblTot2)
        Me.gbIngressi.Controls.Add(Me.lblTot1)
        Me.gbIngressi.Controls.Add(Me.Label10)
        Me.gbIngressi.Controls.Add(Me.Label9)
        Me.gbIngressi.Controls.Add(Me.Label8)
        Me.gbIngressi.Controls.Add(Me.Label7)
        Me.gbIngressi.Controls.Add(Me.Label5)
        Me.gbIngressi.Controls.Add(Me.Label6)
        Me.gbIngressi.Controls.Add(Me.Label4)
        Me.gbIngressi.Controls.Add(Me.Label3)
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
        '
        'Ingresso5
        '
        Me.Ingresso5.AccessibleDescription = Nothing
        Me.Ingresso5.AccessibleName = Nothing
        resources.ApplyResources(Me.Ingresso5, "Ingresso5")
        Me.Ingresso5.BackColor = System.Drawing.Color.Silver
        Me.Ingresso5.BackgroundImage = Nothing
        Me.Ingresso5.Name = "Ingresso5"
        Me.Ingresso5.UseVisualStyleBackColor = False
        '
        'Ingresso4
        '
        Me.Ingresso4.AccessibleDescription = Nothing
        Me.Ingresso4.AccessibleName = Nothing
        resources.ApplyResources(Me.Ingresso4, "Ingresso4")
        Me.Ingresso4.BackColor = System.Drawing.Color.Silver
        Me.Ingresso4.BackgroundImage = Nothing
        Me.Ingresso4.Name = "Ingresso4"
        Me.Ingresso4.UseVisualStyleBackColor = False
        '
        'Ingresso3
        '
        Me.Ingresso3.AccessibleDescription = Nothing
        Me.Ingresso3.AccessibleName = Nothing
        resources.ApplyResources(Me.Ingresso3, "Ingresso3")
        Me.Ingresso3.BackColor = System.Drawing.Color.Silver
        Me.Ingresso3.BackgroundImage = Nothing
        Me.Ingresso3.Name = "Ingresso3"
        Me.Ingresso3.UseVisualStyleBackColor = False
        '
        'Ingresso2
        '
        Me.Ingresso2.AccessibleDescription = Nothing
        Me.Ingresso2.AccessibleName = Nothing
        resources.ApplyResources(Me.Ingresso2, "Ingresso2")
        Me.Ingresso2.BackColor = System.Drawing.Color.Silver
        Me.Ingresso2.BackgroundImage = Nothing
        Me.Ingresso2.Name = "Ingresso2"
        Me.Ingresso2.UseVisualStyleBackColor = False
        '
        'Ingresso1
        '
        Me.Ingresso1.AccessibleDescription = Nothing
        Me.Ingresso1.AccessibleName = Nothing
        resources.ApplyResources(Me.Ingresso1, "Ingresso1")
        Me.Ingresso1.BackColor = System.Drawing.Color.Silver
        Me.Ingresso1.BackgroundImage = Nothing
        Me.Ingresso1.Name = "Ingresso1"
        Me.Ingresso1.UseVisualStyleBackColor = False
        '
        'Overflow5
        '
        Me.Overflow5.AccessibleDescription = Nothing
        Me.Overflow5.AccessibleName = Nothing
        resources.ApplyResources(Me.Overflow5, "Overflow5")
        Me.Overflow5.BackgroundImage = Nothing
        Me.Overflow5.Colore = System.Drawing.SystemColors.Control
        Me.Overflow5.Name = "Overflow5"
        '
        'Overflow4
        '
        Me.Overflow4.AccessibleDescription = Nothing
        Me.Overflow4.AccessibleName = Nothing
        resources.ApplyResources(Me.Overflow4, "Overflow4")
        Me.Overflow4.BackgroundImage = Nothing
        Me.Overflow4.Colore = System.Drawing.SystemColors.Control
        Me.Overflow4.Name = "Overflow4"
        '
        'Overflow3
        '
        Me.Overflow3.AccessibleDescription = Nothing
        Me.Overflow3.AccessibleName = Nothing
        resources.ApplyResources(Me.Overflow3, "Overflow3")
        Me.Overflow3.BackgroundImage = Nothing
        Me.Overflow3.Colore = System.Drawing.SystemColors.Control
        Me.Overflow3.Name = "Overflow3"
        '
        'Overflow2
        '
        Me.Overflow2.AccessibleDescription = Nothing
        Me.Overflow2.AccessibleName = Nothing
        resources.ApplyResources(Me.Overflow2, "Overflow2")
        Me.Overflow2.BackgroundImage = Nothing
        Me.Overflow2.Colore = System.Drawing.SystemColors.Control
        Me.Overflow2.Name = "Overflow2"
        '
        'Overflow1
        '
        Me.Overflow1.AccessibleDescription = Nothing
        Me.Overflow1.AccessibleName = Nothing
        resources.ApplyResources(Me.Overflow1, "Overflow1")
        Me.Overflow1.BackgroundImage = Nothing
        Me.Overflow1.Colore = System.Drawing.SystemColors.Control
        Me.Overflow1.Name = "Overflow1"
        '
        'lblTot5
        '
        Me.lblTot5.AccessibleDescription = Nothing
        Me.lblTot5.AccessibleName = Nothing
        resources.ApplyResources(Me.lblTot5, "lblTot5")
        Me.lblTot5.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTot5.Name = "lblTot5"
        '
        'lblTot4
        '
        Me.lblTot4.AccessibleDescription = Nothing
        Me.lblTot4.AccessibleName = Nothing
        resources.ApplyResources(Me.lblTot4, "lblTot4")
        Me.lblTot4.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTot4.Name = "lblTot4"
        '
        'lblTot3
        '
        Me.lblTot3.AccessibleDescription = Nothing
        Me.lblTot3.AccessibleName = Nothing
        resources.ApplyResources(Me.lblTot3, "lblTot3")
        Me.lblTot3.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTot3.Name = "lblTot3"
        '
        'lblTot2
        '
        Me.lblTot2.AccessibleDescription = Nothing
        Me.lblTot2.AccessibleName = Nothing
        resources.ApplyResources(Me.lblTot2, "lblTot2")
        Me.lblTot2.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTot2.Name = "lblTot2"
        '
        'lblTot1
        '
        Me.lblTot1.AccessibleDescription = Nothing
        Me.lblTot1.AccessibleName = Nothing
        resources.ApplyResources(Me.lblTot1, "lblTot1")
        Me.lblTot1.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTot1.Name = "lblTot1"
        '
        'Label10
        '
        Me.Label10.AccessibleDescription = Nothing
        Me.Label10.AccessibleName = Nothing
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label9
        '
        Me.Label9.AccessibleDescription = Nothing
        Me.Label9.AccessibleName = Nothing
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label8
        '
        Me.Label8.AccessibleDescription = Nothing
        Me.Label8.AccessibleName = Nothing
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = Nothing
        Me.Label7.AccessibleName = Nothing
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = Nothing
        Me.Label6.AccessibleName = Nothing
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'ctlZDIN_Test
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZDIN_Test"
        Me.gbIngressi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents Ingresso5 As ZNET.CheckBoxONOFF
    Friend WithEvents Ingresso4 As ZNET.CheckBoxONOFF
    Friend WithEvents Ingresso3 As ZNET.CheckBoxONOFF
    Friend WithEvents Ingresso2 As ZNET.CheckBoxONOFF
    Friend WithEvents Ingresso1 As ZNET.CheckBoxONOFF
    Friend WithEvents Overflow5 As ZNET.Led
    Friend WithEvents Overflow4 As ZNET.Led
    Friend WithEvents Overflow3 As ZNET.Led
    Friend WithEvents Overflow2 As ZNET.Led
    Friend WithEvents Overflow1 As ZNET.Led
    Friend WithEvents lblTot5 As System.Windows.Forms.Label
    Friend WithEvents lblTot4 As System.Windows.Forms.Label
    Friend WithEvents lblTot3 As System.Windows.Forms.Label
    Friend WithEvents lblTot2 As System.Windows.Forms.Label
    Friend WithEvents lblTot1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
