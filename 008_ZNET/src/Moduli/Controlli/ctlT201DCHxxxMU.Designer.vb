Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlT201DCHxxxMU
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlT201DCHxxxMU))
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnLeggiConfig = New System.Windows.Forms.Button()
        Me.btnInviaConfig = New System.Windows.Forms.Button()
        Me.gbImpostazioni = New System.Windows.Forms.GroupBox()
        Me.gbDO = New System.Windows.Forms.GroupBox()
        Me.cmbAlarmType = New System.Windows.Forms.ComboBox()
        Me.lblAlarmType = New System.Windows.Forms.Label()
        Me.cmbDoutMode = New System.Windows.Forms.ComboBox()
        Me.lblDoutMode = New System.Windows.Forms.Label()
        Me.lblAlarmHysteresisUdm = New System.Windows.Forms.Label()
        Me.lblAlarmDelayUdm = New System.Windows.Forms.Label()
        Me.txtAlarmHysteresis = New System.Windows.Forms.NumericUpDown()
        Me.lblAlarmHysteresis = New System.Windows.Forms.Label()
        Me.txtAlarmDelay = New System.Windows.Forms.NumericUpDown()
        Me.lblAlarmDelay = New System.Windows.Forms.Label()
        Me.lblThresholdLowUdm = New System.Windows.Forms.Label()
        Me.lblThresholdHighUdm = New System.Windows.Forms.Label()
        Me.txtThresholdLow = New System.Windows.Forms.NumericUpDown()
        Me.lblThresholdLow = New System.Windows.Forms.Label()
        Me.txtThresholdHigh = New System.Windows.Forms.NumericUpDown()
        Me.lblThresholdHigh = New System.Windows.Forms.Label()
        Me.cmbOutMode = New System.Windows.Forms.ComboBox()
        Me.lblOutMode = New System.Windows.Forms.Label()
        Me.cmbFilter = New System.Windows.Forms.ComboBox()
        Me.cmbModello = New System.Windows.Forms.ComboBox()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.lblModello = New System.Windows.Forms.Label()
        Me.cmbMode = New System.Windows.Forms.ComboBox()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.gbAO = New System.Windows.Forms.GroupBox()
        Me.lblOutputScaleEndUdm = New System.Windows.Forms.Label()
        Me.lblOutputScaleBeginUdm = New System.Windows.Forms.Label()
        Me.txtOutputScaleEnd = New System.Windows.Forms.NumericUpDown()
        Me.lblOutputScaleEnd = New System.Windows.Forms.Label()
        Me.txtOutputScaleBegin = New System.Windows.Forms.NumericUpDown()
        Me.lblOutputScaleBegin = New System.Windows.Forms.Label()
        Me.lblInputScaleEndUdm = New System.Windows.Forms.Label()
        Me.lblInputScaleBeginUdm = New System.Windows.Forms.Label()
        Me.txtInputScaleEnd = New System.Windows.Forms.NumericUpDown()
        Me.lblInputScaleEnd = New System.Windows.Forms.Label()
        Me.txtInputScaleBegin = New System.Windows.Forms.NumericUpDown()
        Me.lblInputScaleBegin = New System.Windows.Forms.Label()
        Me.gbComunication = New System.Windows.Forms.GroupBox()
        Me.grpParity = New System.Windows.Forms.GroupBox()
        Me.rbDispari = New System.Windows.Forms.RadioButton()
        Me.rbPari = New System.Windows.Forms.RadioButton()
        Me.rbNessuna = New System.Windows.Forms.RadioButton()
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
        Me.gbDO.SuspendLayout()
        CType(Me.txtAlarmHysteresis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAlarmDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtThresholdLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtThresholdHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAO.SuspendLayout()
        CType(Me.txtOutputScaleEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOutputScaleBegin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInputScaleEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInputScaleBegin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbComunication.SuspendLayout()
        Me.grpParity.SuspendLayout()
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
        resources.ApplyResources(Me.btnLeggiConfig, "btnLeggiConfig")
        Me.btnLeggiConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnLeggiConfig.Name = "btnLeggiConfig"
        '
        'btnInviaConfig
        '
        resources.ApplyResources(Me.btnInviaConfig, "btnInviaConfig")
        Me.btnInviaConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnInviaConfig.Name = "btnInviaConfig"
        '
        'gbImpostazioni
        '
        resources.ApplyResources(Me.gbImpostazioni, "gbImpostazioni")
        Me.gbImpostazioni.Controls.Add(Me.gbDO)
        Me.gbImpostazioni.Controls.Add(Me.cmbOutMode)
        Me.gbImpostazioni.Controls.Add(Me.lblOutMode)
        Me.gbImpostazioni.Controls.Add(Me.cmbFilter)
        Me.gbImpostazioni.Controls.Add(Me.cmbModello)
        Me.gbImpostazioni.Controls.Add(Me.lblFilter)
        Me.gbImpostazioni.Controls.Add(Me.lblModello)
        Me.gbImpostazioni.Controls.Add(Me.cmbMode)
        Me.gbImpostazioni.Controls.Add(Me.lblMode)
        Me.gbImpostazioni.Controls.Add(Me.gbAO)
        Me.gbImpostazioni.Controls.Add(Me.gbComunication)
        Me.gbImpostazioni.Name = "gbImpostazioni"
        Me.gbImpostazioni.TabStop = False
        '
        'gbDO
        '
        resources.ApplyResources(Me.gbDO, "gbDO")
        Me.gbDO.Controls.Add(Me.cmbAlarmType)
        Me.gbDO.Controls.Add(Me.lblAlarmType)
        Me.gbDO.Controls.Add(Me.cmbDoutMode)
        Me.gbDO.Controls.Add(Me.lblDoutMode)
        Me.gbDO.Controls.Add(Me.lblAlarmHysteresisUdm)
        Me.gbDO.Controls.Add(Me.lblAlarmDelayUdm)
        Me.gbDO.Controls.Add(Me.txtAlarmHysteresis)
        Me.gbDO.Controls.Add(Me.lblAlarmHysteresis)
        Me.gbDO.Controls.Add(Me.txtAlarmDelay)
        Me.gbDO.Controls.Add(Me.lblAlarmDelay)
        Me.gbDO.Controls.Add(Me.lblThresholdLowUdm)
        Me.gbDO.Controls.Add(Me.lblThresholdHighUdm)
        Me.gbDO.Controls.Add(Me.txtThresholdLow)
        Me.gbDO.Controls.Add(Me.lblThresholdLow)
        Me.gbDO.Controls.Add(Me.txtThresholdHigh)
        Me.gbDO.Controls.Add(Me.lblThresholdHigh)
        Me.gbDO.Name = "gbDO"
        Me.gbDO.TabStop = False
        '
        'cmbAlarmType
        '
        resources.ApplyResources(Me.cmbAlarmType, "cmbAlarmType")
        Me.cmbAlarmType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAlarmType.Name = "cmbAlarmType"
        '
        'lblAlarmType
        '
        resources.ApplyResources(Me.lblAlarmType, "lblAlarmType")
        Me.lblAlarmType.Name = "lblAlarmType"
        '
        'cmbDoutMode
        '
        resources.ApplyResources(Me.cmbDoutMode, "cmbDoutMode")
        Me.cmbDoutMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDoutMode.Name = "cmbDoutMode"
        '
        'lblDoutMode
        '
        resources.ApplyResources(Me.lblDoutMode, "lblDoutMode")
        Me.lblDoutMode.Name = "lblDoutMode"
        '
        'lblAlarmHysteresisUdm
        '
        resources.ApplyResources(Me.lblAlarmHysteresisUdm, "lblAlarmHysteresisUdm")
        Me.lblAlarmHysteresisUdm.Name = "lblAlarmHysteresisUdm"
        '
        'lblAlarmDelayUdm
        '
        resources.ApplyResources(Me.lblAlarmDelayUdm, "lblAlarmDelayUdm")
        Me.lblAlarmDelayUdm.Name = "lblAlarmDelayUdm"
        '
        'txtAlarmHysteresis
        '
        resources.ApplyResources(Me.txtAlarmHysteresis, "txtAlarmHysteresis")
        Me.txtAlarmHysteresis.DecimalPlaces = 2
        Me.txtAlarmHysteresis.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtAlarmHysteresis.Name = "txtAlarmHysteresis"
        '
        'lblAlarmHysteresis
        '
        resources.ApplyResources(Me.lblAlarmHysteresis, "lblAlarmHysteresis")
        Me.lblAlarmHysteresis.Name = "lblAlarmHysteresis"
        '
        'txtAlarmDelay
        '
        resources.ApplyResources(Me.txtAlarmDelay, "txtAlarmDelay")
        Me.txtAlarmDelay.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtAlarmDelay.Name = "txtAlarmDelay"
        '
        'lblAlarmDelay
        '
        resources.ApplyResources(Me.lblAlarmDelay, "lblAlarmDelay")
        Me.lblAlarmDelay.Name = "lblAlarmDelay"
        '
        'lblThresholdLowUdm
        '
        resources.ApplyResources(Me.lblThresholdLowUdm, "lblThresholdLowUdm")
        Me.lblThresholdLowUdm.Name = "lblThresholdLowUdm"
        '
        'lblThresholdHighUdm
        '
        resources.ApplyResources(Me.lblThresholdHighUdm, "lblThresholdHighUdm")
        Me.lblThresholdHighUdm.Name = "lblThresholdHighUdm"
        '
        'txtThresholdLow
        '
        resources.ApplyResources(Me.txtThresholdLow, "txtThresholdLow")
        Me.txtThresholdLow.DecimalPlaces = 2
        Me.txtThresholdLow.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.txtThresholdLow.Name = "txtThresholdLow"
        '
        'lblThresholdLow
        '
        resources.ApplyResources(Me.lblThresholdLow, "lblThresholdLow")
        Me.lblThresholdLow.Name = "lblThresholdLow"
        '
        'txtThresholdHigh
        '
        resources.ApplyResources(Me.txtThresholdHigh, "txtThresholdHigh")
        Me.txtThresholdHigh.DecimalPlaces = 2
        Me.txtThresholdHigh.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.txtThresholdHigh.Name = "txtThresholdHigh"
        '
        'lblThresholdHigh
        '
        resources.ApplyResources(Me.lblThresholdHigh, "lblThresholdHigh")
        Me.lblThresholdHigh.Name = "lblThresholdHigh"
        '
        'cmbOutMode
        '
        resources.ApplyResources(Me.cmbOutMode, "cmbOutMode")
        Me.cmbOutMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOutMode.Name = "cmbOutMode"
        '
        'lblOutMode
        '
        resources.ApplyResources(Me.lblOutMode, "lblOutMode")
        Me.lblOutMode.Name = "lblOutMode"
        '
        'cmbFilter
        '
        resources.ApplyResources(Me.cmbFilter, "cmbFilter")
        Me.cmbFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFilter.Name = "cmbFilter"
        '
        'cmbModello
        '
        resources.ApplyResources(Me.cmbModello, "cmbModello")
        Me.cmbModello.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModello.Name = "cmbModello"
        '
        'lblFilter
        '
        resources.ApplyResources(Me.lblFilter, "lblFilter")
        Me.lblFilter.Name = "lblFilter"
        '
        'lblModello
        '
        resources.ApplyResources(Me.lblModello, "lblModello")
        Me.lblModello.Name = "lblModello"
        '
        'cmbMode
        '
        resources.ApplyResources(Me.cmbMode, "cmbMode")
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMode.Name = "cmbMode"
        '
        'lblMode
        '
        resources.ApplyResources(Me.lblMode, "lblMode")
        Me.lblMode.Name = "lblMode"
        '
        'gbAO
        '
        resources.ApplyResources(Me.gbAO, "gbAO")
        Me.gbAO.Controls.Add(Me.lblOutputScaleEndUdm)
        Me.gbAO.Controls.Add(Me.lblOutputScaleBeginUdm)
        Me.gbAO.Controls.Add(Me.txtOutputScaleEnd)
        Me.gbAO.Controls.Add(Me.lblOutputScaleEnd)
        Me.gbAO.Controls.Add(Me.txtOutputScaleBegin)
        Me.gbAO.Controls.Add(Me.lblOutputScaleBegin)
        Me.gbAO.Controls.Add(Me.lblInputScaleEndUdm)
        Me.gbAO.Controls.Add(Me.lblInputScaleBeginUdm)
        Me.gbAO.Controls.Add(Me.txtInputScaleEnd)
        Me.gbAO.Controls.Add(Me.lblInputScaleEnd)
        Me.gbAO.Controls.Add(Me.txtInputScaleBegin)
        Me.gbAO.Controls.Add(Me.lblInputScaleBegin)
        Me.gbAO.Name = "gbAO"
        Me.gbAO.TabStop = False
        '
        'lblOutputScaleEndUdm
        '
        resources.ApplyResources(Me.lblOutputScaleEndUdm, "lblOutputScaleEndUdm")
        Me.lblOutputScaleEndUdm.Name = "lblOutputScaleEndUdm"
        '
        'lblOutputScaleBeginUdm
        '
        resources.ApplyResources(Me.lblOutputScaleBeginUdm, "lblOutputScaleBeginUdm")
        Me.lblOutputScaleBeginUdm.Name = "lblOutputScaleBeginUdm"
        '
        'txtOutputScaleEnd
        '
        resources.ApplyResources(Me.txtOutputScaleEnd, "txtOutputScaleEnd")
        Me.txtOutputScaleEnd.DecimalPlaces = 2
        Me.txtOutputScaleEnd.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtOutputScaleEnd.Name = "txtOutputScaleEnd"
        '
        'lblOutputScaleEnd
        '
        resources.ApplyResources(Me.lblOutputScaleEnd, "lblOutputScaleEnd")
        Me.lblOutputScaleEnd.Name = "lblOutputScaleEnd"
        '
        'txtOutputScaleBegin
        '
        resources.ApplyResources(Me.txtOutputScaleBegin, "txtOutputScaleBegin")
        Me.txtOutputScaleBegin.DecimalPlaces = 2
        Me.txtOutputScaleBegin.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtOutputScaleBegin.Name = "txtOutputScaleBegin"
        '
        'lblOutputScaleBegin
        '
        resources.ApplyResources(Me.lblOutputScaleBegin, "lblOutputScaleBegin")
        Me.lblOutputScaleBegin.Name = "lblOutputScaleBegin"
        '
        'lblInputScaleEndUdm
        '
        resources.ApplyResources(Me.lblInputScaleEndUdm, "lblInputScaleEndUdm")
        Me.lblInputScaleEndUdm.Name = "lblInputScaleEndUdm"
        '
        'lblInputScaleBeginUdm
        '
        resources.ApplyResources(Me.lblInputScaleBeginUdm, "lblInputScaleBeginUdm")
        Me.lblInputScaleBeginUdm.Name = "lblInputScaleBeginUdm"
        '
        'txtInputScaleEnd
        '
        resources.ApplyResources(Me.txtInputScaleEnd, "txtInputScaleEnd")
        Me.txtInputScaleEnd.DecimalPlaces = 2
        Me.txtInputScaleEnd.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.txtInputScaleEnd.Name = "txtInputScaleEnd"
        '
        'lblInputScaleEnd
        '
        resources.ApplyResources(Me.lblInputScaleEnd, "lblInputScaleEnd")
        Me.lblInputScaleEnd.Name = "lblInputScaleEnd"
        '
        'txtInputScaleBegin
        '
        resources.ApplyResources(Me.txtInputScaleBegin, "txtInputScaleBegin")
        Me.txtInputScaleBegin.DecimalPlaces = 2
        Me.txtInputScaleBegin.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.txtInputScaleBegin.Name = "txtInputScaleBegin"
        '
        'lblInputScaleBegin
        '
        resources.ApplyResources(Me.lblInputScaleBegin, "lblInputScaleBegin")
        Me.lblInputScaleBegin.Name = "lblInputScaleBegin"
        '
        'gbComunication
        '
        resources.ApplyResources(Me.gbComunication, "gbComunication")
        Me.gbComunication.Controls.Add(Me.grpParity)
        Me.gbComunication.Controls.Add(Me.txtIndirizzoLetto)
        Me.gbComunication.Controls.Add(Me.lblIndirizzoLetto)
        Me.gbComunication.Controls.Add(Me.cmbBaudRate)
        Me.gbComunication.Controls.Add(Me.lblBaudRate)
        Me.gbComunication.Name = "gbComunication"
        Me.gbComunication.TabStop = False
        '
        'grpParity
        '
        resources.ApplyResources(Me.grpParity, "grpParity")
        Me.grpParity.Controls.Add(Me.rbDispari)
        Me.grpParity.Controls.Add(Me.rbPari)
        Me.grpParity.Controls.Add(Me.rbNessuna)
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
        resources.ApplyResources(Me.cmbBaudRate, "cmbBaudRate")
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRate.Name = "cmbBaudRate"
        '
        'lblBaudRate
        '
        resources.ApplyResources(Me.lblBaudRate, "lblBaudRate")
        Me.lblBaudRate.Name = "lblBaudRate"
        '
        'gbVersionFW_HW
        '
        resources.ApplyResources(Me.gbVersionFW_HW, "gbVersionFW_HW")
        Me.gbVersionFW_HW.Controls.Add(Me.lblVerFW)
        Me.gbVersionFW_HW.Controls.Add(Me.lblVerHW)
        Me.gbVersionFW_HW.Controls.Add(Me.lblVerFWlbl)
        Me.gbVersionFW_HW.Controls.Add(Me.lblVerHWlbl)
        Me.gbVersionFW_HW.Name = "gbVersionFW_HW"
        Me.gbVersionFW_HW.TabStop = False
        '
        'lblVerFW
        '
        resources.ApplyResources(Me.lblVerFW, "lblVerFW")
        Me.lblVerFW.BackColor = System.Drawing.SystemColors.Window
        Me.lblVerFW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVerFW.Name = "lblVerFW"
        '
        'lblVerHW
        '
        resources.ApplyResources(Me.lblVerHW, "lblVerHW")
        Me.lblVerHW.BackColor = System.Drawing.SystemColors.Window
        Me.lblVerHW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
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
        'ctlT201DCHxxxMU
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbVersionFW_HW)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Controls.Add(Me.gbImpostazioni)
        Me.Name = "ctlT201DCHxxx"
        Me.gbImpostazioni.ResumeLayout(False)
        Me.gbDO.ResumeLayout(False)
        CType(Me.txtAlarmHysteresis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAlarmDelay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtThresholdLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtThresholdHigh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAO.ResumeLayout(False)
        CType(Me.txtOutputScaleEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOutputScaleBegin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInputScaleEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInputScaleBegin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbComunication.ResumeLayout(False)
        Me.grpParity.ResumeLayout(False)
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
    Protected WithEvents txtIndirizzoLetto As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblIndirizzoLetto As System.Windows.Forms.Label
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents lblBaudRate As System.Windows.Forms.Label
    Friend WithEvents gbAO As System.Windows.Forms.GroupBox
    Friend WithEvents cmbMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents gbVersionFW_HW As System.Windows.Forms.GroupBox
    Friend WithEvents lblVerFW As System.Windows.Forms.Label
    Friend WithEvents lblVerHW As System.Windows.Forms.Label
    Friend WithEvents lblVerFWlbl As System.Windows.Forms.Label
    Friend WithEvents lblVerHWlbl As System.Windows.Forms.Label
    Friend WithEvents cmbFilter As System.Windows.Forms.ComboBox
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents lblInputScaleEndUdm As System.Windows.Forms.Label
    Friend WithEvents lblInputScaleBeginUdm As System.Windows.Forms.Label
    Friend WithEvents txtInputScaleEnd As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblInputScaleEnd As System.Windows.Forms.Label
    Friend WithEvents txtInputScaleBegin As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblInputScaleBegin As System.Windows.Forms.Label
    Friend WithEvents lblOutputScaleEndUdm As System.Windows.Forms.Label
    Friend WithEvents lblOutputScaleBeginUdm As System.Windows.Forms.Label
    Friend WithEvents txtOutputScaleEnd As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOutputScaleEnd As System.Windows.Forms.Label
    Friend WithEvents txtOutputScaleBegin As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOutputScaleBegin As System.Windows.Forms.Label
    Friend WithEvents cmbModello As System.Windows.Forms.ComboBox
    Friend WithEvents lblModello As System.Windows.Forms.Label
    Friend WithEvents cmbOutMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblOutMode As System.Windows.Forms.Label
    Friend WithEvents gbDO As System.Windows.Forms.GroupBox
    Friend WithEvents cmbAlarmType As System.Windows.Forms.ComboBox
    Friend WithEvents lblAlarmType As System.Windows.Forms.Label
    Friend WithEvents cmbDoutMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblDoutMode As System.Windows.Forms.Label
    Friend WithEvents lblAlarmHysteresisUdm As System.Windows.Forms.Label
    Friend WithEvents lblAlarmDelayUdm As System.Windows.Forms.Label
    Friend WithEvents txtAlarmHysteresis As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAlarmHysteresis As System.Windows.Forms.Label
    Friend WithEvents txtAlarmDelay As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAlarmDelay As System.Windows.Forms.Label
    Friend WithEvents lblThresholdLowUdm As System.Windows.Forms.Label
    Friend WithEvents lblThresholdHighUdm As System.Windows.Forms.Label
    Friend WithEvents txtThresholdLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblThresholdLow As System.Windows.Forms.Label
    Friend WithEvents txtThresholdHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblThresholdHigh As System.Windows.Forms.Label
End Class
End Namespace
