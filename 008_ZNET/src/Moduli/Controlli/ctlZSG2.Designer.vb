Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZSG2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZSG2))
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnLeggiConfig = New System.Windows.Forms.Button()
        Me.btnInviaConfig = New System.Windows.Forms.Button()
        Me.gbImpostazioni = New System.Windows.Forms.GroupBox()
        Me.gbFpOrder = New System.Windows.Forms.GroupBox()
        Me.cmbFpOrder = New System.Windows.Forms.ComboBox()
        Me.gbInseguitoreTara = New System.Windows.Forms.GroupBox()
        Me.cmbInseguitoreTara = New System.Windows.Forms.ComboBox()
        Me.lblInseguitoreTaraEnabled = New System.Windows.Forms.Label()
        Me.txtInseguitoreTara = New System.Windows.Forms.NumericUpDown()
        Me.lblInseguitoreTara = New System.Windows.Forms.Label()
        Me.gbContaPezzi = New System.Windows.Forms.GroupBox()
        Me.lblPesoPezzoUdm = New System.Windows.Forms.Label()
        Me.txtPesoPezzo = New System.Windows.Forms.NumericUpDown()
        Me.lblPesoPezzo = New System.Windows.Forms.Label()
        Me.gbSoglia = New System.Windows.Forms.GroupBox()
        Me.lblAllarmeIsteresiUdm = New System.Windows.Forms.Label()
        Me.lblAllarmeSogliaUdm = New System.Windows.Forms.Label()
        Me.txtAllarmeSoglia = New System.Windows.Forms.NumericUpDown()
        Me.lblAllarmeSoglia = New System.Windows.Forms.Label()
        Me.txtAllarmeIsteresi = New System.Windows.Forms.NumericUpDown()
        Me.lblAllarmeIsteresi = New System.Windows.Forms.Label()
        Me.gbFiltraggioAvanzato = New System.Windows.Forms.GroupBox()
        Me.gbFiltroAntiRumore = New System.Windows.Forms.GroupBox()
        Me.lblDenoiseFilterResponceMax = New System.Windows.Forms.Label()
        Me.lblDenoiseFilterResponceMin = New System.Windows.Forms.Label()
        Me.txtDenoiseFilterResponce = New System.Windows.Forms.NumericUpDown()
        Me.lblDenoiseFilterResponce = New System.Windows.Forms.Label()
        Me.txtDenoiseFilterVariation = New System.Windows.Forms.NumericUpDown()
        Me.lblDenoiseFilterVariation = New System.Windows.Forms.Label()
        Me.lblAdcSpeedHzUdm = New System.Windows.Forms.Label()
        Me.lblAdcSpeedHz = New System.Windows.Forms.Label()
        Me.cmbAdcChopping = New System.Windows.Forms.ComboBox()
        Me.lblAdcChopping = New System.Windows.Forms.Label()
        Me.txtAdcSpeed = New System.Windows.Forms.NumericUpDown()
        Me.lblAdcSpeed = New System.Windows.Forms.Label()
        Me.txtNumeroCampioniMM = New System.Windows.Forms.NumericUpDown()
        Me.lblNumeroCampioniMM = New System.Windows.Forms.Label()
        Me.gbStabilizzazione = New System.Windows.Forms.GroupBox()
        Me.lblRisoluzioneManUdm = New System.Windows.Forms.Label()
        Me.txtRisoluzioneManuale = New System.Windows.Forms.NumericUpDown()
        Me.lblRisoluzioneManuale = New System.Windows.Forms.Label()
        Me.lblResolutionUdm = New System.Windows.Forms.Label()
        Me.lblRisoluzioneImpostataLbl = New System.Windows.Forms.Label()
        Me.lblRisoluzioneResult = New System.Windows.Forms.Label()
        Me.cmbResolution = New System.Windows.Forms.ComboBox()
        Me.lblResolution = New System.Windows.Forms.Label()
        Me.lblTempoDiRispostaValore = New System.Windows.Forms.Label()
        Me.lblTempoDiRisposta = New System.Windows.Forms.Label()
        Me.cmbLivelloFiltro = New System.Windows.Forms.ComboBox()
        Me.lblLivelloFiltro = New System.Windows.Forms.Label()
        Me.cmbFiltroAntiRumore = New System.Windows.Forms.ComboBox()
        Me.lblFiltroAntiRumore = New System.Windows.Forms.Label()
        Me.gbCella = New System.Windows.Forms.GroupBox()
        Me.lblPesoCampioneUdm = New System.Windows.Forms.Label()
        Me.lblFondoScalaUdm = New System.Windows.Forms.Label()
        Me.txtPesoCampione = New System.Windows.Forms.NumericUpDown()
        Me.lblPesoCampione = New System.Windows.Forms.Label()
        Me.lblSensibilityUdm = New System.Windows.Forms.Label()
        Me.txtSensibility = New System.Windows.Forms.NumericUpDown()
        Me.lblSensibility = New System.Windows.Forms.Label()
        Me.txtFondoScala = New System.Windows.Forms.NumericUpDown()
        Me.lblFondoScala = New System.Windows.Forms.Label()
        Me.gbPesataStabile = New System.Windows.Forms.GroupBox()
        Me.lblDeltaPesoUdm = New System.Windows.Forms.Label()
        Me.lblDeltaTempoUdm = New System.Windows.Forms.Label()
        Me.txtDTime = New System.Windows.Forms.NumericUpDown()
        Me.lblDeltaTempo = New System.Windows.Forms.Label()
        Me.txtDPeso = New System.Windows.Forms.NumericUpDown()
        Me.lblDeltaPeso = New System.Windows.Forms.Label()
        Me.gbAO = New System.Windows.Forms.GroupBox()
        Me.lblAOcommento = New System.Windows.Forms.Label()
        Me.lblOutputScaleEndUdm = New System.Windows.Forms.Label()
        Me.lblOutputScaleBegUdm = New System.Windows.Forms.Label()
        Me.txtOutputScaleEnd = New System.Windows.Forms.NumericUpDown()
        Me.lblOutputScaleEnd = New System.Windows.Forms.Label()
        Me.txtOutputScaleBeg = New System.Windows.Forms.NumericUpDown()
        Me.lblOutputScaleBeg = New System.Windows.Forms.Label()
        Me.lblOutWeightScaleEndUdm = New System.Windows.Forms.Label()
        Me.lblOutWeightScaleBegUdm = New System.Windows.Forms.Label()
        Me.txtOutWeightScaleEnd = New System.Windows.Forms.NumericUpDown()
        Me.lblOutWeightScaleEnd = New System.Windows.Forms.Label()
        Me.txtOutWeightScaleBeg = New System.Windows.Forms.NumericUpDown()
        Me.lblOutWeightScaleBeg = New System.Windows.Forms.Label()
        Me.cmbAOType = New System.Windows.Forms.ComboBox()
        Me.lblAOType = New System.Windows.Forms.Label()
        Me.gbDIDO = New System.Windows.Forms.GroupBox()
        Me.gbIngresso = New System.Windows.Forms.GroupBox()
        Me.cmbDigitalInputType = New System.Windows.Forms.ComboBox()
        Me.lblDigitalInputType = New System.Windows.Forms.Label()
        Me.gbUscita = New System.Windows.Forms.GroupBox()
        Me.cmbDigOutType = New System.Windows.Forms.ComboBox()
        Me.lblDigOutType = New System.Windows.Forms.Label()
        Me.cmbDigitalOutNcNo = New System.Windows.Forms.ComboBox()
        Me.lblDigitalOutNcNo = New System.Windows.Forms.Label()
        Me.cmbSelezioneIN_OUT = New System.Windows.Forms.ComboBox()
        Me.lblSelezioneIN_OUT = New System.Windows.Forms.Label()
        Me.gbMode = New System.Windows.Forms.GroupBox()
        Me.cmbUdm = New System.Windows.Forms.ComboBox()
        Me.lblUdm = New System.Windows.Forms.Label()
        Me.cmbMeasureType = New System.Windows.Forms.ComboBox()
        Me.lblMeasureType = New System.Windows.Forms.Label()
        Me.cmbMode = New System.Windows.Forms.ComboBox()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.gbComunication = New System.Windows.Forms.GroupBox()
        Me.grpParity = New System.Windows.Forms.GroupBox()
        Me.rbDispari = New System.Windows.Forms.RadioButton()
        Me.rbPari = New System.Windows.Forms.RadioButton()
        Me.rbNessuna = New System.Windows.Forms.RadioButton()
        Me.txtRitardoComunicazione = New System.Windows.Forms.NumericUpDown()
        Me.lblRitardoComunicazione = New System.Windows.Forms.Label()
        Me.txtIndirizzoLetto = New System.Windows.Forms.NumericUpDown()
        Me.lblIndirizzoLetto = New System.Windows.Forms.Label()
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox()
        Me.lblBaudRate = New System.Windows.Forms.Label()
        Me.gbVersionFW_HW = New System.Windows.Forms.GroupBox()
        Me.lblVerFW = New System.Windows.Forms.Label()
        Me.lblVerHW = New System.Windows.Forms.Label()
        Me.lblVerFWlbl = New System.Windows.Forms.Label()
        Me.lblVerHWlbl = New System.Windows.Forms.Label()
        Me.gbImpostazioni.SuspendLayout()
        Me.gbFpOrder.SuspendLayout()
        Me.gbInseguitoreTara.SuspendLayout()
        CType(Me.txtInseguitoreTara, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbContaPezzi.SuspendLayout()
        CType(Me.txtPesoPezzo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSoglia.SuspendLayout()
        CType(Me.txtAllarmeSoglia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAllarmeIsteresi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFiltraggioAvanzato.SuspendLayout()
        Me.gbFiltroAntiRumore.SuspendLayout()
        CType(Me.txtDenoiseFilterResponce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDenoiseFilterVariation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdcSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumeroCampioniMM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbStabilizzazione.SuspendLayout()
        CType(Me.txtRisoluzioneManuale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCella.SuspendLayout()
        CType(Me.txtPesoCampione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSensibility, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFondoScala, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbPesataStabile.SuspendLayout()
        CType(Me.txtDTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDPeso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAO.SuspendLayout()
        CType(Me.txtOutputScaleEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOutputScaleBeg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOutWeightScaleEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOutWeightScaleBeg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbDIDO.SuspendLayout()
        Me.gbIngresso.SuspendLayout()
        Me.gbUscita.SuspendLayout()
        Me.gbMode.SuspendLayout()
        Me.gbComunication.SuspendLayout()
        Me.grpParity.SuspendLayout()
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbVersionFW_HW.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnReset
        '
        resources.ApplyResources(Me.btnReset, "btnReset")
        Me.btnReset.Name = "btnReset"
        '
        'btnLeggiConfig
        '
        Me.btnLeggiConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnLeggiConfig, "btnLeggiConfig")
        Me.btnLeggiConfig.Name = "btnLeggiConfig"
        '
        'btnInviaConfig
        '
        Me.btnInviaConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnInviaConfig, "btnInviaConfig")
        Me.btnInviaConfig.Name = "btnInviaConfig"
        '
        'gbImpostazioni
        '
        Me.gbImpostazioni.Controls.Add(Me.gbFpOrder)
        Me.gbImpostazioni.Controls.Add(Me.gbInseguitoreTara)
        Me.gbImpostazioni.Controls.Add(Me.gbContaPezzi)
        Me.gbImpostazioni.Controls.Add(Me.gbSoglia)
        Me.gbImpostazioni.Controls.Add(Me.gbFiltraggioAvanzato)
        Me.gbImpostazioni.Controls.Add(Me.gbStabilizzazione)
        Me.gbImpostazioni.Controls.Add(Me.gbCella)
        Me.gbImpostazioni.Controls.Add(Me.gbPesataStabile)
        Me.gbImpostazioni.Controls.Add(Me.gbAO)
        Me.gbImpostazioni.Controls.Add(Me.gbDIDO)
        Me.gbImpostazioni.Controls.Add(Me.gbMode)
        Me.gbImpostazioni.Controls.Add(Me.gbComunication)
        resources.ApplyResources(Me.gbImpostazioni, "gbImpostazioni")
        Me.gbImpostazioni.Name = "gbImpostazioni"
        Me.gbImpostazioni.TabStop = False
        '
        'gbFpOrder
        '
        Me.gbFpOrder.Controls.Add(Me.cmbFpOrder)
        resources.ApplyResources(Me.gbFpOrder, "gbFpOrder")
        Me.gbFpOrder.Name = "gbFpOrder"
        Me.gbFpOrder.TabStop = False
        '
        'cmbFpOrder
        '
        Me.cmbFpOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFpOrder, "cmbFpOrder")
        Me.cmbFpOrder.Name = "cmbFpOrder"
        '
        'gbInseguitoreTara
        '
        Me.gbInseguitoreTara.Controls.Add(Me.cmbInseguitoreTara)
        Me.gbInseguitoreTara.Controls.Add(Me.lblInseguitoreTaraEnabled)
        Me.gbInseguitoreTara.Controls.Add(Me.txtInseguitoreTara)
        Me.gbInseguitoreTara.Controls.Add(Me.lblInseguitoreTara)
        resources.ApplyResources(Me.gbInseguitoreTara, "gbInseguitoreTara")
        Me.gbInseguitoreTara.Name = "gbInseguitoreTara"
        Me.gbInseguitoreTara.TabStop = False
        '
        'cmbInseguitoreTara
        '
        Me.cmbInseguitoreTara.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbInseguitoreTara, "cmbInseguitoreTara")
        Me.cmbInseguitoreTara.Name = "cmbInseguitoreTara"
        '
        'lblInseguitoreTaraEnabled
        '
        resources.ApplyResources(Me.lblInseguitoreTaraEnabled, "lblInseguitoreTaraEnabled")
        Me.lblInseguitoreTaraEnabled.Name = "lblInseguitoreTaraEnabled"
        '
        'txtInseguitoreTara
        '
        resources.ApplyResources(Me.txtInseguitoreTara, "txtInseguitoreTara")
        Me.txtInseguitoreTara.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtInseguitoreTara.Name = "txtInseguitoreTara"
        Me.txtInseguitoreTara.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'lblInseguitoreTara
        '
        resources.ApplyResources(Me.lblInseguitoreTara, "lblInseguitoreTara")
        Me.lblInseguitoreTara.Name = "lblInseguitoreTara"
        '
        'gbContaPezzi
        '
        Me.gbContaPezzi.Controls.Add(Me.lblPesoPezzoUdm)
        Me.gbContaPezzi.Controls.Add(Me.txtPesoPezzo)
        Me.gbContaPezzi.Controls.Add(Me.lblPesoPezzo)
        resources.ApplyResources(Me.gbContaPezzi, "gbContaPezzi")
        Me.gbContaPezzi.Name = "gbContaPezzi"
        Me.gbContaPezzi.TabStop = False
        '
        'lblPesoPezzoUdm
        '
        resources.ApplyResources(Me.lblPesoPezzoUdm, "lblPesoPezzoUdm")
        Me.lblPesoPezzoUdm.Name = "lblPesoPezzoUdm"
        '
        'txtPesoPezzo
        '
        Me.txtPesoPezzo.DecimalPlaces = 3
        resources.ApplyResources(Me.txtPesoPezzo, "txtPesoPezzo")
        Me.txtPesoPezzo.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtPesoPezzo.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.txtPesoPezzo.Name = "txtPesoPezzo"
        Me.txtPesoPezzo.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblPesoPezzo
        '
        resources.ApplyResources(Me.lblPesoPezzo, "lblPesoPezzo")
        Me.lblPesoPezzo.Name = "lblPesoPezzo"
        '
        'gbSoglia
        '
        Me.gbSoglia.Controls.Add(Me.lblAllarmeIsteresiUdm)
        Me.gbSoglia.Controls.Add(Me.lblAllarmeSogliaUdm)
        Me.gbSoglia.Controls.Add(Me.txtAllarmeSoglia)
        Me.gbSoglia.Controls.Add(Me.lblAllarmeSoglia)
        Me.gbSoglia.Controls.Add(Me.txtAllarmeIsteresi)
        Me.gbSoglia.Controls.Add(Me.lblAllarmeIsteresi)
        resources.ApplyResources(Me.gbSoglia, "gbSoglia")
        Me.gbSoglia.Name = "gbSoglia"
        Me.gbSoglia.TabStop = False
        '
        'lblAllarmeIsteresiUdm
        '
        resources.ApplyResources(Me.lblAllarmeIsteresiUdm, "lblAllarmeIsteresiUdm")
        Me.lblAllarmeIsteresiUdm.Name = "lblAllarmeIsteresiUdm"
        '
        'lblAllarmeSogliaUdm
        '
        resources.ApplyResources(Me.lblAllarmeSogliaUdm, "lblAllarmeSogliaUdm")
        Me.lblAllarmeSogliaUdm.Name = "lblAllarmeSogliaUdm"
        '
        'txtAllarmeSoglia
        '
        Me.txtAllarmeSoglia.DecimalPlaces = 3
        resources.ApplyResources(Me.txtAllarmeSoglia, "txtAllarmeSoglia")
        Me.txtAllarmeSoglia.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtAllarmeSoglia.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.txtAllarmeSoglia.Name = "txtAllarmeSoglia"
        Me.txtAllarmeSoglia.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblAllarmeSoglia
        '
        resources.ApplyResources(Me.lblAllarmeSoglia, "lblAllarmeSoglia")
        Me.lblAllarmeSoglia.Name = "lblAllarmeSoglia"
        '
        'txtAllarmeIsteresi
        '
        Me.txtAllarmeIsteresi.DecimalPlaces = 3
        resources.ApplyResources(Me.txtAllarmeIsteresi, "txtAllarmeIsteresi")
        Me.txtAllarmeIsteresi.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtAllarmeIsteresi.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.txtAllarmeIsteresi.Name = "txtAllarmeIsteresi"
        Me.txtAllarmeIsteresi.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblAllarmeIsteresi
        '
        resources.ApplyResources(Me.lblAllarmeIsteresi, "lblAllarmeIsteresi")
        Me.lblAllarmeIsteresi.Name = "lblAllarmeIsteresi"
        '
        'gbFiltraggioAvanzato
        '
        Me.gbFiltraggioAvanzato.Controls.Add(Me.gbFiltroAntiRumore)
        Me.gbFiltraggioAvanzato.Controls.Add(Me.lblAdcSpeedHzUdm)
        Me.gbFiltraggioAvanzato.Controls.Add(Me.lblAdcSpeedHz)
        Me.gbFiltraggioAvanzato.Controls.Add(Me.cmbAdcChopping)
        Me.gbFiltraggioAvanzato.Controls.Add(Me.lblAdcChopping)
        Me.gbFiltraggioAvanzato.Controls.Add(Me.txtAdcSpeed)
        Me.gbFiltraggioAvanzato.Controls.Add(Me.lblAdcSpeed)
        Me.gbFiltraggioAvanzato.Controls.Add(Me.txtNumeroCampioniMM)
        Me.gbFiltraggioAvanzato.Controls.Add(Me.lblNumeroCampioniMM)
        resources.ApplyResources(Me.gbFiltraggioAvanzato, "gbFiltraggioAvanzato")
        Me.gbFiltraggioAvanzato.Name = "gbFiltraggioAvanzato"
        Me.gbFiltraggioAvanzato.TabStop = False
        '
        'gbFiltroAntiRumore
        '
        resources.ApplyResources(Me.gbFiltroAntiRumore, "gbFiltroAntiRumore")
        Me.gbFiltroAntiRumore.Controls.Add(Me.lblDenoiseFilterResponceMax)
        Me.gbFiltroAntiRumore.Controls.Add(Me.lblDenoiseFilterResponceMin)
        Me.gbFiltroAntiRumore.Controls.Add(Me.txtDenoiseFilterResponce)
        Me.gbFiltroAntiRumore.Controls.Add(Me.lblDenoiseFilterResponce)
        Me.gbFiltroAntiRumore.Controls.Add(Me.txtDenoiseFilterVariation)
        Me.gbFiltroAntiRumore.Controls.Add(Me.lblDenoiseFilterVariation)
        Me.gbFiltroAntiRumore.Name = "gbFiltroAntiRumore"
        Me.gbFiltroAntiRumore.TabStop = False
        '
        'lblDenoiseFilterResponceMax
        '
        resources.ApplyResources(Me.lblDenoiseFilterResponceMax, "lblDenoiseFilterResponceMax")
        Me.lblDenoiseFilterResponceMax.Name = "lblDenoiseFilterResponceMax"
        '
        'lblDenoiseFilterResponceMin
        '
        resources.ApplyResources(Me.lblDenoiseFilterResponceMin, "lblDenoiseFilterResponceMin")
        Me.lblDenoiseFilterResponceMin.Name = "lblDenoiseFilterResponceMin"
        '
        'txtDenoiseFilterResponce
        '
        Me.txtDenoiseFilterResponce.DecimalPlaces = 3
        resources.ApplyResources(Me.txtDenoiseFilterResponce, "txtDenoiseFilterResponce")
        Me.txtDenoiseFilterResponce.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtDenoiseFilterResponce.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtDenoiseFilterResponce.Minimum = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtDenoiseFilterResponce.Name = "txtDenoiseFilterResponce"
        Me.txtDenoiseFilterResponce.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblDenoiseFilterResponce
        '
        resources.ApplyResources(Me.lblDenoiseFilterResponce, "lblDenoiseFilterResponce")
        Me.lblDenoiseFilterResponce.Name = "lblDenoiseFilterResponce"
        '
        'txtDenoiseFilterVariation
        '
        Me.txtDenoiseFilterVariation.DecimalPlaces = 3
        resources.ApplyResources(Me.txtDenoiseFilterVariation, "txtDenoiseFilterVariation")
        Me.txtDenoiseFilterVariation.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtDenoiseFilterVariation.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.txtDenoiseFilterVariation.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtDenoiseFilterVariation.Name = "txtDenoiseFilterVariation"
        Me.txtDenoiseFilterVariation.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'lblDenoiseFilterVariation
        '
        resources.ApplyResources(Me.lblDenoiseFilterVariation, "lblDenoiseFilterVariation")
        Me.lblDenoiseFilterVariation.Name = "lblDenoiseFilterVariation"
        '
        'lblAdcSpeedHzUdm
        '
        resources.ApplyResources(Me.lblAdcSpeedHzUdm, "lblAdcSpeedHzUdm")
        Me.lblAdcSpeedHzUdm.Name = "lblAdcSpeedHzUdm"
        '
        'lblAdcSpeedHz
        '
        Me.lblAdcSpeedHz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblAdcSpeedHz, "lblAdcSpeedHz")
        Me.lblAdcSpeedHz.Name = "lblAdcSpeedHz"
        '
        'cmbAdcChopping
        '
        Me.cmbAdcChopping.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbAdcChopping, "cmbAdcChopping")
        Me.cmbAdcChopping.Name = "cmbAdcChopping"
        '
        'lblAdcChopping
        '
        resources.ApplyResources(Me.lblAdcChopping, "lblAdcChopping")
        Me.lblAdcChopping.Name = "lblAdcChopping"
        '
        'txtAdcSpeed
        '
        resources.ApplyResources(Me.txtAdcSpeed, "txtAdcSpeed")
        Me.txtAdcSpeed.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtAdcSpeed.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.txtAdcSpeed.Name = "txtAdcSpeed"
        Me.txtAdcSpeed.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'lblAdcSpeed
        '
        resources.ApplyResources(Me.lblAdcSpeed, "lblAdcSpeed")
        Me.lblAdcSpeed.Name = "lblAdcSpeed"
        '
        'txtNumeroCampioniMM
        '
        resources.ApplyResources(Me.txtNumeroCampioniMM, "txtNumeroCampioniMM")
        Me.txtNumeroCampioniMM.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtNumeroCampioniMM.Name = "txtNumeroCampioniMM"
        Me.txtNumeroCampioniMM.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblNumeroCampioniMM
        '
        resources.ApplyResources(Me.lblNumeroCampioniMM, "lblNumeroCampioniMM")
        Me.lblNumeroCampioniMM.Name = "lblNumeroCampioniMM"
        '
        'gbStabilizzazione
        '
        Me.gbStabilizzazione.Controls.Add(Me.lblRisoluzioneManUdm)
        Me.gbStabilizzazione.Controls.Add(Me.txtRisoluzioneManuale)
        Me.gbStabilizzazione.Controls.Add(Me.lblRisoluzioneManuale)
        Me.gbStabilizzazione.Controls.Add(Me.lblResolutionUdm)
        Me.gbStabilizzazione.Controls.Add(Me.lblRisoluzioneImpostataLbl)
        Me.gbStabilizzazione.Controls.Add(Me.lblRisoluzioneResult)
        Me.gbStabilizzazione.Controls.Add(Me.cmbResolution)
        Me.gbStabilizzazione.Controls.Add(Me.lblResolution)
        Me.gbStabilizzazione.Controls.Add(Me.lblTempoDiRispostaValore)
        Me.gbStabilizzazione.Controls.Add(Me.lblTempoDiRisposta)
        Me.gbStabilizzazione.Controls.Add(Me.cmbLivelloFiltro)
        Me.gbStabilizzazione.Controls.Add(Me.lblLivelloFiltro)
        Me.gbStabilizzazione.Controls.Add(Me.cmbFiltroAntiRumore)
        Me.gbStabilizzazione.Controls.Add(Me.lblFiltroAntiRumore)
        resources.ApplyResources(Me.gbStabilizzazione, "gbStabilizzazione")
        Me.gbStabilizzazione.Name = "gbStabilizzazione"
        Me.gbStabilizzazione.TabStop = False
        '
        'lblRisoluzioneManUdm
        '
        resources.ApplyResources(Me.lblRisoluzioneManUdm, "lblRisoluzioneManUdm")
        Me.lblRisoluzioneManUdm.Name = "lblRisoluzioneManUdm"
        '
        'txtRisoluzioneManuale
        '
        Me.txtRisoluzioneManuale.DecimalPlaces = 5
        resources.ApplyResources(Me.txtRisoluzioneManuale, "txtRisoluzioneManuale")
        Me.txtRisoluzioneManuale.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.txtRisoluzioneManuale.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtRisoluzioneManuale.Name = "txtRisoluzioneManuale"
        Me.txtRisoluzioneManuale.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblRisoluzioneManuale
        '
        resources.ApplyResources(Me.lblRisoluzioneManuale, "lblRisoluzioneManuale")
        Me.lblRisoluzioneManuale.Name = "lblRisoluzioneManuale"
        '
        'lblResolutionUdm
        '
        resources.ApplyResources(Me.lblResolutionUdm, "lblResolutionUdm")
        Me.lblResolutionUdm.Name = "lblResolutionUdm"
        '
        'lblRisoluzioneImpostataLbl
        '
        resources.ApplyResources(Me.lblRisoluzioneImpostataLbl, "lblRisoluzioneImpostataLbl")
        Me.lblRisoluzioneImpostataLbl.Name = "lblRisoluzioneImpostataLbl"
        '
        'lblRisoluzioneResult
        '
        Me.lblRisoluzioneResult.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblRisoluzioneResult, "lblRisoluzioneResult")
        Me.lblRisoluzioneResult.Name = "lblRisoluzioneResult"
        '
        'cmbResolution
        '
        Me.cmbResolution.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbResolution, "cmbResolution")
        Me.cmbResolution.Name = "cmbResolution"
        '
        'lblResolution
        '
        resources.ApplyResources(Me.lblResolution, "lblResolution")
        Me.lblResolution.Name = "lblResolution"
        '
        'lblTempoDiRispostaValore
        '
        Me.lblTempoDiRispostaValore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTempoDiRispostaValore, "lblTempoDiRispostaValore")
        Me.lblTempoDiRispostaValore.Name = "lblTempoDiRispostaValore"
        '
        'lblTempoDiRisposta
        '
        resources.ApplyResources(Me.lblTempoDiRisposta, "lblTempoDiRisposta")
        Me.lblTempoDiRisposta.Name = "lblTempoDiRisposta"
        '
        'cmbLivelloFiltro
        '
        Me.cmbLivelloFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbLivelloFiltro, "cmbLivelloFiltro")
        Me.cmbLivelloFiltro.Name = "cmbLivelloFiltro"
        '
        'lblLivelloFiltro
        '
        resources.ApplyResources(Me.lblLivelloFiltro, "lblLivelloFiltro")
        Me.lblLivelloFiltro.Name = "lblLivelloFiltro"
        '
        'cmbFiltroAntiRumore
        '
        Me.cmbFiltroAntiRumore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFiltroAntiRumore, "cmbFiltroAntiRumore")
        Me.cmbFiltroAntiRumore.Name = "cmbFiltroAntiRumore"
        '
        'lblFiltroAntiRumore
        '
        resources.ApplyResources(Me.lblFiltroAntiRumore, "lblFiltroAntiRumore")
        Me.lblFiltroAntiRumore.Name = "lblFiltroAntiRumore"
        '
        'gbCella
        '
        Me.gbCella.Controls.Add(Me.lblPesoCampioneUdm)
        Me.gbCella.Controls.Add(Me.lblFondoScalaUdm)
        Me.gbCella.Controls.Add(Me.txtPesoCampione)
        Me.gbCella.Controls.Add(Me.lblPesoCampione)
        Me.gbCella.Controls.Add(Me.lblSensibilityUdm)
        Me.gbCella.Controls.Add(Me.txtSensibility)
        Me.gbCella.Controls.Add(Me.lblSensibility)
        Me.gbCella.Controls.Add(Me.txtFondoScala)
        Me.gbCella.Controls.Add(Me.lblFondoScala)
        resources.ApplyResources(Me.gbCella, "gbCella")
        Me.gbCella.Name = "gbCella"
        Me.gbCella.TabStop = False
        '
        'lblPesoCampioneUdm
        '
        resources.ApplyResources(Me.lblPesoCampioneUdm, "lblPesoCampioneUdm")
        Me.lblPesoCampioneUdm.Name = "lblPesoCampioneUdm"
        '
        'lblFondoScalaUdm
        '
        resources.ApplyResources(Me.lblFondoScalaUdm, "lblFondoScalaUdm")
        Me.lblFondoScalaUdm.Name = "lblFondoScalaUdm"
        '
        'txtPesoCampione
        '
        Me.txtPesoCampione.DecimalPlaces = 3
        resources.ApplyResources(Me.txtPesoCampione, "txtPesoCampione")
        Me.txtPesoCampione.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtPesoCampione.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.txtPesoCampione.Name = "txtPesoCampione"
        Me.txtPesoCampione.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblPesoCampione
        '
        resources.ApplyResources(Me.lblPesoCampione, "lblPesoCampione")
        Me.lblPesoCampione.Name = "lblPesoCampione"
        '
        'lblSensibilityUdm
        '
        resources.ApplyResources(Me.lblSensibilityUdm, "lblSensibilityUdm")
        Me.lblSensibilityUdm.Name = "lblSensibilityUdm"
        '
        'txtSensibility
        '
        Me.txtSensibility.DecimalPlaces = 3
        resources.ApplyResources(Me.txtSensibility, "txtSensibility")
        Me.txtSensibility.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtSensibility.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.txtSensibility.Name = "txtSensibility"
        Me.txtSensibility.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblSensibility
        '
        resources.ApplyResources(Me.lblSensibility, "lblSensibility")
        Me.lblSensibility.Name = "lblSensibility"
        '
        'txtFondoScala
        '
        Me.txtFondoScala.DecimalPlaces = 3
        resources.ApplyResources(Me.txtFondoScala, "txtFondoScala")
        Me.txtFondoScala.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtFondoScala.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.txtFondoScala.Name = "txtFondoScala"
        Me.txtFondoScala.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblFondoScala
        '
        resources.ApplyResources(Me.lblFondoScala, "lblFondoScala")
        Me.lblFondoScala.Name = "lblFondoScala"
        '
        'gbPesataStabile
        '
        Me.gbPesataStabile.Controls.Add(Me.lblDeltaPesoUdm)
        Me.gbPesataStabile.Controls.Add(Me.lblDeltaTempoUdm)
        Me.gbPesataStabile.Controls.Add(Me.txtDTime)
        Me.gbPesataStabile.Controls.Add(Me.lblDeltaTempo)
        Me.gbPesataStabile.Controls.Add(Me.txtDPeso)
        Me.gbPesataStabile.Controls.Add(Me.lblDeltaPeso)
        resources.ApplyResources(Me.gbPesataStabile, "gbPesataStabile")
        Me.gbPesataStabile.Name = "gbPesataStabile"
        Me.gbPesataStabile.TabStop = False
        '
        'lblDeltaPesoUdm
        '
        resources.ApplyResources(Me.lblDeltaPesoUdm, "lblDeltaPesoUdm")
        Me.lblDeltaPesoUdm.Name = "lblDeltaPesoUdm"
        '
        'lblDeltaTempoUdm
        '
        resources.ApplyResources(Me.lblDeltaTempoUdm, "lblDeltaTempoUdm")
        Me.lblDeltaTempoUdm.Name = "lblDeltaTempoUdm"
        '
        'txtDTime
        '
        resources.ApplyResources(Me.txtDTime, "txtDTime")
        Me.txtDTime.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtDTime.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtDTime.Name = "txtDTime"
        Me.txtDTime.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblDeltaTempo
        '
        resources.ApplyResources(Me.lblDeltaTempo, "lblDeltaTempo")
        Me.lblDeltaTempo.Name = "lblDeltaTempo"
        '
        'txtDPeso
        '
        Me.txtDPeso.DecimalPlaces = 3
        resources.ApplyResources(Me.txtDPeso, "txtDPeso")
        Me.txtDPeso.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtDPeso.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.txtDPeso.Name = "txtDPeso"
        Me.txtDPeso.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblDeltaPeso
        '
        resources.ApplyResources(Me.lblDeltaPeso, "lblDeltaPeso")
        Me.lblDeltaPeso.Name = "lblDeltaPeso"
        '
        'gbAO
        '
        Me.gbAO.Controls.Add(Me.lblAOcommento)
        Me.gbAO.Controls.Add(Me.lblOutputScaleEndUdm)
        Me.gbAO.Controls.Add(Me.lblOutputScaleBegUdm)
        Me.gbAO.Controls.Add(Me.txtOutputScaleEnd)
        Me.gbAO.Controls.Add(Me.lblOutputScaleEnd)
        Me.gbAO.Controls.Add(Me.txtOutputScaleBeg)
        Me.gbAO.Controls.Add(Me.lblOutputScaleBeg)
        Me.gbAO.Controls.Add(Me.lblOutWeightScaleEndUdm)
        Me.gbAO.Controls.Add(Me.lblOutWeightScaleBegUdm)
        Me.gbAO.Controls.Add(Me.txtOutWeightScaleEnd)
        Me.gbAO.Controls.Add(Me.lblOutWeightScaleEnd)
        Me.gbAO.Controls.Add(Me.txtOutWeightScaleBeg)
        Me.gbAO.Controls.Add(Me.lblOutWeightScaleBeg)
        Me.gbAO.Controls.Add(Me.cmbAOType)
        Me.gbAO.Controls.Add(Me.lblAOType)
        resources.ApplyResources(Me.gbAO, "gbAO")
        Me.gbAO.Name = "gbAO"
        Me.gbAO.TabStop = False
        '
        'lblAOcommento
        '
        Me.lblAOcommento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblAOcommento, "lblAOcommento")
        Me.lblAOcommento.Name = "lblAOcommento"
        '
        'lblOutputScaleEndUdm
        '
        resources.ApplyResources(Me.lblOutputScaleEndUdm, "lblOutputScaleEndUdm")
        Me.lblOutputScaleEndUdm.Name = "lblOutputScaleEndUdm"
        '
        'lblOutputScaleBegUdm
        '
        resources.ApplyResources(Me.lblOutputScaleBegUdm, "lblOutputScaleBegUdm")
        Me.lblOutputScaleBegUdm.Name = "lblOutputScaleBegUdm"
        '
        'txtOutputScaleEnd
        '
        Me.txtOutputScaleEnd.DecimalPlaces = 3
        resources.ApplyResources(Me.txtOutputScaleEnd, "txtOutputScaleEnd")
        Me.txtOutputScaleEnd.Maximum = New Decimal(New Integer() {11, 0, 0, 0})
        Me.txtOutputScaleEnd.Name = "txtOutputScaleEnd"
        Me.txtOutputScaleEnd.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblOutputScaleEnd
        '
        resources.ApplyResources(Me.lblOutputScaleEnd, "lblOutputScaleEnd")
        Me.lblOutputScaleEnd.Name = "lblOutputScaleEnd"
        '
        'txtOutputScaleBeg
        '
        Me.txtOutputScaleBeg.DecimalPlaces = 3
        resources.ApplyResources(Me.txtOutputScaleBeg, "txtOutputScaleBeg")
        Me.txtOutputScaleBeg.Maximum = New Decimal(New Integer() {11, 0, 0, 0})
        Me.txtOutputScaleBeg.Name = "txtOutputScaleBeg"
        Me.txtOutputScaleBeg.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblOutputScaleBeg
        '
        resources.ApplyResources(Me.lblOutputScaleBeg, "lblOutputScaleBeg")
        Me.lblOutputScaleBeg.Name = "lblOutputScaleBeg"
        '
        'lblOutWeightScaleEndUdm
        '
        resources.ApplyResources(Me.lblOutWeightScaleEndUdm, "lblOutWeightScaleEndUdm")
        Me.lblOutWeightScaleEndUdm.Name = "lblOutWeightScaleEndUdm"
        '
        'lblOutWeightScaleBegUdm
        '
        resources.ApplyResources(Me.lblOutWeightScaleBegUdm, "lblOutWeightScaleBegUdm")
        Me.lblOutWeightScaleBegUdm.Name = "lblOutWeightScaleBegUdm"
        '
        'txtOutWeightScaleEnd
        '
        Me.txtOutWeightScaleEnd.DecimalPlaces = 3
        resources.ApplyResources(Me.txtOutWeightScaleEnd, "txtOutWeightScaleEnd")
        Me.txtOutWeightScaleEnd.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtOutWeightScaleEnd.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.txtOutWeightScaleEnd.Name = "txtOutWeightScaleEnd"
        Me.txtOutWeightScaleEnd.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblOutWeightScaleEnd
        '
        resources.ApplyResources(Me.lblOutWeightScaleEnd, "lblOutWeightScaleEnd")
        Me.lblOutWeightScaleEnd.Name = "lblOutWeightScaleEnd"
        '
        'txtOutWeightScaleBeg
        '
        Me.txtOutWeightScaleBeg.DecimalPlaces = 3
        resources.ApplyResources(Me.txtOutWeightScaleBeg, "txtOutWeightScaleBeg")
        Me.txtOutWeightScaleBeg.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtOutWeightScaleBeg.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.txtOutWeightScaleBeg.Name = "txtOutWeightScaleBeg"
        Me.txtOutWeightScaleBeg.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblOutWeightScaleBeg
        '
        resources.ApplyResources(Me.lblOutWeightScaleBeg, "lblOutWeightScaleBeg")
        Me.lblOutWeightScaleBeg.Name = "lblOutWeightScaleBeg"
        '
        'cmbAOType
        '
        Me.cmbAOType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbAOType, "cmbAOType")
        Me.cmbAOType.Name = "cmbAOType"
        '
        'lblAOType
        '
        resources.ApplyResources(Me.lblAOType, "lblAOType")
        Me.lblAOType.Name = "lblAOType"
        '
        'gbDIDO
        '
        Me.gbDIDO.Controls.Add(Me.gbIngresso)
        Me.gbDIDO.Controls.Add(Me.gbUscita)
        Me.gbDIDO.Controls.Add(Me.cmbSelezioneIN_OUT)
        Me.gbDIDO.Controls.Add(Me.lblSelezioneIN_OUT)
        resources.ApplyResources(Me.gbDIDO, "gbDIDO")
        Me.gbDIDO.Name = "gbDIDO"
        Me.gbDIDO.TabStop = False
        '
        'gbIngresso
        '
        Me.gbIngresso.Controls.Add(Me.cmbDigitalInputType)
        Me.gbIngresso.Controls.Add(Me.lblDigitalInputType)
        resources.ApplyResources(Me.gbIngresso, "gbIngresso")
        Me.gbIngresso.Name = "gbIngresso"
        Me.gbIngresso.TabStop = False
        '
        'cmbDigitalInputType
        '
        Me.cmbDigitalInputType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbDigitalInputType, "cmbDigitalInputType")
        Me.cmbDigitalInputType.Name = "cmbDigitalInputType"
        '
        'lblDigitalInputType
        '
        resources.ApplyResources(Me.lblDigitalInputType, "lblDigitalInputType")
        Me.lblDigitalInputType.Name = "lblDigitalInputType"
        '
        'gbUscita
        '
        Me.gbUscita.Controls.Add(Me.cmbDigOutType)
        Me.gbUscita.Controls.Add(Me.lblDigOutType)
        Me.gbUscita.Controls.Add(Me.cmbDigitalOutNcNo)
        Me.gbUscita.Controls.Add(Me.lblDigitalOutNcNo)
        resources.ApplyResources(Me.gbUscita, "gbUscita")
        Me.gbUscita.Name = "gbUscita"
        Me.gbUscita.TabStop = False
        '
        'cmbDigOutType
        '
        Me.cmbDigOutType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbDigOutType, "cmbDigOutType")
        Me.cmbDigOutType.Name = "cmbDigOutType"
        '
        'lblDigOutType
        '
        resources.ApplyResources(Me.lblDigOutType, "lblDigOutType")
        Me.lblDigOutType.Name = "lblDigOutType"
        '
        'cmbDigitalOutNcNo
        '
        Me.cmbDigitalOutNcNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbDigitalOutNcNo, "cmbDigitalOutNcNo")
        Me.cmbDigitalOutNcNo.Name = "cmbDigitalOutNcNo"
        '
        'lblDigitalOutNcNo
        '
        resources.ApplyResources(Me.lblDigitalOutNcNo, "lblDigitalOutNcNo")
        Me.lblDigitalOutNcNo.Name = "lblDigitalOutNcNo"
        '
        'cmbSelezioneIN_OUT
        '
        Me.cmbSelezioneIN_OUT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbSelezioneIN_OUT, "cmbSelezioneIN_OUT")
        Me.cmbSelezioneIN_OUT.Name = "cmbSelezioneIN_OUT"
        '
        'lblSelezioneIN_OUT
        '
        resources.ApplyResources(Me.lblSelezioneIN_OUT, "lblSelezioneIN_OUT")
        Me.lblSelezioneIN_OUT.Name = "lblSelezioneIN_OUT"
        '
        'gbMode
        '
        Me.gbMode.Controls.Add(Me.cmbUdm)
        Me.gbMode.Controls.Add(Me.lblUdm)
        Me.gbMode.Controls.Add(Me.cmbMeasureType)
        Me.gbMode.Controls.Add(Me.lblMeasureType)
        Me.gbMode.Controls.Add(Me.cmbMode)
        Me.gbMode.Controls.Add(Me.lblMode)
        resources.ApplyResources(Me.gbMode, "gbMode")
        Me.gbMode.Name = "gbMode"
        Me.gbMode.TabStop = False
        '
        'cmbUdm
        '
        Me.cmbUdm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbUdm, "cmbUdm")
        Me.cmbUdm.Name = "cmbUdm"
        '
        'lblUdm
        '
        resources.ApplyResources(Me.lblUdm, "lblUdm")
        Me.lblUdm.Name = "lblUdm"
        '
        'cmbMeasureType
        '
        Me.cmbMeasureType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbMeasureType, "cmbMeasureType")
        Me.cmbMeasureType.Name = "cmbMeasureType"
        '
        'lblMeasureType
        '
        resources.ApplyResources(Me.lblMeasureType, "lblMeasureType")
        Me.lblMeasureType.Name = "lblMeasureType"
        '
        'cmbMode
        '
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbMode, "cmbMode")
        Me.cmbMode.Name = "cmbMode"
        '
        'lblMode
        '
        resources.ApplyResources(Me.lblMode, "lblMode")
        Me.lblMode.Name = "lblMode"
        '
        'gbComunication
        '
        Me.gbComunication.Controls.Add(Me.grpParity)
        Me.gbComunication.Controls.Add(Me.txtRitardoComunicazione)
        Me.gbComunication.Controls.Add(Me.lblRitardoComunicazione)
        Me.gbComunication.Controls.Add(Me.txtIndirizzoLetto)
        Me.gbComunication.Controls.Add(Me.lblIndirizzoLetto)
        Me.gbComunication.Controls.Add(Me.cmbBaudRate)
        Me.gbComunication.Controls.Add(Me.lblBaudRate)
        resources.ApplyResources(Me.gbComunication, "gbComunication")
        Me.gbComunication.Name = "gbComunication"
        Me.gbComunication.TabStop = False
        '
        'grpParity
        '
        Me.grpParity.Controls.Add(Me.rbDispari)
        Me.grpParity.Controls.Add(Me.rbPari)
        Me.grpParity.Controls.Add(Me.rbNessuna)
        resources.ApplyResources(Me.grpParity, "grpParity")
        Me.grpParity.Name = "grpParity"
        Me.grpParity.TabStop = False
        '
        'rbDispari
        '
        resources.ApplyResources(Me.rbDispari, "rbDispari")
        Me.rbDispari.Name = "rbDispari"
        '
        'rbPari
        '
        resources.ApplyResources(Me.rbPari, "rbPari")
        Me.rbPari.Name = "rbPari"
        '
        'rbNessuna
        '
        resources.ApplyResources(Me.rbNessuna, "rbNessuna")
        Me.rbNessuna.Name = "rbNessuna"
        '
        'txtRitardoComunicazione
        '
        resources.ApplyResources(Me.txtRitardoComunicazione, "txtRitardoComunicazione")
        Me.txtRitardoComunicazione.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtRitardoComunicazione.Name = "txtRitardoComunicazione"
        '
        'lblRitardoComunicazione
        '
        resources.ApplyResources(Me.lblRitardoComunicazione, "lblRitardoComunicazione")
        Me.lblRitardoComunicazione.Name = "lblRitardoComunicazione"
        '
        'txtIndirizzoLetto
        '
        resources.ApplyResources(Me.txtIndirizzoLetto, "txtIndirizzoLetto")
        Me.txtIndirizzoLetto.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtIndirizzoLetto.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzoLetto.Name = "txtIndirizzoLetto"
        Me.txtIndirizzoLetto.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblIndirizzoLetto
        '
        resources.ApplyResources(Me.lblIndirizzoLetto, "lblIndirizzoLetto")
        Me.lblIndirizzoLetto.Name = "lblIndirizzoLetto"
        '
        'cmbBaudRate
        '
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbBaudRate, "cmbBaudRate")
        Me.cmbBaudRate.Name = "cmbBaudRate"
        '
        'lblBaudRate
        '
        resources.ApplyResources(Me.lblBaudRate, "lblBaudRate")
        Me.lblBaudRate.Name = "lblBaudRate"
        '
        'gbVersionFW_HW
        '
        Me.gbVersionFW_HW.Controls.Add(Me.lblVerFW)
        Me.gbVersionFW_HW.Controls.Add(Me.lblVerHW)
        Me.gbVersionFW_HW.Controls.Add(Me.lblVerFWlbl)
        Me.gbVersionFW_HW.Controls.Add(Me.lblVerHWlbl)
        resources.ApplyResources(Me.gbVersionFW_HW, "gbVersionFW_HW")
        Me.gbVersionFW_HW.Name = "gbVersionFW_HW"
        Me.gbVersionFW_HW.TabStop = False
        '
        'lblVerFW
        '
        Me.lblVerFW.BackColor = System.Drawing.SystemColors.Window
        Me.lblVerFW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblVerFW, "lblVerFW")
        Me.lblVerFW.Name = "lblVerFW"
        '
        'lblVerHW
        '
        Me.lblVerHW.BackColor = System.Drawing.SystemColors.Window
        Me.lblVerHW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblVerHW, "lblVerHW")
        Me.lblVerHW.Name = "lblVerHW"
        '
        'lblVerFWlbl
        '
        resources.ApplyResources(Me.lblVerFWlbl, "lblVerFWlbl")
        Me.lblVerFWlbl.Name = "lblVerFWlbl"
        '
        'lblVerHWlbl
        '
        resources.ApplyResources(Me.lblVerHWlbl, "lblVerHWlbl")
        Me.lblVerHWlbl.Name = "lblVerHWlbl"
        '
        'ctlZSG2
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbVersionFW_HW)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Controls.Add(Me.gbImpostazioni)
        Me.Name = "ctlZSG2"
        Me.gbImpostazioni.ResumeLayout(False)
        Me.gbFpOrder.ResumeLayout(False)
        Me.gbInseguitoreTara.ResumeLayout(False)
        CType(Me.txtInseguitoreTara, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbContaPezzi.ResumeLayout(False)
        CType(Me.txtPesoPezzo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSoglia.ResumeLayout(False)
        CType(Me.txtAllarmeSoglia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAllarmeIsteresi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFiltraggioAvanzato.ResumeLayout(False)
        Me.gbFiltroAntiRumore.ResumeLayout(False)
        CType(Me.txtDenoiseFilterResponce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDenoiseFilterVariation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdcSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumeroCampioniMM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbStabilizzazione.ResumeLayout(False)
        CType(Me.txtRisoluzioneManuale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCella.ResumeLayout(False)
        CType(Me.txtPesoCampione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSensibility, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFondoScala, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbPesataStabile.ResumeLayout(False)
        CType(Me.txtDTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDPeso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAO.ResumeLayout(False)
        CType(Me.txtOutputScaleEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOutputScaleBeg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOutWeightScaleEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOutWeightScaleBeg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbDIDO.ResumeLayout(False)
        Me.gbIngresso.ResumeLayout(False)
        Me.gbUscita.ResumeLayout(False)
        Me.gbMode.ResumeLayout(False)
        Me.gbComunication.ResumeLayout(False)
        Me.grpParity.ResumeLayout(False)
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbVersionFW_HW.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents btnReset As System.Windows.Forms.Button
    Protected WithEvents btnLeggiConfig As System.Windows.Forms.Button
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents gbImpostazioni As System.Windows.Forms.GroupBox
    Friend WithEvents gbComunication As System.Windows.Forms.GroupBox
    Friend WithEvents grpParity As System.Windows.Forms.GroupBox
    Friend WithEvents rbDispari As System.Windows.Forms.RadioButton
    Friend WithEvents rbPari As System.Windows.Forms.RadioButton
    Friend WithEvents rbNessuna As System.Windows.Forms.RadioButton
    Friend WithEvents txtRitardoComunicazione As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRitardoComunicazione As System.Windows.Forms.Label
    Protected WithEvents txtIndirizzoLetto As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblIndirizzoLetto As System.Windows.Forms.Label
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents lblBaudRate As System.Windows.Forms.Label
    Friend WithEvents gbMode As System.Windows.Forms.GroupBox
    Friend WithEvents lblPesoCampione As System.Windows.Forms.Label
    Friend WithEvents txtPesoCampione As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDeltaTempo As System.Windows.Forms.Label
    Friend WithEvents txtDTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDeltaPeso As System.Windows.Forms.Label
    Friend WithEvents txtDPeso As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbDIDO As System.Windows.Forms.GroupBox
    Friend WithEvents cmbDigOutType As System.Windows.Forms.ComboBox
    Friend WithEvents lblDigOutType As System.Windows.Forms.Label
    Friend WithEvents lblFondoScala As System.Windows.Forms.Label
    Friend WithEvents txtFondoScala As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSensibility As System.Windows.Forms.Label
    Friend WithEvents txtSensibility As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbAO As System.Windows.Forms.GroupBox
    Friend WithEvents gbPesataStabile As System.Windows.Forms.GroupBox
    Friend WithEvents cmbMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents cmbSelezioneIN_OUT As System.Windows.Forms.ComboBox
    Friend WithEvents lblSelezioneIN_OUT As System.Windows.Forms.Label
    Friend WithEvents cmbAOType As System.Windows.Forms.ComboBox
    Friend WithEvents lblAOType As System.Windows.Forms.Label
    Friend WithEvents gbVersionFW_HW As System.Windows.Forms.GroupBox
    Friend WithEvents lblVerFW As System.Windows.Forms.Label
    Friend WithEvents lblVerHW As System.Windows.Forms.Label
    Friend WithEvents lblVerFWlbl As System.Windows.Forms.Label
    Friend WithEvents lblVerHWlbl As System.Windows.Forms.Label
    Friend WithEvents cmbMeasureType As System.Windows.Forms.ComboBox
    Friend WithEvents lblMeasureType As System.Windows.Forms.Label
    Friend WithEvents cmbUdm As System.Windows.Forms.ComboBox
    Friend WithEvents lblUdm As System.Windows.Forms.Label
    Friend WithEvents gbCella As System.Windows.Forms.GroupBox
    Friend WithEvents lblSensibilityUdm As System.Windows.Forms.Label
    Friend WithEvents lblFondoScalaUdm As System.Windows.Forms.Label
    Friend WithEvents lblPesoCampioneUdm As System.Windows.Forms.Label
    Friend WithEvents gbStabilizzazione As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFiltroAntiRumore As System.Windows.Forms.ComboBox
    Friend WithEvents lblFiltroAntiRumore As System.Windows.Forms.Label
    Friend WithEvents cmbLivelloFiltro As System.Windows.Forms.ComboBox
    Friend WithEvents lblLivelloFiltro As System.Windows.Forms.Label
    Friend WithEvents lblTempoDiRispostaValore As System.Windows.Forms.Label
    Friend WithEvents lblTempoDiRisposta As System.Windows.Forms.Label
    Friend WithEvents cmbResolution As System.Windows.Forms.ComboBox
    Friend WithEvents lblResolution As System.Windows.Forms.Label
    Friend WithEvents lblRisoluzioneResult As System.Windows.Forms.Label
    Friend WithEvents lblRisoluzioneImpostataLbl As System.Windows.Forms.Label
    Friend WithEvents lblResolutionUdm As System.Windows.Forms.Label
    Friend WithEvents lblRisoluzioneManUdm As System.Windows.Forms.Label
    Friend WithEvents txtRisoluzioneManuale As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRisoluzioneManuale As System.Windows.Forms.Label
    Friend WithEvents gbFiltraggioAvanzato As System.Windows.Forms.GroupBox
    Friend WithEvents txtNumeroCampioniMM As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNumeroCampioniMM As System.Windows.Forms.Label
    Friend WithEvents txtAdcSpeed As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAdcSpeed As System.Windows.Forms.Label
    Friend WithEvents cmbAdcChopping As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdcChopping As System.Windows.Forms.Label
    Friend WithEvents lblAdcSpeedHzUdm As System.Windows.Forms.Label
    Friend WithEvents lblAdcSpeedHz As System.Windows.Forms.Label
    Friend WithEvents gbFiltroAntiRumore As System.Windows.Forms.GroupBox
    Friend WithEvents lblDenoiseFilterResponceMax As System.Windows.Forms.Label
    Friend WithEvents lblDenoiseFilterResponceMin As System.Windows.Forms.Label
    Friend WithEvents txtDenoiseFilterResponce As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDenoiseFilterResponce As System.Windows.Forms.Label
    Friend WithEvents txtDenoiseFilterVariation As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDenoiseFilterVariation As System.Windows.Forms.Label
    Friend WithEvents cmbDigitalOutNcNo As System.Windows.Forms.ComboBox
    Friend WithEvents lblDigitalOutNcNo As System.Windows.Forms.Label
    Friend WithEvents cmbDigitalInputType As System.Windows.Forms.ComboBox
    Friend WithEvents lblDigitalInputType As System.Windows.Forms.Label
    Friend WithEvents gbIngresso As System.Windows.Forms.GroupBox
    Friend WithEvents gbUscita As System.Windows.Forms.GroupBox
    Friend WithEvents lblDeltaPesoUdm As System.Windows.Forms.Label
    Friend WithEvents lblDeltaTempoUdm As System.Windows.Forms.Label
    Friend WithEvents gbSoglia As System.Windows.Forms.GroupBox
    Friend WithEvents lblAllarmeIsteresiUdm As System.Windows.Forms.Label
    Friend WithEvents lblAllarmeSogliaUdm As System.Windows.Forms.Label
    Friend WithEvents txtAllarmeSoglia As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAllarmeSoglia As System.Windows.Forms.Label
    Friend WithEvents txtAllarmeIsteresi As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAllarmeIsteresi As System.Windows.Forms.Label
    Friend WithEvents lblOutWeightScaleEndUdm As System.Windows.Forms.Label
    Friend WithEvents lblOutWeightScaleBegUdm As System.Windows.Forms.Label
    Friend WithEvents txtOutWeightScaleEnd As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOutWeightScaleEnd As System.Windows.Forms.Label
    Friend WithEvents txtOutWeightScaleBeg As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOutWeightScaleBeg As System.Windows.Forms.Label
    Friend WithEvents lblOutputScaleEndUdm As System.Windows.Forms.Label
    Friend WithEvents lblOutputScaleBegUdm As System.Windows.Forms.Label
    Friend WithEvents txtOutputScaleEnd As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOutputScaleEnd As System.Windows.Forms.Label
    Friend WithEvents txtOutputScaleBeg As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOutputScaleBeg As System.Windows.Forms.Label
    Friend WithEvents lblAOcommento As System.Windows.Forms.Label
    Friend WithEvents gbContaPezzi As System.Windows.Forms.GroupBox
    Friend WithEvents lblPesoPezzoUdm As System.Windows.Forms.Label
    Friend WithEvents txtPesoPezzo As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPesoPezzo As System.Windows.Forms.Label
    Friend WithEvents gbInseguitoreTara As System.Windows.Forms.GroupBox
    Friend WithEvents cmbInseguitoreTara As System.Windows.Forms.ComboBox
    Friend WithEvents lblInseguitoreTaraEnabled As System.Windows.Forms.Label
    Friend WithEvents txtInseguitoreTara As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblInseguitoreTara As System.Windows.Forms.Label
    Friend WithEvents gbFpOrder As GroupBox
    Friend WithEvents cmbFpOrder As ComboBox
End Class
End Namespace
