Imports ZNET.Controlli
Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ8TC
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ8TC))
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnLeggiConfig = New System.Windows.Forms.Button
        Me.btnInviaConfig = New System.Windows.Forms.Button
        Me.lblCanale = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.cmbReiezione = New System.Windows.Forms.ComboBox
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
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.rbBA = New System.Windows.Forms.RadioButton
        Me.rbAB = New System.Windows.Forms.RadioButton
        Me.gbCanali = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkCompGF0 = New System.Windows.Forms.CheckBox
        Me.chkCompGF3 = New System.Windows.Forms.CheckBox
        Me.chkCompGF2 = New System.Windows.Forms.CheckBox
        Me.cmbAzioneFault0 = New System.Windows.Forms.ComboBox
        Me.txtValoreFault0 = New System.Windows.Forms.NumericUpDown
        Me.Label32 = New System.Windows.Forms.Label
        Me.lblUdmC0 = New System.Windows.Forms.Label
        Me.chkCompGF1 = New System.Windows.Forms.CheckBox
        Me.cmbFiltro0 = New System.Windows.Forms.ComboBox
        Me.cmbTipoDato0 = New System.Windows.Forms.ComboBox
        Me.lblUdmC7 = New System.Windows.Forms.Label
        Me.lblUdmC6 = New System.Windows.Forms.Label
        Me.lblUdmC5 = New System.Windows.Forms.Label
        Me.txtValoreFault7 = New System.Windows.Forms.NumericUpDown
        Me.txtValoreFault6 = New System.Windows.Forms.NumericUpDown
        Me.txtValoreFault5 = New System.Windows.Forms.NumericUpDown
        Me.cmbAzioneFault7 = New System.Windows.Forms.ComboBox
        Me.cmbAzioneFault6 = New System.Windows.Forms.ComboBox
        Me.cmbAzioneFault5 = New System.Windows.Forms.ComboBox
        Me.lblUdmC4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblUdmC3 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblUdmC2 = New System.Windows.Forms.Label
        Me.cmbTipo0 = New System.Windows.Forms.ComboBox
        Me.lblUdmC1 = New System.Windows.Forms.Label
        Me.cmbTipo7 = New System.Windows.Forms.ComboBox
        Me.cmbTipo6 = New System.Windows.Forms.ComboBox
        Me.cmbTipo5 = New System.Windows.Forms.ComboBox
        Me.chkEnable0 = New System.Windows.Forms.CheckBox
        Me.chkEnable7 = New System.Windows.Forms.CheckBox
        Me.txtValoreFault4 = New System.Windows.Forms.NumericUpDown
        Me.chkEnable6 = New System.Windows.Forms.CheckBox
        Me.txtValoreFault3 = New System.Windows.Forms.NumericUpDown
        Me.chkEnable5 = New System.Windows.Forms.CheckBox
        Me.txtValoreFault2 = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtValoreFault1 = New System.Windows.Forms.NumericUpDown
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.cmbAzioneFault4 = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.cmbAzioneFault3 = New System.Windows.Forms.ComboBox
        Me.cmbAzioneFault2 = New System.Windows.Forms.ComboBox
        Me.cmbTipoDato3 = New System.Windows.Forms.ComboBox
        Me.cmbAzioneFault1 = New System.Windows.Forms.ComboBox
        Me.cmbTipoDato2 = New System.Windows.Forms.ComboBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.cmbTipoDato1 = New System.Windows.Forms.ComboBox
        Me.chkEnable4 = New System.Windows.Forms.CheckBox
        Me.chkEnable3 = New System.Windows.Forms.CheckBox
        Me.chkEnable2 = New System.Windows.Forms.CheckBox
        Me.chkEnable1 = New System.Windows.Forms.CheckBox
        Me.cmbTipo4 = New System.Windows.Forms.ComboBox
        Me.cmbFiltro3 = New System.Windows.Forms.ComboBox
        Me.cmbTipo3 = New System.Windows.Forms.ComboBox
        Me.cmbFiltro2 = New System.Windows.Forms.ComboBox
        Me.cmbFiltro1 = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbTipo2 = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmbTipo1 = New System.Windows.Forms.ComboBox
        Me.btnDebug = New System.Windows.Forms.Button
        Me.chkJack = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grpParità.SuspendLayout()
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.gbCanali.SuspendLayout()
        CType(Me.txtValoreFault0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtValoreFault7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtValoreFault6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtValoreFault5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtValoreFault4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtValoreFault3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtValoreFault2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtValoreFault1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'lblCanale
        '
        resources.ApplyResources(Me.lblCanale, "lblCanale")
        Me.lblCanale.Name = "lblCanale"
        Me.lblCanale.Tag = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.lblCanale)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.gbCanali)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.cmbReiezione)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'cmbReiezione
        '
        Me.cmbReiezione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbReiezione, "cmbReiezione")
        Me.cmbReiezione.Name = "cmbReiezione"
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
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbBA)
        Me.GroupBox5.Controls.Add(Me.rbAB)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'rbBA
        '
        resources.ApplyResources(Me.rbBA, "rbBA")
        Me.rbBA.Name = "rbBA"
        '
        'rbAB
        '
        resources.ApplyResources(Me.rbAB, "rbAB")
        Me.rbAB.Name = "rbAB"
        '
        'gbCanali
        '
        Me.gbCanali.Controls.Add(Me.Label4)
        Me.gbCanali.Controls.Add(Me.chkCompGF0)
        Me.gbCanali.Controls.Add(Me.chkCompGF3)
        Me.gbCanali.Controls.Add(Me.chkCompGF2)
        Me.gbCanali.Controls.Add(Me.cmbAzioneFault0)
        Me.gbCanali.Controls.Add(Me.txtValoreFault0)
        Me.gbCanali.Controls.Add(Me.Label32)
        Me.gbCanali.Controls.Add(Me.lblUdmC0)
        Me.gbCanali.Controls.Add(Me.chkCompGF1)
        Me.gbCanali.Controls.Add(Me.cmbFiltro0)
        Me.gbCanali.Controls.Add(Me.cmbTipoDato0)
        Me.gbCanali.Controls.Add(Me.lblUdmC7)
        Me.gbCanali.Controls.Add(Me.lblUdmC6)
        Me.gbCanali.Controls.Add(Me.lblUdmC5)
        Me.gbCanali.Controls.Add(Me.txtValoreFault7)
        Me.gbCanali.Controls.Add(Me.txtValoreFault6)
        Me.gbCanali.Controls.Add(Me.txtValoreFault5)
        Me.gbCanali.Controls.Add(Me.cmbAzioneFault7)
        Me.gbCanali.Controls.Add(Me.cmbAzioneFault6)
        Me.gbCanali.Controls.Add(Me.cmbAzioneFault5)
        Me.gbCanali.Controls.Add(Me.lblUdmC4)
        Me.gbCanali.Controls.Add(Me.Label5)
        Me.gbCanali.Controls.Add(Me.lblUdmC3)
        Me.gbCanali.Controls.Add(Me.Label7)
        Me.gbCanali.Controls.Add(Me.lblUdmC2)
        Me.gbCanali.Controls.Add(Me.cmbTipo0)
        Me.gbCanali.Controls.Add(Me.lblUdmC1)
        Me.gbCanali.Controls.Add(Me.cmbTipo7)
        Me.gbCanali.Controls.Add(Me.cmbTipo6)
        Me.gbCanali.Controls.Add(Me.cmbTipo5)
        Me.gbCanali.Controls.Add(Me.chkEnable0)
        Me.gbCanali.Controls.Add(Me.chkEnable7)
        Me.gbCanali.Controls.Add(Me.txtValoreFault4)
        Me.gbCanali.Controls.Add(Me.chkEnable6)
        Me.gbCanali.Controls.Add(Me.txtValoreFault3)
        Me.gbCanali.Controls.Add(Me.chkEnable5)
        Me.gbCanali.Controls.Add(Me.txtValoreFault2)
        Me.gbCanali.Controls.Add(Me.Label1)
        Me.gbCanali.Controls.Add(Me.txtValoreFault1)
        Me.gbCanali.Controls.Add(Me.Label24)
        Me.gbCanali.Controls.Add(Me.Label3)
        Me.gbCanali.Controls.Add(Me.Label25)
        Me.gbCanali.Controls.Add(Me.cmbAzioneFault4)
        Me.gbCanali.Controls.Add(Me.Label26)
        Me.gbCanali.Controls.Add(Me.cmbAzioneFault3)
        Me.gbCanali.Controls.Add(Me.cmbAzioneFault2)
        Me.gbCanali.Controls.Add(Me.cmbTipoDato3)
        Me.gbCanali.Controls.Add(Me.cmbAzioneFault1)
        Me.gbCanali.Controls.Add(Me.cmbTipoDato2)
        Me.gbCanali.Controls.Add(Me.Label43)
        Me.gbCanali.Controls.Add(Me.cmbTipoDato1)
        Me.gbCanali.Controls.Add(Me.chkEnable4)
        Me.gbCanali.Controls.Add(Me.chkEnable3)
        Me.gbCanali.Controls.Add(Me.chkEnable2)
        Me.gbCanali.Controls.Add(Me.chkEnable1)
        Me.gbCanali.Controls.Add(Me.cmbTipo4)
        Me.gbCanali.Controls.Add(Me.cmbFiltro3)
        Me.gbCanali.Controls.Add(Me.cmbTipo3)
        Me.gbCanali.Controls.Add(Me.cmbFiltro2)
        Me.gbCanali.Controls.Add(Me.cmbFiltro1)
        Me.gbCanali.Controls.Add(Me.Label23)
        Me.gbCanali.Controls.Add(Me.Label8)
        Me.gbCanali.Controls.Add(Me.cmbTipo2)
        Me.gbCanali.Controls.Add(Me.Label9)
        Me.gbCanali.Controls.Add(Me.Label10)
        Me.gbCanali.Controls.Add(Me.Label14)
        Me.gbCanali.Controls.Add(Me.cmbTipo1)
        resources.ApplyResources(Me.gbCanali, "gbCanali")
        Me.gbCanali.Name = "gbCanali"
        Me.gbCanali.TabStop = False
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'chkCompGF0
        '
        resources.ApplyResources(Me.chkCompGF0, "chkCompGF0")
        Me.chkCompGF0.Name = "chkCompGF0"
        Me.chkCompGF0.UseVisualStyleBackColor = True
        '
        'chkCompGF3
        '
        resources.ApplyResources(Me.chkCompGF3, "chkCompGF3")
        Me.chkCompGF3.Name = "chkCompGF3"
        Me.chkCompGF3.UseVisualStyleBackColor = True
        '
        'chkCompGF2
        '
        resources.ApplyResources(Me.chkCompGF2, "chkCompGF2")
        Me.chkCompGF2.Name = "chkCompGF2"
        Me.chkCompGF2.UseVisualStyleBackColor = True
        '
        'cmbAzioneFault0
        '
        Me.cmbAzioneFault0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbAzioneFault0, "cmbAzioneFault0")
        Me.cmbAzioneFault0.Name = "cmbAzioneFault0"
        '
        'txtValoreFault0
        '
        resources.ApplyResources(Me.txtValoreFault0, "txtValoreFault0")
        Me.txtValoreFault0.Maximum = New Decimal(New Integer() {32768, 0, 0, 0})
        Me.txtValoreFault0.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtValoreFault0.Name = "txtValoreFault0"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        '
        'lblUdmC0
        '
        resources.ApplyResources(Me.lblUdmC0, "lblUdmC0")
        Me.lblUdmC0.Name = "lblUdmC0"
        '
        'chkCompGF1
        '
        resources.ApplyResources(Me.chkCompGF1, "chkCompGF1")
        Me.chkCompGF1.Name = "chkCompGF1"
        Me.chkCompGF1.UseVisualStyleBackColor = True
        '
        'cmbFiltro0
        '
        Me.cmbFiltro0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFiltro0, "cmbFiltro0")
        Me.cmbFiltro0.Name = "cmbFiltro0"
        '
        'cmbTipoDato0
        '
        Me.cmbTipoDato0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDato0, "cmbTipoDato0")
        Me.cmbTipoDato0.Name = "cmbTipoDato0"
        '
        'lblUdmC7
        '
        resources.ApplyResources(Me.lblUdmC7, "lblUdmC7")
        Me.lblUdmC7.Name = "lblUdmC7"
        '
        'lblUdmC6
        '
        resources.ApplyResources(Me.lblUdmC6, "lblUdmC6")
        Me.lblUdmC6.Name = "lblUdmC6"
        '
        'lblUdmC5
        '
        resources.ApplyResources(Me.lblUdmC5, "lblUdmC5")
        Me.lblUdmC5.Name = "lblUdmC5"
        '
        'txtValoreFault7
        '
        resources.ApplyResources(Me.txtValoreFault7, "txtValoreFault7")
        Me.txtValoreFault7.Maximum = New Decimal(New Integer() {32768, 0, 0, 0})
        Me.txtValoreFault7.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtValoreFault7.Name = "txtValoreFault7"
        '
        'txtValoreFault6
        '
        resources.ApplyResources(Me.txtValoreFault6, "txtValoreFault6")
        Me.txtValoreFault6.Maximum = New Decimal(New Integer() {32768, 0, 0, 0})
        Me.txtValoreFault6.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtValoreFault6.Name = "txtValoreFault6"
        '
        'txtValoreFault5
        '
        resources.ApplyResources(Me.txtValoreFault5, "txtValoreFault5")
        Me.txtValoreFault5.Maximum = New Decimal(New Integer() {32768, 0, 0, 0})
        Me.txtValoreFault5.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtValoreFault5.Name = "txtValoreFault5"
        '
        'cmbAzioneFault7
        '
        Me.cmbAzioneFault7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbAzioneFault7, "cmbAzioneFault7")
        Me.cmbAzioneFault7.Name = "cmbAzioneFault7"
        '
        'cmbAzioneFault6
        '
        Me.cmbAzioneFault6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbAzioneFault6, "cmbAzioneFault6")
        Me.cmbAzioneFault6.Name = "cmbAzioneFault6"
        '
        'cmbAzioneFault5
        '
        Me.cmbAzioneFault5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbAzioneFault5, "cmbAzioneFault5")
        Me.cmbAzioneFault5.Name = "cmbAzioneFault5"
        '
        'lblUdmC4
        '
        resources.ApplyResources(Me.lblUdmC4, "lblUdmC4")
        Me.lblUdmC4.Name = "lblUdmC4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'lblUdmC3
        '
        resources.ApplyResources(Me.lblUdmC3, "lblUdmC3")
        Me.lblUdmC3.Name = "lblUdmC3"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'lblUdmC2
        '
        resources.ApplyResources(Me.lblUdmC2, "lblUdmC2")
        Me.lblUdmC2.Name = "lblUdmC2"
        '
        'cmbTipo0
        '
        Me.cmbTipo0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipo0, "cmbTipo0")
        Me.cmbTipo0.Name = "cmbTipo0"
        '
        'lblUdmC1
        '
        resources.ApplyResources(Me.lblUdmC1, "lblUdmC1")
        Me.lblUdmC1.Name = "lblUdmC1"
        '
        'cmbTipo7
        '
        Me.cmbTipo7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipo7, "cmbTipo7")
        Me.cmbTipo7.Name = "cmbTipo7"
        '
        'cmbTipo6
        '
        Me.cmbTipo6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipo6, "cmbTipo6")
        Me.cmbTipo6.Name = "cmbTipo6"
        '
        'cmbTipo5
        '
        Me.cmbTipo5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipo5, "cmbTipo5")
        Me.cmbTipo5.Name = "cmbTipo5"
        '
        'chkEnable0
        '
        resources.ApplyResources(Me.chkEnable0, "chkEnable0")
        Me.chkEnable0.Name = "chkEnable0"
        Me.chkEnable0.UseVisualStyleBackColor = True
        '
        'chkEnable7
        '
        resources.ApplyResources(Me.chkEnable7, "chkEnable7")
        Me.chkEnable7.Name = "chkEnable7"
        Me.chkEnable7.UseVisualStyleBackColor = True
        '
        'txtValoreFault4
        '
        resources.ApplyResources(Me.txtValoreFault4, "txtValoreFault4")
        Me.txtValoreFault4.Maximum = New Decimal(New Integer() {32768, 0, 0, 0})
        Me.txtValoreFault4.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtValoreFault4.Name = "txtValoreFault4"
        '
        'chkEnable6
        '
        resources.ApplyResources(Me.chkEnable6, "chkEnable6")
        Me.chkEnable6.Name = "chkEnable6"
        Me.chkEnable6.UseVisualStyleBackColor = True
        '
        'txtValoreFault3
        '
        resources.ApplyResources(Me.txtValoreFault3, "txtValoreFault3")
        Me.txtValoreFault3.Maximum = New Decimal(New Integer() {32768, 0, 0, 0})
        Me.txtValoreFault3.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtValoreFault3.Name = "txtValoreFault3"
        '
        'chkEnable5
        '
        resources.ApplyResources(Me.chkEnable5, "chkEnable5")
        Me.chkEnable5.Name = "chkEnable5"
        Me.chkEnable5.UseVisualStyleBackColor = True
        '
        'txtValoreFault2
        '
        resources.ApplyResources(Me.txtValoreFault2, "txtValoreFault2")
        Me.txtValoreFault2.Maximum = New Decimal(New Integer() {32768, 0, 0, 0})
        Me.txtValoreFault2.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtValoreFault2.Name = "txtValoreFault2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtValoreFault1
        '
        resources.ApplyResources(Me.txtValoreFault1, "txtValoreFault1")
        Me.txtValoreFault1.Maximum = New Decimal(New Integer() {32768, 0, 0, 0})
        Me.txtValoreFault1.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtValoreFault1.Name = "txtValoreFault1"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'cmbAzioneFault4
        '
        Me.cmbAzioneFault4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbAzioneFault4, "cmbAzioneFault4")
        Me.cmbAzioneFault4.Name = "cmbAzioneFault4"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'cmbAzioneFault3
        '
        Me.cmbAzioneFault3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbAzioneFault3, "cmbAzioneFault3")
        Me.cmbAzioneFault3.Name = "cmbAzioneFault3"
        '
        'cmbAzioneFault2
        '
        Me.cmbAzioneFault2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbAzioneFault2, "cmbAzioneFault2")
        Me.cmbAzioneFault2.Name = "cmbAzioneFault2"
        '
        'cmbTipoDato3
        '
        Me.cmbTipoDato3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDato3, "cmbTipoDato3")
        Me.cmbTipoDato3.Name = "cmbTipoDato3"
        '
        'cmbAzioneFault1
        '
        Me.cmbAzioneFault1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbAzioneFault1, "cmbAzioneFault1")
        Me.cmbAzioneFault1.Name = "cmbAzioneFault1"
        '
        'cmbTipoDato2
        '
        Me.cmbTipoDato2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDato2, "cmbTipoDato2")
        Me.cmbTipoDato2.Name = "cmbTipoDato2"
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        '
        'cmbTipoDato1
        '
        Me.cmbTipoDato1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDato1, "cmbTipoDato1")
        Me.cmbTipoDato1.Name = "cmbTipoDato1"
        '
        'chkEnable4
        '
        resources.ApplyResources(Me.chkEnable4, "chkEnable4")
        Me.chkEnable4.Name = "chkEnable4"
        Me.chkEnable4.UseVisualStyleBackColor = True
        '
        'chkEnable3
        '
        resources.ApplyResources(Me.chkEnable3, "chkEnable3")
        Me.chkEnable3.Name = "chkEnable3"
        Me.chkEnable3.UseVisualStyleBackColor = True
        '
        'chkEnable2
        '
        resources.ApplyResources(Me.chkEnable2, "chkEnable2")
        Me.chkEnable2.Name = "chkEnable2"
        Me.chkEnable2.UseVisualStyleBackColor = True
        '
        'chkEnable1
        '
        resources.ApplyResources(Me.chkEnable1, "chkEnable1")
        Me.chkEnable1.Name = "chkEnable1"
        Me.chkEnable1.UseVisualStyleBackColor = True
        '
        'cmbTipo4
        '
        Me.cmbTipo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipo4, "cmbTipo4")
        Me.cmbTipo4.Name = "cmbTipo4"
        '
        'cmbFiltro3
        '
        Me.cmbFiltro3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFiltro3, "cmbFiltro3")
        Me.cmbFiltro3.Name = "cmbFiltro3"
        '
        'cmbTipo3
        '
        Me.cmbTipo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipo3, "cmbTipo3")
        Me.cmbTipo3.Name = "cmbTipo3"
        '
        'cmbFiltro2
        '
        Me.cmbFiltro2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFiltro2, "cmbFiltro2")
        Me.cmbFiltro2.Name = "cmbFiltro2"
        '
        'cmbFiltro1
        '
        Me.cmbFiltro1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFiltro1, "cmbFiltro1")
        Me.cmbFiltro1.Name = "cmbFiltro1"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'cmbTipo2
        '
        Me.cmbTipo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipo2, "cmbTipo2")
        Me.cmbTipo2.Name = "cmbTipo2"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'cmbTipo1
        '
        Me.cmbTipo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipo1, "cmbTipo1")
        Me.cmbTipo1.Name = "cmbTipo1"
        '
        'btnDebug
        '
        resources.ApplyResources(Me.btnDebug, "btnDebug")
        Me.btnDebug.Name = "btnDebug"
        Me.btnDebug.UseVisualStyleBackColor = True
        '
        'chkJack
        '
        resources.ApplyResources(Me.chkJack, "chkJack")
        Me.chkJack.Name = "chkJack"
        Me.chkJack.UseVisualStyleBackColor = True
        '
        'ctlZ8TC
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.chkJack)
        Me.Controls.Add(Me.btnDebug)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ctlZ8TC"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.grpParità.ResumeLayout(False)
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.gbCanali.ResumeLayout(False)
        Me.gbCanali.PerformLayout()
        CType(Me.txtValoreFault0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtValoreFault7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtValoreFault6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtValoreFault5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtValoreFault4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtValoreFault3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtValoreFault2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtValoreFault1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected WithEvents btnReset As System.Windows.Forms.Button
    Protected WithEvents btnLeggiConfig As System.Windows.Forms.Button
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gbCanali As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFiltro0 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbReiezione As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipo4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFiltro3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipo3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFiltro2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFiltro1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbTipo2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbTipo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoDato0 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoDato3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoDato2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoDato1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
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
    Friend WithEvents chkEnable4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnable3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnable2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkEnable1 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbAzioneFault4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAzioneFault3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAzioneFault2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAzioneFault1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Protected WithEvents txtValoreFault4 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtValoreFault3 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtValoreFault2 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtValoreFault1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblUdmC4 As System.Windows.Forms.Label
    Friend WithEvents lblUdmC3 As System.Windows.Forms.Label
    Friend WithEvents lblUdmC2 As System.Windows.Forms.Label
    Friend WithEvents lblUdmC1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbBA As System.Windows.Forms.RadioButton
    Friend WithEvents rbAB As System.Windows.Forms.RadioButton
    Friend WithEvents chkEnable0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnable7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnable6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnable5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cmbTipo0 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipo7 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipo6 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipo5 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUdmC0 As System.Windows.Forms.Label
    Friend WithEvents lblUdmC7 As System.Windows.Forms.Label
    Friend WithEvents lblUdmC6 As System.Windows.Forms.Label
    Friend WithEvents lblUdmC5 As System.Windows.Forms.Label
    Protected WithEvents txtValoreFault0 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtValoreFault7 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtValoreFault6 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtValoreFault5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbAzioneFault0 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAzioneFault7 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAzioneFault6 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAzioneFault5 As System.Windows.Forms.ComboBox
    Friend WithEvents chkCompGF0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCompGF3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCompGF2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents chkCompGF1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnDebug As System.Windows.Forms.Button
    Friend WithEvents lblCanale As System.Windows.Forms.Label
    Friend WithEvents chkJack As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
End Namespace
