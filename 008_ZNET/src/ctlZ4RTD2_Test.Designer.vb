<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ4RTD2_Test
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ4RTD2_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox
        Me.ps = New Landador.Controlli.ProgressSpinning
        Me.lblCanale = New System.Windows.Forms.Label
        Me.gbIngressi = New System.Windows.Forms.GroupBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.lblUdm4a = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.lblValoreF3 = New System.Windows.Forms.Label
        Me.lblUdm3a = New System.Windows.Forms.Label
        Me.lblUdm2a = New System.Windows.Forms.Label
        Me.lblUdm1a = New System.Windows.Forms.Label
        Me.lblWire4 = New System.Windows.Forms.Label
        Me.lblWire3 = New System.Windows.Forms.Label
        Me.lblWire2 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.lblWire1 = New System.Windows.Forms.Label
        Me.Err7_4 = New ZNET.Led
        Me.Err6_4 = New ZNET.Led
        Me.Err5_4 = New ZNET.Led
        Me.Err4_4 = New ZNET.Led
        Me.Err3_4 = New ZNET.Led
        Me.Err2_4 = New ZNET.Led
        Me.Err1_4 = New ZNET.Led
        Me.Err0_4 = New ZNET.Led
        Me.CanGuasto4 = New ZNET.Led
        Me.SensGuasto4 = New ZNET.Led
        Me.ErrCom4 = New ZNET.Led
        Me.ErroreInit4 = New ZNET.Led
        Me.lblValoreF4 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Err7_3 = New ZNET.Led
        Me.Err6_3 = New ZNET.Led
        Me.Err5_3 = New ZNET.Led
        Me.Err4_3 = New ZNET.Led
        Me.Err3_3 = New ZNET.Led
        Me.Err2_3 = New ZNET.Led
        Me.Err1_3 = New ZNET.Led
        Me.Err0_3 = New ZNET.Led
        Me.CanGuasto3 = New ZNET.Led
        Me.SensGuasto3 = New ZNET.Led
        Me.ErrCom3 = New ZNET.Led
        Me.ErroreInit3 = New ZNET.Led
        Me.Label37 = New System.Windows.Forms.Label
        Me.Err7_2 = New ZNET.Led
        Me.Err6_2 = New ZNET.Led
        Me.Err5_2 = New ZNET.Led
        Me.Err4_2 = New ZNET.Led
        Me.Err3_2 = New ZNET.Led
        Me.Err2_2 = New ZNET.Led
        Me.Err1_2 = New ZNET.Led
        Me.Err0_2 = New ZNET.Led
        Me.CanGuasto2 = New ZNET.Led
        Me.SensGuasto2 = New ZNET.Led
        Me.ErrCom2 = New ZNET.Led
        Me.ErroreInit2 = New ZNET.Led
        Me.lblValoreF2 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Err7_1 = New ZNET.Led
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Err6_1 = New ZNET.Led
        Me.Err5_1 = New ZNET.Led
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Err4_1 = New ZNET.Led
        Me.Err3_1 = New ZNET.Led
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Err2_1 = New ZNET.Led
        Me.Err1_1 = New ZNET.Led
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Err0_1 = New ZNET.Led
        Me.CanGuasto1 = New ZNET.Led
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.SensGuasto1 = New ZNET.Led
        Me.ErrCom1 = New ZNET.Led
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ErroreInit1 = New ZNET.Led
        Me.lblValoreF1 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.btnOfflineTest = New System.Windows.Forms.Button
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
        'lblCanale
        '
        resources.ApplyResources(Me.lblCanale, "lblCanale")
        Me.lblCanale.Name = "lblCanale"
        Me.lblCanale.Tag = ""
        '
        'gbIngressi
        '
        Me.gbIngressi.Controls.Add(Me.Label40)
        Me.gbIngressi.Controls.Add(Me.lblUdm4a)
        Me.gbIngressi.Controls.Add(Me.Label42)
        Me.gbIngressi.Controls.Add(Me.Label48)
        Me.gbIngressi.Controls.Add(Me.Label49)
        Me.gbIngressi.Controls.Add(Me.lblValoreF3)
        Me.gbIngressi.Controls.Add(Me.lblUdm3a)
        Me.gbIngressi.Controls.Add(Me.lblUdm2a)
        Me.gbIngressi.Controls.Add(Me.lblUdm1a)
        Me.gbIngressi.Controls.Add(Me.lblWire4)
        Me.gbIngressi.Controls.Add(Me.lblWire3)
        Me.gbIngressi.Controls.Add(Me.lblWire2)
        Me.gbIngressi.Controls.Add(Me.Label41)
        Me.gbIngressi.Controls.Add(Me.lblWire1)
        Me.gbIngressi.Controls.Add(Me.Err7_4)
        Me.gbIngressi.Controls.Add(Me.Err6_4)
        Me.gbIngressi.Controls.Add(Me.Err5_4)
        Me.gbIngressi.Controls.Add(Me.Err4_4)
        Me.gbIngressi.Controls.Add(Me.Err3_4)
        Me.gbIngressi.Controls.Add(Me.Err2_4)
        Me.gbIngressi.Controls.Add(Me.Err1_4)
        Me.gbIngressi.Controls.Add(Me.Err0_4)
        Me.gbIngressi.Controls.Add(Me.CanGuasto4)
        Me.gbIngressi.Controls.Add(Me.SensGuasto4)
        Me.gbIngressi.Controls.Add(Me.ErrCom4)
        Me.gbIngressi.Controls.Add(Me.ErroreInit4)
        Me.gbIngressi.Controls.Add(Me.lblValoreF4)
        Me.gbIngressi.Controls.Add(Me.Label34)
        Me.gbIngressi.Controls.Add(Me.Err7_3)
        Me.gbIngressi.Controls.Add(Me.Err6_3)
        Me.gbIngressi.Controls.Add(Me.Err5_3)
        Me.gbIngressi.Controls.Add(Me.Err4_3)
        Me.gbIngressi.Controls.Add(Me.Err3_3)
        Me.gbIngressi.Controls.Add(Me.Err2_3)
        Me.gbIngressi.Controls.Add(Me.Err1_3)
        Me.gbIngressi.Controls.Add(Me.Err0_3)
        Me.gbIngressi.Controls.Add(Me.CanGuasto3)
        Me.gbIngressi.Controls.Add(Me.SensGuasto3)
        Me.gbIngressi.Controls.Add(Me.ErrCom3)
        Me.gbIngressi.Controls.Add(Me.ErroreInit3)
        Me.gbIngressi.Controls.Add(Me.Label37)
        Me.gbIngressi.Controls.Add(Me.Err7_2)
        Me.gbIngressi.Controls.Add(Me.Err6_2)
        Me.gbIngressi.Controls.Add(Me.Err5_2)
        Me.gbIngressi.Controls.Add(Me.Err4_2)
        Me.gbIngressi.Controls.Add(Me.Err3_2)
        Me.gbIngressi.Controls.Add(Me.Err2_2)
        Me.gbIngressi.Controls.Add(Me.Err1_2)
        Me.gbIngressi.Controls.Add(Me.Err0_2)
        Me.gbIngressi.Controls.Add(Me.CanGuasto2)
        Me.gbIngressi.Controls.Add(Me.SensGuasto2)
        Me.gbIngressi.Controls.Add(Me.ErrCom2)
        Me.gbIngressi.Controls.Add(Me.ErroreInit2)
        Me.gbIngressi.Controls.Add(Me.lblValoreF2)
        Me.gbIngressi.Controls.Add(Me.Label31)
        Me.gbIngressi.Controls.Add(Me.Err7_1)
        Me.gbIngressi.Controls.Add(Me.Label15)
        Me.gbIngressi.Controls.Add(Me.Label16)
        Me.gbIngressi.Controls.Add(Me.Err6_1)
        Me.gbIngressi.Controls.Add(Me.Err5_1)
        Me.gbIngressi.Controls.Add(Me.Label18)
        Me.gbIngressi.Controls.Add(Me.Label19)
        Me.gbIngressi.Controls.Add(Me.Err4_1)
        Me.gbIngressi.Controls.Add(Me.Err3_1)
        Me.gbIngressi.Controls.Add(Me.Label27)
        Me.gbIngressi.Controls.Add(Me.Label28)
        Me.gbIngressi.Controls.Add(Me.Err2_1)
        Me.gbIngressi.Controls.Add(Me.Err1_1)
        Me.gbIngressi.Controls.Add(Me.Label29)
        Me.gbIngressi.Controls.Add(Me.Label30)
        Me.gbIngressi.Controls.Add(Me.Err0_1)
        Me.gbIngressi.Controls.Add(Me.CanGuasto1)
        Me.gbIngressi.Controls.Add(Me.Label25)
        Me.gbIngressi.Controls.Add(Me.Label26)
        Me.gbIngressi.Controls.Add(Me.SensGuasto1)
        Me.gbIngressi.Controls.Add(Me.ErrCom1)
        Me.gbIngressi.Controls.Add(Me.Label2)
        Me.gbIngressi.Controls.Add(Me.Label6)
        Me.gbIngressi.Controls.Add(Me.Label1)
        Me.gbIngressi.Controls.Add(Me.ErroreInit1)
        Me.gbIngressi.Controls.Add(Me.lblValoreF1)
        Me.gbIngressi.Controls.Add(Me.Label17)
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.Name = "Label40"
        '
        'lblUdm4a
        '
        resources.ApplyResources(Me.lblUdm4a, "lblUdm4a")
        Me.lblUdm4a.Name = "lblUdm4a"
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        '
        'Label48
        '
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.Name = "Label49"
        '
        'lblValoreF3
        '
        Me.lblValoreF3.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreF3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValoreF3, "lblValoreF3")
        Me.lblValoreF3.Name = "lblValoreF3"
        '
        'lblUdm3a
        '
        resources.ApplyResources(Me.lblUdm3a, "lblUdm3a")
        Me.lblUdm3a.Name = "lblUdm3a"
        '
        'lblUdm2a
        '
        resources.ApplyResources(Me.lblUdm2a, "lblUdm2a")
        Me.lblUdm2a.Name = "lblUdm2a"
        '
        'lblUdm1a
        '
        resources.ApplyResources(Me.lblUdm1a, "lblUdm1a")
        Me.lblUdm1a.Name = "lblUdm1a"
        '
        'lblWire4
        '
        Me.lblWire4.BackColor = System.Drawing.SystemColors.Window
        Me.lblWire4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblWire4, "lblWire4")
        Me.lblWire4.Name = "lblWire4"
        '
        'lblWire3
        '
        Me.lblWire3.BackColor = System.Drawing.SystemColors.Window
        Me.lblWire3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblWire3, "lblWire3")
        Me.lblWire3.Name = "lblWire3"
        '
        'lblWire2
        '
        Me.lblWire2.BackColor = System.Drawing.SystemColors.Window
        Me.lblWire2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblWire2, "lblWire2")
        Me.lblWire2.Name = "lblWire2"
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        '
        'lblWire1
        '
        Me.lblWire1.BackColor = System.Drawing.SystemColors.Window
        Me.lblWire1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblWire1, "lblWire1")
        Me.lblWire1.Name = "lblWire1"
        '
        'Err7_4
        '
        Me.Err7_4.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err7_4, "Err7_4")
        Me.Err7_4.Name = "Err7_4"
        '
        'Err6_4
        '
        Me.Err6_4.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err6_4, "Err6_4")
        Me.Err6_4.Name = "Err6_4"
        '
        'Err5_4
        '
        Me.Err5_4.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err5_4, "Err5_4")
        Me.Err5_4.Name = "Err5_4"
        '
        'Err4_4
        '
        Me.Err4_4.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err4_4, "Err4_4")
        Me.Err4_4.Name = "Err4_4"
        '
        'Err3_4
        '
        Me.Err3_4.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err3_4, "Err3_4")
        Me.Err3_4.Name = "Err3_4"
        '
        'Err2_4
        '
        Me.Err2_4.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err2_4, "Err2_4")
        Me.Err2_4.Name = "Err2_4"
        '
        'Err1_4
        '
        Me.Err1_4.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err1_4, "Err1_4")
        Me.Err1_4.Name = "Err1_4"
        '
        'Err0_4
        '
        Me.Err0_4.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err0_4, "Err0_4")
        Me.Err0_4.Name = "Err0_4"
        '
        'CanGuasto4
        '
        Me.CanGuasto4.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.CanGuasto4, "CanGuasto4")
        Me.CanGuasto4.Name = "CanGuasto4"
        '
        'SensGuasto4
        '
        Me.SensGuasto4.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.SensGuasto4, "SensGuasto4")
        Me.SensGuasto4.Name = "SensGuasto4"
        '
        'ErrCom4
        '
        Me.ErrCom4.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ErrCom4, "ErrCom4")
        Me.ErrCom4.Name = "ErrCom4"
        '
        'ErroreInit4
        '
        Me.ErroreInit4.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ErroreInit4, "ErroreInit4")
        Me.ErroreInit4.Name = "ErroreInit4"
        '
        'lblValoreF4
        '
        Me.lblValoreF4.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreF4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValoreF4, "lblValoreF4")
        Me.lblValoreF4.Name = "lblValoreF4"
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        '
        'Err7_3
        '
        Me.Err7_3.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err7_3, "Err7_3")
        Me.Err7_3.Name = "Err7_3"
        '
        'Err6_3
        '
        Me.Err6_3.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err6_3, "Err6_3")
        Me.Err6_3.Name = "Err6_3"
        '
        'Err5_3
        '
        Me.Err5_3.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err5_3, "Err5_3")
        Me.Err5_3.Name = "Err5_3"
        '
        'Err4_3
        '
        Me.Err4_3.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err4_3, "Err4_3")
        Me.Err4_3.Name = "Err4_3"
        '
        'Err3_3
        '
        Me.Err3_3.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err3_3, "Err3_3")
        Me.Err3_3.Name = "Err3_3"
        '
        'Err2_3
        '
        Me.Err2_3.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err2_3, "Err2_3")
        Me.Err2_3.Name = "Err2_3"
        '
        'Err1_3
        '
        Me.Err1_3.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err1_3, "Err1_3")
        Me.Err1_3.Name = "Err1_3"
        '
        'Err0_3
        '
        Me.Err0_3.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err0_3, "Err0_3")
        Me.Err0_3.Name = "Err0_3"
        '
        'CanGuasto3
        '
        Me.CanGuasto3.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.CanGuasto3, "CanGuasto3")
        Me.CanGuasto3.Name = "CanGuasto3"
        '
        'SensGuasto3
        '
        Me.SensGuasto3.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.SensGuasto3, "SensGuasto3")
        Me.SensGuasto3.Name = "SensGuasto3"
        '
        'ErrCom3
        '
        Me.ErrCom3.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ErrCom3, "ErrCom3")
        Me.ErrCom3.Name = "ErrCom3"
        '
        'ErroreInit3
        '
        Me.ErroreInit3.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ErroreInit3, "ErroreInit3")
        Me.ErroreInit3.Name = "ErroreInit3"
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        '
        'Err7_2
        '
        Me.Err7_2.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err7_2, "Err7_2")
        Me.Err7_2.Name = "Err7_2"
        '
        'Err6_2
        '
        Me.Err6_2.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err6_2, "Err6_2")
        Me.Err6_2.Name = "Err6_2"
        '
        'Err5_2
        '
        Me.Err5_2.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err5_2, "Err5_2")
        Me.Err5_2.Name = "Err5_2"
        '
        'Err4_2
        '
        Me.Err4_2.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err4_2, "Err4_2")
        Me.Err4_2.Name = "Err4_2"
        '
        'Err3_2
        '
        Me.Err3_2.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err3_2, "Err3_2")
        Me.Err3_2.Name = "Err3_2"
        '
        'Err2_2
        '
        Me.Err2_2.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err2_2, "Err2_2")
        Me.Err2_2.Name = "Err2_2"
        '
        'Err1_2
        '
        Me.Err1_2.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err1_2, "Err1_2")
        Me.Err1_2.Name = "Err1_2"
        '
        'Err0_2
        '
        Me.Err0_2.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err0_2, "Err0_2")
        Me.Err0_2.Name = "Err0_2"
        '
        'CanGuasto2
        '
        Me.CanGuasto2.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.CanGuasto2, "CanGuasto2")
        Me.CanGuasto2.Name = "CanGuasto2"
        '
        'SensGuasto2
        '
        Me.SensGuasto2.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.SensGuasto2, "SensGuasto2")
        Me.SensGuasto2.Name = "SensGuasto2"
        '
        'ErrCom2
        '
        Me.ErrCom2.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ErrCom2, "ErrCom2")
        Me.ErrCom2.Name = "ErrCom2"
        '
        'ErroreInit2
        '
        Me.ErroreInit2.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ErroreInit2, "ErroreInit2")
        Me.ErroreInit2.Name = "ErroreInit2"
        '
        'lblValoreF2
        '
        Me.lblValoreF2.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreF2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValoreF2, "lblValoreF2")
        Me.lblValoreF2.Name = "lblValoreF2"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'Err7_1
        '
        Me.Err7_1.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err7_1, "Err7_1")
        Me.Err7_1.Name = "Err7_1"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Err6_1
        '
        Me.Err6_1.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err6_1, "Err6_1")
        Me.Err6_1.Name = "Err6_1"
        '
        'Err5_1
        '
        Me.Err5_1.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err5_1, "Err5_1")
        Me.Err5_1.Name = "Err5_1"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'Err4_1
        '
        Me.Err4_1.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err4_1, "Err4_1")
        Me.Err4_1.Name = "Err4_1"
        '
        'Err3_1
        '
        Me.Err3_1.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err3_1, "Err3_1")
        Me.Err3_1.Name = "Err3_1"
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
        'Err2_1
        '
        Me.Err2_1.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err2_1, "Err2_1")
        Me.Err2_1.Name = "Err2_1"
        '
        'Err1_1
        '
        Me.Err1_1.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err1_1, "Err1_1")
        Me.Err1_1.Name = "Err1_1"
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
        'Err0_1
        '
        Me.Err0_1.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Err0_1, "Err0_1")
        Me.Err0_1.Name = "Err0_1"
        '
        'CanGuasto1
        '
        Me.CanGuasto1.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.CanGuasto1, "CanGuasto1")
        Me.CanGuasto1.Name = "CanGuasto1"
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
        'SensGuasto1
        '
        Me.SensGuasto1.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.SensGuasto1, "SensGuasto1")
        Me.SensGuasto1.Name = "SensGuasto1"
        '
        'ErrCom1
        '
        Me.ErrCom1.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ErrCom1, "ErrCom1")
        Me.ErrCom1.Name = "ErrCom1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'ErroreInit1
        '
        Me.ErroreInit1.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ErroreInit1, "ErroreInit1")
        Me.ErroreInit1.Name = "ErroreInit1"
        '
        'lblValoreF1
        '
        Me.lblValoreF1.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreF1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValoreF1, "lblValoreF1")
        Me.lblValoreF1.Name = "lblValoreF1"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'btnOfflineTest
        '
        resources.ApplyResources(Me.btnOfflineTest, "btnOfflineTest")
        Me.btnOfflineTest.Name = "btnOfflineTest"
        Me.btnOfflineTest.UseVisualStyleBackColor = True
        '
        'ctlZ4RTD2_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnOfflineTest)
        Me.Controls.Add(Me.lblCanale)
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZ4RTD2_Test"
        Me.gbIngressi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents lblCanale As System.Windows.Forms.Label
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents lblUdm4a As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents lblValoreF3 As System.Windows.Forms.Label
    Friend WithEvents lblUdm3a As System.Windows.Forms.Label
    Friend WithEvents lblUdm2a As System.Windows.Forms.Label
    Friend WithEvents lblUdm1a As System.Windows.Forms.Label
    Friend WithEvents lblWire4 As System.Windows.Forms.Label
    Friend WithEvents lblWire3 As System.Windows.Forms.Label
    Friend WithEvents lblWire2 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents lblWire1 As System.Windows.Forms.Label
    Friend WithEvents Err7_4 As Led
    Friend WithEvents Err6_4 As Led
    Friend WithEvents Err5_4 As Led
    Friend WithEvents Err4_4 As Led
    Friend WithEvents Err3_4 As Led
    Friend WithEvents Err2_4 As Led
    Friend WithEvents Err1_4 As Led
    Friend WithEvents Err0_4 As Led
    Friend WithEvents CanGuasto4 As Led
    Friend WithEvents SensGuasto4 As Led
    Friend WithEvents ErrCom4 As Led
    Friend WithEvents ErroreInit4 As Led
    Friend WithEvents lblValoreF4 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Err7_3 As Led
    Friend WithEvents Err6_3 As Led
    Friend WithEvents Err5_3 As Led
    Friend WithEvents Err4_3 As Led
    Friend WithEvents Err3_3 As Led
    Friend WithEvents Err2_3 As Led
    Friend WithEvents Err1_3 As Led
    Friend WithEvents Err0_3 As Led
    Friend WithEvents CanGuasto3 As Led
    Friend WithEvents SensGuasto3 As Led
    Friend WithEvents ErrCom3 As Led
    Friend WithEvents ErroreInit3 As Led
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Err7_2 As Led
    Friend WithEvents Err6_2 As Led
    Friend WithEvents Err5_2 As Led
    Friend WithEvents Err4_2 As Led
    Friend WithEvents Err3_2 As Led
    Friend WithEvents Err2_2 As Led
    Friend WithEvents Err1_2 As Led
    Friend WithEvents Err0_2 As Led
    Friend WithEvents CanGuasto2 As Led
    Friend WithEvents SensGuasto2 As Led
    Friend WithEvents ErrCom2 As Led
    Friend WithEvents ErroreInit2 As Led
    Friend WithEvents lblValoreF2 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Err7_1 As Led
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Err6_1 As Led
    Friend WithEvents Err5_1 As Led
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Err4_1 As Led
    Friend WithEvents Err3_1 As Led
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Err2_1 As Led
    Friend WithEvents Err1_1 As Led
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Err0_1 As Led
    Friend WithEvents CanGuasto1 As Led
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents SensGuasto1 As Led
    Friend WithEvents ErrCom1 As Led
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ErroreInit1 As Led
    Friend WithEvents lblValoreF1 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnOfflineTest As System.Windows.Forms.Button
End Class
