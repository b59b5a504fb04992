Namespace Moduli.Controlli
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlS203TAD_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox()
        Me.ps = New Landador.Controlli.ProgressSpinning()
        Me.btnResetEnergia = New System.Windows.Forms.Button()
        Me.gbIngressi = New System.Windows.Forms.GroupBox()
        Me.lblUdmReactiveNegEnergy = New System.Windows.Forms.Label()
        Me.lblReactiveNegEnergy = New System.Windows.Forms.Label()
        Me.lblEnergiaReactiveNegM = New System.Windows.Forms.Label()
        Me.lblEnergiaReactiveNegC = New System.Windows.Forms.Label()
        Me.lblEnergiaReactiveNegB = New System.Windows.Forms.Label()
        Me.lblEnergiaReactiveNegA = New System.Windows.Forms.Label()
        Me.lblUdmReactivePosEnergy = New System.Windows.Forms.Label()
        Me.lblReactivePosEnergy = New System.Windows.Forms.Label()
        Me.lblEnergiaReactivePosM = New System.Windows.Forms.Label()
        Me.lblEnergiaReactivePosC = New System.Windows.Forms.Label()
        Me.lblEnergiaReactivePosB = New System.Windows.Forms.Label()
        Me.lblEnergiaReactivePosA = New System.Windows.Forms.Label()
        Me.lblUdmFrequenza = New System.Windows.Forms.Label()
        Me.lblFrequenzaM = New System.Windows.Forms.Label()
        Me.gbStato = New System.Windows.Forms.GroupBox()
        Me.lblOrderPhaseOK = New System.Windows.Forms.Label()
        Me.lblCommError = New System.Windows.Forms.Label()
        Me.lblFeramError = New System.Windows.Forms.Label()
        Me.lblCorrenteInsuff = New System.Windows.Forms.Label()
        Me.lblTensioneInsuff = New System.Windows.Forms.Label()
        Me.lblFrequenza = New System.Windows.Forms.Label()
        Me.lblUdmActiveNegEnergy = New System.Windows.Forms.Label()
        Me.lblNegEnergy = New System.Windows.Forms.Label()
        Me.lblEnergiaActiveNegM = New System.Windows.Forms.Label()
        Me.lblEnergiaActiveNegC = New System.Windows.Forms.Label()
        Me.lblEnergiaActiveNegB = New System.Windows.Forms.Label()
        Me.lblEnergiaActiveNegA = New System.Windows.Forms.Label()
        Me.lblUdmActivePosEnergy = New System.Windows.Forms.Label()
        Me.lblPosEnergy = New System.Windows.Forms.Label()
        Me.lblUdmCosPhi = New System.Windows.Forms.Label()
        Me.lblCosPhi = New System.Windows.Forms.Label()
        Me.lblEnergiaActivePosM = New System.Windows.Forms.Label()
        Me.lblEnergiaActivePosC = New System.Windows.Forms.Label()
        Me.lblEnergiaActivePosB = New System.Windows.Forms.Label()
        Me.lblEnergiaActivePosA = New System.Windows.Forms.Label()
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
        Me.lblGrandezzaUscitaLbl = New System.Windows.Forms.Label()
        Me.gbMisRitras = New System.Windows.Forms.GroupBox()
        Me.lblOutputValueUdm = New System.Windows.Forms.Label()
        Me.lblOutputValueLbl = New System.Windows.Forms.Label()
        Me.lblOutputValue = New System.Windows.Forms.Label()
        Me.lblGrandezzaUscita = New System.Windows.Forms.Label()
        Me.gbCounterInit = New System.Windows.Forms.GroupBox()
        Me.lblEnergiaReactiveTotC = New System.Windows.Forms.Label()
        Me.lblEnergiaReactiveTotB = New System.Windows.Forms.Label()
        Me.lblEnergiaReactiveTotA = New System.Windows.Forms.Label()
        Me.lblEnergiaActiveTotC = New System.Windows.Forms.Label()
        Me.lblEnergiaActiveTotB = New System.Windows.Forms.Label()
        Me.lblEnergiaActiveTotA = New System.Windows.Forms.Label()
        Me.lblEnergiaTotaleReattiva = New System.Windows.Forms.Label()
        Me.txtEnergiaReactiveNegC = New System.Windows.Forms.NumericUpDown()
        Me.txtEnergiaReactiveNegB = New System.Windows.Forms.NumericUpDown()
        Me.lblEnergiaTotaleAttiva = New System.Windows.Forms.Label()
        Me.txtEnergiaReactiveNegA = New System.Windows.Forms.NumericUpDown()
        Me.lblNegEnergyReactive = New System.Windows.Forms.Label()
        Me.txtEnergiaReactivePosC = New System.Windows.Forms.NumericUpDown()
        Me.txtEnergiaReactivePosB = New System.Windows.Forms.NumericUpDown()
        Me.lblPosEnergyReactive = New System.Windows.Forms.Label()
        Me.txtEnergiaReactivePosA = New System.Windows.Forms.NumericUpDown()
        Me.txtEnergiaActiveNegC = New System.Windows.Forms.NumericUpDown()
        Me.txtEnergiaActiveNegB = New System.Windows.Forms.NumericUpDown()
        Me.txtEnergiaActiveNegA = New System.Windows.Forms.NumericUpDown()
        Me.txtEnergiaActivePosC = New System.Windows.Forms.NumericUpDown()
        Me.txtEnergiaActivePosB = New System.Windows.Forms.NumericUpDown()
        Me.lblNegEnergy2 = New System.Windows.Forms.Label()
        Me.lblPosEnergy2 = New System.Windows.Forms.Label()
        Me.txtEnergiaActivePosA = New System.Windows.Forms.NumericUpDown()
        Me.lblFaseC2 = New System.Windows.Forms.Label()
        Me.lblFaseB2 = New System.Windows.Forms.Label()
        Me.lblFaseA2 = New System.Windows.Forms.Label()
        Me.ledOrderPhaseOK = New ZNET.Controlli.Led()
        Me.ledCommError = New ZNET.Controlli.Led()
        Me.ledFeramError = New ZNET.Controlli.Led()
        Me.ledIb = New ZNET.Controlli.Led()
        Me.ledIa = New ZNET.Controlli.Led()
        Me.ledIc = New ZNET.Controlli.Led()
        Me.ledVb = New ZNET.Controlli.Led()
        Me.ledVa = New ZNET.Controlli.Led()
        Me.ledVc = New ZNET.Controlli.Led()
        Me.gbIngressi.SuspendLayout()
        Me.gbStato.SuspendLayout()
        Me.gbMisRitras.SuspendLayout()
        Me.gbCounterInit.SuspendLayout()
        CType(Me.txtEnergiaReactiveNegC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEnergiaReactiveNegB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEnergiaReactiveNegA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEnergiaReactivePosC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEnergiaReactivePosB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEnergiaReactivePosA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEnergiaActiveNegC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEnergiaActiveNegB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEnergiaActiveNegA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEnergiaActivePosC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEnergiaActivePosB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEnergiaActivePosA, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'btnResetEnergia
        '
        resources.ApplyResources(Me.btnResetEnergia, "btnResetEnergia")
        Me.btnResetEnergia.Name = "btnResetEnergia"
        '
        'gbIngressi
        '
        Me.gbIngressi.Controls.Add(Me.lblUdmReactiveNegEnergy)
        Me.gbIngressi.Controls.Add(Me.lblReactiveNegEnergy)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaReactiveNegM)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaReactiveNegC)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaReactiveNegB)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaReactiveNegA)
        Me.gbIngressi.Controls.Add(Me.lblUdmReactivePosEnergy)
        Me.gbIngressi.Controls.Add(Me.lblReactivePosEnergy)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaReactivePosM)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaReactivePosC)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaReactivePosB)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaReactivePosA)
        Me.gbIngressi.Controls.Add(Me.lblUdmFrequenza)
        Me.gbIngressi.Controls.Add(Me.lblFrequenzaM)
        Me.gbIngressi.Controls.Add(Me.gbStato)
        Me.gbIngressi.Controls.Add(Me.lblCorrenteInsuff)
        Me.gbIngressi.Controls.Add(Me.ledIb)
        Me.gbIngressi.Controls.Add(Me.ledIa)
        Me.gbIngressi.Controls.Add(Me.ledIc)
        Me.gbIngressi.Controls.Add(Me.lblTensioneInsuff)
        Me.gbIngressi.Controls.Add(Me.lblFrequenza)
        Me.gbIngressi.Controls.Add(Me.ledVb)
        Me.gbIngressi.Controls.Add(Me.ledVa)
        Me.gbIngressi.Controls.Add(Me.ledVc)
        Me.gbIngressi.Controls.Add(Me.lblUdmActiveNegEnergy)
        Me.gbIngressi.Controls.Add(Me.lblNegEnergy)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaActiveNegM)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaActiveNegC)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaActiveNegB)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaActiveNegA)
        Me.gbIngressi.Controls.Add(Me.lblUdmActivePosEnergy)
        Me.gbIngressi.Controls.Add(Me.lblPosEnergy)
        Me.gbIngressi.Controls.Add(Me.lblUdmCosPhi)
        Me.gbIngressi.Controls.Add(Me.lblCosPhi)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaActivePosM)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaActivePosC)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaActivePosB)
        Me.gbIngressi.Controls.Add(Me.lblEnergiaActivePosA)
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
        'lblUdmReactiveNegEnergy
        '
        resources.ApplyResources(Me.lblUdmReactiveNegEnergy, "lblUdmReactiveNegEnergy")
        Me.lblUdmReactiveNegEnergy.Name = "lblUdmReactiveNegEnergy"
        '
        'lblReactiveNegEnergy
        '
        resources.ApplyResources(Me.lblReactiveNegEnergy, "lblReactiveNegEnergy")
        Me.lblReactiveNegEnergy.Name = "lblReactiveNegEnergy"
        '
        'lblEnergiaReactiveNegM
        '
        Me.lblEnergiaReactiveNegM.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaReactiveNegM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaReactiveNegM, "lblEnergiaReactiveNegM")
        Me.lblEnergiaReactiveNegM.Name = "lblEnergiaReactiveNegM"
        '
        'lblEnergiaReactiveNegC
        '
        Me.lblEnergiaReactiveNegC.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaReactiveNegC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaReactiveNegC, "lblEnergiaReactiveNegC")
        Me.lblEnergiaReactiveNegC.Name = "lblEnergiaReactiveNegC"
        '
        'lblEnergiaReactiveNegB
        '
        Me.lblEnergiaReactiveNegB.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaReactiveNegB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaReactiveNegB, "lblEnergiaReactiveNegB")
        Me.lblEnergiaReactiveNegB.Name = "lblEnergiaReactiveNegB"
        '
        'lblEnergiaReactiveNegA
        '
        Me.lblEnergiaReactiveNegA.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaReactiveNegA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaReactiveNegA, "lblEnergiaReactiveNegA")
        Me.lblEnergiaReactiveNegA.Name = "lblEnergiaReactiveNegA"
        '
        'lblUdmReactivePosEnergy
        '
        resources.ApplyResources(Me.lblUdmReactivePosEnergy, "lblUdmReactivePosEnergy")
        Me.lblUdmReactivePosEnergy.Name = "lblUdmReactivePosEnergy"
        '
        'lblReactivePosEnergy
        '
        resources.ApplyResources(Me.lblReactivePosEnergy, "lblReactivePosEnergy")
        Me.lblReactivePosEnergy.Name = "lblReactivePosEnergy"
        '
        'lblEnergiaReactivePosM
        '
        Me.lblEnergiaReactivePosM.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaReactivePosM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaReactivePosM, "lblEnergiaReactivePosM")
        Me.lblEnergiaReactivePosM.Name = "lblEnergiaReactivePosM"
        '
        'lblEnergiaReactivePosC
        '
        Me.lblEnergiaReactivePosC.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaReactivePosC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaReactivePosC, "lblEnergiaReactivePosC")
        Me.lblEnergiaReactivePosC.Name = "lblEnergiaReactivePosC"
        '
        'lblEnergiaReactivePosB
        '
        Me.lblEnergiaReactivePosB.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaReactivePosB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaReactivePosB, "lblEnergiaReactivePosB")
        Me.lblEnergiaReactivePosB.Name = "lblEnergiaReactivePosB"
        '
        'lblEnergiaReactivePosA
        '
        Me.lblEnergiaReactivePosA.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaReactivePosA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaReactivePosA, "lblEnergiaReactivePosA")
        Me.lblEnergiaReactivePosA.Name = "lblEnergiaReactivePosA"
        '
        'lblUdmFrequenza
        '
        resources.ApplyResources(Me.lblUdmFrequenza, "lblUdmFrequenza")
        Me.lblUdmFrequenza.Name = "lblUdmFrequenza"
        '
        'lblFrequenzaM
        '
        Me.lblFrequenzaM.BackColor = System.Drawing.SystemColors.Window
        Me.lblFrequenzaM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblFrequenzaM, "lblFrequenzaM")
        Me.lblFrequenzaM.Name = "lblFrequenzaM"
        '
        'gbStato
        '
        Me.gbStato.Controls.Add(Me.lblOrderPhaseOK)
        Me.gbStato.Controls.Add(Me.ledOrderPhaseOK)
        Me.gbStato.Controls.Add(Me.ledCommError)
        Me.gbStato.Controls.Add(Me.lblCommError)
        Me.gbStato.Controls.Add(Me.lblFeramError)
        Me.gbStato.Controls.Add(Me.ledFeramError)
        resources.ApplyResources(Me.gbStato, "gbStato")
        Me.gbStato.Name = "gbStato"
        Me.gbStato.TabStop = False
        '
        'lblOrderPhaseOK
        '
        resources.ApplyResources(Me.lblOrderPhaseOK, "lblOrderPhaseOK")
        Me.lblOrderPhaseOK.Name = "lblOrderPhaseOK"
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
        'lblCorrenteInsuff
        '
        resources.ApplyResources(Me.lblCorrenteInsuff, "lblCorrenteInsuff")
        Me.lblCorrenteInsuff.Name = "lblCorrenteInsuff"
        '
        'lblTensioneInsuff
        '
        resources.ApplyResources(Me.lblTensioneInsuff, "lblTensioneInsuff")
        Me.lblTensioneInsuff.Name = "lblTensioneInsuff"
        '
        'lblFrequenza
        '
        resources.ApplyResources(Me.lblFrequenza, "lblFrequenza")
        Me.lblFrequenza.Name = "lblFrequenza"
        '
        'lblUdmActiveNegEnergy
        '
        resources.ApplyResources(Me.lblUdmActiveNegEnergy, "lblUdmActiveNegEnergy")
        Me.lblUdmActiveNegEnergy.Name = "lblUdmActiveNegEnergy"
        '
        'lblNegEnergy
        '
        resources.ApplyResources(Me.lblNegEnergy, "lblNegEnergy")
        Me.lblNegEnergy.Name = "lblNegEnergy"
        '
        'lblEnergiaActiveNegM
        '
        Me.lblEnergiaActiveNegM.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaActiveNegM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaActiveNegM, "lblEnergiaActiveNegM")
        Me.lblEnergiaActiveNegM.Name = "lblEnergiaActiveNegM"
        '
        'lblEnergiaActiveNegC
        '
        Me.lblEnergiaActiveNegC.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaActiveNegC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaActiveNegC, "lblEnergiaActiveNegC")
        Me.lblEnergiaActiveNegC.Name = "lblEnergiaActiveNegC"
        '
        'lblEnergiaActiveNegB
        '
        Me.lblEnergiaActiveNegB.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaActiveNegB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaActiveNegB, "lblEnergiaActiveNegB")
        Me.lblEnergiaActiveNegB.Name = "lblEnergiaActiveNegB"
        '
        'lblEnergiaActiveNegA
        '
        Me.lblEnergiaActiveNegA.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaActiveNegA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaActiveNegA, "lblEnergiaActiveNegA")
        Me.lblEnergiaActiveNegA.Name = "lblEnergiaActiveNegA"
        '
        'lblUdmActivePosEnergy
        '
        resources.ApplyResources(Me.lblUdmActivePosEnergy, "lblUdmActivePosEnergy")
        Me.lblUdmActivePosEnergy.Name = "lblUdmActivePosEnergy"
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
        'lblEnergiaActivePosM
        '
        Me.lblEnergiaActivePosM.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaActivePosM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaActivePosM, "lblEnergiaActivePosM")
        Me.lblEnergiaActivePosM.Name = "lblEnergiaActivePosM"
        '
        'lblEnergiaActivePosC
        '
        Me.lblEnergiaActivePosC.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaActivePosC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaActivePosC, "lblEnergiaActivePosC")
        Me.lblEnergiaActivePosC.Name = "lblEnergiaActivePosC"
        '
        'lblEnergiaActivePosB
        '
        Me.lblEnergiaActivePosB.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaActivePosB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaActivePosB, "lblEnergiaActivePosB")
        Me.lblEnergiaActivePosB.Name = "lblEnergiaActivePosB"
        '
        'lblEnergiaActivePosA
        '
        Me.lblEnergiaActivePosA.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaActivePosA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaActivePosA, "lblEnergiaActivePosA")
        Me.lblEnergiaActivePosA.Name = "lblEnergiaActivePosA"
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
        'lblGrandezzaUscitaLbl
        '
        resources.ApplyResources(Me.lblGrandezzaUscitaLbl, "lblGrandezzaUscitaLbl")
        Me.lblGrandezzaUscitaLbl.Name = "lblGrandezzaUscitaLbl"
        '
        'gbMisRitras
        '
        Me.gbMisRitras.Controls.Add(Me.lblOutputValueUdm)
        Me.gbMisRitras.Controls.Add(Me.lblOutputValueLbl)
        Me.gbMisRitras.Controls.Add(Me.lblOutputValue)
        Me.gbMisRitras.Controls.Add(Me.lblGrandezzaUscita)
        Me.gbMisRitras.Controls.Add(Me.lblGrandezzaUscitaLbl)
        resources.ApplyResources(Me.gbMisRitras, "gbMisRitras")
        Me.gbMisRitras.Name = "gbMisRitras"
        Me.gbMisRitras.TabStop = False
        '
        'lblOutputValueUdm
        '
        resources.ApplyResources(Me.lblOutputValueUdm, "lblOutputValueUdm")
        Me.lblOutputValueUdm.Name = "lblOutputValueUdm"
        '
        'lblOutputValueLbl
        '
        resources.ApplyResources(Me.lblOutputValueLbl, "lblOutputValueLbl")
        Me.lblOutputValueLbl.Name = "lblOutputValueLbl"
        '
        'lblOutputValue
        '
        Me.lblOutputValue.BackColor = System.Drawing.SystemColors.Window
        Me.lblOutputValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblOutputValue, "lblOutputValue")
        Me.lblOutputValue.Name = "lblOutputValue"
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
        Me.gbCounterInit.Controls.Add(Me.lblEnergiaReactiveTotC)
        Me.gbCounterInit.Controls.Add(Me.lblEnergiaReactiveTotB)
        Me.gbCounterInit.Controls.Add(Me.lblEnergiaReactiveTotA)
        Me.gbCounterInit.Controls.Add(Me.lblEnergiaActiveTotC)
        Me.gbCounterInit.Controls.Add(Me.lblEnergiaActiveTotB)
        Me.gbCounterInit.Controls.Add(Me.lblEnergiaActiveTotA)
        Me.gbCounterInit.Controls.Add(Me.lblEnergiaTotaleReattiva)
        Me.gbCounterInit.Controls.Add(Me.txtEnergiaReactiveNegC)
        Me.gbCounterInit.Controls.Add(Me.txtEnergiaReactiveNegB)
        Me.gbCounterInit.Controls.Add(Me.lblEnergiaTotaleAttiva)
        Me.gbCounterInit.Controls.Add(Me.txtEnergiaReactiveNegA)
        Me.gbCounterInit.Controls.Add(Me.lblNegEnergyReactive)
        Me.gbCounterInit.Controls.Add(Me.txtEnergiaReactivePosC)
        Me.gbCounterInit.Controls.Add(Me.txtEnergiaReactivePosB)
        Me.gbCounterInit.Controls.Add(Me.lblPosEnergyReactive)
        Me.gbCounterInit.Controls.Add(Me.txtEnergiaReactivePosA)
        Me.gbCounterInit.Controls.Add(Me.txtEnergiaActiveNegC)
        Me.gbCounterInit.Controls.Add(Me.txtEnergiaActiveNegB)
        Me.gbCounterInit.Controls.Add(Me.txtEnergiaActiveNegA)
        Me.gbCounterInit.Controls.Add(Me.txtEnergiaActivePosC)
        Me.gbCounterInit.Controls.Add(Me.txtEnergiaActivePosB)
        Me.gbCounterInit.Controls.Add(Me.lblNegEnergy2)
        Me.gbCounterInit.Controls.Add(Me.lblPosEnergy2)
        Me.gbCounterInit.Controls.Add(Me.txtEnergiaActivePosA)
        Me.gbCounterInit.Controls.Add(Me.lblFaseC2)
        Me.gbCounterInit.Controls.Add(Me.lblFaseB2)
        Me.gbCounterInit.Controls.Add(Me.lblFaseA2)
        resources.ApplyResources(Me.gbCounterInit, "gbCounterInit")
        Me.gbCounterInit.Name = "gbCounterInit"
        Me.gbCounterInit.TabStop = False
        '
        'lblEnergiaReactiveTotC
        '
        Me.lblEnergiaReactiveTotC.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaReactiveTotC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaReactiveTotC, "lblEnergiaReactiveTotC")
        Me.lblEnergiaReactiveTotC.Name = "lblEnergiaReactiveTotC"
        '
        'lblEnergiaReactiveTotB
        '
        Me.lblEnergiaReactiveTotB.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaReactiveTotB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaReactiveTotB, "lblEnergiaReactiveTotB")
        Me.lblEnergiaReactiveTotB.Name = "lblEnergiaReactiveTotB"
        '
        'lblEnergiaReactiveTotA
        '
        Me.lblEnergiaReactiveTotA.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaReactiveTotA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaReactiveTotA, "lblEnergiaReactiveTotA")
        Me.lblEnergiaReactiveTotA.Name = "lblEnergiaReactiveTotA"
        '
        'lblEnergiaActiveTotC
        '
        Me.lblEnergiaActiveTotC.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaActiveTotC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaActiveTotC, "lblEnergiaActiveTotC")
        Me.lblEnergiaActiveTotC.Name = "lblEnergiaActiveTotC"
        '
        'lblEnergiaActiveTotB
        '
        Me.lblEnergiaActiveTotB.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaActiveTotB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaActiveTotB, "lblEnergiaActiveTotB")
        Me.lblEnergiaActiveTotB.Name = "lblEnergiaActiveTotB"
        '
        'lblEnergiaActiveTotA
        '
        Me.lblEnergiaActiveTotA.BackColor = System.Drawing.SystemColors.Window
        Me.lblEnergiaActiveTotA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblEnergiaActiveTotA, "lblEnergiaActiveTotA")
        Me.lblEnergiaActiveTotA.Name = "lblEnergiaActiveTotA"
        '
        'lblEnergiaTotaleReattiva
        '
        resources.ApplyResources(Me.lblEnergiaTotaleReattiva, "lblEnergiaTotaleReattiva")
        Me.lblEnergiaTotaleReattiva.Name = "lblEnergiaTotaleReattiva"
        '
        'txtEnergiaReactiveNegC
        '
        resources.ApplyResources(Me.txtEnergiaReactiveNegC, "txtEnergiaReactiveNegC")
        Me.txtEnergiaReactiveNegC.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtEnergiaReactiveNegC.Name = "txtEnergiaReactiveNegC"
        '
        'txtEnergiaReactiveNegB
        '
        resources.ApplyResources(Me.txtEnergiaReactiveNegB, "txtEnergiaReactiveNegB")
        Me.txtEnergiaReactiveNegB.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtEnergiaReactiveNegB.Name = "txtEnergiaReactiveNegB"
        '
        'lblEnergiaTotaleAttiva
        '
        resources.ApplyResources(Me.lblEnergiaTotaleAttiva, "lblEnergiaTotaleAttiva")
        Me.lblEnergiaTotaleAttiva.Name = "lblEnergiaTotaleAttiva"
        '
        'txtEnergiaReactiveNegA
        '
        resources.ApplyResources(Me.txtEnergiaReactiveNegA, "txtEnergiaReactiveNegA")
        Me.txtEnergiaReactiveNegA.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtEnergiaReactiveNegA.Name = "txtEnergiaReactiveNegA"
        '
        'lblNegEnergyReactive
        '
        resources.ApplyResources(Me.lblNegEnergyReactive, "lblNegEnergyReactive")
        Me.lblNegEnergyReactive.Name = "lblNegEnergyReactive"
        '
        'txtEnergiaReactivePosC
        '
        resources.ApplyResources(Me.txtEnergiaReactivePosC, "txtEnergiaReactivePosC")
        Me.txtEnergiaReactivePosC.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtEnergiaReactivePosC.Name = "txtEnergiaReactivePosC"
        '
        'txtEnergiaReactivePosB
        '
        resources.ApplyResources(Me.txtEnergiaReactivePosB, "txtEnergiaReactivePosB")
        Me.txtEnergiaReactivePosB.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtEnergiaReactivePosB.Name = "txtEnergiaReactivePosB"
        '
        'lblPosEnergyReactive
        '
        resources.ApplyResources(Me.lblPosEnergyReactive, "lblPosEnergyReactive")
        Me.lblPosEnergyReactive.Name = "lblPosEnergyReactive"
        '
        'txtEnergiaReactivePosA
        '
        resources.ApplyResources(Me.txtEnergiaReactivePosA, "txtEnergiaReactivePosA")
        Me.txtEnergiaReactivePosA.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtEnergiaReactivePosA.Name = "txtEnergiaReactivePosA"
        '
        'txtEnergiaActiveNegC
        '
        resources.ApplyResources(Me.txtEnergiaActiveNegC, "txtEnergiaActiveNegC")
        Me.txtEnergiaActiveNegC.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtEnergiaActiveNegC.Name = "txtEnergiaActiveNegC"
        '
        'txtEnergiaActiveNegB
        '
        resources.ApplyResources(Me.txtEnergiaActiveNegB, "txtEnergiaActiveNegB")
        Me.txtEnergiaActiveNegB.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtEnergiaActiveNegB.Name = "txtEnergiaActiveNegB"
        '
        'txtEnergiaActiveNegA
        '
        resources.ApplyResources(Me.txtEnergiaActiveNegA, "txtEnergiaActiveNegA")
        Me.txtEnergiaActiveNegA.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtEnergiaActiveNegA.Name = "txtEnergiaActiveNegA"
        '
        'txtEnergiaActivePosC
        '
        resources.ApplyResources(Me.txtEnergiaActivePosC, "txtEnergiaActivePosC")
        Me.txtEnergiaActivePosC.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtEnergiaActivePosC.Name = "txtEnergiaActivePosC"
        '
        'txtEnergiaActivePosB
        '
        resources.ApplyResources(Me.txtEnergiaActivePosB, "txtEnergiaActivePosB")
        Me.txtEnergiaActivePosB.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtEnergiaActivePosB.Name = "txtEnergiaActivePosB"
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
        'txtEnergiaActivePosA
        '
        resources.ApplyResources(Me.txtEnergiaActivePosA, "txtEnergiaActivePosA")
        Me.txtEnergiaActivePosA.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtEnergiaActivePosA.Name = "txtEnergiaActivePosA"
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
        'ledOrderPhaseOK
        '
        resources.ApplyResources(Me.ledOrderPhaseOK, "ledOrderPhaseOK")
        Me.ledOrderPhaseOK.Name = "ledOrderPhaseOK"
        '
        'ledCommError
        '
        resources.ApplyResources(Me.ledCommError, "ledCommError")
        Me.ledCommError.Name = "ledCommError"
        '
        'ledFeramError
        '
        resources.ApplyResources(Me.ledFeramError, "ledFeramError")
        Me.ledFeramError.Name = "ledFeramError"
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
        CType(Me.txtEnergiaReactiveNegC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEnergiaReactiveNegB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEnergiaReactiveNegA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEnergiaReactivePosC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEnergiaReactivePosB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEnergiaReactivePosA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEnergiaActiveNegC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEnergiaActiveNegB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEnergiaActiveNegA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEnergiaActivePosC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEnergiaActivePosB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEnergiaActivePosA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Protected WithEvents btnResetEnergia As Button
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents gbStato As System.Windows.Forms.GroupBox
    Friend WithEvents ledCommError As ZNET.Controlli.Led
    Friend WithEvents lblCommError As Label
    Friend WithEvents ledVa As ZNET.Controlli.Led
    Friend WithEvents ledVb As ZNET.Controlli.Led
    Friend WithEvents lblFeramError As Label
    Friend WithEvents ledFeramError As ZNET.Controlli.Led
    Friend WithEvents ledVc As ZNET.Controlli.Led
    Friend WithEvents lblMisPAa As Label
    Friend WithEvents lblMisPAb As Label
    Friend WithEvents lblMisPAc As Label
    Friend WithEvents lblMisPAm As Label
    Friend WithEvents lblMisIa As Label
    Friend WithEvents lblMisIb As Label
    Friend WithEvents lblMisIc As Label
    Friend WithEvents lblMisIm As Label
    Friend WithEvents lblEnergiaActivePosA As Label
    Friend WithEvents lblEnergiaActivePosB As Label
    Friend WithEvents lblEnergiaActivePosC As Label
    Friend WithEvents lblEnergiaActivePosM As Label
    Friend WithEvents lblCosFiA As Label
    Friend WithEvents lblCosFiB As Label
    Friend WithEvents lblCosFiC As Label
    Friend WithEvents lblCosFiM As Label
    Friend WithEvents lblMisPRa As Label
    Friend WithEvents lblMisPRb As Label
    Friend WithEvents lblMisPRc As Label
    Friend WithEvents lblMisPRm As Label
    Friend WithEvents lblMisPa As Label
    Friend WithEvents lblMisPb As Label
    Friend WithEvents lblMisPc As Label
    Friend WithEvents lblMisPm As Label
    Friend WithEvents lblMisVa As Label
    Friend WithEvents lblMisVb As Label
    Friend WithEvents lblMisVc As Label
    Friend WithEvents lblMisVm As Label
    Friend WithEvents lblUdmIRMS As Label
    Friend WithEvents lblUdmVRMS As Label
    Friend WithEvents lblIRMS As Label
    Friend WithEvents lblVRMS As Label
    Friend WithEvents lblFaseC As Label
    Friend WithEvents lblFaseB As Label
    Friend WithEvents lblFaseA As Label
    Friend WithEvents lblTrifase As Label
    Friend WithEvents lblUdmPATT As Label
    Friend WithEvents lblPATT As Label
    Friend WithEvents lblUdmPREATT As Label
    Friend WithEvents lblPREATT As Label
    Friend WithEvents lblUdmPAPP As Label
    Friend WithEvents lblPAPP As Label
    Friend WithEvents lblUdmCosPhi As Label
    Friend WithEvents lblCosPhi As Label
    Friend WithEvents lblUdmActivePosEnergy As Label
    Friend WithEvents lblPosEnergy As Label
    Friend WithEvents lblUdmActiveNegEnergy As Label
    Friend WithEvents lblNegEnergy As Label
    Friend WithEvents lblEnergiaActiveNegM As Label
    Friend WithEvents lblEnergiaActiveNegC As Label
    Friend WithEvents lblEnergiaActiveNegB As Label
    Friend WithEvents lblEnergiaActiveNegA As Label
    Friend WithEvents lblUdmFrequenza As Label
    Friend WithEvents lblFrequenza As Label
    Friend WithEvents lblFrequenzaM As Label
    Friend WithEvents lblTensioneInsuff As Label
    Friend WithEvents lblCorrenteInsuff As Label
    Friend WithEvents ledIb As ZNET.Controlli.Led
    Friend WithEvents ledIa As ZNET.Controlli.Led
    Friend WithEvents ledIc As ZNET.Controlli.Led
    Friend WithEvents lblGrandezzaUscitaLbl As Label
    Friend WithEvents gbMisRitras As GroupBox
    Friend WithEvents lblGrandezzaUscita As Label
    Friend WithEvents gbCounterInit As GroupBox
    Friend WithEvents lblFaseC2 As Label
    Friend WithEvents lblFaseB2 As Label
    Friend WithEvents lblFaseA2 As Label
    Friend WithEvents lblNegEnergy2 As Label
    Friend WithEvents lblPosEnergy2 As Label
    Protected WithEvents txtEnergiaActivePosA As NumericUpDown
    Protected WithEvents txtEnergiaActiveNegC As NumericUpDown
    Protected WithEvents txtEnergiaActiveNegB As NumericUpDown
    Protected WithEvents txtEnergiaActiveNegA As NumericUpDown
    Protected WithEvents txtEnergiaActivePosC As NumericUpDown
    Protected WithEvents txtEnergiaActivePosB As NumericUpDown
    Friend WithEvents lblOrderPhaseOK As Label
    Friend WithEvents ledOrderPhaseOK As ZNET.Controlli.Led
    Friend WithEvents lblEnergiaTotaleReattiva As Label
    Friend WithEvents lblEnergiaTotaleAttiva As Label
    Protected WithEvents txtEnergiaReactiveNegC As NumericUpDown
    Protected WithEvents txtEnergiaReactiveNegB As NumericUpDown
    Protected WithEvents txtEnergiaReactiveNegA As NumericUpDown
    Friend WithEvents lblNegEnergyReactive As Label
    Protected WithEvents txtEnergiaReactivePosC As NumericUpDown
    Protected WithEvents txtEnergiaReactivePosB As NumericUpDown
    Friend WithEvents lblPosEnergyReactive As Label
    Protected WithEvents txtEnergiaReactivePosA As NumericUpDown
    Friend WithEvents lblEnergiaReactiveTotC As Label
    Friend WithEvents lblEnergiaReactiveTotB As Label
    Friend WithEvents lblEnergiaReactiveTotA As Label
    Friend WithEvents lblEnergiaActiveTotC As Label
    Friend WithEvents lblEnergiaActiveTotB As Label
    Friend WithEvents lblEnergiaActiveTotA As Label
    Friend WithEvents lblUdmReactiveNegEnergy As Label
    Friend WithEvents lblReactiveNegEnergy As Label
    Friend WithEvents lblEnergiaReactiveNegM As Label
    Friend WithEvents lblEnergiaReactiveNegC As Label
    Friend WithEvents lblEnergiaReactiveNegB As Label
    Friend WithEvents lblEnergiaReactiveNegA As Label
    Friend WithEvents lblUdmReactivePosEnergy As Label
    Friend WithEvents lblReactivePosEnergy As Label
    Friend WithEvents lblEnergiaReactivePosM As Label
    Friend WithEvents lblEnergiaReactivePosC As Label
    Friend WithEvents lblEnergiaReactivePosB As Label
    Friend WithEvents lblEnergiaReactivePosA As Label
    Friend WithEvents lblOutputValueUdm As Label
    Friend WithEvents lblOutputValueLbl As Label
    Friend WithEvents lblOutputValue As Label
End Class
End Namespace
