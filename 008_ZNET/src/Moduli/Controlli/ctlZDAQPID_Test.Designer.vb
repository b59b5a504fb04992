Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZDAQPID_Test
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZDAQPID_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox()
        Me.ps = New Landador.Controlli.ProgressSpinning()
        Me.gbIngressi = New System.Windows.Forms.GroupBox()
        Me.lblOutManualUdm = New System.Windows.Forms.Label()
        Me.txtOutManual = New System.Windows.Forms.NumericUpDown()
        Me.lblOutManualLbl = New System.Windows.Forms.Label()
        Me.lblOUT_FUdm = New System.Windows.Forms.Label()
        Me.lblPV_FUdm = New System.Windows.Forms.Label()
        Me.lblOUT_FLbl = New System.Windows.Forms.Label()
        Me.lblOUT_F = New System.Windows.Forms.Label()
        Me.lblPV_FLbl = New System.Windows.Forms.Label()
        Me.lblPV_F = New System.Windows.Forms.Label()
        Me.lblInPercent = New System.Windows.Forms.Label()
        Me.lblInPercentUdm = New System.Windows.Forms.Label()
        Me.lblOUTUdm = New System.Windows.Forms.Label()
        Me.lblPVUdm = New System.Windows.Forms.Label()
        Me.lblPOTUdm = New System.Windows.Forms.Label()
        Me.lblOUTLbl = New System.Windows.Forms.Label()
        Me.lblOUT = New System.Windows.Forms.Label()
        Me.lblPVLbl = New System.Windows.Forms.Label()
        Me.lblPOTLbo = New System.Windows.Forms.Label()
        Me.lblPV = New System.Windows.Forms.Label()
        Me.lblPOT = New System.Windows.Forms.Label()
        Me.lblRTD4Udm = New System.Windows.Forms.Label()
        Me.lblRTD4Lbl = New System.Windows.Forms.Label()
        Me.lblRTD4 = New System.Windows.Forms.Label()
        Me.lblRTD3Udm = New System.Windows.Forms.Label()
        Me.lblRTD3lbl = New System.Windows.Forms.Label()
        Me.lblRTD3 = New System.Windows.Forms.Label()
        Me.lblVUdm = New System.Windows.Forms.Label()
        Me.lblVLbl = New System.Windows.Forms.Label()
        Me.lblV = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblRTDUdm = New System.Windows.Forms.Label()
        Me.lblRTDOUdm = New System.Windows.Forms.Label()
        Me.lblmALbl = New System.Windows.Forms.Label()
        Me.lblRTDLbl = New System.Windows.Forms.Label()
        Me.lblRTDOLbl = New System.Windows.Forms.Label()
        Me.lblTCTUdm = New System.Windows.Forms.Label()
        Me.lblCJUdm = New System.Windows.Forms.Label()
        Me.lblTCUdm = New System.Windows.Forms.Label()
        Me.lblmA = New System.Windows.Forms.Label()
        Me.lblTCTLbl = New System.Windows.Forms.Label()
        Me.lblTCT = New System.Windows.Forms.Label()
        Me.lblRTD = New System.Windows.Forms.Label()
        Me.lblRTDO = New System.Windows.Forms.Label()
        Me.lblCJLbl = New System.Windows.Forms.Label()
        Me.lblTCLbl = New System.Windows.Forms.Label()
        Me.lblCJ = New System.Windows.Forms.Label()
        Me.lblTC = New System.Windows.Forms.Label()
        Me.gbErrori = New System.Windows.Forms.GroupBox()
        Me.lblErrore0 = New System.Windows.Forms.Label()
        Me.ledErrore0 = New ZNET.Controlli.Led()
        Me.lblErrore2 = New System.Windows.Forms.Label()
        Me.ledErrore2 = New ZNET.Controlli.Led()
        Me.lblErrore1 = New System.Windows.Forms.Label()
        Me.ledErrore1 = New ZNET.Controlli.Led()
        Me.lblErrore3 = New System.Windows.Forms.Label()
        Me.ledErrore3 = New ZNET.Controlli.Led()
        Me.lblErrore4 = New System.Windows.Forms.Label()
        Me.ledErrore4 = New ZNET.Controlli.Led()
        Me.lblErrore5 = New System.Windows.Forms.Label()
        Me.ledErrore5 = New ZNET.Controlli.Led()
        Me.pnlTC = New System.Windows.Forms.Panel()
        Me.pnlRes = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.gbImpostazioni = New System.Windows.Forms.GroupBox()
        Me.lblLimiteUscita = New System.Windows.Forms.Label()
        Me.lblLimiteUscitaLbl = New System.Windows.Forms.Label()
        Me.lblRangeUscita = New System.Windows.Forms.Label()
        Me.lblRangeUscitaLbl = New System.Windows.Forms.Label()
        Me.lblRangeIngresso = New System.Windows.Forms.Label()
        Me.lblRangeIngressoLbl = New System.Windows.Forms.Label()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.lblModeLbl = New System.Windows.Forms.Label()
        Me.gbIngressi.SuspendLayout()
        CType(Me.txtOutManual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbErrori.SuspendLayout()
        Me.pnlTC.SuspendLayout()
        Me.pnlRes.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.gbImpostazioni.SuspendLayout()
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
        resources.ApplyResources(Me.ps, "ps")
        Me.ps.AutoIncrement = False
        Me.ps.BehindTransistionSegmentIsActive = False
        Me.ps.Name = "ps"
        Me.ps.TransistionSegment = 5
        '
        'gbIngressi
        '
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.Controls.Add(Me.lblOutManualUdm)
        Me.gbIngressi.Controls.Add(Me.txtOutManual)
        Me.gbIngressi.Controls.Add(Me.lblOutManualLbl)
        Me.gbIngressi.Controls.Add(Me.lblOUT_FUdm)
        Me.gbIngressi.Controls.Add(Me.lblPV_FUdm)
        Me.gbIngressi.Controls.Add(Me.lblOUT_FLbl)
        Me.gbIngressi.Controls.Add(Me.lblOUT_F)
        Me.gbIngressi.Controls.Add(Me.lblPV_FLbl)
        Me.gbIngressi.Controls.Add(Me.lblPV_F)
        Me.gbIngressi.Controls.Add(Me.lblInPercent)
        Me.gbIngressi.Controls.Add(Me.lblInPercentUdm)
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
        '
        'lblOutManualUdm
        '
        resources.ApplyResources(Me.lblOutManualUdm, "lblOutManualUdm")
        Me.lblOutManualUdm.Name = "lblOutManualUdm"
        '
        'txtOutManual
        '
        resources.ApplyResources(Me.txtOutManual, "txtOutManual")
        Me.txtOutManual.DecimalPlaces = 2
        Me.txtOutManual.Name = "txtOutManual"
        Me.txtOutManual.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'lblOutManualLbl
        '
        resources.ApplyResources(Me.lblOutManualLbl, "lblOutManualLbl")
        Me.lblOutManualLbl.Name = "lblOutManualLbl"
        '
        'lblOUT_FUdm
        '
        resources.ApplyResources(Me.lblOUT_FUdm, "lblOUT_FUdm")
        Me.lblOUT_FUdm.Name = "lblOUT_FUdm"
        '
        'lblPV_FUdm
        '
        resources.ApplyResources(Me.lblPV_FUdm, "lblPV_FUdm")
        Me.lblPV_FUdm.Name = "lblPV_FUdm"
        '
        'lblOUT_FLbl
        '
        resources.ApplyResources(Me.lblOUT_FLbl, "lblOUT_FLbl")
        Me.lblOUT_FLbl.Name = "lblOUT_FLbl"
        '
        'lblOUT_F
        '
        resources.ApplyResources(Me.lblOUT_F, "lblOUT_F")
        Me.lblOUT_F.BackColor = System.Drawing.SystemColors.Window
        Me.lblOUT_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOUT_F.Name = "lblOUT_F"
        '
        'lblPV_FLbl
        '
        resources.ApplyResources(Me.lblPV_FLbl, "lblPV_FLbl")
        Me.lblPV_FLbl.Name = "lblPV_FLbl"
        '
        'lblPV_F
        '
        resources.ApplyResources(Me.lblPV_F, "lblPV_F")
        Me.lblPV_F.BackColor = System.Drawing.SystemColors.Window
        Me.lblPV_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPV_F.Name = "lblPV_F"
        '
        'lblInPercent
        '
        resources.ApplyResources(Me.lblInPercent, "lblInPercent")
        Me.lblInPercent.BackColor = System.Drawing.SystemColors.Window
        Me.lblInPercent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInPercent.Name = "lblInPercent"
        '
        'lblInPercentUdm
        '
        resources.ApplyResources(Me.lblInPercentUdm, "lblInPercentUdm")
        Me.lblInPercentUdm.Name = "lblInPercentUdm"
        '
        'lblOUTUdm
        '
        resources.ApplyResources(Me.lblOUTUdm, "lblOUTUdm")
        Me.lblOUTUdm.Name = "lblOUTUdm"
        '
        'lblPVUdm
        '
        resources.ApplyResources(Me.lblPVUdm, "lblPVUdm")
        Me.lblPVUdm.Name = "lblPVUdm"
        '
        'lblPOTUdm
        '
        resources.ApplyResources(Me.lblPOTUdm, "lblPOTUdm")
        Me.lblPOTUdm.Name = "lblPOTUdm"
        '
        'lblOUTLbl
        '
        resources.ApplyResources(Me.lblOUTLbl, "lblOUTLbl")
        Me.lblOUTLbl.Name = "lblOUTLbl"
        '
        'lblOUT
        '
        resources.ApplyResources(Me.lblOUT, "lblOUT")
        Me.lblOUT.BackColor = System.Drawing.SystemColors.Window
        Me.lblOUT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOUT.Name = "lblOUT"
        '
        'lblPVLbl
        '
        resources.ApplyResources(Me.lblPVLbl, "lblPVLbl")
        Me.lblPVLbl.Name = "lblPVLbl"
        '
        'lblPOTLbo
        '
        resources.ApplyResources(Me.lblPOTLbo, "lblPOTLbo")
        Me.lblPOTLbo.Name = "lblPOTLbo"
        '
        'lblPV
        '
        resources.ApplyResources(Me.lblPV, "lblPV")
        Me.lblPV.BackColor = System.Drawing.SystemColors.Window
        Me.lblPV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPV.Name = "lblPV"
        '
        'lblPOT
        '
        resources.ApplyResources(Me.lblPOT, "lblPOT")
        Me.lblPOT.BackColor = System.Drawing.SystemColors.Window
        Me.lblPOT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPOT.Name = "lblPOT"
        '
        'lblRTD4Udm
        '
        resources.ApplyResources(Me.lblRTD4Udm, "lblRTD4Udm")
        Me.lblRTD4Udm.Name = "lblRTD4Udm"
        '
        'lblRTD4Lbl
        '
        resources.ApplyResources(Me.lblRTD4Lbl, "lblRTD4Lbl")
        Me.lblRTD4Lbl.Name = "lblRTD4Lbl"
        '
        'lblRTD4
        '
        resources.ApplyResources(Me.lblRTD4, "lblRTD4")
        Me.lblRTD4.BackColor = System.Drawing.SystemColors.Window
        Me.lblRTD4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRTD4.Name = "lblRTD4"
        '
        'lblRTD3Udm
        '
        resources.ApplyResources(Me.lblRTD3Udm, "lblRTD3Udm")
        Me.lblRTD3Udm.Name = "lblRTD3Udm"
        '
        'lblRTD3lbl
        '
        resources.ApplyResources(Me.lblRTD3lbl, "lblRTD3lbl")
        Me.lblRTD3lbl.Name = "lblRTD3lbl"
        '
        'lblRTD3
        '
        resources.ApplyResources(Me.lblRTD3, "lblRTD3")
        Me.lblRTD3.BackColor = System.Drawing.SystemColors.Window
        Me.lblRTD3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRTD3.Name = "lblRTD3"
        '
        'lblVUdm
        '
        resources.ApplyResources(Me.lblVUdm, "lblVUdm")
        Me.lblVUdm.Name = "lblVUdm"
        '
        'lblVLbl
        '
        resources.ApplyResources(Me.lblVLbl, "lblVLbl")
        Me.lblVLbl.Name = "lblVLbl"
        '
        'lblV
        '
        resources.ApplyResources(Me.lblV, "lblV")
        Me.lblV.BackColor = System.Drawing.SystemColors.Window
        Me.lblV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblV.Name = "lblV"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'lblRTDUdm
        '
        resources.ApplyResources(Me.lblRTDUdm, "lblRTDUdm")
        Me.lblRTDUdm.Name = "lblRTDUdm"
        '
        'lblRTDOUdm
        '
        resources.ApplyResources(Me.lblRTDOUdm, "lblRTDOUdm")
        Me.lblRTDOUdm.Name = "lblRTDOUdm"
        '
        'lblmALbl
        '
        resources.ApplyResources(Me.lblmALbl, "lblmALbl")
        Me.lblmALbl.Name = "lblmALbl"
        '
        'lblRTDLbl
        '
        resources.ApplyResources(Me.lblRTDLbl, "lblRTDLbl")
        Me.lblRTDLbl.Name = "lblRTDLbl"
        '
        'lblRTDOLbl
        '
        resources.ApplyResources(Me.lblRTDOLbl, "lblRTDOLbl")
        Me.lblRTDOLbl.Name = "lblRTDOLbl"
        '
        'lblTCTUdm
        '
        resources.ApplyResources(Me.lblTCTUdm, "lblTCTUdm")
        Me.lblTCTUdm.Name = "lblTCTUdm"
        '
        'lblCJUdm
        '
        resources.ApplyResources(Me.lblCJUdm, "lblCJUdm")
        Me.lblCJUdm.Name = "lblCJUdm"
        '
        'lblTCUdm
        '
        resources.ApplyResources(Me.lblTCUdm, "lblTCUdm")
        Me.lblTCUdm.Name = "lblTCUdm"
        '
        'lblmA
        '
        resources.ApplyResources(Me.lblmA, "lblmA")
        Me.lblmA.BackColor = System.Drawing.SystemColors.Window
        Me.lblmA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblmA.Name = "lblmA"
        '
        'lblTCTLbl
        '
        resources.ApplyResources(Me.lblTCTLbl, "lblTCTLbl")
        Me.lblTCTLbl.Name = "lblTCTLbl"
        '
        'lblTCT
        '
        resources.ApplyResources(Me.lblTCT, "lblTCT")
        Me.lblTCT.BackColor = System.Drawing.SystemColors.Window
        Me.lblTCT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTCT.Name = "lblTCT"
        '
        'lblRTD
        '
        resources.ApplyResources(Me.lblRTD, "lblRTD")
        Me.lblRTD.BackColor = System.Drawing.SystemColors.Window
        Me.lblRTD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRTD.Name = "lblRTD"
        '
        'lblRTDO
        '
        resources.ApplyResources(Me.lblRTDO, "lblRTDO")
        Me.lblRTDO.BackColor = System.Drawing.SystemColors.Window
        Me.lblRTDO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRTDO.Name = "lblRTDO"
        '
        'lblCJLbl
        '
        resources.ApplyResources(Me.lblCJLbl, "lblCJLbl")
        Me.lblCJLbl.Name = "lblCJLbl"
        '
        'lblTCLbl
        '
        resources.ApplyResources(Me.lblTCLbl, "lblTCLbl")
        Me.lblTCLbl.Name = "lblTCLbl"
        '
        'lblCJ
        '
        resources.ApplyResources(Me.lblCJ, "lblCJ")
        Me.lblCJ.BackColor = System.Drawing.SystemColors.Window
        Me.lblCJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCJ.Name = "lblCJ"
        '
        'lblTC
        '
        resources.ApplyResources(Me.lblTC, "lblTC")
        Me.lblTC.BackColor = System.Drawing.SystemColors.Window
        Me.lblTC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTC.Name = "lblTC"
        '
        'gbErrori
        '
        resources.ApplyResources(Me.gbErrori, "gbErrori")
        Me.gbErrori.Controls.Add(Me.lblErrore0)
        Me.gbErrori.Controls.Add(Me.ledErrore0)
        Me.gbErrori.Controls.Add(Me.lblErrore2)
        Me.gbErrori.Controls.Add(Me.ledErrore2)
        Me.gbErrori.Controls.Add(Me.lblErrore1)
        Me.gbErrori.Controls.Add(Me.ledErrore1)
        Me.gbErrori.Controls.Add(Me.lblErrore3)
        Me.gbErrori.Controls.Add(Me.ledErrore3)
        Me.gbErrori.Controls.Add(Me.lblErrore4)
        Me.gbErrori.Controls.Add(Me.ledErrore4)
        Me.gbErrori.Controls.Add(Me.lblErrore5)
        Me.gbErrori.Controls.Add(Me.ledErrore5)
        Me.gbErrori.Name = "gbErrori"
        Me.gbErrori.TabStop = False
        '
        'lblErrore0
        '
        resources.ApplyResources(Me.lblErrore0, "lblErrore0")
        Me.lblErrore0.Name = "lblErrore0"
        '
        'ledErrore0
        '
        resources.ApplyResources(Me.ledErrore0, "ledErrore0")
        Me.ledErrore0.Name = "ledErrore0"
        '
        'lblErrore2
        '
        resources.ApplyResources(Me.lblErrore2, "lblErrore2")
        Me.lblErrore2.Name = "lblErrore2"
        '
        'ledErrore2
        '
        resources.ApplyResources(Me.ledErrore2, "ledErrore2")
        Me.ledErrore2.Name = "ledErrore2"
        '
        'lblErrore1
        '
        resources.ApplyResources(Me.lblErrore1, "lblErrore1")
        Me.lblErrore1.Name = "lblErrore1"
        '
        'ledErrore1
        '
        resources.ApplyResources(Me.ledErrore1, "ledErrore1")
        Me.ledErrore1.Name = "ledErrore1"
        '
        'lblErrore3
        '
        resources.ApplyResources(Me.lblErrore3, "lblErrore3")
        Me.lblErrore3.Name = "lblErrore3"
        '
        'ledErrore3
        '
        resources.ApplyResources(Me.ledErrore3, "ledErrore3")
        Me.ledErrore3.Name = "ledErrore3"
        '
        'lblErrore4
        '
        resources.ApplyResources(Me.lblErrore4, "lblErrore4")
        Me.lblErrore4.Name = "lblErrore4"
        '
        'ledErrore4
        '
        resources.ApplyResources(Me.ledErrore4, "ledErrore4")
        Me.ledErrore4.Name = "ledErrore4"
        '
        'lblErrore5
        '
        resources.ApplyResources(Me.lblErrore5, "lblErrore5")
        Me.lblErrore5.Name = "lblErrore5"
        '
        'ledErrore5
        '
        resources.ApplyResources(Me.ledErrore5, "ledErrore5")
        Me.ledErrore5.Name = "ledErrore5"
        '
        'pnlTC
        '
        resources.ApplyResources(Me.pnlTC, "pnlTC")
        Me.pnlTC.Controls.Add(Me.lblTC)
        Me.pnlTC.Controls.Add(Me.lblTCTUdm)
        Me.pnlTC.Controls.Add(Me.lblCJUdm)
        Me.pnlTC.Controls.Add(Me.lblTCUdm)
        Me.pnlTC.Controls.Add(Me.lblTCTLbl)
        Me.pnlTC.Controls.Add(Me.lblTCT)
        Me.pnlTC.Controls.Add(Me.lblCJLbl)
        Me.pnlTC.Controls.Add(Me.lblTCLbl)
        Me.pnlTC.Controls.Add(Me.lblCJ)
        Me.pnlTC.Name = "pnlTC"
        '
        'pnlRes
        '
        resources.ApplyResources(Me.pnlRes, "pnlRes")
        Me.pnlRes.Controls.Add(Me.lblRTD)
        Me.pnlRes.Controls.Add(Me.lblRTDLbl)
        Me.pnlRes.Controls.Add(Me.lblRTDUdm)
        Me.pnlRes.Controls.Add(Me.lblRTD3)
        Me.pnlRes.Controls.Add(Me.lblRTD3lbl)
        Me.pnlRes.Controls.Add(Me.lblRTD3Udm)
        Me.pnlRes.Controls.Add(Me.lblRTD4)
        Me.pnlRes.Controls.Add(Me.lblRTD4Lbl)
        Me.pnlRes.Controls.Add(Me.lblRTD4Udm)
        Me.pnlRes.Name = "pnlRes"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.lblPV)
        Me.Panel1.Controls.Add(Me.lblmA)
        Me.Panel1.Controls.Add(Me.lblmALbl)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.lblV)
        Me.Panel1.Controls.Add(Me.lblVLbl)
        Me.Panel1.Controls.Add(Me.lblVUdm)
        Me.Panel1.Controls.Add(Me.lblPOT)
        Me.Panel1.Controls.Add(Me.lblPVLbl)
        Me.Panel1.Controls.Add(Me.lblRTDOUdm)
        Me.Panel1.Controls.Add(Me.lblOUT)
        Me.Panel1.Controls.Add(Me.lblPOTLbo)
        Me.Panel1.Controls.Add(Me.lblOUTLbl)
        Me.Panel1.Controls.Add(Me.lblRTDOLbl)
        Me.Panel1.Controls.Add(Me.lblPVUdm)
        Me.Panel1.Controls.Add(Me.lblRTDO)
        Me.Panel1.Controls.Add(Me.lblPOTUdm)
        Me.Panel1.Controls.Add(Me.lblOUTUdm)
        Me.Panel1.Name = "Panel1"
        '
        'gbImpostazioni
        '
        resources.ApplyResources(Me.gbImpostazioni, "gbImpostazioni")
        Me.gbImpostazioni.Controls.Add(Me.lblLimiteUscita)
        Me.gbImpostazioni.Controls.Add(Me.lblLimiteUscitaLbl)
        Me.gbImpostazioni.Controls.Add(Me.lblRangeUscita)
        Me.gbImpostazioni.Controls.Add(Me.lblRangeUscitaLbl)
        Me.gbImpostazioni.Controls.Add(Me.lblRangeIngresso)
        Me.gbImpostazioni.Controls.Add(Me.lblRangeIngressoLbl)
        Me.gbImpostazioni.Controls.Add(Me.lblMode)
        Me.gbImpostazioni.Controls.Add(Me.lblModeLbl)
        Me.gbImpostazioni.Name = "gbImpostazioni"
        Me.gbImpostazioni.TabStop = False
        '
        'lblLimiteUscita
        '
        resources.ApplyResources(Me.lblLimiteUscita, "lblLimiteUscita")
        Me.lblLimiteUscita.BackColor = System.Drawing.SystemColors.Window
        Me.lblLimiteUscita.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLimiteUscita.Name = "lblLimiteUscita"
        '
        'lblLimiteUscitaLbl
        '
        resources.ApplyResources(Me.lblLimiteUscitaLbl, "lblLimiteUscitaLbl")
        Me.lblLimiteUscitaLbl.Name = "lblLimiteUscitaLbl"
        '
        'lblRangeUscita
        '
        resources.ApplyResources(Me.lblRangeUscita, "lblRangeUscita")
        Me.lblRangeUscita.BackColor = System.Drawing.SystemColors.Window
        Me.lblRangeUscita.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRangeUscita.Name = "lblRangeUscita"
        '
        'lblRangeUscitaLbl
        '
        resources.ApplyResources(Me.lblRangeUscitaLbl, "lblRangeUscitaLbl")
        Me.lblRangeUscitaLbl.Name = "lblRangeUscitaLbl"
        '
        'lblRangeIngresso
        '
        resources.ApplyResources(Me.lblRangeIngresso, "lblRangeIngresso")
        Me.lblRangeIngresso.BackColor = System.Drawing.SystemColors.Window
        Me.lblRangeIngresso.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRangeIngresso.Name = "lblRangeIngresso"
        '
        'lblRangeIngressoLbl
        '
        resources.ApplyResources(Me.lblRangeIngressoLbl, "lblRangeIngressoLbl")
        Me.lblRangeIngressoLbl.Name = "lblRangeIngressoLbl"
        '
        'lblMode
        '
        resources.ApplyResources(Me.lblMode, "lblMode")
        Me.lblMode.BackColor = System.Drawing.SystemColors.Window
        Me.lblMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMode.Name = "lblMode"
        '
        'lblModeLbl
        '
        resources.ApplyResources(Me.lblModeLbl, "lblModeLbl")
        Me.lblModeLbl.Name = "lblModeLbl"
        '
        'ctlZDAQPID_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbImpostazioni)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlRes)
        Me.Controls.Add(Me.pnlTC)
        Me.Controls.Add(Me.gbErrori)
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZDAQPID_Test"
        Me.gbIngressi.ResumeLayout(False)
        CType(Me.txtOutManual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbErrori.ResumeLayout(False)
        Me.pnlTC.ResumeLayout(False)
        Me.pnlRes.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.gbImpostazioni.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblRTDUdm As System.Windows.Forms.Label
    Friend WithEvents lblRTDOUdm As System.Windows.Forms.Label
    Friend WithEvents lblmALbl As System.Windows.Forms.Label
    Friend WithEvents lblRTDLbl As System.Windows.Forms.Label
    Friend WithEvents lblRTDOLbl As System.Windows.Forms.Label
    Friend WithEvents lblTCTUdm As System.Windows.Forms.Label
    Friend WithEvents lblCJUdm As System.Windows.Forms.Label
    Friend WithEvents lblTCUdm As System.Windows.Forms.Label
    Friend WithEvents lblmA As System.Windows.Forms.Label
    Friend WithEvents lblTCTLbl As System.Windows.Forms.Label
    Friend WithEvents lblTCT As System.Windows.Forms.Label
    Friend WithEvents lblRTD As System.Windows.Forms.Label
    Friend WithEvents lblRTDO As System.Windows.Forms.Label
    Friend WithEvents lblCJLbl As System.Windows.Forms.Label
    Friend WithEvents lblTCLbl As System.Windows.Forms.Label
    Friend WithEvents lblCJ As System.Windows.Forms.Label
    Friend WithEvents lblTC As System.Windows.Forms.Label
    Friend WithEvents gbErrori As System.Windows.Forms.GroupBox
    Friend WithEvents lblErrore5 As System.Windows.Forms.Label
    Friend WithEvents ledErrore5 As ZNET.Controlli.Led
    Friend WithEvents lblErrore2 As System.Windows.Forms.Label
    Friend WithEvents ledErrore2 As ZNET.Controlli.Led
    Friend WithEvents lblErrore1 As System.Windows.Forms.Label
    Friend WithEvents ledErrore1 As ZNET.Controlli.Led
    Friend WithEvents lblErrore3 As System.Windows.Forms.Label
    Friend WithEvents ledErrore3 As ZNET.Controlli.Led
    Friend WithEvents lblErrore4 As System.Windows.Forms.Label
    Friend WithEvents ledErrore4 As ZNET.Controlli.Led
    Friend WithEvents ledErrore0 As ZNET.Controlli.Led
    Friend WithEvents lblVUdm As System.Windows.Forms.Label
    Friend WithEvents lblVLbl As System.Windows.Forms.Label
    Friend WithEvents lblV As System.Windows.Forms.Label
    Friend WithEvents lblRTD3Udm As System.Windows.Forms.Label
    Friend WithEvents lblRTD3lbl As System.Windows.Forms.Label
    Friend WithEvents lblRTD3 As System.Windows.Forms.Label
    Friend WithEvents lblRTD4Udm As System.Windows.Forms.Label
    Friend WithEvents lblRTD4Lbl As System.Windows.Forms.Label
    Friend WithEvents lblRTD4 As System.Windows.Forms.Label
    Friend WithEvents lblOUTUdm As System.Windows.Forms.Label
    Friend WithEvents lblPVUdm As System.Windows.Forms.Label
    Friend WithEvents lblPOTUdm As System.Windows.Forms.Label
    Friend WithEvents lblOUTLbl As System.Windows.Forms.Label
    Friend WithEvents lblOUT As System.Windows.Forms.Label
    Friend WithEvents lblPVLbl As System.Windows.Forms.Label
    Friend WithEvents lblPOTLbo As System.Windows.Forms.Label
    Friend WithEvents lblPV As System.Windows.Forms.Label
    Friend WithEvents lblPOT As System.Windows.Forms.Label
    Friend WithEvents lblInPercentUdm As System.Windows.Forms.Label
    Friend WithEvents lblInPercent As System.Windows.Forms.Label
    Friend WithEvents lblOUT_FUdm As System.Windows.Forms.Label
    Friend WithEvents lblPV_FUdm As System.Windows.Forms.Label
    Friend WithEvents lblOUT_FLbl As System.Windows.Forms.Label
    Friend WithEvents lblOUT_F As System.Windows.Forms.Label
    Friend WithEvents lblPV_FLbl As System.Windows.Forms.Label
    Friend WithEvents lblPV_F As System.Windows.Forms.Label
    Friend WithEvents lblOutManualUdm As System.Windows.Forms.Label
    Friend WithEvents txtOutManual As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOutManualLbl As System.Windows.Forms.Label
    Friend WithEvents lblErrore0 As System.Windows.Forms.Label
    Friend WithEvents pnlTC As System.Windows.Forms.Panel
    Friend WithEvents pnlRes As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents gbImpostazioni As System.Windows.Forms.GroupBox
    Friend WithEvents lblModeLbl As System.Windows.Forms.Label
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents lblRangeUscita As System.Windows.Forms.Label
    Friend WithEvents lblRangeUscitaLbl As System.Windows.Forms.Label
    Friend WithEvents lblRangeIngresso As System.Windows.Forms.Label
    Friend WithEvents lblRangeIngressoLbl As System.Windows.Forms.Label
    Friend WithEvents lblLimiteUscita As System.Windows.Forms.Label
    Friend WithEvents lblLimiteUscitaLbl As System.Windows.Forms.Label

End Class
End Namespace
