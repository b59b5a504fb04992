<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlS203TAD_Test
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlS203TAD_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox()
        Me.ps = New Landador.Controlli.ProgressSpinning()
        Me.btnResetEnergia = New System.Windows.Forms.Button()
        Me.gbIngressi = New System.Windows.Forms.GroupBox()
        Me.lblCorrenteInsuff = New System.Windows.Forms.Label()
        Me.ledIb = New Led()
        Me.ledIa = New Led()
        Me.ledIc = New Led()
        Me.lblTensioneInsuff = New System.Windows.Forms.Label()
        Me.lblUdmFrequenza = New System.Windows.Forms.Label()
        Me.lblFrequenza = New System.Windows.Forms.Label()
        Me.lblFrequenzaM = New System.Windows.Forms.Label()
        Me.ledVb = New Led()
        Me.ledVa = New Led()
        Me.ledVc = New Led()
        Me.lblUdmNegEnergy = New System.Windows.Forms.Label()
        Me.lblNegEnergy = New System.Windows.Forms.Label()
        Me.lblEnergiaNegM = New System.Windows.Forms.Label()
        Me.lblEnergiaNegC = New System.Windows.Forms.Label()
        Me.lblEnergiaNegB = New System.Windows.Forms.Label()
        Me.lblEnergiaNegA = New System.Windows.Forms.Label()
        Me.lblUdmPosEnergy = New System.Windows.Forms.Label()
        Me.lblPosEnergy = New System.Windows.Forms.Label()
        Me.lblUdmCosPhi = New System.Windows.Forms.Label()
        Me.lblCosPhi = New System.Windows.Forms.Label()
        Me.lblEnergiaPosM = New System.Windows.Forms.Label()
        Me.lblEnergiaPosC = New System.Windows.Forms.Label()
        Me.lblEnergiaPosB = New System.Windows.Forms.Label()
        Me.lblEnergiaPosA = New System.Windows.Forms.Label()
        Me.lblUdmPAPP = New System.Windows.Forms.Label()
        Me.lblMisPAm = New System.Windows.Forms.Label()
        Me.lblCosFiM = New System.Windows.Forms.Label()
        Me.lblCosFiC = New System.Windows.Forms.Label()
        Me.lblCosFiB = New System.Windows.Forms.Label()
        Me.lblCosFiA = New System.Windows.Forms.Label()
        Me.lblMisPAc = New System.Windows.Forms.Label()
        Me.lblMisPAb = New System.Windows.Forms.Label()
        Me.lblMisPAa = New System.Windows.Forms.Label()
        Me.lblPAPP = New System.Windows.Forms.Label()
        Me.lblUdmPREATT = New System.Windows.Forms.Label()
        Me.lblMisPRm = New System.Windows.Forms.Label()
        Me.lblMisPRc = New System.Windows.Forms.Label()
        Me.lblMisPRb = New System.Windows.Forms.Label()
        Me.lblPREATT = New System.Windows.Forms.Label()
        Me.lblUdmPATT = New System.Windows.Forms.Label()
        Me.lblMisPRa = New System.Windows.Forms.Label()
        Me.lblMisPm = New System.Windows.Forms.Label()
        Me.lblMisPc = New System.Windows.Forms.Label()
        Me.lblMisPb = New System.Windows.Forms.Label()
        Me.lblMisPa = New System.Windows.Forms.Label()
        Me.lblPATT = New System.Windows.Forms.Label()
        Me.lblUdmIRMS = New System.Windows.Forms.Label()
        Me.lblUdmVRMS = New System.Windows.Forms.Label()
        Me.lblIRMS = New System.Windows.Forms.Label()
        Me.lblVRMS = New System.Windows.Forms.Label()
        Me.lblMisIm = New System.Windows.Forms.Label()
        Me.lblMisIc = New System.Windows.Forms.Label()
        Me.lblMisIb = New System.Windows.Forms.Label()
        Me.lblMisIa = New System.Windows.Forms.Label()
        Me.lblMisVm = New System.Windows.Forms.Label()
        Me.lblMisVc = New System.Windows.Forms.Label()
        Me.lblMisVb = New System.Windows.Forms.Label()
        Me.lblMisVa = New System.Windows.Forms.Label()
        Me.lblFaseC = New System.Windows.Forms.Label()
        Me.lblFaseB = New System.Windows.Forms.Label()
        Me.lblFaseA = New System.Windows.Forms.Label()
        Me.lblTrifase = New System.Windows.Forms.Label()
        Me.gbStato = New System.Windows.Forms.GroupBox()
        Me.ledCommError = New Led()
        Me.lblCommError = New System.Windows.Forms.Label()
        Me.lblFeramError = New System.Windows.Forms.Label()
        Me.ledFeramError = New Led()
        Me.lblGrandezzaUscitaLbl = New System.Windows.Forms.Label()
        Me.gbMisRitras = New System.Windows.Forms.GroupBox()
        Me.lblGrandezzaUscita = New System.Windows.Forms.Label()
        Me.gbCounterInit = New System.Windows.Forms.GroupBox()
        Me.txtEnergiaNegC = New System.Windows.Forms.NumericUpDown()
        Me.txtEnergiaNegB = New System.Windows.Forms.NumericUpDown()
        Me.txtEnergiaNegA = New System.Windows.Forms.NumericUpDown()
        Me.txtEnergiaPosC = New System.Windows.Forms.NumericUpDown()
        Me.txtEnergiaPosB = New System.Windows.Forms.NumericUpDown()
        Me.lblNegEnergy2 = New System.Windows.Forms.Label()
        Me.lblPosEnergy2 = New System.Windows.Forms.Label()
        Me.txtEnergiaPosA = New System.Windows.Forms.NumericUpDown()
        Me.lblFaseC2 = New System.Windows.Forms.Label()
        Me.lblFaseB2 = New System.Windows.Forms.Label()
        Me.lblFaseA2 = New System.Windows.Forms.Label()
        Me.gbIngressi.SuspendLayout()
        Me.gbStato.SuspendLayout()
        Me.gbMisRitras.SuspendLayout()
        Me.gbCounterInit.SuspendLayout()
        CType(Me.txtEnergiaNegC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEnergiaNegB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEnergiaNegA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEnergiaPosC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEnergiaPosB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEnergiaPosA, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ps.TransistionSegment = CType(5, Byte)
        '
        'btnResetEnergia
        '
        resources.ApplyResources(Me.btnResetEnergia, "btnResetEnergia")
        Me.btnResetEnergia.Name = "btnResetEnergia"
        '
        'gbIngressi
        '
        Me.gbIngressi.Controls.Add(Me.lblCorrenteInsuff)
        Me.gbIngressi.Controls.Add(Me.ledIb)
        Me.gbIngressi.Controls.Add(Me.ledIa)
        Me.gbIngressi.Controls.Add(Me.ledIc)
        Me.gbIngressi.Controls.Add(Me.lblTensioneInsuff)
        Me.gbIngressi.Controls.Add(Me.gbStato)
        Me.gbIngressi.Controls.Add(Me.lblUdmFrequenza)
        Me.gbIngressi.Controls.Add(Me.lblFrequenza)
        Me.gbIngressi.Controls.Add(Me.lblFrequenzaM)
        Me.gbIngressi.Controls.Add(Me.ledVb)
        Me.gbIngressi.Controls.Add(Me.ledVa)
        Me.gbIngressi.Controls.Add(Me.ledVc)
        Me.gbIngressi.Controls.Add(Me.lblUdmNegEnergy)
        Me.gbIngressi.Controls.Add(Me.lblNegEnergy)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaNegM)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaNegC)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaNegB)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaNegA)
        Me.gbIngressi.Controls.Add(Me.lblUdmPosEnergy)
        Me.gbIngressi.Controls.Add(Me.lblPosEnergy)
        Me.gbIngressi.Controls.Add(Me.lblUdmCosPhi)
        Me.gbIngressi.Controls.Add(Me.lblCosPhi)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaPosM)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaPosC)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaPosB)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaPosA)
        Me.gbIngressi.Controls.Add(Me.lblUdmPAPP)
        Me.gbIngressi.Controls.Add(Me.lblMisPAm)
        Me.gbIngressi.Controls.Add(Me.lblCosFiM)
        Me.gbIngressi.Controls.Add(Me.lblCosFiC)
        Me.gbIngressi.Controls.Add(Me.lblCosFiB)
        Me.gbIngressi.Controls.Add(Me.lblCosFiA)
        Me.gbIngressi.Controls.Add(Me.lblMisPAc)
        Me.gbIngressi.Controls.Add(Me.lblMisPAb)
        Me.gbIngressi.Controls.Add(Me.lblMisPAa)
        Me.gbIngressi.Controls.Add(Me.lblPAPP)
        Me.gbIngressi.Controls.Add(Me.lblUdmPREATT)
        Me.gbIngressi.Controls.Add(Me.lblMisPRm)
        Me.gbIngressi.Controls.Add(Me.lblMisPRc)
        Me.gbIngressi.Controls.Add(Me.lblMisPRb)
        Me.gbIngressi.Controls.Add(Me.lblPREATT)
        Me.gbIngressi.Controls.Add(Me.lblUdmPATT)
        Me.gbIngressi.Controls.Add(Me.lblMisPRa)
        Me.gbIngressi.Controls.Add(Me.lblMisPm)
        Me.gbIngressi.Controls.Add(Me.lblMisPc)
        Me.gbIngressi.Controls.Add(Me.lblMisPb)
        Me.gbIngressi.Controls.Add(Me.lblMisPa)
        Me.gbIngressi.Controls.Add(Me.lblPATT)
        Me.gbIngressi.Controls.Add(Me.lblUdmIRMS)
        Me.gbIngressi.Controls.Add(Me.lblUdmVRMS)
        Me.gbIngressi.Controls.Add(Me.lblIRMS)
        Me.gbIngressi.Controls.Add(Me.lblVRMS)
        Me.gbIngressi.Controls.Add(Me.lblMisIm)
        Me.gbIngressi.Controls.Add(Me.lblMisIc)
        Me.gbIngressi.Controls.Add(Me.lblMisIb)
        Me.gbIngressi.Controls.Add(Me.lblMisIa)
        Me.gbIngressi.Controls.Add(Me.lblMisVm)
        Me.gbIngressi.Controls.Add(Me.lblMisVc)
        Me.gbIngressi.Controls.Add(Me.lblMisVb)
        Me.gbIngressi.Controls.Add(Me.lblMisVa)
        Me.gbIngressi.Controls.Add(Me.lblFaseC)
        Me.gbIngressi.Controls.Add(Me.lblFaseB)
        Me.gbIngressi.Controls.Add(Me.lblFaseA)
        Me.gbIngressi.Controls.Add(Me.lblTrifase)
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
        '
        'lblCorrenteInsuff
        '
        resources.ApplyResources(Me.lblCorrenteInsuff, "lblCorrenteInsuff")
        Me.lblCorrenteInsuff.Name = "lblCorrenteInsuff"
        '
        'ledIb
        '
        resources.ApplyResources(Me.ledIb, "ledIb")
        Me.ledIb.Name = "ledIb"
        '
        'ledIa
        '
        resources.ApplyResources(Me.ledIa, "ledIa")
        Me.ledIa.Name = "ledIa"
        '
        'ledIc
        '
        resources.ApplyResources(Me.ledIc, "ledIc")
        Me.ledIc.Name = "ledIc"
        '
        'lblTensioneInsuff
        '
        resources.ApplyResources(Me.lblTensioneInsuff, "lblTensioneInsuff")
        Me.lblTensioneInsuff.Name = "lblTensioneInsuff"
        '
        'lblUdmFrequenza
        '
        resources.ApplyResources(Me.lblUdmFrequenza, "lblUdmFrequenza")
        Me.lblUdmFrequenza.Name = "lblUdmFrequenza"
        '
        'lblFrequenza
        '
        resources.ApplyResources(Me.lblFrequenza, "lblFrequenza")
        Me.lblFrequenza.Name = "lblFrequenza"
        '
        'lblFrequenzaM
        '
        Me.lblFrequenzaM.BackColor = System.Drawing.SystemColors.Window
        Me.lblFrequenzaM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblFrequenzaM, "lblFrequenzaM")
        Me.lblFrequenzaM.Name = "lblFrequenzaM"
        '
        'ledVb
        '
        resources.ApplyResources(Me.ledVb, "ledVb")
        Me.ledVb.Name = "ledVb"
        '
        'ledVa
        '
        resources.ApplyResources(Me.ledVa, "ledVa")
        Me.ledVa.Name = "ledVa"
        '
        'ledVc
        '
        resources.ApplyResources(Me.ledVc, "ledVc")
        Me.ledVc.Name = "ledVc"
        '
        'lblUdmNegEnergy
        '
        resources.ApplyResources(Me.lblUdmNegEnergy, "lblUdmNegEnergy")
        Me.lblUdmNegEnergy.Name = "lblUdmNegEnergy"
        '
        'lblNegEnergy
        '
        resources.ApplyResources(Me.lblNegEnergy, "lblNegEnergy")
        Me.lblNegEnergy.Name = "lblNegEnergy"
        '
        'lblEnergiaNegM
        '
        Me.lblEnergiaNegM.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaNegM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaNegM, "lblEnergiaNegM")
        Me.lblEnergiaNegM.Name = "lblEnergiaNegM"
        '
        'lblEnergiaNegC
        '
        Me.lblEnergiaNegC.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaNegC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaNegC, "lblEnergiaNegC")
        Me.lblEnergiaNegC.Name = "lblEnergiaNegC"
        '
        'lblEnergiaNegB
        '
        Me.lblEnergiaNegB.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaNegB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaNegB, "lblEnergiaNegB")
        Me.lblEnergiaNegB.Name = "lblEnergiaNegB"
        '
        'lblEnergiaNegA
        '
        Me.lblEnergiaNegA.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaNegA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaNegA, "lblEnergiaNegA")
        Me.lblEnergiaNegA.Name = "lblEnergiaNegA"
        '
        'lblUdmPosEnergy
        '
        resources.ApplyResources(Me.lblUdmPosEnergy, "lblUdmPosEnergy")
        Me.lblUdmPosEnergy.Name = "lblUdmPosEnergy"
        '
        'lblPosEnergy
        '
        resources.ApplyResources(Me.lblPosEnergy, "lblPosEnergy")
        Me.lblPosEnergy.Name = "lblPosEnergy"
        '
        'lblUdmCosPhi
        '
        resources.ApplyResources(Me.lblUdmCosPhi, "lblUdmCosPhi")
        Me.lblUdmCosPhi.Name = "lblUdmCosPhi"
        '
        'lblCosPhi
        '
        resources.ApplyResources(Me.lblCosPhi, "lblCosPhi")
        Me.lblCosPhi.Name = "lblCosPhi"
        '
        'lblEnergiaPosM
        '
        Me.lblEnergiaPosM.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaPosM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaPosM, "lblEnergiaPosM")
        Me.lblEnergiaPosM.Name = "lblEnergiaPosM"
        '
        'lblEnergiaPosC
        '
        Me.lblEnergiaPosC.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaPosC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaPosC, "lblEnergiaPosC")
        Me.lblEnergiaPosC.Name = "lblEnergiaPosC"
        '
        'lblEnergiaPosB
        '
        Me.lblEnergiaPosB.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaPosB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaPosB, "lblEnergiaPosB")
        Me.lblEnergiaPosB.Name = "lblEnergiaPosB"
        '
        'lblEnergiaPosA
        '
        Me.lblEnergiaPosA.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaPosA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaPosA, "lblEnergiaPosA")
        Me.lblEnergiaPosA.Name = "lblEnergiaPosA"
        '
        'lblUdmPAPP
        '
        resources.ApplyResources(Me.lblUdmPAPP, "lblUdmPAPP")
        Me.lblUdmPAPP.Name = "lblUdmPAPP"
        '
        'lblMisPAm
        '
        Me.lblMisPAm.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisPAm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisPAm, "lblMisPAm")
        Me.lblMisPAm.Name = "lblMisPAm"
        '
        'lblCosFiM
        '
        Me.lblCosFiM.BackColor = System.Drawing.SystemColors.Window
        Me.lblCosFiM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblCosFiM, "lblCosFiM")
        Me.lblCosFiM.Name = "lblCosFiM"
        '
        'lblCosFiC
        '
        Me.lblCosFiC.BackColor = System.Drawing.SystemColors.Window
        Me.lblCosFiC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblCosFiC, "lblCosFiC")
        Me.lblCosFiC.Name = "lblCosFiC"
        '
        'lblCosFiB
        '
        Me.lblCosFiB.BackColor = System.Drawing.SystemColors.Window
        Me.lblCosFiB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblCosFiB, "lblCosFiB")
        Me.lblCosFiB.Name = "lblCosFiB"
        '
        'lblCosFiA
        '
        Me.lblCosFiA.BackColor = System.Drawing.SystemColors.Window
        Me.lblCosFiA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblCosFiA, "lblCosFiA")
        Me.lblCosFiA.Name = "lblCosFiA"
        '
        'lblMisPAc
        '
        Me.lblMisPAc.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisPAc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisPAc, "lblMisPAc")
        Me.lblMisPAc.Name = "lblMisPAc"
        '
        'lblMisPAb
        '
        Me.lblMisPAb.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisPAb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisPAb, "lblMisPAb")
        Me.lblMisPAb.Name = "lblMisPAb"
        '
        'lblMisPAa
        '
        Me.lblMisPAa.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisPAa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisPAa, "lblMisPAa")
        Me.lblMisPAa.Name = "lblMisPAa"
        '
        'lblPAPP
        '
        resources.ApplyResources(Me.lblPAPP, "lblPAPP")
        Me.lblPAPP.Name = "lblPAPP"
        '
        'lblUdmPREATT
        '
        resources.ApplyResources(Me.lblUdmPREATT, "lblUdmPREATT")
        Me.lblUdmPREATT.Name = "lblUdmPREATT"
        '
        'lblMisPRm
        '
        Me.lblMisPRm.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisPRm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisPRm, "lblMisPRm")
        Me.lblMisPRm.Name = "lblMisPRm"
        '
        'lblMisPRc
        '
        Me.lblMisPRc.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisPRc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisPRc, "lblMisPRc")
        Me.lblMisPRc.Name = "lblMisPRc"
        '
        'lblMisPRb
        '
        Me.lblMisPRb.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisPRb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisPRb, "lblMisPRb")
        Me.lblMisPRb.Name = "lblMisPRb"
        '
        'lblPREATT
        '
        resources.ApplyResources(Me.lblPREATT, "lblPREATT")
        Me.lblPREATT.Name = "lblPREATT"
        '
        'lblUdmPATT
        '
        resources.ApplyResources(Me.lblUdmPATT, "lblUdmPATT")
        Me.lblUdmPATT.Name = "lblUdmPATT"
        '
        'lblMisPRa
        '
        Me.lblMisPRa.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisPRa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisPRa, "lblMisPRa")
        Me.lblMisPRa.Name = "lblMisPRa"
        '
        'lblMisPm
        '
        Me.lblMisPm.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisPm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisPm, "lblMisPm")
        Me.lblMisPm.Name = "lblMisPm"
        '
        'lblMisPc
        '
        Me.lblMisPc.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisPc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisPc, "lblMisPc")
        Me.lblMisPc.Name = "lblMisPc"
        '
        'lblMisPb
        '
        Me.lblMisPb.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisPb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisPb, "lblMisPb")
        Me.lblMisPb.Name = "lblMisPb"
        '
        'lblMisPa
        '
        Me.lblMisPa.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisPa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisPa, "lblMisPa")
        Me.lblMisPa.Name = "lblMisPa"
        '
        'lblPATT
        '
        resources.ApplyResources(Me.lblPATT, "lblPATT")
        Me.lblPATT.Name = "lblPATT"
        '
        'lblUdmIRMS
        '
        resources.ApplyResources(Me.lblUdmIRMS, "lblUdmIRMS")
        Me.lblUdmIRMS.Name = "lblUdmIRMS"
        '
        'lblUdmVRMS
        '
        resources.ApplyResources(Me.lblUdmVRMS, "lblUdmVRMS")
        Me.lblUdmVRMS.Name = "lblUdmVRMS"
        '
        'lblIRMS
        '
        resources.ApplyResources(Me.lblIRMS, "lblIRMS")
        Me.lblIRMS.Name = "lblIRMS"
        '
        'lblVRMS
        '
        resources.ApplyResources(Me.lblVRMS, "lblVRMS")
        Me.lblVRMS.Name = "lblVRMS"
        '
        'lblMisIm
        '
        Me.lblMisIm.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisIm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisIm, "lblMisIm")
        Me.lblMisIm.Name = "lblMisIm"
        '
        'lblMisIc
        '
        Me.lblMisIc.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisIc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisIc, "lblMisIc")
        Me.lblMisIc.Name = "lblMisIc"
        '
        'lblMisIb
        '
        Me.lblMisIb.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisIb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisIb, "lblMisIb")
        Me.lblMisIb.Name = "lblMisIb"
        '
        'lblMisIa
        '
        Me.lblMisIa.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisIa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisIa, "lblMisIa")
        Me.lblMisIa.Name = "lblMisIa"
        '
        'lblMisVm
        '
        Me.lblMisVm.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisVm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisVm, "lblMisVm")
        Me.lblMisVm.Name = "lblMisVm"
        '
        'lblMisVc
        '
        Me.lblMisVc.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisVc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisVc, "lblMisVc")
        Me.lblMisVc.Name = "lblMisVc"
        '
        'lblMisVb
        '
        Me.lblMisVb.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisVb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisVb, "lblMisVb")
        Me.lblMisVb.Name = "lblMisVb"
        '
        'lblMisVa
        '
        Me.lblMisVa.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisVa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisVa, "lblMisVa")
        Me.lblMisVa.Name = "lblMisVa"
        '
        'lblFaseC
        '
        resources.ApplyResources(Me.lblFaseC, "lblFaseC")
        Me.lblFaseC.Name = "lblFaseC"
        '
        'lblFaseB
        '
        resources.ApplyResources(Me.lblFaseB, "lblFaseB")
        Me.lblFaseB.Name = "lblFaseB"
        '
        'lblFaseA
        '
        resources.ApplyResources(Me.lblFaseA, "lblFaseA")
        Me.lblFaseA.Name = "lblFaseA"
        '
        'lblTrifase
        '
        resources.ApplyResources(Me.lblTrifase, "lblTrifase")
        Me.lblTrifase.Name = "lblTrifase"
        '
        'gbStato
        '
        Me.gbStato.Controls.Add(Me.ledCommError)
        Me.gbStato.Controls.Add(Me.lblCommError)
        Me.gbStato.Controls.Add(Me.lblFeramError)
        Me.gbStato.Controls.Add(Me.ledFeramError)
        resources.ApplyResources(Me.gbStato, "gbStato")
        Me.gbStato.Name = "gbStato"
        Me.gbStato.TabStop = False
        '
        'ledCommError
        '
        resources.ApplyResources(Me.ledCommError, "ledCommError")
        Me.ledCommError.Name = "ledCommError"
        '
        'lblCommError
        '
        resources.ApplyResources(Me.lblCommError, "lblCommError")
        Me.lblCommError.Name = "lblCommError"
        '
        'lblFeramError
        '
        resources.ApplyResources(Me.lblFeramError, "lblFeramError")
        Me.lblFeramError.Name = "lblFeramError"
        '
        'ledFeramError
        '
        resources.ApplyResources(Me.ledFeramError, "ledFeramError")
        Me.ledFeramError.Name = "ledFeramError"
        '
        'lblGrandezzaUscitaLbl
        '
        resources.ApplyResources(Me.lblGrandezzaUscitaLbl, "lblGrandezzaUscitaLbl")
        Me.lblGrandezzaUscitaLbl.Name = "lblGrandezzaUscitaLbl"
        '
        'gbMisRitras
        '
        Me.gbMisRitras.Controls.Add(Me.lblGrandezzaUscita)
        Me.gbMisRitras.Controls.Add(Me.lblGrandezzaUscitaLbl)
        resources.ApplyResources(Me.gbMisRitras, "gbMisRitras")
        Me.gbMisRitras.Name = "gbMisRitras"
        Me.gbMisRitras.TabStop = False
        '
        'lblGrandezzaUscita
        '
        Me.lblGrandezzaUscita.BackColor = System.Drawing.SystemColors.Window
        Me.lblGrandezzaUscita.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblGrandezzaUscita, "lblGrandezzaUscita")
        Me.lblGrandezzaUscita.Name = "lblGrandezzaUscita"
        '
        'gbCounterInit
        '
        Me.gbCounterInit.Controls.Add(Me.txtEnergiaNegC)
        Me.gbCounterInit.Controls.Add(Me.txtEnergiaNegB)
        Me.gbCounterInit.Controls.Add(Me.txtEnergiaNegA)
        Me.gbCounterInit.Controls.Add(Me.txtEnergiaPosC)
        Me.gbCounterInit.Controls.Add(Me.txtEnergiaPosB)
        Me.gbCounterInit.Controls.Add(Me.lblNegEnergy2)
        Me.gbCounterInit.Controls.Add(Me.lblPosEnergy2)
        Me.gbCounterInit.Controls.Add(Me.txtEnergiaPosA)
        Me.gbCounterInit.Controls.Add(Me.lblFaseC2)
        Me.gbCounterInit.Controls.Add(Me.lblFaseB2)
        Me.gbCounterInit.Controls.Add(Me.lblFaseA2)
        resources.ApplyResources(Me.gbCounterInit, "gbCounterInit")
        Me.gbCounterInit.Name = "gbCounterInit"
        Me.gbCounterInit.TabStop = False
        '
        'txtEnergiaNegC
        '
        resources.ApplyResources(Me.txtEnergiaNegC, "txtEnergiaNegC")
        Me.txtEnergiaNegC.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtEnergiaNegC.Name = "txtEnergiaNegC"
        '
        'txtEnergiaNegB
        '
        resources.ApplyResources(Me.txtEnergiaNegB, "txtEnergiaNegB")
        Me.txtEnergiaNegB.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtEnergiaNegB.Name = "txtEnergiaNegB"
        '
        'txtEnergiaNegA
        '
        resources.ApplyResources(Me.txtEnergiaNegA, "txtEnergiaNegA")
        Me.txtEnergiaNegA.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtEnergiaNegA.Name = "txtEnergiaNegA"
        '
        'txtEnergiaPosC
        '
        resources.ApplyResources(Me.txtEnergiaPosC, "txtEnergiaPosC")
        Me.txtEnergiaPosC.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtEnergiaPosC.Name = "txtEnergiaPosC"
        '
        'txtEnergiaPosB
        '
        resources.ApplyResources(Me.txtEnergiaPosB, "txtEnergiaPosB")
        Me.txtEnergiaPosB.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtEnergiaPosB.Name = "txtEnergiaPosB"
        '
        'lblNegEnergy2
        '
        resources.ApplyResources(Me.lblNegEnergy2, "lblNegEnergy2")
        Me.lblNegEnergy2.Name = "lblNegEnergy2"
        '
        'lblPosEnergy2
        '
        resources.ApplyResources(Me.lblPosEnergy2, "lblPosEnergy2")
        Me.lblPosEnergy2.Name = "lblPosEnergy2"
        '
        'txtEnergiaPosA
        '
        resources.ApplyResources(Me.txtEnergiaPosA, "txtEnergiaPosA")
        Me.txtEnergiaPosA.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtEnergiaPosA.Name = "txtEnergiaPosA"
        '
        'lblFaseC2
        '
        resources.ApplyResources(Me.lblFaseC2, "lblFaseC2")
        Me.lblFaseC2.Name = "lblFaseC2"
        '
        'lblFaseB2
        '
        resources.ApplyResources(Me.lblFaseB2, "lblFaseB2")
        Me.lblFaseB2.Name = "lblFaseB2"
        '
        'lblFaseA2
        '
        resources.ApplyResources(Me.lblFaseA2, "lblFaseA2")
        Me.lblFaseA2.Name = "lblFaseA2"
        '
        'ctlS203TAD_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbCounterInit)
        Me.Controls.Add(Me.gbMisRitras)
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.btnResetEnergia)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlS203TAD_Test"
        Me.gbIngressi.ResumeLayout(False)
        Me.gbStato.ResumeLayout(False)
        Me.gbMisRitras.ResumeLayout(False)
        Me.gbCounterInit.ResumeLayout(False)
        CType(Me.txtEnergiaNegC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEnergiaNegB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEnergiaNegA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEnergiaPosC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEnergiaPosB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEnergiaPosA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Protected WithEvents btnResetEnergia As System.Windows.Forms.Button
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents gbStato As System.Windows.Forms.GroupBox
    Friend WithEvents ledCommError As ZNET.Led
    Friend WithEvents lblCommError As System.Windows.Forms.Label
    Friend WithEvents ledVa As ZNET.Led
    Friend WithEvents ledVb As ZNET.Led
    Friend WithEvents lblFeramError As System.Windows.Forms.Label
    Friend WithEvents ledFeramError As ZNET.Led
    Friend WithEvents ledVc As ZNET.Led
    Friend WithEvents lblMisPAa As System.Windows.Forms.Label
    Friend WithEvents lblMisPAb As System.Windows.Forms.Label
    Friend WithEvents lblMisPAc As System.Windows.Forms.Label
    Friend WithEvents lblMisPAm As System.Windows.Forms.Label
    Friend WithEvents lblMisIa As System.Windows.Forms.Label
    Friend WithEvents lblMisIb As System.Windows.Forms.Label
    Friend WithEvents lblMisIc As System.Windows.Forms.Label
    Friend WithEvents lblMisIm As System.Windows.Forms.Label
    Friend WithEvents lblEnergiaPosA As System.Windows.Forms.Label
    Friend WithEvents lblEnergiaPosB As System.Windows.Forms.Label
    Friend WithEvents lblEnergiaPosC As System.Windows.Forms.Label
    Friend WithEvents lblEnergiaPosM As System.Windows.Forms.Label
    Friend WithEvents lblCosFiA As System.Windows.Forms.Label
    Friend WithEvents lblCosFiB As System.Windows.Forms.Label
    Friend WithEvents lblCosFiC As System.Windows.Forms.Label
    Friend WithEvents lblCosFiM As System.Windows.Forms.Label
    Friend WithEvents lblMisPRa As System.Windows.Forms.Label
    Friend WithEvents lblMisPRb As System.Windows.Forms.Label
    Friend WithEvents lblMisPRc As System.Windows.Forms.Label
    Friend WithEvents lblMisPRm As System.Windows.Forms.Label
    Friend WithEvents lblMisPa As System.Windows.Forms.Label
    Friend WithEvents lblMisPb As System.Windows.Forms.Label
    Friend WithEvents lblMisPc As System.Windows.Forms.Label
    Friend WithEvents lblMisPm As System.Windows.Forms.Label
    Friend WithEvents lblMisVa As System.Windows.Forms.Label
    Friend WithEvents lblMisVb As System.Windows.Forms.Label
    Friend WithEvents lblMisVc As System.Windows.Forms.Label
    Friend WithEvents lblMisVm As System.Windows.Forms.Label
    Friend WithEvents lblUdmIRMS As System.Windows.Forms.Label
    Friend WithEvents lblUdmVRMS As System.Windows.Forms.Label
    Friend WithEvents lblIRMS As System.Windows.Forms.Label
    Friend WithEvents lblVRMS As System.Windows.Forms.Label
    Friend WithEvents lblFaseC As System.Windows.Forms.Label
    Friend WithEvents lblFaseB As System.Windows.Forms.Label
    Friend WithEvents lblFaseA As System.Windows.Forms.Label
    Friend WithEvents lblTrifase As System.Windows.Forms.Label
    Friend WithEvents lblUdmPATT As System.Windows.Forms.Label
    Friend WithEvents lblPATT As System.Windows.Forms.Label
    Friend WithEvents lblUdmPREATT As System.Windows.Forms.Label
    Friend WithEvents lblPREATT As System.Windows.Forms.Label
    Friend WithEvents lblUdmPAPP As System.Windows.Forms.Label
    Friend WithEvents lblPAPP As System.Windows.Forms.Label
    Friend WithEvents lblUdmCosPhi As System.Windows.Forms.Label
    Friend WithEvents lblCosPhi As System.Windows.Forms.Label
    Friend WithEvents lblUdmPosEnergy As System.Windows.Forms.Label
    Friend WithEvents lblPosEnergy As System.Windows.Forms.Label
    Friend WithEvents lblUdmNegEnergy As System.Windows.Forms.Label
    Friend WithEvents lblNegEnergy As System.Windows.Forms.Label
    Friend WithEvents lblEnergiaNegM As System.Windows.Forms.Label
    Friend WithEvents lblEnergiaNegC As System.Windows.Forms.Label
    Friend WithEvents lblEnergiaNegB As System.Windows.Forms.Label
    Friend WithEvents lblEnergiaNegA As System.Windows.Forms.Label
    Friend WithEvents lblUdmFrequenza As System.Windows.Forms.Label
    Friend WithEvents lblFrequenza As System.Windows.Forms.Label
    Friend WithEvents lblFrequenzaM As System.Windows.Forms.Label
    Friend WithEvents lblTensioneInsuff As System.Windows.Forms.Label
    Friend WithEvents lblCorrenteInsuff As System.Windows.Forms.Label
    Friend WithEvents ledIb As ZNET.Led
    Friend WithEvents ledIa As ZNET.Led
    Friend WithEvents ledIc As ZNET.Led
    Friend WithEvents lblGrandezzaUscitaLbl As System.Windows.Forms.Label
    Friend WithEvents gbMisRitras As System.Windows.Forms.GroupBox
    Friend WithEvents lblGrandezzaUscita As System.Windows.Forms.Label
    Friend WithEvents gbCounterInit As System.Windows.Forms.GroupBox
    Friend WithEvents lblFaseC2 As System.Windows.Forms.Label
    Friend WithEvents lblFaseB2 As System.Windows.Forms.Label
    Friend WithEvents lblFaseA2 As System.Windows.Forms.Label
    Friend WithEvents lblNegEnergy2 As System.Windows.Forms.Label
    Friend WithEvents lblPosEnergy2 As System.Windows.Forms.Label
    Protected WithEvents txtEnergiaPosA As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtEnergiaNegC As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtEnergiaNegB As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtEnergiaNegA As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtEnergiaPosC As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtEnergiaPosB As System.Windows.Forms.NumericUpDown

End Class
