<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ8AI_Test
    Inherits System.Windows.Forms.UserControl

    'Form overrides dispose to clean up the component list.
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
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Protected WithEvents btnResetStato As System.Windows.Forms.Button
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents lblValore1 As System.Windows.Forms.Label
    Friend WithEvents lblValore8 As System.Windows.Forms.Label
    Friend WithEvents lblValore7 As System.Windows.Forms.Label
    Friend WithEvents lblValore6 As System.Windows.Forms.Label
    Friend WithEvents lblValore5 As System.Windows.Forms.Label
    Friend WithEvents lblValore4 As System.Windows.Forms.Label
    Friend WithEvents lblValore3 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents LedErrLamp As ZNET.Led
    Friend WithEvents Led8a As Led
    Friend WithEvents Led7 As Led
    Friend WithEvents Led5 As Led
    Friend WithEvents Led6 As Led
    Friend WithEvents Led4 As Led
    Friend WithEvents Led3 As Led
    Friend WithEvents Led2 As Led
    Friend WithEvents Led1 As Led
    Friend WithEvents lbl8 As System.Windows.Forms.Label
    Friend WithEvents lbl7 As System.Windows.Forms.Label
    Friend WithEvents lbl6 As System.Windows.Forms.Label
    Friend WithEvents lbl5 As System.Windows.Forms.Label
    Friend WithEvents lbl4 As System.Windows.Forms.Label
    Friend WithEvents lblValore2 As System.Windows.Forms.Label
    Friend WithEvents lbl3 As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ8AI_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox
        Me.ps = New Landador.Controlli.ProgressSpinning
        Me.btnResetStato = New System.Windows.Forms.Button
        Me.gbIngressi = New System.Windows.Forms.GroupBox
        Me.lblValore1 = New System.Windows.Forms.Label
        Me.lblValore8 = New System.Windows.Forms.Label
        Me.lblValore7 = New System.Windows.Forms.Label
        Me.lblValore6 = New System.Windows.Forms.Label
        Me.lblValore5 = New System.Windows.Forms.Label
        Me.lblValore4 = New System.Windows.Forms.Label
        Me.lblValore3 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.LedErrLamp = New ZNET.Led
        Me.Led8a = New ZNET.Led
        Me.Led7 = New ZNET.Led
        Me.Led5 = New ZNET.Led
        Me.Led6 = New ZNET.Led
        Me.Led4 = New ZNET.Led
        Me.Led3 = New ZNET.Led
        Me.Led2 = New ZNET.Led
        Me.Led1 = New ZNET.Led
        Me.lbl8 = New System.Windows.Forms.Label
        Me.lbl7 = New System.Windows.Forms.Label
        Me.lbl6 = New System.Windows.Forms.Label
        Me.lbl5 = New System.Windows.Forms.Label
        Me.lbl4 = New System.Windows.Forms.Label
        Me.lblValore2 = New System.Windows.Forms.Label
        Me.lbl3 = New System.Windows.Forms.Label
        Me.lbl2 = New System.Windows.Forms.Label
        Me.lbl1 = New System.Windows.Forms.Label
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
        'btnResetStato
        '
        Me.btnResetStato.AccessibleDescription = Nothing
        Me.btnResetStato.AccessibleName = Nothing
        resources.ApplyResources(Me.btnResetStato, "btnResetStato")
        Me.btnResetStato.BackgroundImage = Nothing
        Me.btnResetStato.Name = "btnResetStato"
        '
        'gbIngressi
        '
        Me.gbIngressi.AccessibleDescription = Nothing
        Me.gbIngressi.AccessibleName = Nothing
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.BackgroundImage = Nothing
        Me.gbIngressi.Controls.Add(Me.lblValore1)
        Me.gbIngressi.Controls.Add(Me.lblValore8)
        Me.gbIngressi.Controls.Add(Me.lblValore7)
        Me.gbIngressi.Controls.Add(Me.lblValore6)
        Me.gbIngressi.Controls.Add(Me.lblValore5)
        Me.gbIngressi.Controls.Add(Me.lblValore4)
        Me.gbIngressi.Controls.Add(Me.lblValore3)
        Me.gbIngressi.Controls.Add(Me.Label35)
        Me.gbIngressi.Controls.Add(Me.Label36)
        Me.gbIngressi.Controls.Add(Me.LedErrLamp)
        Me.gbIngressi.Controls.Add(Me.Led8a)
        Me.gbIngressi.Controls.Add(Me.Led7)
        Me.gbIngressi.Controls.Add(Me.Led5)
        Me.gbIngressi.Controls.Add(Me.Led6)
        Me.gbIngressi.Controls.Add(Me.Led4)
        Me.gbIngressi.Controls.Add(Me.Led3)
        Me.gbIngressi.Controls.Add(Me.Led2)
        Me.gbIngressi.Controls.Add(Me.Led1)
        Me.gbIngressi.Controls.Add(Me.lbl8)
        Me.gbIngressi.Controls.Add(Me.lbl7)
        Me.gbIngressi.Controls.Add(Me.lbl6)
        Me.gbIngressi.Controls.Add(Me.lbl5)
        Me.gbIngressi.Controls.Add(Me.lbl4)
        Me.gbIngressi.Controls.Add(Me.lblValore2)
        Me.gbIngressi.Controls.Add(Me.lbl3)
        Me.gbIngressi.Controls.Add(Me.lbl2)
        Me.gbIngressi.Controls.Add(Me.lbl1)
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
        '
        'lblValore1
        '
        Me.lblValore1.AccessibleDescription = Nothing
        Me.lblValore1.AccessibleName = Nothing
        resources.ApplyResources(Me.lblValore1, "lblValore1")
        Me.lblValore1.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValore1.Name = "lblValore1"
        '
        'lblValore8
        '
        Me.lblValore8.AccessibleDescription = Nothing
        Me.lblValore8.AccessibleName = Nothing
        resources.ApplyResources(Me.lblValore8, "lblValore8")
        Me.lblValore8.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValore8.Name = "lblValore8"
        '
        'lblValore7
        '
        Me.lblValore7.AccessibleDescription = Nothing
        Me.lblValore7.AccessibleName = Nothing
        resources.ApplyResources(Me.lblValore7, "lblValore7")
        Me.lblValore7.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValore7.Name = "lblValore7"
        '
        'lblValore6
        '
        Me.lblValore6.AccessibleDescription = Nothing
        Me.lblValore6.AccessibleName = Nothing
        resources.ApplyResources(Me.lblValore6, "lblValore6")
        Me.lblValore6.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValore6.Name = "lblValore6"
        '
        'lblValore5
        '
        Me.lblValore5.AccessibleDescription = Nothing
        Me.lblValore5.AccessibleName = Nothing
        resources.ApplyResources(Me.lblValore5, "lblValore5")
        Me.lblValore5.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValore5.Name = "lblValore5"
        '
        'lblValore4
        '
        Me.lblValore4.AccessibleDescription = Nothing
        Me.lblValore4.AccessibleName = Nothing
        resources.ApplyResources(Me.lblValore4, "lblValore4")
        Me.lblValore4.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValore4.Name = "lblValore4"
        '
        'lblValore3
        '
        Me.lblValore3.AccessibleDescription = Nothing
        Me.lblValore3.AccessibleName = Nothing
        resources.ApplyResources(Me.lblValore3, "lblValore3")
        Me.lblValore3.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValore3.Name = "lblValore3"
        '
        'Label35
        '
        Me.Label35.AccessibleDescription = Nothing
        Me.Label35.AccessibleName = Nothing
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        '
        'Label36
        '
        Me.Label36.AccessibleDescription = Nothing
        Me.Label36.AccessibleName = Nothing
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        '
        'LedErrLamp
        '
        Me.LedErrLamp.AccessibleDescription = Nothing
        Me.LedErrLamp.AccessibleName = Nothing
        resources.ApplyResources(Me.LedErrLamp, "LedErrLamp")
        Me.LedErrLamp.BackgroundImage = Nothing
        Me.LedErrLamp.Colore = System.Drawing.SystemColors.Control
        Me.LedErrLamp.Name = "LedErrLamp"
        '
        'Led8a
        '
        Me.Led8a.AccessibleDescription = Nothing
        Me.Led8a.AccessibleName = Nothing
        resources.ApplyResources(Me.Led8a, "Led8a")
        Me.Led8a.BackgroundImage = Nothing
        Me.Led8a.Colore = System.Drawing.SystemColors.Control
        Me.Led8a.Name = "Led8a"
        '
        'Led7
        '
        Me.Led7.AccessibleDescription = Nothing
        Me.Led7.AccessibleName = Nothing
        resources.ApplyResources(Me.Led7, "Led7")
        Me.Led7.BackgroundImage = Nothing
        Me.Led7.Colore = System.Drawing.SystemColors.Control
        Me.Led7.Name = "Led7"
        '
        'Led5
        '
        Me.Led5.AccessibleDescription = Nothing
        Me.Led5.AccessibleName = Nothing
        resources.ApplyResources(Me.Led5, "Led5")
        Me.Led5.BackgroundImage = Nothing
        Me.Led5.Colore = System.Drawing.SystemColors.Control
        Me.Led5.Name = "Led5"
        '
        'Led6
        '
        Me.Led6.AccessibleDescription = Nothing
        Me.Led6.AccessibleName = Nothing
        resources.ApplyResources(Me.Led6, "Led6")
        Me.Led6.BackgroundImage = Nothing
        Me.Led6.Colore = System.Drawing.SystemColors.Control
        Me.Led6.Name = "Led6"
        '
        'Led4
        '
        Me.Led4.AccessibleDescription = Nothing
        Me.Led4.AccessibleName = Nothing
        resources.ApplyResources(Me.Led4, "Led4")
        Me.Led4.BackgroundImage = Nothing
        Me.Led4.Colore = System.Drawing.SystemColors.Control
        Me.Led4.Name = "Led4"
        '
        'Led3
        '
        Me.Led3.AccessibleDescription = Nothing
        Me.Led3.AccessibleName = Nothing
        resources.ApplyResources(Me.Led3, "Led3")
        Me.Led3.BackgroundImage = Nothing
        Me.Led3.Colore = System.Drawing.SystemColors.Control
        Me.Led3.Name = "Led3"
        '
        'Led2
        '
        Me.Led2.AccessibleDescription = Nothing
        Me.Led2.AccessibleName = Nothing
        resources.ApplyResources(Me.Led2, "Led2")
        Me.Led2.BackgroundImage = Nothing
        Me.Led2.Colore = System.Drawing.SystemColors.Control
        Me.Led2.Name = "Led2"
        '
        'Led1
        '
        Me.Led1.AccessibleDescription = Nothing
        Me.Led1.AccessibleName = Nothing
        resources.ApplyResources(Me.Led1, "Led1")
        Me.Led1.BackgroundImage = Nothing
        Me.Led1.Colore = System.Drawing.SystemColors.Control
        Me.Led1.Name = "Led1"
        '
        'lbl8
        '
        Me.lbl8.AccessibleDescription = Nothing
        Me.lbl8.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl8, "lbl8")
        Me.lbl8.Name = "lbl8"
        '
        'lbl7
        '
        Me.lbl7.AccessibleDescription = Nothing
        Me.lbl7.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl7, "lbl7")
        Me.lbl7.Name = "lbl7"
        '
        'lbl6
        '
        Me.lbl6.AccessibleDescription = Nothing
        Me.lbl6.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl6, "lbl6")
        Me.lbl6.Name = "lbl6"
        '
        'lbl5
        '
        Me.lbl5.AccessibleDescription = Nothing
        Me.lbl5.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl5, "lbl5")
        Me.lbl5.Name = "lbl5"
        '
        'lbl4
        '
        Me.lbl4.AccessibleDescription = Nothing
        Me.lbl4.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl4, "lbl4")
        Me.lbl4.Name = "lbl4"
        '
        'lblValore2
        '
        Me.lblValore2.AccessibleDescription = Nothing
        Me.lblValore2.AccessibleName = Nothing
        resources.ApplyResources(Me.lblValore2, "lblValore2")
        Me.lblValore2.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValore2.Name = "lblValore2"
        '
        'lbl3
        '
        Me.lbl3.AccessibleDescription = Nothing
        Me.lbl3.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl3, "lbl3")
        Me.lbl3.Name = "lbl3"
        '
        'lbl2
        '
        Me.lbl2.AccessibleDescription = Nothing
        Me.lbl2.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl2, "lbl2")
        Me.lbl2.Name = "lbl2"
        '
        'lbl1
        '
        Me.lbl1.AccessibleDescription = Nothing
        Me.lbl1.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl1, "lbl1")
        Me.lbl1.Name = "lbl1"
        '
        'ctlZ8AI_Test
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.btnResetStato)
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZ8AI_Test"
        Me.gbIngressi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
