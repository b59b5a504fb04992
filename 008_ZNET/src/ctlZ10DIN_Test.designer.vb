<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ10DIN_Test
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ10DIN_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox()
        Me.ps = New Landador.Controlli.ProgressSpinning()
        Me.gbIngressi = New System.Windows.Forms.GroupBox()
        Me.lblMisura2 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblMisura1 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Overflow10 = New ZNET.Led()
        Me.Overflow9 = New ZNET.Led()
        Me.Overflow8 = New ZNET.Led()
        Me.Overflow7 = New ZNET.Led()
        Me.Overflow6 = New ZNET.Led()
        Me.lblTot10 = New System.Windows.Forms.Label()
        Me.lblTot9 = New System.Windows.Forms.Label()
        Me.lblTot8 = New System.Windows.Forms.Label()
        Me.lblTot7 = New System.Windows.Forms.Label()
        Me.lblTot6 = New System.Windows.Forms.Label()
        Me.lblValore10 = New System.Windows.Forms.Label()
        Me.lblValore9 = New System.Windows.Forms.Label()
        Me.lblValore8 = New System.Windows.Forms.Label()
        Me.lblValore7 = New System.Windows.Forms.Label()
        Me.lblValore6 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Overflow5 = New ZNET.Led()
        Me.Overflow4 = New ZNET.Led()
        Me.Overflow3 = New ZNET.Led()
        Me.Overflow2 = New ZNET.Led()
        Me.Overflow1 = New ZNET.Led()
        Me.lblTot5 = New System.Windows.Forms.Label()
        Me.lblTot4 = New System.Windows.Forms.Label()
        Me.lblTot3 = New System.Windows.Forms.Label()
        Me.lblTot2 = New System.Windows.Forms.Label()
        Me.lblTot1 = New System.Windows.Forms.Label()
        Me.lblValore5 = New System.Windows.Forms.Label()
        Me.lblValore4 = New System.Windows.Forms.Label()
        Me.lblValore3 = New System.Windows.Forms.Label()
        Me.lblValore2 = New System.Windows.Forms.Label()
        Me.lblValore1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gbIngressi.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkAggiorna
        '
        resources.ApplyResources(Me.chkAggiorna, "chkAggiorna")
        Me.chkAggiorna.Name = "chkAggiorna"
        Me.chkAggiorna.UseVisualStyleBackColor = True
        '
        'ps
        '
        Me.ps.AutoIncrement = False
        Me.ps.BehindTransistionSegmentIsActive = False
        resources.ApplyResources(Me.ps, "ps")
        Me.ps.Name = "ps"
        Me.ps.TransistionSegment = 5
        '
        'gbIngressi
        '
        Me.gbIngressi.Controls.Add(Me.lblMisura2)
        Me.gbIngressi.Controls.Add(Me.Label22)
        Me.gbIngressi.Controls.Add(Me.lblMisura1)
        Me.gbIngressi.Controls.Add(Me.Label20)
        Me.gbIngressi.Controls.Add(Me.Overflow10)
        Me.gbIngressi.Controls.Add(Me.Overflow9)
        Me.gbIngressi.Controls.Add(Me.Overflow8)
        Me.gbIngressi.Controls.Add(Me.Overflow7)
        Me.gbIngressi.Controls.Add(Me.Overflow6)
        Me.gbIngressi.Controls.Add(Me.lblTot10)
        Me.gbIngressi.Controls.Add(Me.lblTot9)
        Me.gbIngressi.Controls.Add(Me.lblTot8)
        Me.gbIngressi.Controls.Add(Me.lblTot7)
        Me.gbIngressi.Controls.Add(Me.lblTot6)
        Me.gbIngressi.Controls.Add(Me.lblValore10)
        Me.gbIngressi.Controls.Add(Me.lblValore9)
        Me.gbIngressi.Controls.Add(Me.lblValore8)
        Me.gbIngressi.Controls.Add(Me.lblValore7)
        Me.gbIngressi.Controls.Add(Me.lblValore6)
        Me.gbIngressi.Controls.Add(Me.Label24)
        Me.gbIngressi.Controls.Add(Me.Label25)
        Me.gbIngressi.Controls.Add(Me.Label26)
        Me.gbIngressi.Controls.Add(Me.Label27)
        Me.gbIngressi.Controls.Add(Me.Label28)
        Me.gbIngressi.Controls.Add(Me.Label29)
        Me.gbIngressi.Controls.Add(Me.Label30)
        Me.gbIngressi.Controls.Add(Me.Label31)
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
        Me.gbIngressi.Controls.Add(Me.lblValore5)
        Me.gbIngressi.Controls.Add(Me.lblValore4)
        Me.gbIngressi.Controls.Add(Me.lblValore3)
        Me.gbIngressi.Controls.Add(Me.lblValore2)
        Me.gbIngressi.Controls.Add(Me.lblValore1)
        Me.gbIngressi.Controls.Add(Me.Label10)
        Me.gbIngressi.Controls.Add(Me.Label9)
        Me.gbIngressi.Controls.Add(Me.Label8)
        Me.gbIngressi.Controls.Add(Me.Label7)
        Me.gbIngressi.Controls.Add(Me.Label5)
        Me.gbIngressi.Controls.Add(Me.Label6)
        Me.gbIngressi.Controls.Add(Me.Label4)
        Me.gbIngressi.Controls.Add(Me.Label3)
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
        '
        'lblMisura2
        '
        Me.lblMisura2.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisura2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisura2, "lblMisura2")
        Me.lblMisura2.Name = "lblMisura2"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'lblMisura1
        '
        Me.lblMisura1.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisura1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisura1, "lblMisura1")
        Me.lblMisura1.Name = "lblMisura1"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'Overflow10
        '
        Me.Overflow10.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Overflow10, "Overflow10")
        Me.Overflow10.Name = "Overflow10"
        '
        'Overflow9
        '
        Me.Overflow9.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Overflow9, "Overflow9")
        Me.Overflow9.Name = "Overflow9"
        '
        'Overflow8
        '
        Me.Overflow8.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Overflow8, "Overflow8")
        Me.Overflow8.Name = "Overflow8"
        '
        'Overflow7
        '
        Me.Overflow7.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Overflow7, "Overflow7")
        Me.Overflow7.Name = "Overflow7"
        '
        'Overflow6
        '
        Me.Overflow6.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Overflow6, "Overflow6")
        Me.Overflow6.Name = "Overflow6"
        '
        'lblTot10
        '
        Me.lblTot10.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTot10, "lblTot10")
        Me.lblTot10.Name = "lblTot10"
        '
        'lblTot9
        '
        Me.lblTot9.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTot9, "lblTot9")
        Me.lblTot9.Name = "lblTot9"
        '
        'lblTot8
        '
        Me.lblTot8.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTot8, "lblTot8")
        Me.lblTot8.Name = "lblTot8"
        '
        'lblTot7
        '
        Me.lblTot7.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTot7, "lblTot7")
        Me.lblTot7.Name = "lblTot7"
        '
        'lblTot6
        '
        Me.lblTot6.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTot6, "lblTot6")
        Me.lblTot6.Name = "lblTot6"
        '
        'lblValore10
        '
        Me.lblValore10.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore10, "lblValore10")
        Me.lblValore10.Name = "lblValore10"
        '
        'lblValore9
        '
        Me.lblValore9.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore9, "lblValore9")
        Me.lblValore9.Name = "lblValore9"
        '
        'lblValore8
        '
        Me.lblValore8.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore8, "lblValore8")
        Me.lblValore8.Name = "lblValore8"
        '
        'lblValore7
        '
        Me.lblValore7.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore7, "lblValore7")
        Me.lblValore7.Name = "lblValore7"
        '
        'lblValore6
        '
        Me.lblValore6.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore6, "lblValore6")
        Me.lblValore6.Name = "lblValore6"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'Overflow5
        '
        Me.Overflow5.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Overflow5, "Overflow5")
        Me.Overflow5.Name = "Overflow5"
        '
        'Overflow4
        '
        Me.Overflow4.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Overflow4, "Overflow4")
        Me.Overflow4.Name = "Overflow4"
        '
        'Overflow3
        '
        Me.Overflow3.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Overflow3, "Overflow3")
        Me.Overflow3.Name = "Overflow3"
        '
        'Overflow2
        '
        Me.Overflow2.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Overflow2, "Overflow2")
        Me.Overflow2.Name = "Overflow2"
        '
        'Overflow1
        '
        Me.Overflow1.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Overflow1, "Overflow1")
        Me.Overflow1.Name = "Overflow1"
        '
        'lblTot5
        '
        Me.lblTot5.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTot5, "lblTot5")
        Me.lblTot5.Name = "lblTot5"
        '
        'lblTot4
        '
        Me.lblTot4.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTot4, "lblTot4")
        Me.lblTot4.Name = "lblTot4"
        '
        'lblTot3
        '
        Me.lblTot3.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTot3, "lblTot3")
        Me.lblTot3.Name = "lblTot3"
        '
        'lblTot2
        '
        Me.lblTot2.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTot2, "lblTot2")
        Me.lblTot2.Name = "lblTot2"
        '
        'lblTot1
        '
        Me.lblTot1.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTot1, "lblTot1")
        Me.lblTot1.Name = "lblTot1"
        '
        'lblValore5
        '
        Me.lblValore5.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore5, "lblValore5")
        Me.lblValore5.Name = "lblValore5"
        '
        'lblValore4
        '
        Me.lblValore4.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore4, "lblValore4")
        Me.lblValore4.Name = "lblValore4"
        '
        'lblValore3
        '
        Me.lblValore3.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore3, "lblValore3")
        Me.lblValore3.Name = "lblValore3"
        '
        'lblValore2
        '
        Me.lblValore2.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore2, "lblValore2")
        Me.lblValore2.Name = "lblValore2"
        '
        'lblValore1
        '
        Me.lblValore1.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore1, "lblValore1")
        Me.lblValore1.Name = "lblValore1"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'ctlZ10DIN_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZ10DIN_Test"
        Me.gbIngressi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents lblMisura2 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblMisura1 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Overflow10 As ZNET.Led
    Friend WithEvents Overflow9 As ZNET.Led
    Friend WithEvents Overflow8 As ZNET.Led
    Friend WithEvents Overflow7 As ZNET.Led
    Friend WithEvents Overflow6 As ZNET.Led
    Friend WithEvents lblTot10 As System.Windows.Forms.Label
    Friend WithEvents lblTot9 As System.Windows.Forms.Label
    Friend WithEvents lblTot8 As System.Windows.Forms.Label
    Friend WithEvents lblTot7 As System.Windows.Forms.Label
    Friend WithEvents lblTot6 As System.Windows.Forms.Label
    Friend WithEvents lblValore10 As System.Windows.Forms.Label
    Friend WithEvents lblValore9 As System.Windows.Forms.Label
    Friend WithEvents lblValore8 As System.Windows.Forms.Label
    Friend WithEvents lblValore7 As System.Windows.Forms.Label
    Friend WithEvents lblValore6 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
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
    Friend WithEvents lblValore5 As System.Windows.Forms.Label
    Friend WithEvents lblValore4 As System.Windows.Forms.Label
    Friend WithEvents lblValore3 As System.Windows.Forms.Label
    Friend WithEvents lblValore2 As System.Windows.Forms.Label
    Friend WithEvents lblValore1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
