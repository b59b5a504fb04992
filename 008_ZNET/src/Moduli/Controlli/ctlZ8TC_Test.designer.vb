Namespace Moduli.Controlli

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ8TC_Test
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ8TC_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox()
        Me.ps = New Landador.Controlli.ProgressSpinning()
        Me.gbIngressi = New System.Windows.Forms.GroupBox()
        Me.lblCanale = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.ledErrGuasto0 = New ZNET.Controlli.Led()
        Me.ledErrGuasto3 = New ZNET.Controlli.Led()
        Me.ledErrGuasto2 = New ZNET.Controlli.Led()
        Me.ledErrGuasto1 = New ZNET.Controlli.Led()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.ledErrComm0 = New ZNET.Controlli.Led()
        Me.ledErrComm3 = New ZNET.Controlli.Led()
        Me.ledErrComm2 = New ZNET.Controlli.Led()
        Me.ledErrComm1 = New ZNET.Controlli.Led()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.ledErrVdc0 = New ZNET.Controlli.Led()
        Me.ledErrVdc3 = New ZNET.Controlli.Led()
        Me.ledErrVdc2 = New ZNET.Controlli.Led()
        Me.ledErrVdc1 = New ZNET.Controlli.Led()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lblTempGF0 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.lblTempGF3 = New System.Windows.Forms.Label()
        Me.ledErrEEPROM0 = New ZNET.Controlli.Led()
        Me.ledErrEEPROM3 = New ZNET.Controlli.Led()
        Me.ledErrEEPROM2 = New ZNET.Controlli.Led()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.ledErrEEPROM1 = New ZNET.Controlli.Led()
        Me.lblTempGF2 = New System.Windows.Forms.Label()
        Me.lblTempGF1 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.lblUdm0 = New System.Windows.Forms.Label()
        Me.lblUdm7 = New System.Windows.Forms.Label()
        Me.lblUdm6 = New System.Windows.Forms.Label()
        Me.lblUdm5 = New System.Windows.Forms.Label()
        Me.lblUdm4 = New System.Windows.Forms.Label()
        Me.lblUdm3 = New System.Windows.Forms.Label()
        Me.lblUdm2 = New System.Windows.Forms.Label()
        Me.lblValore0 = New System.Windows.Forms.Label()
        Me.lblValore7 = New System.Windows.Forms.Label()
        Me.lblValore6 = New System.Windows.Forms.Label()
        Me.lblValore5 = New System.Windows.Forms.Label()
        Me.lblValore4 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblUdm1 = New System.Windows.Forms.Label()
        Me.lblValore3 = New System.Windows.Forms.Label()
        Me.ledErrTC0 = New ZNET.Controlli.Led()
        Me.ledErrTC7 = New ZNET.Controlli.Led()
        Me.ledErrTC6 = New ZNET.Controlli.Led()
        Me.ledErrTC5 = New ZNET.Controlli.Led()
        Me.ledErrTC4 = New ZNET.Controlli.Led()
        Me.ledErrTC3 = New ZNET.Controlli.Led()
        Me.ledErrTC2 = New ZNET.Controlli.Led()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ledErrTC1 = New ZNET.Controlli.Led()
        Me.lblValore2 = New System.Windows.Forms.Label()
        Me.lblValore1 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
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
        Me.gbIngressi.Controls.Add(Me.lblCanale)
        Me.gbIngressi.Controls.Add(Me.Label54)
        Me.gbIngressi.Controls.Add(Me.ledErrGuasto0)
        Me.gbIngressi.Controls.Add(Me.ledErrGuasto3)
        Me.gbIngressi.Controls.Add(Me.ledErrGuasto2)
        Me.gbIngressi.Controls.Add(Me.ledErrGuasto1)
        Me.gbIngressi.Controls.Add(Me.Label58)
        Me.gbIngressi.Controls.Add(Me.ledErrComm0)
        Me.gbIngressi.Controls.Add(Me.ledErrComm3)
        Me.gbIngressi.Controls.Add(Me.ledErrComm2)
        Me.gbIngressi.Controls.Add(Me.ledErrComm1)
        Me.gbIngressi.Controls.Add(Me.Label57)
        Me.gbIngressi.Controls.Add(Me.ledErrVdc0)
        Me.gbIngressi.Controls.Add(Me.ledErrVdc3)
        Me.gbIngressi.Controls.Add(Me.ledErrVdc2)
        Me.gbIngressi.Controls.Add(Me.ledErrVdc1)
        Me.gbIngressi.Controls.Add(Me.Label56)
        Me.gbIngressi.Controls.Add(Me.Label31)
        Me.gbIngressi.Controls.Add(Me.Label34)
        Me.gbIngressi.Controls.Add(Me.Label37)
        Me.gbIngressi.Controls.Add(Me.lblTempGF0)
        Me.gbIngressi.Controls.Add(Me.Label40)
        Me.gbIngressi.Controls.Add(Me.Label41)
        Me.gbIngressi.Controls.Add(Me.Label42)
        Me.gbIngressi.Controls.Add(Me.Label48)
        Me.gbIngressi.Controls.Add(Me.lblTempGF3)
        Me.gbIngressi.Controls.Add(Me.ledErrEEPROM0)
        Me.gbIngressi.Controls.Add(Me.ledErrEEPROM3)
        Me.gbIngressi.Controls.Add(Me.ledErrEEPROM2)
        Me.gbIngressi.Controls.Add(Me.Label50)
        Me.gbIngressi.Controls.Add(Me.ledErrEEPROM1)
        Me.gbIngressi.Controls.Add(Me.lblTempGF2)
        Me.gbIngressi.Controls.Add(Me.lblTempGF1)
        Me.gbIngressi.Controls.Add(Me.Label53)
        Me.gbIngressi.Controls.Add(Me.lblUdm0)
        Me.gbIngressi.Controls.Add(Me.lblUdm7)
        Me.gbIngressi.Controls.Add(Me.lblUdm6)
        Me.gbIngressi.Controls.Add(Me.lblUdm5)
        Me.gbIngressi.Controls.Add(Me.lblUdm4)
        Me.gbIngressi.Controls.Add(Me.lblUdm3)
        Me.gbIngressi.Controls.Add(Me.lblUdm2)
        Me.gbIngressi.Controls.Add(Me.lblValore0)
        Me.gbIngressi.Controls.Add(Me.lblValore7)
        Me.gbIngressi.Controls.Add(Me.lblValore6)
        Me.gbIngressi.Controls.Add(Me.lblValore5)
        Me.gbIngressi.Controls.Add(Me.lblValore4)
        Me.gbIngressi.Controls.Add(Me.Label16)
        Me.gbIngressi.Controls.Add(Me.Label18)
        Me.gbIngressi.Controls.Add(Me.Label19)
        Me.gbIngressi.Controls.Add(Me.Label20)
        Me.gbIngressi.Controls.Add(Me.Label6)
        Me.gbIngressi.Controls.Add(Me.Label15)
        Me.gbIngressi.Controls.Add(Me.Label2)
        Me.gbIngressi.Controls.Add(Me.lblUdm1)
        Me.gbIngressi.Controls.Add(Me.lblValore3)
        Me.gbIngressi.Controls.Add(Me.ledErrTC0)
        Me.gbIngressi.Controls.Add(Me.ledErrTC7)
        Me.gbIngressi.Controls.Add(Me.ledErrTC6)
        Me.gbIngressi.Controls.Add(Me.ledErrTC5)
        Me.gbIngressi.Controls.Add(Me.ledErrTC4)
        Me.gbIngressi.Controls.Add(Me.ledErrTC3)
        Me.gbIngressi.Controls.Add(Me.ledErrTC2)
        Me.gbIngressi.Controls.Add(Me.Label21)
        Me.gbIngressi.Controls.Add(Me.ledErrTC1)
        Me.gbIngressi.Controls.Add(Me.lblValore2)
        Me.gbIngressi.Controls.Add(Me.lblValore1)
        Me.gbIngressi.Controls.Add(Me.Label17)
        Me.gbIngressi.Controls.Add(Me.Label38)
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
        '
        'lblCanale
        '
        resources.ApplyResources(Me.lblCanale, "lblCanale")
        Me.lblCanale.Name = "lblCanale"
        Me.lblCanale.Tag = ""
        '
        'Label54
        '
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.Name = "Label54"
        '
        'ledErrGuasto0
        '
        Me.ledErrGuasto0.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrGuasto0, "ledErrGuasto0")
        Me.ledErrGuasto0.Name = "ledErrGuasto0"
        '
        'ledErrGuasto3
        '
        Me.ledErrGuasto3.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrGuasto3, "ledErrGuasto3")
        Me.ledErrGuasto3.Name = "ledErrGuasto3"
        '
        'ledErrGuasto2
        '
        Me.ledErrGuasto2.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrGuasto2, "ledErrGuasto2")
        Me.ledErrGuasto2.Name = "ledErrGuasto2"
        '
        'ledErrGuasto1
        '
        Me.ledErrGuasto1.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrGuasto1, "ledErrGuasto1")
        Me.ledErrGuasto1.Name = "ledErrGuasto1"
        '
        'Label58
        '
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.Name = "Label58"
        '
        'ledErrComm0
        '
        Me.ledErrComm0.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrComm0, "ledErrComm0")
        Me.ledErrComm0.Name = "ledErrComm0"
        '
        'ledErrComm3
        '
        Me.ledErrComm3.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrComm3, "ledErrComm3")
        Me.ledErrComm3.Name = "ledErrComm3"
        '
        'ledErrComm2
        '
        Me.ledErrComm2.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrComm2, "ledErrComm2")
        Me.ledErrComm2.Name = "ledErrComm2"
        '
        'ledErrComm1
        '
        Me.ledErrComm1.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrComm1, "ledErrComm1")
        Me.ledErrComm1.Name = "ledErrComm1"
        '
        'Label57
        '
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.Name = "Label57"
        '
        'ledErrVdc0
        '
        Me.ledErrVdc0.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrVdc0, "ledErrVdc0")
        Me.ledErrVdc0.Name = "ledErrVdc0"
        '
        'ledErrVdc3
        '
        Me.ledErrVdc3.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrVdc3, "ledErrVdc3")
        Me.ledErrVdc3.Name = "ledErrVdc3"
        '
        'ledErrVdc2
        '
        Me.ledErrVdc2.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrVdc2, "ledErrVdc2")
        Me.ledErrVdc2.Name = "ledErrVdc2"
        '
        'ledErrVdc1
        '
        Me.ledErrVdc1.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrVdc1, "ledErrVdc1")
        Me.ledErrVdc1.Name = "ledErrVdc1"
        '
        'Label56
        '
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.Name = "Label56"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        '
        'lblTempGF0
        '
        Me.lblTempGF0.BackColor = System.Drawing.SystemColors.Window
        Me.lblTempGF0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTempGF0, "lblTempGF0")
        Me.lblTempGF0.Name = "lblTempGF0"
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.Name = "Label40"
        Me.Label40.Tag = ""
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        Me.Label41.Tag = ""
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        Me.Label42.Tag = ""
        '
        'Label48
        '
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        '
        'lblTempGF3
        '
        Me.lblTempGF3.BackColor = System.Drawing.SystemColors.Window
        Me.lblTempGF3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTempGF3, "lblTempGF3")
        Me.lblTempGF3.Name = "lblTempGF3"
        '
        'ledErrEEPROM0
        '
        Me.ledErrEEPROM0.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrEEPROM0, "ledErrEEPROM0")
        Me.ledErrEEPROM0.Name = "ledErrEEPROM0"
        '
        'ledErrEEPROM3
        '
        Me.ledErrEEPROM3.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrEEPROM3, "ledErrEEPROM3")
        Me.ledErrEEPROM3.Name = "ledErrEEPROM3"
        '
        'ledErrEEPROM2
        '
        Me.ledErrEEPROM2.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrEEPROM2, "ledErrEEPROM2")
        Me.ledErrEEPROM2.Name = "ledErrEEPROM2"
        '
        'Label50
        '
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.Name = "Label50"
        Me.Label50.Tag = ""
        '
        'ledErrEEPROM1
        '
        Me.ledErrEEPROM1.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrEEPROM1, "ledErrEEPROM1")
        Me.ledErrEEPROM1.Name = "ledErrEEPROM1"
        '
        'lblTempGF2
        '
        Me.lblTempGF2.BackColor = System.Drawing.SystemColors.Window
        Me.lblTempGF2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTempGF2, "lblTempGF2")
        Me.lblTempGF2.Name = "lblTempGF2"
        '
        'lblTempGF1
        '
        Me.lblTempGF1.BackColor = System.Drawing.SystemColors.Window
        Me.lblTempGF1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTempGF1, "lblTempGF1")
        Me.lblTempGF1.Name = "lblTempGF1"
        '
        'Label53
        '
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.Name = "Label53"
        '
        'lblUdm0
        '
        resources.ApplyResources(Me.lblUdm0, "lblUdm0")
        Me.lblUdm0.Name = "lblUdm0"
        '
        'lblUdm7
        '
        resources.ApplyResources(Me.lblUdm7, "lblUdm7")
        Me.lblUdm7.Name = "lblUdm7"
        '
        'lblUdm6
        '
        resources.ApplyResources(Me.lblUdm6, "lblUdm6")
        Me.lblUdm6.Name = "lblUdm6"
        '
        'lblUdm5
        '
        resources.ApplyResources(Me.lblUdm5, "lblUdm5")
        Me.lblUdm5.Name = "lblUdm5"
        '
        'lblUdm4
        '
        resources.ApplyResources(Me.lblUdm4, "lblUdm4")
        Me.lblUdm4.Name = "lblUdm4"
        '
        'lblUdm3
        '
        resources.ApplyResources(Me.lblUdm3, "lblUdm3")
        Me.lblUdm3.Name = "lblUdm3"
        '
        'lblUdm2
        '
        resources.ApplyResources(Me.lblUdm2, "lblUdm2")
        Me.lblUdm2.Name = "lblUdm2"
        '
        'lblValore0
        '
        Me.lblValore0.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore0, "lblValore0")
        Me.lblValore0.Name = "lblValore0"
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
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.Label16.Tag = ""
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        Me.Label18.Tag = ""
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        Me.Label19.Tag = ""
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        Me.Label20.Tag = ""
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.Label6.Tag = ""
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.Label15.Tag = ""
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.Label2.Tag = ""
        '
        'lblUdm1
        '
        resources.ApplyResources(Me.lblUdm1, "lblUdm1")
        Me.lblUdm1.Name = "lblUdm1"
        '
        'lblValore3
        '
        Me.lblValore3.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore3, "lblValore3")
        Me.lblValore3.Name = "lblValore3"
        '
        'ledErrTC0
        '
        Me.ledErrTC0.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrTC0, "ledErrTC0")
        Me.ledErrTC0.Name = "ledErrTC0"
        '
        'ledErrTC7
        '
        Me.ledErrTC7.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrTC7, "ledErrTC7")
        Me.ledErrTC7.Name = "ledErrTC7"
        '
        'ledErrTC6
        '
        Me.ledErrTC6.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrTC6, "ledErrTC6")
        Me.ledErrTC6.Name = "ledErrTC6"
        '
        'ledErrTC5
        '
        Me.ledErrTC5.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrTC5, "ledErrTC5")
        Me.ledErrTC5.Name = "ledErrTC5"
        '
        'ledErrTC4
        '
        Me.ledErrTC4.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrTC4, "ledErrTC4")
        Me.ledErrTC4.Name = "ledErrTC4"
        '
        'ledErrTC3
        '
        Me.ledErrTC3.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrTC3, "ledErrTC3")
        Me.ledErrTC3.Name = "ledErrTC3"
        '
        'ledErrTC2
        '
        Me.ledErrTC2.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrTC2, "ledErrTC2")
        Me.ledErrTC2.Name = "ledErrTC2"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        Me.Label21.Tag = ""
        '
        'ledErrTC1
        '
        Me.ledErrTC1.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErrTC1, "ledErrTC1")
        Me.ledErrTC1.Name = "ledErrTC1"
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
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.Name = "Label38"
        '
        'ctlZ8TC_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZ8TC_Test"
        Me.gbIngressi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents lblCanale As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents ledErrGuasto0 As ZNET.Controlli.Led
    Friend WithEvents ledErrGuasto3 As ZNET.Controlli.Led
    Friend WithEvents ledErrGuasto2 As ZNET.Controlli.Led
    Friend WithEvents ledErrGuasto1 As ZNET.Controlli.Led
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents ledErrComm0 As ZNET.Controlli.Led
    Friend WithEvents ledErrComm3 As ZNET.Controlli.Led
    Friend WithEvents ledErrComm2 As ZNET.Controlli.Led
    Friend WithEvents ledErrComm1 As ZNET.Controlli.Led
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents ledErrVdc0 As ZNET.Controlli.Led
    Friend WithEvents ledErrVdc3 As ZNET.Controlli.Led
    Friend WithEvents ledErrVdc2 As ZNET.Controlli.Led
    Friend WithEvents ledErrVdc1 As ZNET.Controlli.Led
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents lblTempGF0 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents lblTempGF3 As System.Windows.Forms.Label
    Friend WithEvents ledErrEEPROM0 As ZNET.Controlli.Led
    Friend WithEvents ledErrEEPROM3 As ZNET.Controlli.Led
    Friend WithEvents ledErrEEPROM2 As ZNET.Controlli.Led
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents ledErrEEPROM1 As ZNET.Controlli.Led
    Friend WithEvents lblTempGF2 As System.Windows.Forms.Label
    Friend WithEvents lblTempGF1 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents lblUdm0 As System.Windows.Forms.Label
    Friend WithEvents lblUdm7 As System.Windows.Forms.Label
    Friend WithEvents lblUdm6 As System.Windows.Forms.Label
    Friend WithEvents lblUdm5 As System.Windows.Forms.Label
    Friend WithEvents lblUdm4 As System.Windows.Forms.Label
    Friend WithEvents lblUdm3 As System.Windows.Forms.Label
    Friend WithEvents lblUdm2 As System.Windows.Forms.Label
    Friend WithEvents lblValore0 As System.Windows.Forms.Label
    Friend WithEvents lblValore7 As System.Windows.Forms.Label
    Friend WithEvents lblValore6 As System.Windows.Forms.Label
    Friend WithEvents lblValore5 As System.Windows.Forms.Label
    Friend WithEvents lblValore4 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblUdm1 As System.Windows.Forms.Label
    Friend WithEvents lblValore3 As System.Windows.Forms.Label
    Friend WithEvents ledErrTC0 As ZNET.Controlli.Led
    Friend WithEvents ledErrTC7 As ZNET.Controlli.Led
    Friend WithEvents ledErrTC6 As ZNET.Controlli.Led
    Friend WithEvents ledErrTC5 As ZNET.Controlli.Led
    Friend WithEvents ledErrTC4 As ZNET.Controlli.Led
    Friend WithEvents ledErrTC3 As ZNET.Controlli.Led
    Friend WithEvents ledErrTC2 As ZNET.Controlli.Led
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ledErrTC1 As ZNET.Controlli.Led
    Friend WithEvents lblValore2 As System.Windows.Forms.Label
    Friend WithEvents lblValore1 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
End Class

End Namespace
