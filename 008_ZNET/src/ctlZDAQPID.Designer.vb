<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZDAQPID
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZDAQPID))
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnLeggiConfig = New System.Windows.Forms.Button
        Me.btnInviaConfig = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.gbGuasto = New System.Windows.Forms.GroupBox
        Me.lblOutFaultUdm = New System.Windows.Forms.Label
        Me.txtOutFault = New System.Windows.Forms.NumericUpDown
        Me.lblOutFault = New System.Windows.Forms.Label
        Me.lblAnalisi = New System.Windows.Forms.Label
        Me.chkBurnOut = New System.Windows.Forms.CheckBox
        Me.gbUscita = New System.Windows.Forms.GroupBox
        Me.lblOUT_Udm = New System.Windows.Forms.Label
        Me.txtOUT_ES = New System.Windows.Forms.NumericUpDown
        Me.txtOUT_SS = New System.Windows.Forms.NumericUpDown
        Me.lblOUT_SS = New System.Windows.Forms.Label
        Me.lblOUT_ES = New System.Windows.Forms.Label
        Me.lblLimUdm = New System.Windows.Forms.Label
        Me.txtLimSup = New System.Windows.Forms.NumericUpDown
        Me.txtLimInf = New System.Windows.Forms.NumericUpDown
        Me.lblLimInf = New System.Windows.Forms.Label
        Me.lblLimSup = New System.Windows.Forms.Label
        Me.lblOutputLimiter = New System.Windows.Forms.Label
        Me.chkOutputLimiter = New System.Windows.Forms.CheckBox
        Me.cmbOutType = New System.Windows.Forms.ComboBox
        Me.lblOutType = New System.Windows.Forms.Label
        Me.gbMode = New System.Windows.Forms.GroupBox
        Me.gbSlewrate = New System.Windows.Forms.GroupBox
        Me.lblOutputSlewRateUdm = New System.Windows.Forms.Label
        Me.txtOutputSlewRate = New System.Windows.Forms.NumericUpDown
        Me.lblOutputSlewRate = New System.Windows.Forms.Label
        Me.lblSlewRateEnabled = New System.Windows.Forms.Label
        Me.chkSlewRateEnabled = New System.Windows.Forms.CheckBox
        Me.gbPID = New System.Windows.Forms.GroupBox
        Me.rbReverse = New System.Windows.Forms.RadioButton
        Me.lblOffsetUdm = New System.Windows.Forms.Label
        Me.rbDirect = New System.Windows.Forms.RadioButton
        Me.txtOffset = New System.Windows.Forms.NumericUpDown
        Me.lblOffset = New System.Windows.Forms.Label
        Me.lblDerivativeTimeUdm = New System.Windows.Forms.Label
        Me.txtDerivativeTime = New System.Windows.Forms.NumericUpDown
        Me.lblDerivativeTime = New System.Windows.Forms.Label
        Me.lblIntegralTimeUdm = New System.Windows.Forms.Label
        Me.txtIntegralTime = New System.Windows.Forms.NumericUpDown
        Me.lblIntegralTime = New System.Windows.Forms.Label
        Me.lblPropBandUdm = New System.Windows.Forms.Label
        Me.txtPropBand = New System.Windows.Forms.NumericUpDown
        Me.lblPropBand = New System.Windows.Forms.Label
        Me.lblSetpointUdm = New System.Windows.Forms.Label
        Me.txtSetpoint = New System.Windows.Forms.NumericUpDown
        Me.lblSetpoint = New System.Windows.Forms.Label
        Me.gbUscitaImpulsiva = New System.Windows.Forms.GroupBox
        Me.lblMinTimeHighSec = New System.Windows.Forms.Label
        Me.txtMinTimeHigh = New System.Windows.Forms.NumericUpDown
        Me.lblMinTimeON = New System.Windows.Forms.Label
        Me.lblMinTimeLowSec = New System.Windows.Forms.Label
        Me.txtMinTimeLow = New System.Windows.Forms.NumericUpDown
        Me.lblMinTimeOFF = New System.Windows.Forms.Label
        Me.lblTempoCicloSec = New System.Windows.Forms.Label
        Me.txtCycleTime = New System.Windows.Forms.NumericUpDown
        Me.lblTempoCiclo = New System.Windows.Forms.Label
        Me.cmbMode = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.grpParità = New System.Windows.Forms.GroupBox
        Me.rbDispari = New System.Windows.Forms.RadioButton
        Me.rbPari = New System.Windows.Forms.RadioButton
        Me.rbNessuna = New System.Windows.Forms.RadioButton
        Me.txtRitardoComunicazione = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtIndirizzoLetto = New System.Windows.Forms.NumericUpDown
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.gbIngresso = New System.Windows.Forms.GroupBox
        Me.cmbReiezione = New System.Windows.Forms.ComboBox
        Me.lblReiezione = New System.Windows.Forms.Label
        Me.txtFiltro = New System.Windows.Forms.NumericUpDown
        Me.lblFiltro = New System.Windows.Forms.Label
        Me.lblIN_Udm = New System.Windows.Forms.Label
        Me.txtIN_ES = New System.Windows.Forms.NumericUpDown
        Me.txtIN_SS = New System.Windows.Forms.NumericUpDown
        Me.lblIN_SS = New System.Windows.Forms.Label
        Me.lblIN_ES = New System.Windows.Forms.Label
        Me.lblCompensazioneGiuntoFreddo = New System.Windows.Forms.Label
        Me.chkCompensazioneGiuntoFreddo = New System.Windows.Forms.CheckBox
        Me.cmbTipoIngresso = New System.Windows.Forms.ComboBox
        Me.lblTipoIngresso = New System.Windows.Forms.Label
        Me.chkJack = New System.Windows.Forms.CheckBox
        Me.cmbOutFault = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        Me.gbGuasto.SuspendLayout()
        CType(Me.txtOutFault, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUscita.SuspendLayout()
        CType(Me.txtOUT_ES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOUT_SS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLimSup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLimInf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMode.SuspendLayout()
        Me.gbSlewrate.SuspendLayout()
        CType(Me.txtOutputSlewRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbPID.SuspendLayout()
        CType(Me.txtOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDerivativeTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIntegralTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPropBand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSetpoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUscitaImpulsiva.SuspendLayout()
        CType(Me.txtMinTimeHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMinTimeLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCycleTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.grpParità.SuspendLayout()
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbIngresso.SuspendLayout()
        CType(Me.txtFiltro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIN_ES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIN_SS, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.GroupBox1.Controls.Add(Me.gbGuasto)
        Me.GroupBox1.Controls.Add(Me.gbUscita)
        Me.GroupBox1.Controls.Add(Me.gbMode)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.gbIngresso)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'gbGuasto
        '
        Me.gbGuasto.Controls.Add(Me.cmbOutFault)
        Me.gbGuasto.Controls.Add(Me.lblOutFaultUdm)
        Me.gbGuasto.Controls.Add(Me.txtOutFault)
        Me.gbGuasto.Controls.Add(Me.lblOutFault)
        Me.gbGuasto.Controls.Add(Me.lblAnalisi)
        Me.gbGuasto.Controls.Add(Me.chkBurnOut)
        resources.ApplyResources(Me.gbGuasto, "gbGuasto")
        Me.gbGuasto.Name = "gbGuasto"
        Me.gbGuasto.TabStop = False
        '
        'lblOutFaultUdm
        '
        resources.ApplyResources(Me.lblOutFaultUdm, "lblOutFaultUdm")
        Me.lblOutFaultUdm.Name = "lblOutFaultUdm"
        '
        'txtOutFault
        '
        Me.txtOutFault.DecimalPlaces = 3
        resources.ApplyResources(Me.txtOutFault, "txtOutFault")
        Me.txtOutFault.Maximum = New Decimal(New Integer() {21, 0, 0, 0})
        Me.txtOutFault.Name = "txtOutFault"
        '
        'lblOutFault
        '
        resources.ApplyResources(Me.lblOutFault, "lblOutFault")
        Me.lblOutFault.Name = "lblOutFault"
        '
        'lblAnalisi
        '
        resources.ApplyResources(Me.lblAnalisi, "lblAnalisi")
        Me.lblAnalisi.Name = "lblAnalisi"
        '
        'chkBurnOut
        '
        resources.ApplyResources(Me.chkBurnOut, "chkBurnOut")
        Me.chkBurnOut.Name = "chkBurnOut"
        Me.chkBurnOut.UseVisualStyleBackColor = True
        '
        'gbUscita
        '
        Me.gbUscita.Controls.Add(Me.lblOUT_Udm)
        Me.gbUscita.Controls.Add(Me.txtOUT_ES)
        Me.gbUscita.Controls.Add(Me.txtOUT_SS)
        Me.gbUscita.Controls.Add(Me.lblOUT_SS)
        Me.gbUscita.Controls.Add(Me.lblOUT_ES)
        Me.gbUscita.Controls.Add(Me.lblLimUdm)
        Me.gbUscita.Controls.Add(Me.txtLimSup)
        Me.gbUscita.Controls.Add(Me.txtLimInf)
        Me.gbUscita.Controls.Add(Me.lblLimInf)
        Me.gbUscita.Controls.Add(Me.lblLimSup)
        Me.gbUscita.Controls.Add(Me.lblOutputLimiter)
        Me.gbUscita.Controls.Add(Me.chkOutputLimiter)
        Me.gbUscita.Controls.Add(Me.cmbOutType)
        Me.gbUscita.Controls.Add(Me.lblOutType)
        resources.ApplyResources(Me.gbUscita, "gbUscita")
        Me.gbUscita.Name = "gbUscita"
        Me.gbUscita.TabStop = False
        '
        'lblOUT_Udm
        '
        resources.ApplyResources(Me.lblOUT_Udm, "lblOUT_Udm")
        Me.lblOUT_Udm.Name = "lblOUT_Udm"
        '
        'txtOUT_ES
        '
        Me.txtOUT_ES.DecimalPlaces = 3
        resources.ApplyResources(Me.txtOUT_ES, "txtOUT_ES")
        Me.txtOUT_ES.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtOUT_ES.Name = "txtOUT_ES"
        Me.txtOUT_ES.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'txtOUT_SS
        '
        Me.txtOUT_SS.DecimalPlaces = 3
        resources.ApplyResources(Me.txtOUT_SS, "txtOUT_SS")
        Me.txtOUT_SS.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtOUT_SS.Name = "txtOUT_SS"
        Me.txtOUT_SS.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'lblOUT_SS
        '
        resources.ApplyResources(Me.lblOUT_SS, "lblOUT_SS")
        Me.lblOUT_SS.Name = "lblOUT_SS"
        '
        'lblOUT_ES
        '
        resources.ApplyResources(Me.lblOUT_ES, "lblOUT_ES")
        Me.lblOUT_ES.Name = "lblOUT_ES"
        '
        'lblLimUdm
        '
        resources.ApplyResources(Me.lblLimUdm, "lblLimUdm")
        Me.lblLimUdm.Name = "lblLimUdm"
        '
        'txtLimSup
        '
        Me.txtLimSup.DecimalPlaces = 3
        resources.ApplyResources(Me.txtLimSup, "txtLimSup")
        Me.txtLimSup.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtLimSup.Name = "txtLimSup"
        Me.txtLimSup.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'txtLimInf
        '
        Me.txtLimInf.DecimalPlaces = 3
        resources.ApplyResources(Me.txtLimInf, "txtLimInf")
        Me.txtLimInf.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtLimInf.Name = "txtLimInf"
        Me.txtLimInf.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'lblLimInf
        '
        resources.ApplyResources(Me.lblLimInf, "lblLimInf")
        Me.lblLimInf.Name = "lblLimInf"
        '
        'lblLimSup
        '
        resources.ApplyResources(Me.lblLimSup, "lblLimSup")
        Me.lblLimSup.Name = "lblLimSup"
        '
        'lblOutputLimiter
        '
        resources.ApplyResources(Me.lblOutputLimiter, "lblOutputLimiter")
        Me.lblOutputLimiter.Name = "lblOutputLimiter"
        '
        'chkOutputLimiter
        '
        resources.ApplyResources(Me.chkOutputLimiter, "chkOutputLimiter")
        Me.chkOutputLimiter.Name = "chkOutputLimiter"
        Me.chkOutputLimiter.UseVisualStyleBackColor = True
        '
        'cmbOutType
        '
        Me.cmbOutType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbOutType, "cmbOutType")
        Me.cmbOutType.Name = "cmbOutType"
        '
        'lblOutType
        '
        resources.ApplyResources(Me.lblOutType, "lblOutType")
        Me.lblOutType.Name = "lblOutType"
        '
        'gbMode
        '
        Me.gbMode.Controls.Add(Me.gbSlewrate)
        Me.gbMode.Controls.Add(Me.gbPID)
        Me.gbMode.Controls.Add(Me.gbUscitaImpulsiva)
        Me.gbMode.Controls.Add(Me.cmbMode)
        resources.ApplyResources(Me.gbMode, "gbMode")
        Me.gbMode.Name = "gbMode"
        Me.gbMode.TabStop = False
        '
        'gbSlewrate
        '
        Me.gbSlewrate.Controls.Add(Me.lblOutputSlewRateUdm)
        Me.gbSlewrate.Controls.Add(Me.txtOutputSlewRate)
        Me.gbSlewrate.Controls.Add(Me.lblOutputSlewRate)
        Me.gbSlewrate.Controls.Add(Me.lblSlewRateEnabled)
        Me.gbSlewrate.Controls.Add(Me.chkSlewRateEnabled)
        resources.ApplyResources(Me.gbSlewrate, "gbSlewrate")
        Me.gbSlewrate.Name = "gbSlewrate"
        Me.gbSlewrate.TabStop = False
        '
        'lblOutputSlewRateUdm
        '
        resources.ApplyResources(Me.lblOutputSlewRateUdm, "lblOutputSlewRateUdm")
        Me.lblOutputSlewRateUdm.Name = "lblOutputSlewRateUdm"
        '
        'txtOutputSlewRate
        '
        resources.ApplyResources(Me.txtOutputSlewRate, "txtOutputSlewRate")
        Me.txtOutputSlewRate.Name = "txtOutputSlewRate"
        Me.txtOutputSlewRate.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'lblOutputSlewRate
        '
        resources.ApplyResources(Me.lblOutputSlewRate, "lblOutputSlewRate")
        Me.lblOutputSlewRate.Name = "lblOutputSlewRate"
        '
        'lblSlewRateEnabled
        '
        resources.ApplyResources(Me.lblSlewRateEnabled, "lblSlewRateEnabled")
        Me.lblSlewRateEnabled.Name = "lblSlewRateEnabled"
        '
        'chkSlewRateEnabled
        '
        resources.ApplyResources(Me.chkSlewRateEnabled, "chkSlewRateEnabled")
        Me.chkSlewRateEnabled.Name = "chkSlewRateEnabled"
        Me.chkSlewRateEnabled.UseVisualStyleBackColor = True
        '
        'gbPID
        '
        Me.gbPID.Controls.Add(Me.rbReverse)
        Me.gbPID.Controls.Add(Me.lblOffsetUdm)
        Me.gbPID.Controls.Add(Me.rbDirect)
        Me.gbPID.Controls.Add(Me.txtOffset)
        Me.gbPID.Controls.Add(Me.lblOffset)
        Me.gbPID.Controls.Add(Me.lblDerivativeTimeUdm)
        Me.gbPID.Controls.Add(Me.txtDerivativeTime)
        Me.gbPID.Controls.Add(Me.lblDerivativeTime)
        Me.gbPID.Controls.Add(Me.lblIntegralTimeUdm)
        Me.gbPID.Controls.Add(Me.txtIntegralTime)
        Me.gbPID.Controls.Add(Me.lblIntegralTime)
        Me.gbPID.Controls.Add(Me.lblPropBandUdm)
        Me.gbPID.Controls.Add(Me.txtPropBand)
        Me.gbPID.Controls.Add(Me.lblPropBand)
        Me.gbPID.Controls.Add(Me.lblSetpointUdm)
        Me.gbPID.Controls.Add(Me.txtSetpoint)
        Me.gbPID.Controls.Add(Me.lblSetpoint)
        resources.ApplyResources(Me.gbPID, "gbPID")
        Me.gbPID.Name = "gbPID"
        Me.gbPID.TabStop = False
        '
        'rbReverse
        '
        resources.ApplyResources(Me.rbReverse, "rbReverse")
        Me.rbReverse.Name = "rbReverse"
        '
        'lblOffsetUdm
        '
        resources.ApplyResources(Me.lblOffsetUdm, "lblOffsetUdm")
        Me.lblOffsetUdm.Name = "lblOffsetUdm"
        '
        'rbDirect
        '
        resources.ApplyResources(Me.rbDirect, "rbDirect")
        Me.rbDirect.Name = "rbDirect"
        '
        'txtOffset
        '
        Me.txtOffset.DecimalPlaces = 2
        resources.ApplyResources(Me.txtOffset, "txtOffset")
        Me.txtOffset.Name = "txtOffset"
        Me.txtOffset.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'lblOffset
        '
        resources.ApplyResources(Me.lblOffset, "lblOffset")
        Me.lblOffset.Name = "lblOffset"
        '
        'lblDerivativeTimeUdm
        '
        resources.ApplyResources(Me.lblDerivativeTimeUdm, "lblDerivativeTimeUdm")
        Me.lblDerivativeTimeUdm.Name = "lblDerivativeTimeUdm"
        '
        'txtDerivativeTime
        '
        Me.txtDerivativeTime.DecimalPlaces = 1
        resources.ApplyResources(Me.txtDerivativeTime, "txtDerivativeTime")
        Me.txtDerivativeTime.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.txtDerivativeTime.Name = "txtDerivativeTime"
        '
        'lblDerivativeTime
        '
        resources.ApplyResources(Me.lblDerivativeTime, "lblDerivativeTime")
        Me.lblDerivativeTime.Name = "lblDerivativeTime"
        '
        'lblIntegralTimeUdm
        '
        resources.ApplyResources(Me.lblIntegralTimeUdm, "lblIntegralTimeUdm")
        Me.lblIntegralTimeUdm.Name = "lblIntegralTimeUdm"
        '
        'txtIntegralTime
        '
        Me.txtIntegralTime.DecimalPlaces = 1
        resources.ApplyResources(Me.txtIntegralTime, "txtIntegralTime")
        Me.txtIntegralTime.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.txtIntegralTime.Name = "txtIntegralTime"
        Me.txtIntegralTime.Value = New Decimal(New Integer() {240, 0, 0, 0})
        '
        'lblIntegralTime
        '
        resources.ApplyResources(Me.lblIntegralTime, "lblIntegralTime")
        Me.lblIntegralTime.Name = "lblIntegralTime"
        '
        'lblPropBandUdm
        '
        resources.ApplyResources(Me.lblPropBandUdm, "lblPropBandUdm")
        Me.lblPropBandUdm.Name = "lblPropBandUdm"
        '
        'txtPropBand
        '
        resources.ApplyResources(Me.txtPropBand, "txtPropBand")
        Me.txtPropBand.Name = "txtPropBand"
        Me.txtPropBand.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'lblPropBand
        '
        resources.ApplyResources(Me.lblPropBand, "lblPropBand")
        Me.lblPropBand.Name = "lblPropBand"
        '
        'lblSetpointUdm
        '
        resources.ApplyResources(Me.lblSetpointUdm, "lblSetpointUdm")
        Me.lblSetpointUdm.Name = "lblSetpointUdm"
        '
        'txtSetpoint
        '
        Me.txtSetpoint.DecimalPlaces = 2
        resources.ApplyResources(Me.txtSetpoint, "txtSetpoint")
        Me.txtSetpoint.Name = "txtSetpoint"
        Me.txtSetpoint.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'lblSetpoint
        '
        resources.ApplyResources(Me.lblSetpoint, "lblSetpoint")
        Me.lblSetpoint.Name = "lblSetpoint"
        '
        'gbUscitaImpulsiva
        '
        Me.gbUscitaImpulsiva.Controls.Add(Me.lblMinTimeHighSec)
        Me.gbUscitaImpulsiva.Controls.Add(Me.txtMinTimeHigh)
        Me.gbUscitaImpulsiva.Controls.Add(Me.lblMinTimeON)
        Me.gbUscitaImpulsiva.Controls.Add(Me.lblMinTimeLowSec)
        Me.gbUscitaImpulsiva.Controls.Add(Me.txtMinTimeLow)
        Me.gbUscitaImpulsiva.Controls.Add(Me.lblMinTimeOFF)
        Me.gbUscitaImpulsiva.Controls.Add(Me.lblTempoCicloSec)
        Me.gbUscitaImpulsiva.Controls.Add(Me.txtCycleTime)
        Me.gbUscitaImpulsiva.Controls.Add(Me.lblTempoCiclo)
        resources.ApplyResources(Me.gbUscitaImpulsiva, "gbUscitaImpulsiva")
        Me.gbUscitaImpulsiva.Name = "gbUscitaImpulsiva"
        Me.gbUscitaImpulsiva.TabStop = False
        '
        'lblMinTimeHighSec
        '
        resources.ApplyResources(Me.lblMinTimeHighSec, "lblMinTimeHighSec")
        Me.lblMinTimeHighSec.Name = "lblMinTimeHighSec"
        '
        'txtMinTimeHigh
        '
        Me.txtMinTimeHigh.DecimalPlaces = 1
        resources.ApplyResources(Me.txtMinTimeHigh, "txtMinTimeHigh")
        Me.txtMinTimeHigh.Maximum = New Decimal(New Integer() {1200, 0, 0, 0})
        Me.txtMinTimeHigh.Name = "txtMinTimeHigh"
        '
        'lblMinTimeON
        '
        resources.ApplyResources(Me.lblMinTimeON, "lblMinTimeON")
        Me.lblMinTimeON.Name = "lblMinTimeON"
        '
        'lblMinTimeLowSec
        '
        resources.ApplyResources(Me.lblMinTimeLowSec, "lblMinTimeLowSec")
        Me.lblMinTimeLowSec.Name = "lblMinTimeLowSec"
        '
        'txtMinTimeLow
        '
        Me.txtMinTimeLow.DecimalPlaces = 1
        resources.ApplyResources(Me.txtMinTimeLow, "txtMinTimeLow")
        Me.txtMinTimeLow.Maximum = New Decimal(New Integer() {1200, 0, 0, 0})
        Me.txtMinTimeLow.Name = "txtMinTimeLow"
        '
        'lblMinTimeOFF
        '
        resources.ApplyResources(Me.lblMinTimeOFF, "lblMinTimeOFF")
        Me.lblMinTimeOFF.Name = "lblMinTimeOFF"
        '
        'lblTempoCicloSec
        '
        resources.ApplyResources(Me.lblTempoCicloSec, "lblTempoCicloSec")
        Me.lblTempoCicloSec.Name = "lblTempoCicloSec"
        '
        'txtCycleTime
        '
        Me.txtCycleTime.DecimalPlaces = 1
        resources.ApplyResources(Me.txtCycleTime, "txtCycleTime")
        Me.txtCycleTime.Maximum = New Decimal(New Integer() {1200, 0, 0, 0})
        Me.txtCycleTime.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtCycleTime.Name = "txtCycleTime"
        Me.txtCycleTime.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblTempoCiclo
        '
        resources.ApplyResources(Me.lblTempoCiclo, "lblTempoCiclo")
        Me.lblTempoCiclo.Name = "lblTempoCiclo"
        '
        'cmbMode
        '
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbMode, "cmbMode")
        Me.cmbMode.Name = "cmbMode"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.grpParità)
        Me.GroupBox3.Controls.Add(Me.txtRitardoComunicazione)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txtIndirizzoLetto)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.cmbBaudRate)
        Me.GroupBox3.Controls.Add(Me.Label12)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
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
        'txtRitardoComunicazione
        '
        resources.ApplyResources(Me.txtRitardoComunicazione, "txtRitardoComunicazione")
        Me.txtRitardoComunicazione.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtRitardoComunicazione.Name = "txtRitardoComunicazione"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'txtIndirizzoLetto
        '
        resources.ApplyResources(Me.txtIndirizzoLetto, "txtIndirizzoLetto")
        Me.txtIndirizzoLetto.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtIndirizzoLetto.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzoLetto.Name = "txtIndirizzoLetto"
        Me.txtIndirizzoLetto.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'cmbBaudRate
        '
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbBaudRate, "cmbBaudRate")
        Me.cmbBaudRate.Name = "cmbBaudRate"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'gbIngresso
        '
        Me.gbIngresso.Controls.Add(Me.cmbReiezione)
        Me.gbIngresso.Controls.Add(Me.lblReiezione)
        Me.gbIngresso.Controls.Add(Me.txtFiltro)
        Me.gbIngresso.Controls.Add(Me.lblFiltro)
        Me.gbIngresso.Controls.Add(Me.lblIN_Udm)
        Me.gbIngresso.Controls.Add(Me.txtIN_ES)
        Me.gbIngresso.Controls.Add(Me.txtIN_SS)
        Me.gbIngresso.Controls.Add(Me.lblIN_SS)
        Me.gbIngresso.Controls.Add(Me.lblIN_ES)
        Me.gbIngresso.Controls.Add(Me.lblCompensazioneGiuntoFreddo)
        Me.gbIngresso.Controls.Add(Me.chkCompensazioneGiuntoFreddo)
        Me.gbIngresso.Controls.Add(Me.cmbTipoIngresso)
        Me.gbIngresso.Controls.Add(Me.lblTipoIngresso)
        resources.ApplyResources(Me.gbIngresso, "gbIngresso")
        Me.gbIngresso.Name = "gbIngresso"
        Me.gbIngresso.TabStop = False
        '
        'cmbReiezione
        '
        Me.cmbReiezione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbReiezione, "cmbReiezione")
        Me.cmbReiezione.Name = "cmbReiezione"
        '
        'lblReiezione
        '
        resources.ApplyResources(Me.lblReiezione, "lblReiezione")
        Me.lblReiezione.Name = "lblReiezione"
        '
        'txtFiltro
        '
        resources.ApplyResources(Me.txtFiltro, "txtFiltro")
        Me.txtFiltro.Maximum = New Decimal(New Integer() {19, 0, 0, 0})
        Me.txtFiltro.Name = "txtFiltro"
        '
        'lblFiltro
        '
        resources.ApplyResources(Me.lblFiltro, "lblFiltro")
        Me.lblFiltro.Name = "lblFiltro"
        '
        'lblIN_Udm
        '
        resources.ApplyResources(Me.lblIN_Udm, "lblIN_Udm")
        Me.lblIN_Udm.Name = "lblIN_Udm"
        '
        'txtIN_ES
        '
        Me.txtIN_ES.DecimalPlaces = 3
        resources.ApplyResources(Me.txtIN_ES, "txtIN_ES")
        Me.txtIN_ES.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtIN_ES.Name = "txtIN_ES"
        Me.txtIN_ES.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'txtIN_SS
        '
        Me.txtIN_SS.DecimalPlaces = 3
        resources.ApplyResources(Me.txtIN_SS, "txtIN_SS")
        Me.txtIN_SS.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtIN_SS.Name = "txtIN_SS"
        Me.txtIN_SS.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'lblIN_SS
        '
        resources.ApplyResources(Me.lblIN_SS, "lblIN_SS")
        Me.lblIN_SS.Name = "lblIN_SS"
        '
        'lblIN_ES
        '
        resources.ApplyResources(Me.lblIN_ES, "lblIN_ES")
        Me.lblIN_ES.Name = "lblIN_ES"
        '
        'lblCompensazioneGiuntoFreddo
        '
        resources.ApplyResources(Me.lblCompensazioneGiuntoFreddo, "lblCompensazioneGiuntoFreddo")
        Me.lblCompensazioneGiuntoFreddo.Name = "lblCompensazioneGiuntoFreddo"
        '
        'chkCompensazioneGiuntoFreddo
        '
        resources.ApplyResources(Me.chkCompensazioneGiuntoFreddo, "chkCompensazioneGiuntoFreddo")
        Me.chkCompensazioneGiuntoFreddo.Name = "chkCompensazioneGiuntoFreddo"
        Me.chkCompensazioneGiuntoFreddo.UseVisualStyleBackColor = True
        '
        'cmbTipoIngresso
        '
        Me.cmbTipoIngresso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoIngresso, "cmbTipoIngresso")
        Me.cmbTipoIngresso.Name = "cmbTipoIngresso"
        '
        'lblTipoIngresso
        '
        resources.ApplyResources(Me.lblTipoIngresso, "lblTipoIngresso")
        Me.lblTipoIngresso.Name = "lblTipoIngresso"
        '
        'chkJack
        '
        resources.ApplyResources(Me.chkJack, "chkJack")
        Me.chkJack.Name = "chkJack"
        Me.chkJack.UseVisualStyleBackColor = True
        '
        'cmbOutFault
        '
        Me.cmbOutFault.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbOutFault, "cmbOutFault")
        Me.cmbOutFault.Name = "cmbOutFault"
        '
        'ctlZDAQPID
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.chkJack)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ctlZDAQPID"
        Me.GroupBox1.ResumeLayout(False)
        Me.gbGuasto.ResumeLayout(False)
        CType(Me.txtOutFault, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUscita.ResumeLayout(False)
        CType(Me.txtOUT_ES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOUT_SS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLimSup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLimInf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMode.ResumeLayout(False)
        Me.gbSlewrate.ResumeLayout(False)
        CType(Me.txtOutputSlewRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbPID.ResumeLayout(False)
        CType(Me.txtOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDerivativeTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIntegralTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPropBand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSetpoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUscitaImpulsiva.ResumeLayout(False)
        CType(Me.txtMinTimeHigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMinTimeLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCycleTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.grpParità.ResumeLayout(False)
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbIngresso.ResumeLayout(False)
        CType(Me.txtFiltro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIN_ES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIN_SS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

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
    Friend WithEvents txtRitardoComunicazione As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Protected WithEvents txtIndirizzoLetto As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoIngresso As System.Windows.Forms.ComboBox
    Friend WithEvents lblTipoIngresso As System.Windows.Forms.Label
    Friend WithEvents gbIngresso As System.Windows.Forms.GroupBox
    Friend WithEvents lblCompensazioneGiuntoFreddo As System.Windows.Forms.Label
    Friend WithEvents chkJack As System.Windows.Forms.CheckBox
    Friend WithEvents chkCompensazioneGiuntoFreddo As System.Windows.Forms.CheckBox
    Friend WithEvents lblIN_Udm As System.Windows.Forms.Label
    Protected WithEvents txtIN_ES As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtIN_SS As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblIN_SS As System.Windows.Forms.Label
    Friend WithEvents lblIN_ES As System.Windows.Forms.Label
    Friend WithEvents txtFiltro As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbReiezione As System.Windows.Forms.ComboBox
    Friend WithEvents lblReiezione As System.Windows.Forms.Label
    Friend WithEvents gbMode As System.Windows.Forms.GroupBox
    Friend WithEvents cmbMode As System.Windows.Forms.ComboBox
    Friend WithEvents gbUscitaImpulsiva As System.Windows.Forms.GroupBox
    Friend WithEvents lblTempoCicloSec As System.Windows.Forms.Label
    Friend WithEvents txtCycleTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTempoCiclo As System.Windows.Forms.Label
    Friend WithEvents lblMinTimeHighSec As System.Windows.Forms.Label
    Friend WithEvents txtMinTimeHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMinTimeON As System.Windows.Forms.Label
    Friend WithEvents lblMinTimeLowSec As System.Windows.Forms.Label
    Friend WithEvents txtMinTimeLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMinTimeOFF As System.Windows.Forms.Label
    Friend WithEvents gbPID As System.Windows.Forms.GroupBox
    Friend WithEvents rbReverse As System.Windows.Forms.RadioButton
    Friend WithEvents rbDirect As System.Windows.Forms.RadioButton
    Friend WithEvents lblSetpointUdm As System.Windows.Forms.Label
    Friend WithEvents txtSetpoint As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSetpoint As System.Windows.Forms.Label
    Friend WithEvents lblDerivativeTimeUdm As System.Windows.Forms.Label
    Friend WithEvents txtDerivativeTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDerivativeTime As System.Windows.Forms.Label
    Friend WithEvents lblIntegralTimeUdm As System.Windows.Forms.Label
    Friend WithEvents txtIntegralTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblIntegralTime As System.Windows.Forms.Label
    Friend WithEvents lblPropBandUdm As System.Windows.Forms.Label
    Friend WithEvents txtPropBand As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPropBand As System.Windows.Forms.Label
    Friend WithEvents lblOffsetUdm As System.Windows.Forms.Label
    Friend WithEvents txtOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOffset As System.Windows.Forms.Label
    Friend WithEvents gbSlewrate As System.Windows.Forms.GroupBox
    Friend WithEvents lblSlewRateEnabled As System.Windows.Forms.Label
    Friend WithEvents chkSlewRateEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents lblOutputSlewRateUdm As System.Windows.Forms.Label
    Friend WithEvents txtOutputSlewRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOutputSlewRate As System.Windows.Forms.Label
    Friend WithEvents gbUscita As System.Windows.Forms.GroupBox
    Friend WithEvents lblLimUdm As System.Windows.Forms.Label
    Protected WithEvents txtLimSup As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtLimInf As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLimInf As System.Windows.Forms.Label
    Friend WithEvents lblLimSup As System.Windows.Forms.Label
    Friend WithEvents lblOutputLimiter As System.Windows.Forms.Label
    Friend WithEvents chkOutputLimiter As System.Windows.Forms.CheckBox
    Friend WithEvents cmbOutType As System.Windows.Forms.ComboBox
    Friend WithEvents lblOutType As System.Windows.Forms.Label
    Friend WithEvents lblFiltro As System.Windows.Forms.Label
    Protected WithEvents txtOUT_ES As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtOUT_SS As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOUT_SS As System.Windows.Forms.Label
    Friend WithEvents lblOUT_ES As System.Windows.Forms.Label
    Friend WithEvents lblOUT_Udm As System.Windows.Forms.Label
    Friend WithEvents gbGuasto As System.Windows.Forms.GroupBox
    Friend WithEvents lblOutFaultUdm As System.Windows.Forms.Label
    Friend WithEvents txtOutFault As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOutFault As System.Windows.Forms.Label
    Friend WithEvents lblAnalisi As System.Windows.Forms.Label
    Friend WithEvents chkBurnOut As System.Windows.Forms.CheckBox
    Friend WithEvents cmbOutFault As System.Windows.Forms.ComboBox
End Class
