Imports ZNET.UtilityZNET

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlRTU_Test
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
    'Può essere modificata in Progettazione Win Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlRTU_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox
        Me.ps = New Landador.Controlli.ProgressSpinning
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Output1 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.chkValoreModem = New ZNET.Controlli.CheckBoxONOFF
        Me.chkStatoModem = New ZNET.Controlli.CheckBoxONOFF
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.lblTensioneAlimentazione = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Uscita4 = New ZNET.Controlli.CheckBoxONOFF
        Me.Uscita3 = New ZNET.Controlli.CheckBoxONOFF
        Me.Uscita2 = New ZNET.Controlli.CheckBoxONOFF
        Me.Uscita1 = New ZNET.Controlli.CheckBoxONOFF
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblValore1 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblValore2 = New System.Windows.Forms.Label
        Me.gbIngressi = New System.Windows.Forms.GroupBox
        Me.Ingresso8 = New ZNET.Controlli.CheckBoxONOFF
        Me.Ingresso7 = New ZNET.Controlli.CheckBoxONOFF
        Me.Ingresso6 = New ZNET.Controlli.CheckBoxONOFF
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Ingresso5 = New ZNET.Controlli.CheckBoxONOFF
        Me.Ingresso4 = New ZNET.Controlli.CheckBoxONOFF
        Me.Ingresso3 = New ZNET.Controlli.CheckBoxONOFF
        Me.Ingresso2 = New ZNET.Controlli.CheckBoxONOFF
        Me.Ingresso1 = New ZNET.Controlli.CheckBoxONOFF
        Me.lblTot5 = New System.Windows.Forms.Label
        Me.lblTot4 = New System.Windows.Forms.Label
        Me.lblTot3 = New System.Windows.Forms.Label
        Me.lblTot2 = New System.Windows.Forms.Label
        Me.lblTot1 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox4.SuspendLayout()
        CType(Me.Output1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        'GroupBox4
        '
        Me.GroupBox4.AccessibleDescription = Nothing
        Me.GroupBox4.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.BackgroundImage = Nothing
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.Output1)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'Label10
        '
        Me.Label10.AccessibleDescription = Nothing
        Me.Label10.AccessibleName = Nothing
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Output1
        '
        Me.Output1.AccessibleDescription = Nothing
        Me.Output1.AccessibleName = Nothing
        resources.ApplyResources(Me.Output1, "Output1")
        Me.Output1.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Output1.Maximum = New Decimal(New Integer() {4000, 0, 0, 0})
        Me.Output1.Name = "Output1"
        '
        'GroupBox6
        '
        Me.GroupBox6.AccessibleDescription = Nothing
        Me.GroupBox6.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.BackgroundImage = Nothing
        Me.GroupBox6.Controls.Add(Me.Label45)
        Me.GroupBox6.Controls.Add(Me.Label43)
        Me.GroupBox6.Controls.Add(Me.chkValoreModem)
        Me.GroupBox6.Controls.Add(Me.chkStatoModem)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'Label45
        '
        Me.Label45.AccessibleDescription = Nothing
        Me.Label45.AccessibleName = Nothing
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        '
        'Label43
        '
        Me.Label43.AccessibleDescription = Nothing
        Me.Label43.AccessibleName = Nothing
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        '
        'chkValoreModem
        '
        Me.chkValoreModem.AccessibleDescription = Nothing
        Me.chkValoreModem.AccessibleName = Nothing
        resources.ApplyResources(Me.chkValoreModem, "chkValoreModem")
        Me.chkValoreModem.BackColor = System.Drawing.Color.Silver
        Me.chkValoreModem.BackgroundImage = Nothing
        Me.chkValoreModem.Name = "chkValoreModem"
        Me.chkValoreModem.UseVisualStyleBackColor = False
        '
        'chkStatoModem
        '
        Me.chkStatoModem.AccessibleDescription = Nothing
        Me.chkStatoModem.AccessibleName = Nothing
        resources.ApplyResources(Me.chkStatoModem, "chkStatoModem")
        Me.chkStatoModem.BackColor = System.Drawing.Color.Silver
        Me.chkStatoModem.BackgroundImage = Nothing
        Me.chkStatoModem.Name = "chkStatoModem"
        Me.chkStatoModem.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.AccessibleDescription = Nothing
        Me.GroupBox5.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.BackgroundImage = Nothing
        Me.GroupBox5.Controls.Add(Me.Label46)
        Me.GroupBox5.Controls.Add(Me.lblTensioneAlimentazione)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'Label46
        '
        Me.Label46.AccessibleDescription = Nothing
        Me.Label46.AccessibleName = Nothing
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        '
        'lblTensioneAlimentazione
        '
        Me.lblTensioneAlimentazione.AccessibleDescription = Nothing
        Me.lblTensioneAlimentazione.AccessibleName = Nothing
        resources.ApplyResources(Me.lblTensioneAlimentazione, "lblTensioneAlimentazione")
        Me.lblTensioneAlimentazione.BackColor = System.Drawing.SystemColors.Window
        Me.lblTensioneAlimentazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTensioneAlimentazione.Name = "lblTensioneAlimentazione"
        '
        'GroupBox3
        '
        Me.GroupBox3.AccessibleDescription = Nothing
        Me.GroupBox3.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.BackgroundImage = Nothing
        Me.GroupBox3.Controls.Add(Me.Uscita4)
        Me.GroupBox3.Controls.Add(Me.Uscita3)
        Me.GroupBox3.Controls.Add(Me.Uscita2)
        Me.GroupBox3.Controls.Add(Me.Uscita1)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Uscita4
        '
        Me.Uscita4.AccessibleDescription = Nothing
        Me.Uscita4.AccessibleName = Nothing
        resources.ApplyResources(Me.Uscita4, "Uscita4")
        Me.Uscita4.BackColor = System.Drawing.Color.Silver
        Me.Uscita4.BackgroundImage = Nothing
        Me.Uscita4.Name = "Uscita4"
        Me.Uscita4.UseVisualStyleBackColor = False
        '
        'Uscita3
        '
        Me.Uscita3.AccessibleDescription = Nothing
        Me.Uscita3.AccessibleName = Nothing
        resources.ApplyResources(Me.Uscita3, "Uscita3")
        Me.Uscita3.BackColor = System.Drawing.Color.Silver
        Me.Uscita3.BackgroundImage = Nothing
        Me.Uscita3.Name = "Uscita3"
        Me.Uscita3.UseVisualStyleBackColor = False
        '
        'Uscita2
        '
        Me.Uscita2.AccessibleDescription = Nothing
        Me.Uscita2.AccessibleName = Nothing
        resources.ApplyResources(Me.Uscita2, "Uscita2")
        Me.Uscita2.BackColor = System.Drawing.Color.Silver
        Me.Uscita2.BackgroundImage = Nothing
        Me.Uscita2.Name = "Uscita2"
        Me.Uscita2.UseVisualStyleBackColor = False
        '
        'Uscita1
        '
        Me.Uscita1.AccessibleDescription = Nothing
        Me.Uscita1.AccessibleName = Nothing
        resources.ApplyResources(Me.Uscita1, "Uscita1")
        Me.Uscita1.BackColor = System.Drawing.Color.Silver
        Me.Uscita1.BackgroundImage = Nothing
        Me.Uscita1.Name = "Uscita1"
        Me.Uscita1.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.AccessibleDescription = Nothing
        Me.Label23.AccessibleName = Nothing
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Font = Nothing
        Me.Label23.Name = "Label23"
        '
        'Label24
        '
        Me.Label24.AccessibleDescription = Nothing
        Me.Label24.AccessibleName = Nothing
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Font = Nothing
        Me.Label24.Name = "Label24"
        '
        'Label25
        '
        Me.Label25.AccessibleDescription = Nothing
        Me.Label25.AccessibleName = Nothing
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Font = Nothing
        Me.Label25.Name = "Label25"
        '
        'Label26
        '
        Me.Label26.AccessibleDescription = Nothing
        Me.Label26.AccessibleName = Nothing
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Font = Nothing
        Me.Label26.Name = "Label26"
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = Nothing
        Me.GroupBox2.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.BackgroundImage = Nothing
        Me.GroupBox2.Controls.Add(Me.lblValore1)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.lblValore2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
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
        'Label20
        '
        Me.Label20.AccessibleDescription = Nothing
        Me.Label20.AccessibleName = Nothing
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'Label21
        '
        Me.Label21.AccessibleDescription = Nothing
        Me.Label21.AccessibleName = Nothing
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'Label22
        '
        Me.Label22.AccessibleDescription = Nothing
        Me.Label22.AccessibleName = Nothing
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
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
        'gbIngressi
        '
        Me.gbIngressi.AccessibleDescription = Nothing
        Me.gbIngressi.AccessibleName = Nothing
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.BackgroundImage = Nothing
        Me.gbIngressi.Controls.Add(Me.Ingresso8)
        Me.gbIngressi.Controls.Add(Me.Ingresso7)
        Me.gbIngressi.Controls.Add(Me.Ingresso6)
        Me.gbIngressi.Controls.Add(Me.Label14)
        Me.gbIngressi.Controls.Add(Me.Label15)
        Me.gbIngressi.Controls.Add(Me.Label16)
        Me.gbIngressi.Controls.Add(Me.Label17)
        Me.gbIngressi.Controls.Add(Me.Label18)
        Me.gbIngressi.Controls.Add(Me.Label19)
        Me.gbIngressi.Controls.Add(Me.Ingresso5)
        Me.gbIngressi.Controls.Add(Me.Ingresso4)
        Me.gbIngressi.Controls.Add(Me.Ingresso3)
        Me.gbIngressi.Controls.Add(Me.Ingresso2)
        Me.gbIngressi.Controls.Add(Me.Ingresso1)
        Me.gbIngressi.Controls.Add(Me.lblTot5)
        Me.gbIngressi.Controls.Add(Me.lblTot4)
        Me.gbIngressi.Controls.Add(Me.lblTot3)
        Me.gbIngressi.Controls.Add(Me.lblTot2)
        Me.gbIngressi.Controls.Add(Me.lblTot1)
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
        'Ingresso8
        '
        Me.Ingresso8.AccessibleDescription = Nothing
        Me.Ingresso8.AccessibleName = Nothing
        resources.ApplyResources(Me.Ingresso8, "Ingresso8")
        Me.Ingresso8.BackColor = System.Drawing.Color.Silver
        Me.Ingresso8.BackgroundImage = Nothing
        Me.Ingresso8.Name = "Ingresso8"
        Me.Ingresso8.UseVisualStyleBackColor = False
        '
        'Ingresso7
        '
        Me.Ingresso7.AccessibleDescription = Nothing
        Me.Ingresso7.AccessibleName = Nothing
        resources.ApplyResources(Me.Ingresso7, "Ingresso7")
        Me.Ingresso7.BackColor = System.Drawing.Color.Silver
        Me.Ingresso7.BackgroundImage = Nothing
        Me.Ingresso7.Name = "Ingresso7"
        Me.Ingresso7.UseVisualStyleBackColor = False
        '
        'Ingresso6
        '
        Me.Ingresso6.AccessibleDescription = Nothing
        Me.Ingresso6.AccessibleName = Nothing
        resources.ApplyResources(Me.Ingresso6, "Ingresso6")
        Me.Ingresso6.BackColor = System.Drawing.Color.Silver
        Me.Ingresso6.BackgroundImage = Nothing
        Me.Ingresso6.Name = "Ingresso6"
        Me.Ingresso6.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AccessibleDescription = Nothing
        Me.Label14.AccessibleName = Nothing
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.SystemColors.Window
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Name = "Label14"
        '
        'Label15
        '
        Me.Label15.AccessibleDescription = Nothing
        Me.Label15.AccessibleName = Nothing
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BackColor = System.Drawing.SystemColors.Window
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Name = "Label15"
        '
        'Label16
        '
        Me.Label16.AccessibleDescription = Nothing
        Me.Label16.AccessibleName = Nothing
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.SystemColors.Window
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Name = "Label16"
        '
        'Label17
        '
        Me.Label17.AccessibleDescription = Nothing
        Me.Label17.AccessibleName = Nothing
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label18
        '
        Me.Label18.AccessibleDescription = Nothing
        Me.Label18.AccessibleName = Nothing
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label19
        '
        Me.Label19.AccessibleDescription = Nothing
        Me.Label19.AccessibleName = Nothing
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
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
        'ctlRTU_Test
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlRTU_Test"
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.Output1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.gbIngressi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Protected WithEvents Output1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents chkValoreModem As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents chkStatoModem As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents lblTensioneAlimentazione As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Uscita4 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Uscita3 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Uscita2 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Uscita1 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblValore1 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblValore2 As System.Windows.Forms.Label
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents Ingresso8 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Ingresso7 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Ingresso6 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Ingresso5 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Ingresso4 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Ingresso3 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Ingresso2 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Ingresso1 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblTot5 As System.Windows.Forms.Label
    Friend WithEvents lblTot4 As System.Windows.Forms.Label
    Friend WithEvents lblTot3 As System.Windows.Forms.Label
    Friend WithEvents lblTot2 As System.Windows.Forms.Label
    Friend WithEvents lblTot1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
