Imports ZNET.Controlli
Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlS203TAD
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlS203TAD))
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnLeggiConfig = New System.Windows.Forms.Button()
        Me.btnInviaConfig = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.gbCommon = New System.Windows.Forms.GroupBox()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.lblDisplayMode = New System.Windows.Forms.Label()
        Me.cmbModel = New System.Windows.Forms.ComboBox()
        Me.cmbDisplayMode = New System.Windows.Forms.ComboBox()
        Me.cmbLanguage = New System.Windows.Forms.ComboBox()
        Me.lblLanguage = New System.Windows.Forms.Label()
        Me.gbIngresso = New System.Windows.Forms.GroupBox()
        Me.lblInsertionType = New System.Windows.Forms.Label()
        Me.cmbInsertionType = New System.Windows.Forms.ComboBox()
        Me.gbTA = New System.Windows.Forms.GroupBox()
        Me.lblTA2 = New System.Windows.Forms.Label()
        Me.cmbTA = New System.Windows.Forms.ComboBox()
        Me.lblTA = New System.Windows.Forms.Label()
        Me.txtCT_Ratio = New System.Windows.Forms.NumericUpDown()
        Me.lblCT_Ratio = New System.Windows.Forms.Label()
        Me.cmbPowerFrequency = New System.Windows.Forms.ComboBox()
        Me.lblTV = New System.Windows.Forms.Label()
        Me.lblPowerFrequency = New System.Windows.Forms.Label()
        Me.cmbTV = New System.Windows.Forms.ComboBox()
        Me.chkCompensazione = New System.Windows.Forms.CheckBox()
        Me.lblTV_Ratio = New System.Windows.Forms.Label()
        Me.lblTV2 = New System.Windows.Forms.Label()
        Me.txtTV_Ratio = New System.Windows.Forms.NumericUpDown()
        Me.gbEnergy = New System.Windows.Forms.GroupBox()
        Me.cmbEnergyRatio = New System.Windows.Forms.ComboBox()
        Me.cmbDOPhase = New System.Windows.Forms.ComboBox()
        Me.lblDOPhase = New System.Windows.Forms.Label()
        Me.cmbDOCounter = New System.Windows.Forms.ComboBox()
        Me.lblDOCounter = New System.Windows.Forms.Label()
        Me.txtDOEnergyRatio = New System.Windows.Forms.NumericUpDown()
        Me.lblDOEnergyRatio = New System.Windows.Forms.Label()
        Me.cmbFunzioneDO = New System.Windows.Forms.ComboBox()
        Me.lblFunzioneDO = New System.Windows.Forms.Label()
        Me.cmbLogicDO = New System.Windows.Forms.ComboBox()
        Me.lblLogicDO = New System.Windows.Forms.Label()
        Me.lblEnergyRatio = New System.Windows.Forms.Label()
        Me.gbTaratureUtente = New System.Windows.Forms.GroupBox()
        Me.gbTUCorrente = New System.Windows.Forms.GroupBox()
        Me.txtTUCorrenteFaseC = New System.Windows.Forms.NumericUpDown()
        Me.lblTUCorrenteFaseC = New System.Windows.Forms.Label()
        Me.txtTUCorrenteFaseB = New System.Windows.Forms.NumericUpDown()
        Me.lblTUCorrenteFaseB = New System.Windows.Forms.Label()
        Me.txtTUCorrenteFaseA = New System.Windows.Forms.NumericUpDown()
        Me.lblTUCorrenteFaseA = New System.Windows.Forms.Label()
        Me.gbTUTensione = New System.Windows.Forms.GroupBox()
        Me.txtTUTensioneFaseC = New System.Windows.Forms.NumericUpDown()
        Me.lblTUTensioneFaseC = New System.Windows.Forms.Label()
        Me.txtTUTensioneFaseB = New System.Windows.Forms.NumericUpDown()
        Me.lblTUTensioneFaseB = New System.Windows.Forms.Label()
        Me.txtTUTensioneFaseA = New System.Windows.Forms.NumericUpDown()
        Me.lblTUTensioneFaseA = New System.Windows.Forms.Label()
        Me.gbAO = New System.Windows.Forms.GroupBox()
        Me.lblOutputType = New System.Windows.Forms.Label()
        Me.cmbOutputType = New System.Windows.Forms.ComboBox()
        Me.lblUdmFSU = New System.Windows.Forms.Label()
        Me.lblUdmISU = New System.Windows.Forms.Label()
        Me.txtFSU = New System.Windows.Forms.NumericUpDown()
        Me.txtISU = New System.Windows.Forms.NumericUpDown()
        Me.lblUscita = New System.Windows.Forms.Label()
        Me.lblUdmFSI = New System.Windows.Forms.Label()
        Me.lblFineScala = New System.Windows.Forms.Label()
        Me.lblInizioScala = New System.Windows.Forms.Label()
        Me.lblUdmISI = New System.Windows.Forms.Label()
        Me.txtFSI = New System.Windows.Forms.NumericUpDown()
        Me.txtISI = New System.Windows.Forms.NumericUpDown()
        Me.lblIngresso = New System.Windows.Forms.Label()
        Me.lblRetrasmission = New System.Windows.Forms.Label()
        Me.cmbRetrasmission = New System.Windows.Forms.ComboBox()
        Me.lblFaseRitrasmessa = New System.Windows.Forms.Label()
        Me.cmbFaseRitrasmessa = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmbStopBit = New System.Windows.Forms.ComboBox()
        Me.lblStopBit = New System.Windows.Forms.Label()
        Me.grpParità = New System.Windows.Forms.GroupBox()
        Me.rbDispari = New System.Windows.Forms.RadioButton()
        Me.rbPari = New System.Windows.Forms.RadioButton()
        Me.rbNessuna = New System.Windows.Forms.RadioButton()
        Me.txtIndirizzoLetto = New System.Windows.Forms.NumericUpDown()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox()
        Me.lblBaudrate = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.gbCommon.SuspendLayout()
        Me.gbIngresso.SuspendLayout()
        Me.gbTA.SuspendLayout()
        CType(Me.txtCT_Ratio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTV_Ratio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbEnergy.SuspendLayout()
        CType(Me.txtDOEnergyRatio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTaratureUtente.SuspendLayout()
        Me.gbTUCorrente.SuspendLayout()
        CType(Me.txtTUCorrenteFaseC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTUCorrenteFaseB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTUCorrenteFaseA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTUTensione.SuspendLayout()
        CType(Me.txtTUTensioneFaseC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTUTensioneFaseB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTUTensioneFaseA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAO.SuspendLayout()
        CType(Me.txtFSU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtISU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFSI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtISI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.grpParità.SuspendLayout()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.gbCommon)
        Me.GroupBox1.Controls.Add(Me.gbIngresso)
        Me.GroupBox1.Controls.Add(Me.gbEnergy)
        Me.GroupBox1.Controls.Add(Me.gbTaratureUtente)
        Me.GroupBox1.Controls.Add(Me.gbAO)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'gbCommon
        '
        Me.gbCommon.Controls.Add(Me.lblModel)
        Me.gbCommon.Controls.Add(Me.lblDisplayMode)
        Me.gbCommon.Controls.Add(Me.cmbModel)
        Me.gbCommon.Controls.Add(Me.cmbDisplayMode)
        Me.gbCommon.Controls.Add(Me.cmbLanguage)
        Me.gbCommon.Controls.Add(Me.lblLanguage)
        resources.ApplyResources(Me.gbCommon, "gbCommon")
        Me.gbCommon.Name = "gbCommon"
        Me.gbCommon.TabStop = False
        '
        'lblModel
        '
        resources.ApplyResources(Me.lblModel, "lblModel")
        Me.lblModel.Name = "lblModel"
        '
        'lblDisplayMode
        '
        resources.ApplyResources(Me.lblDisplayMode, "lblDisplayMode")
        Me.lblDisplayMode.Name = "lblDisplayMode"
        '
        'cmbModel
        '
        Me.cmbModel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbModel, "cmbModel")
        Me.cmbModel.Name = "cmbModel"
        '
        'cmbDisplayMode
        '
        Me.cmbDisplayMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbDisplayMode, "cmbDisplayMode")
        Me.cmbDisplayMode.Name = "cmbDisplayMode"
        '
        'cmbLanguage
        '
        Me.cmbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbLanguage, "cmbLanguage")
        Me.cmbLanguage.Name = "cmbLanguage"
        '
        'lblLanguage
        '
        resources.ApplyResources(Me.lblLanguage, "lblLanguage")
        Me.lblLanguage.Name = "lblLanguage"
        '
        'gbIngresso
        '
        Me.gbIngresso.Controls.Add(Me.lblInsertionType)
        Me.gbIngresso.Controls.Add(Me.cmbInsertionType)
        Me.gbIngresso.Controls.Add(Me.gbTA)
        Me.gbIngresso.Controls.Add(Me.cmbPowerFrequency)
        Me.gbIngresso.Controls.Add(Me.lblTV)
        Me.gbIngresso.Controls.Add(Me.lblPowerFrequency)
        Me.gbIngresso.Controls.Add(Me.cmbTV)
        Me.gbIngresso.Controls.Add(Me.chkCompensazione)
        Me.gbIngresso.Controls.Add(Me.lblTV_Ratio)
        Me.gbIngresso.Controls.Add(Me.lblTV2)
        Me.gbIngresso.Controls.Add(Me.txtTV_Ratio)
        resources.ApplyResources(Me.gbIngresso, "gbIngresso")
        Me.gbIngresso.Name = "gbIngresso"
        Me.gbIngresso.TabStop = False
        '
        'lblInsertionType
        '
        resources.ApplyResources(Me.lblInsertionType, "lblInsertionType")
        Me.lblInsertionType.Name = "lblInsertionType"
        '
        'cmbInsertionType
        '
        Me.cmbInsertionType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbInsertionType, "cmbInsertionType")
        Me.cmbInsertionType.Name = "cmbInsertionType"
        '
        'gbTA
        '
        Me.gbTA.Controls.Add(Me.lblTA2)
        Me.gbTA.Controls.Add(Me.cmbTA)
        Me.gbTA.Controls.Add(Me.lblTA)
        Me.gbTA.Controls.Add(Me.txtCT_Ratio)
        Me.gbTA.Controls.Add(Me.lblCT_Ratio)
        resources.ApplyResources(Me.gbTA, "gbTA")
        Me.gbTA.Name = "gbTA"
        Me.gbTA.TabStop = False
        '
        'lblTA2
        '
        resources.ApplyResources(Me.lblTA2, "lblTA2")
        Me.lblTA2.Name = "lblTA2"
        '
        'cmbTA
        '
        Me.cmbTA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTA, "cmbTA")
        Me.cmbTA.Name = "cmbTA"
        '
        'lblTA
        '
        resources.ApplyResources(Me.lblTA, "lblTA")
        Me.lblTA.Name = "lblTA"
        '
        'txtCT_Ratio
        '
        Me.txtCT_Ratio.DecimalPlaces = 1
        resources.ApplyResources(Me.txtCT_Ratio, "txtCT_Ratio")
        Me.txtCT_Ratio.Maximum = New Decimal(New Integer() {1410065408, 2, 0, 0})
        Me.txtCT_Ratio.Name = "txtCT_Ratio"
        Me.txtCT_Ratio.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'lblCT_Ratio
        '
        resources.ApplyResources(Me.lblCT_Ratio, "lblCT_Ratio")
        Me.lblCT_Ratio.Name = "lblCT_Ratio"
        '
        'cmbPowerFrequency
        '
        Me.cmbPowerFrequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbPowerFrequency, "cmbPowerFrequency")
        Me.cmbPowerFrequency.Name = "cmbPowerFrequency"
        '
        'lblTV
        '
        resources.ApplyResources(Me.lblTV, "lblTV")
        Me.lblTV.Name = "lblTV"
        '
        'lblPowerFrequency
        '
        resources.ApplyResources(Me.lblPowerFrequency, "lblPowerFrequency")
        Me.lblPowerFrequency.Name = "lblPowerFrequency"
        '
        'cmbTV
        '
        Me.cmbTV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTV, "cmbTV")
        Me.cmbTV.Name = "cmbTV"
        '
        'chkCompensazione
        '
        resources.ApplyResources(Me.chkCompensazione, "chkCompensazione")
        Me.chkCompensazione.Name = "chkCompensazione"
        Me.chkCompensazione.UseVisualStyleBackColor = True
        '
        'lblTV_Ratio
        '
        resources.ApplyResources(Me.lblTV_Ratio, "lblTV_Ratio")
        Me.lblTV_Ratio.Name = "lblTV_Ratio"
        '
        'lblTV2
        '
        resources.ApplyResources(Me.lblTV2, "lblTV2")
        Me.lblTV2.Name = "lblTV2"
        '
        'txtTV_Ratio
        '
        Me.txtTV_Ratio.DecimalPlaces = 1
        resources.ApplyResources(Me.txtTV_Ratio, "txtTV_Ratio")
        Me.txtTV_Ratio.Maximum = New Decimal(New Integer() {1410065408, 2, 0, 0})
        Me.txtTV_Ratio.Name = "txtTV_Ratio"
        Me.txtTV_Ratio.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'gbEnergy
        '
        Me.gbEnergy.Controls.Add(Me.cmbEnergyRatio)
        Me.gbEnergy.Controls.Add(Me.cmbDOPhase)
        Me.gbEnergy.Controls.Add(Me.lblDOPhase)
        Me.gbEnergy.Controls.Add(Me.cmbDOCounter)
        Me.gbEnergy.Controls.Add(Me.lblDOCounter)
        Me.gbEnergy.Controls.Add(Me.txtDOEnergyRatio)
        Me.gbEnergy.Controls.Add(Me.lblDOEnergyRatio)
        Me.gbEnergy.Controls.Add(Me.cmbFunzioneDO)
        Me.gbEnergy.Controls.Add(Me.lblFunzioneDO)
        Me.gbEnergy.Controls.Add(Me.cmbLogicDO)
        Me.gbEnergy.Controls.Add(Me.lblLogicDO)
        Me.gbEnergy.Controls.Add(Me.lblEnergyRatio)
        resources.ApplyResources(Me.gbEnergy, "gbEnergy")
        Me.gbEnergy.Name = "gbEnergy"
        Me.gbEnergy.TabStop = False
        '
        'cmbEnergyRatio
        '
        Me.cmbEnergyRatio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbEnergyRatio, "cmbEnergyRatio")
        Me.cmbEnergyRatio.Name = "cmbEnergyRatio"
        '
        'cmbDOPhase
        '
        Me.cmbDOPhase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbDOPhase, "cmbDOPhase")
        Me.cmbDOPhase.Name = "cmbDOPhase"
        '
        'lblDOPhase
        '
        resources.ApplyResources(Me.lblDOPhase, "lblDOPhase")
        Me.lblDOPhase.Name = "lblDOPhase"
        '
        'cmbDOCounter
        '
        Me.cmbDOCounter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbDOCounter, "cmbDOCounter")
        Me.cmbDOCounter.Name = "cmbDOCounter"
        '
        'lblDOCounter
        '
        resources.ApplyResources(Me.lblDOCounter, "lblDOCounter")
        Me.lblDOCounter.Name = "lblDOCounter"
        '
        'txtDOEnergyRatio
        '
        resources.ApplyResources(Me.txtDOEnergyRatio, "txtDOEnergyRatio")
        Me.txtDOEnergyRatio.Maximum = New Decimal(New Integer() {-1, 0, 0, 0})
        Me.txtDOEnergyRatio.Name = "txtDOEnergyRatio"
        '
        'lblDOEnergyRatio
        '
        resources.ApplyResources(Me.lblDOEnergyRatio, "lblDOEnergyRatio")
        Me.lblDOEnergyRatio.Name = "lblDOEnergyRatio"
        '
        'cmbFunzioneDO
        '
        Me.cmbFunzioneDO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFunzioneDO, "cmbFunzioneDO")
        Me.cmbFunzioneDO.Name = "cmbFunzioneDO"
        '
        'lblFunzioneDO
        '
        resources.ApplyResources(Me.lblFunzioneDO, "lblFunzioneDO")
        Me.lblFunzioneDO.Name = "lblFunzioneDO"
        '
        'cmbLogicDO
        '
        Me.cmbLogicDO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbLogicDO, "cmbLogicDO")
        Me.cmbLogicDO.Name = "cmbLogicDO"
        '
        'lblLogicDO
        '
        resources.ApplyResources(Me.lblLogicDO, "lblLogicDO")
        Me.lblLogicDO.Name = "lblLogicDO"
        '
        'lblEnergyRatio
        '
        resources.ApplyResources(Me.lblEnergyRatio, "lblEnergyRatio")
        Me.lblEnergyRatio.Name = "lblEnergyRatio"
        '
        'gbTaratureUtente
        '
        Me.gbTaratureUtente.Controls.Add(Me.gbTUCorrente)
        Me.gbTaratureUtente.Controls.Add(Me.gbTUTensione)
        resources.ApplyResources(Me.gbTaratureUtente, "gbTaratureUtente")
        Me.gbTaratureUtente.Name = "gbTaratureUtente"
        Me.gbTaratureUtente.TabStop = False
        '
        'gbTUCorrente
        '
        Me.gbTUCorrente.Controls.Add(Me.txtTUCorrenteFaseC)
        Me.gbTUCorrente.Controls.Add(Me.lblTUCorrenteFaseC)
        Me.gbTUCorrente.Controls.Add(Me.txtTUCorrenteFaseB)
        Me.gbTUCorrente.Controls.Add(Me.lblTUCorrenteFaseB)
        Me.gbTUCorrente.Controls.Add(Me.txtTUCorrenteFaseA)
        Me.gbTUCorrente.Controls.Add(Me.lblTUCorrenteFaseA)
        resources.ApplyResources(Me.gbTUCorrente, "gbTUCorrente")
        Me.gbTUCorrente.Name = "gbTUCorrente"
        Me.gbTUCorrente.TabStop = False
        '
        'txtTUCorrenteFaseC
        '
        Me.txtTUCorrenteFaseC.DecimalPlaces = 5
        resources.ApplyResources(Me.txtTUCorrenteFaseC, "txtTUCorrenteFaseC")
        Me.txtTUCorrenteFaseC.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtTUCorrenteFaseC.Name = "txtTUCorrenteFaseC"
        Me.txtTUCorrenteFaseC.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblTUCorrenteFaseC
        '
        resources.ApplyResources(Me.lblTUCorrenteFaseC, "lblTUCorrenteFaseC")
        Me.lblTUCorrenteFaseC.Name = "lblTUCorrenteFaseC"
        '
        'txtTUCorrenteFaseB
        '
        Me.txtTUCorrenteFaseB.DecimalPlaces = 5
        resources.ApplyResources(Me.txtTUCorrenteFaseB, "txtTUCorrenteFaseB")
        Me.txtTUCorrenteFaseB.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtTUCorrenteFaseB.Name = "txtTUCorrenteFaseB"
        Me.txtTUCorrenteFaseB.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblTUCorrenteFaseB
        '
        resources.ApplyResources(Me.lblTUCorrenteFaseB, "lblTUCorrenteFaseB")
        Me.lblTUCorrenteFaseB.Name = "lblTUCorrenteFaseB"
        '
        'txtTUCorrenteFaseA
        '
        Me.txtTUCorrenteFaseA.DecimalPlaces = 5
        resources.ApplyResources(Me.txtTUCorrenteFaseA, "txtTUCorrenteFaseA")
        Me.txtTUCorrenteFaseA.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtTUCorrenteFaseA.Name = "txtTUCorrenteFaseA"
        Me.txtTUCorrenteFaseA.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblTUCorrenteFaseA
        '
        resources.ApplyResources(Me.lblTUCorrenteFaseA, "lblTUCorrenteFaseA")
        Me.lblTUCorrenteFaseA.Name = "lblTUCorrenteFaseA"
        '
        'gbTUTensione
        '
        Me.gbTUTensione.Controls.Add(Me.txtTUTensioneFaseC)
        Me.gbTUTensione.Controls.Add(Me.lblTUTensioneFaseC)
        Me.gbTUTensione.Controls.Add(Me.txtTUTensioneFaseB)
        Me.gbTUTensione.Controls.Add(Me.lblTUTensioneFaseB)
        Me.gbTUTensione.Controls.Add(Me.txtTUTensioneFaseA)
        Me.gbTUTensione.Controls.Add(Me.lblTUTensioneFaseA)
        resources.ApplyResources(Me.gbTUTensione, "gbTUTensione")
        Me.gbTUTensione.Name = "gbTUTensione"
        Me.gbTUTensione.TabStop = False
        '
        'txtTUTensioneFaseC
        '
        Me.txtTUTensioneFaseC.DecimalPlaces = 5
        resources.ApplyResources(Me.txtTUTensioneFaseC, "txtTUTensioneFaseC")
        Me.txtTUTensioneFaseC.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtTUTensioneFaseC.Name = "txtTUTensioneFaseC"
        Me.txtTUTensioneFaseC.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblTUTensioneFaseC
        '
        resources.ApplyResources(Me.lblTUTensioneFaseC, "lblTUTensioneFaseC")
        Me.lblTUTensioneFaseC.Name = "lblTUTensioneFaseC"
        '
        'txtTUTensioneFaseB
        '
        Me.txtTUTensioneFaseB.DecimalPlaces = 5
        resources.ApplyResources(Me.txtTUTensioneFaseB, "txtTUTensioneFaseB")
        Me.txtTUTensioneFaseB.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtTUTensioneFaseB.Name = "txtTUTensioneFaseB"
        Me.txtTUTensioneFaseB.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblTUTensioneFaseB
        '
        resources.ApplyResources(Me.lblTUTensioneFaseB, "lblTUTensioneFaseB")
        Me.lblTUTensioneFaseB.Name = "lblTUTensioneFaseB"
        '
        'txtTUTensioneFaseA
        '
        Me.txtTUTensioneFaseA.DecimalPlaces = 5
        resources.ApplyResources(Me.txtTUTensioneFaseA, "txtTUTensioneFaseA")
        Me.txtTUTensioneFaseA.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtTUTensioneFaseA.Name = "txtTUTensioneFaseA"
        Me.txtTUTensioneFaseA.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblTUTensioneFaseA
        '
        resources.ApplyResources(Me.lblTUTensioneFaseA, "lblTUTensioneFaseA")
        Me.lblTUTensioneFaseA.Name = "lblTUTensioneFaseA"
        '
        'gbAO
        '
        Me.gbAO.Controls.Add(Me.lblOutputType)
        Me.gbAO.Controls.Add(Me.cmbOutputType)
        Me.gbAO.Controls.Add(Me.lblUdmFSU)
        Me.gbAO.Controls.Add(Me.lblUdmISU)
        Me.gbAO.Controls.Add(Me.txtFSU)
        Me.gbAO.Controls.Add(Me.txtISU)
        Me.gbAO.Controls.Add(Me.lblUscita)
        Me.gbAO.Controls.Add(Me.lblUdmFSI)
        Me.gbAO.Controls.Add(Me.lblFineScala)
        Me.gbAO.Controls.Add(Me.lblInizioScala)
        Me.gbAO.Controls.Add(Me.lblUdmISI)
        Me.gbAO.Controls.Add(Me.txtFSI)
        Me.gbAO.Controls.Add(Me.txtISI)
        Me.gbAO.Controls.Add(Me.lblIngresso)
        Me.gbAO.Controls.Add(Me.lblRetrasmission)
        Me.gbAO.Controls.Add(Me.cmbRetrasmission)
        Me.gbAO.Controls.Add(Me.lblFaseRitrasmessa)
        Me.gbAO.Controls.Add(Me.cmbFaseRitrasmessa)
        resources.ApplyResources(Me.gbAO, "gbAO")
        Me.gbAO.Name = "gbAO"
        Me.gbAO.TabStop = False
        '
        'lblOutputType
        '
        resources.ApplyResources(Me.lblOutputType, "lblOutputType")
        Me.lblOutputType.Name = "lblOutputType"
        '
        'cmbOutputType
        '
        Me.cmbOutputType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbOutputType, "cmbOutputType")
        Me.cmbOutputType.Name = "cmbOutputType"
        '
        'lblUdmFSU
        '
        resources.ApplyResources(Me.lblUdmFSU, "lblUdmFSU")
        Me.lblUdmFSU.Name = "lblUdmFSU"
        '
        'lblUdmISU
        '
        resources.ApplyResources(Me.lblUdmISU, "lblUdmISU")
        Me.lblUdmISU.Name = "lblUdmISU"
        '
        'txtFSU
        '
        Me.txtFSU.DecimalPlaces = 2
        resources.ApplyResources(Me.txtFSU, "txtFSU")
        Me.txtFSU.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.txtFSU.Name = "txtFSU"
        Me.txtFSU.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'txtISU
        '
        Me.txtISU.DecimalPlaces = 2
        resources.ApplyResources(Me.txtISU, "txtISU")
        Me.txtISU.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.txtISU.Name = "txtISU"
        '
        'lblUscita
        '
        resources.ApplyResources(Me.lblUscita, "lblUscita")
        Me.lblUscita.Name = "lblUscita"
        '
        'lblUdmFSI
        '
        resources.ApplyResources(Me.lblUdmFSI, "lblUdmFSI")
        Me.lblUdmFSI.Name = "lblUdmFSI"
        '
        'lblFineScala
        '
        resources.ApplyResources(Me.lblFineScala, "lblFineScala")
        Me.lblFineScala.Name = "lblFineScala"
        '
        'lblInizioScala
        '
        resources.ApplyResources(Me.lblInizioScala, "lblInizioScala")
        Me.lblInizioScala.Name = "lblInizioScala"
        '
        'lblUdmISI
        '
        resources.ApplyResources(Me.lblUdmISI, "lblUdmISI")
        Me.lblUdmISI.Name = "lblUdmISI"
        '
        'txtFSI
        '
        Me.txtFSI.DecimalPlaces = 2
        resources.ApplyResources(Me.txtFSI, "txtFSI")
        Me.txtFSI.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.txtFSI.Name = "txtFSI"
        Me.txtFSI.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'txtISI
        '
        Me.txtISI.DecimalPlaces = 2
        resources.ApplyResources(Me.txtISI, "txtISI")
        Me.txtISI.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.txtISI.Name = "txtISI"
        '
        'lblIngresso
        '
        resources.ApplyResources(Me.lblIngresso, "lblIngresso")
        Me.lblIngresso.Name = "lblIngresso"
        '
        'lblRetrasmission
        '
        resources.ApplyResources(Me.lblRetrasmission, "lblRetrasmission")
        Me.lblRetrasmission.Name = "lblRetrasmission"
        '
        'cmbRetrasmission
        '
        Me.cmbRetrasmission.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbRetrasmission, "cmbRetrasmission")
        Me.cmbRetrasmission.Name = "cmbRetrasmission"
        '
        'lblFaseRitrasmessa
        '
        resources.ApplyResources(Me.lblFaseRitrasmessa, "lblFaseRitrasmessa")
        Me.lblFaseRitrasmessa.Name = "lblFaseRitrasmessa"
        '
        'cmbFaseRitrasmessa
        '
        Me.cmbFaseRitrasmessa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFaseRitrasmessa, "cmbFaseRitrasmessa")
        Me.cmbFaseRitrasmessa.Name = "cmbFaseRitrasmessa"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmbStopBit)
        Me.GroupBox3.Controls.Add(Me.lblStopBit)
        Me.GroupBox3.Controls.Add(Me.grpParità)
        Me.GroupBox3.Controls.Add(Me.txtIndirizzoLetto)
        Me.GroupBox3.Controls.Add(Me.lblAddress)
        Me.GroupBox3.Controls.Add(Me.cmbBaudRate)
        Me.GroupBox3.Controls.Add(Me.lblBaudrate)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'cmbStopBit
        '
        Me.cmbStopBit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbStopBit, "cmbStopBit")
        Me.cmbStopBit.Name = "cmbStopBit"
        '
        'lblStopBit
        '
        resources.ApplyResources(Me.lblStopBit, "lblStopBit")
        Me.lblStopBit.Name = "lblStopBit"
        '
        'grpParità
        '
        Me.grpParità.Controls.Add(Me.rbDispari)
        Me.grpParità.Controls.Add(Me.rbPari)
        Me.grpParità.Controls.Add(Me.rbNessuna)
        resources.ApplyResources(Me.grpParità, "grpParità")
        Me.grpParità.Name = "grpParità"
        Me.grpParità.TabStop = False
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
        'txtIndirizzoLetto
        '
        resources.ApplyResources(Me.txtIndirizzoLetto, "txtIndirizzoLetto")
        Me.txtIndirizzoLetto.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtIndirizzoLetto.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzoLetto.Name = "txtIndirizzoLetto"
        Me.txtIndirizzoLetto.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblAddress
        '
        resources.ApplyResources(Me.lblAddress, "lblAddress")
        Me.lblAddress.Name = "lblAddress"
        '
        'cmbBaudRate
        '
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbBaudRate, "cmbBaudRate")
        Me.cmbBaudRate.Name = "cmbBaudRate"
        '
        'lblBaudrate
        '
        resources.ApplyResources(Me.lblBaudrate, "lblBaudrate")
        Me.lblBaudrate.Name = "lblBaudrate"
        '
        'ctlS203TAD
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ctlS203TAD"
        Me.GroupBox1.ResumeLayout(False)
        Me.gbCommon.ResumeLayout(False)
        Me.gbIngresso.ResumeLayout(False)
        Me.gbTA.ResumeLayout(False)
        CType(Me.txtCT_Ratio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTV_Ratio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbEnergy.ResumeLayout(False)
        CType(Me.txtDOEnergyRatio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTaratureUtente.ResumeLayout(False)
        Me.gbTUCorrente.ResumeLayout(False)
        CType(Me.txtTUCorrenteFaseC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTUCorrenteFaseB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTUCorrenteFaseA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTUTensione.ResumeLayout(False)
        CType(Me.txtTUTensioneFaseC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTUTensioneFaseB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTUTensioneFaseA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAO.ResumeLayout(False)
        CType(Me.txtFSU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtISU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFSI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtISI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.grpParità.ResumeLayout(False)
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents btnReset As System.Windows.Forms.Button
    Protected WithEvents btnLeggiConfig As System.Windows.Forms.Button
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents grpParità As System.Windows.Forms.GroupBox
    Friend WithEvents rbDispari As System.Windows.Forms.RadioButton
    Friend WithEvents rbPari As System.Windows.Forms.RadioButton
    Friend WithEvents rbNessuna As System.Windows.Forms.RadioButton
    Protected WithEvents txtIndirizzoLetto As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents lblBaudrate As System.Windows.Forms.Label
    Friend WithEvents gbAO As System.Windows.Forms.GroupBox
    Friend WithEvents lblFaseRitrasmessa As System.Windows.Forms.Label
    Friend WithEvents cmbFaseRitrasmessa As System.Windows.Forms.ComboBox
    Friend WithEvents lblTA As System.Windows.Forms.Label
    Friend WithEvents cmbTA As System.Windows.Forms.ComboBox
    Friend WithEvents lblCT_Ratio As System.Windows.Forms.Label
    Friend WithEvents txtCT_Ratio As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkCompensazione As System.Windows.Forms.CheckBox
    Friend WithEvents lblTA2 As System.Windows.Forms.Label
    Friend WithEvents lblModel As System.Windows.Forms.Label
    Friend WithEvents cmbModel As System.Windows.Forms.ComboBox
    Friend WithEvents lblInsertionType As System.Windows.Forms.Label
    Friend WithEvents cmbInsertionType As System.Windows.Forms.ComboBox
    Friend WithEvents gbTA As System.Windows.Forms.GroupBox
    Friend WithEvents cmbTV As System.Windows.Forms.ComboBox
    Friend WithEvents lblTV As System.Windows.Forms.Label
    Friend WithEvents lblTV2 As System.Windows.Forms.Label
    Friend WithEvents txtTV_Ratio As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTV_Ratio As System.Windows.Forms.Label
    Friend WithEvents cmbPowerFrequency As System.Windows.Forms.ComboBox
    Friend WithEvents lblPowerFrequency As System.Windows.Forms.Label
    Friend WithEvents gbTaratureUtente As System.Windows.Forms.GroupBox
    Friend WithEvents gbTUCorrente As System.Windows.Forms.GroupBox
    Friend WithEvents txtTUCorrenteFaseC As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTUCorrenteFaseC As System.Windows.Forms.Label
    Friend WithEvents txtTUCorrenteFaseB As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTUCorrenteFaseB As System.Windows.Forms.Label
    Friend WithEvents txtTUCorrenteFaseA As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTUCorrenteFaseA As System.Windows.Forms.Label
    Friend WithEvents gbTUTensione As System.Windows.Forms.GroupBox
    Friend WithEvents txtTUTensioneFaseC As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTUTensioneFaseC As System.Windows.Forms.Label
    Friend WithEvents txtTUTensioneFaseB As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTUTensioneFaseB As System.Windows.Forms.Label
    Friend WithEvents txtTUTensioneFaseA As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTUTensioneFaseA As System.Windows.Forms.Label
    Friend WithEvents lblRetrasmission As System.Windows.Forms.Label
    Friend WithEvents cmbRetrasmission As System.Windows.Forms.ComboBox
    Friend WithEvents lblUdmFSU As System.Windows.Forms.Label
    Friend WithEvents lblUdmISU As System.Windows.Forms.Label
    Protected WithEvents txtFSU As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtISU As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUscita As System.Windows.Forms.Label
    Friend WithEvents lblUdmFSI As System.Windows.Forms.Label
    Friend WithEvents lblFineScala As System.Windows.Forms.Label
    Friend WithEvents lblInizioScala As System.Windows.Forms.Label
    Friend WithEvents lblUdmISI As System.Windows.Forms.Label
    Protected WithEvents txtFSI As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtISI As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblIngresso As System.Windows.Forms.Label
    Friend WithEvents lblOutputType As System.Windows.Forms.Label
    Friend WithEvents cmbOutputType As System.Windows.Forms.ComboBox
    Friend WithEvents gbEnergy As System.Windows.Forms.GroupBox
    Friend WithEvents lblEnergyRatio As System.Windows.Forms.Label
    Friend WithEvents cmbLogicDO As System.Windows.Forms.ComboBox
    Friend WithEvents lblLogicDO As System.Windows.Forms.Label
    Friend WithEvents cmbFunzioneDO As System.Windows.Forms.ComboBox
    Friend WithEvents lblFunzioneDO As System.Windows.Forms.Label
    Protected WithEvents txtDOEnergyRatio As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDOEnergyRatio As System.Windows.Forms.Label
    Friend WithEvents cmbDOCounter As System.Windows.Forms.ComboBox
    Friend WithEvents lblDOCounter As System.Windows.Forms.Label
    Friend WithEvents cmbDOPhase As System.Windows.Forms.ComboBox
    Friend WithEvents lblDOPhase As System.Windows.Forms.Label
    Friend WithEvents lblDisplayMode As System.Windows.Forms.Label
    Friend WithEvents cmbDisplayMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblLanguage As System.Windows.Forms.Label
    Friend WithEvents cmbLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents gbIngresso As System.Windows.Forms.GroupBox
    Friend WithEvents gbCommon As System.Windows.Forms.GroupBox
    Friend WithEvents cmbEnergyRatio As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStopBit As System.Windows.Forms.ComboBox
    Friend WithEvents lblStopBit As System.Windows.Forms.Label

End Class
End Namespace
