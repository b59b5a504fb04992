Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ4DI2AI2DO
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ4DI2AI2DO))
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnLeggiConfig = New System.Windows.Forms.Button()
        Me.btnInviaConfig = New System.Windows.Forms.Button()
        Me.gbImpostazioni = New System.Windows.Forms.GroupBox()
        Me.gbDO = New System.Windows.Forms.GroupBox()
        Me.lblFailValue2 = New System.Windows.Forms.Label()
        Me.cmbFailValue2 = New System.Windows.Forms.ComboBox()
        Me.lblFailValue1 = New System.Windows.Forms.Label()
        Me.cmbFailValue1 = New System.Windows.Forms.ComboBox()
        Me.lblDoutFailMode = New System.Windows.Forms.Label()
        Me.chkDoutFailMode = New System.Windows.Forms.CheckBox()
        Me.lblFailTimeout = New System.Windows.Forms.Label()
        Me.txtFailTimeout = New System.Windows.Forms.NumericUpDown()
        Me.gbDI = New System.Windows.Forms.GroupBox()
        Me.lblFilterDI4 = New System.Windows.Forms.Label()
        Me.txtFilterDI4 = New System.Windows.Forms.NumericUpDown()
        Me.lblFilterDI3 = New System.Windows.Forms.Label()
        Me.txtFilterDI3 = New System.Windows.Forms.NumericUpDown()
        Me.lblFilterDI2 = New System.Windows.Forms.Label()
        Me.txtFilterDI2 = New System.Windows.Forms.NumericUpDown()
        Me.lblFilterDI1 = New System.Windows.Forms.Label()
        Me.txtFilterDI1 = New System.Windows.Forms.NumericUpDown()
        Me.lblFilterDI = New System.Windows.Forms.Label()
        Me.lblTipoIngressoDI = New System.Windows.Forms.Label()
        Me.cmbTypeDI = New System.Windows.Forms.ComboBox()
        Me.gbAI = New System.Windows.Forms.GroupBox()
        Me.lblUdmFS1 = New System.Windows.Forms.Label()
        Me.lblUdmIS1 = New System.Windows.Forms.Label()
        Me.txtFilterAI2 = New System.Windows.Forms.NumericUpDown()
        Me.lblFilterAI = New System.Windows.Forms.Label()
        Me.txtFilterAI1 = New System.Windows.Forms.NumericUpDown()
        Me.txtFS2Ing = New System.Windows.Forms.NumericUpDown()
        Me.lblFineScalaIng = New System.Windows.Forms.Label()
        Me.txtFS1Ing = New System.Windows.Forms.NumericUpDown()
        Me.txtIS2Ing = New System.Windows.Forms.NumericUpDown()
        Me.lblInizioScalaIng = New System.Windows.Forms.Label()
        Me.txtIS1Ing = New System.Windows.Forms.NumericUpDown()
        Me.txtFS2 = New System.Windows.Forms.NumericUpDown()
        Me.lblFineScala = New System.Windows.Forms.Label()
        Me.txtFS1 = New System.Windows.Forms.NumericUpDown()
        Me.lblUdmFS2 = New System.Windows.Forms.Label()
        Me.txtIS2 = New System.Windows.Forms.NumericUpDown()
        Me.lblCanale2 = New System.Windows.Forms.Label()
        Me.cmbTypeAIN2 = New System.Windows.Forms.ComboBox()
        Me.lblTipoIngresso = New System.Windows.Forms.Label()
        Me.cmbTypeAIN1 = New System.Windows.Forms.ComboBox()
        Me.lblCanale1 = New System.Windows.Forms.Label()
        Me.lblTempoCampionamento = New System.Windows.Forms.Label()
        Me.lblTempoCampionamentoUdm = New System.Windows.Forms.Label()
        Me.txtTempoCampionamento = New System.Windows.Forms.NumericUpDown()
        Me.lblInizioScala = New System.Windows.Forms.Label()
        Me.txtIS1 = New System.Windows.Forms.NumericUpDown()
        Me.lblUdmIS2 = New System.Windows.Forms.Label()
        Me.gbCommunicationPort2 = New System.Windows.Forms.GroupBox()
        Me.cmbStopBit2 = New System.Windows.Forms.ComboBox()
        Me.lblStopBit2 = New System.Windows.Forms.Label()
        Me.grpParity2 = New System.Windows.Forms.GroupBox()
        Me.rbDispari2 = New System.Windows.Forms.RadioButton()
        Me.rbPari2 = New System.Windows.Forms.RadioButton()
        Me.rbNessuna2 = New System.Windows.Forms.RadioButton()
        Me.txtIndirizzoLetto2 = New System.Windows.Forms.NumericUpDown()
        Me.lblIndirizzo2 = New System.Windows.Forms.Label()
        Me.cmbBaudRate2 = New System.Windows.Forms.ComboBox()
        Me.lblBaudrate2 = New System.Windows.Forms.Label()
        Me.gbCommunicationPort1 = New System.Windows.Forms.GroupBox()
        Me.cmbStopBit1 = New System.Windows.Forms.ComboBox()
        Me.lblStopBit1 = New System.Windows.Forms.Label()
        Me.grpParity1 = New System.Windows.Forms.GroupBox()
        Me.rbDispari1 = New System.Windows.Forms.RadioButton()
        Me.rbPari1 = New System.Windows.Forms.RadioButton()
        Me.rbNessuna1 = New System.Windows.Forms.RadioButton()
        Me.txtIndirizzoLetto1 = New System.Windows.Forms.NumericUpDown()
        Me.lblIndirizzo1 = New System.Windows.Forms.Label()
        Me.cmbBaudRate1 = New System.Windows.Forms.ComboBox()
        Me.lblBaudrate1 = New System.Windows.Forms.Label()
        Me.gbVersionFW_HW = New System.Windows.Forms.GroupBox()
        Me.lblVerFW = New System.Windows.Forms.Label()
        Me.lblVerHW = New System.Windows.Forms.Label()
        Me.lblVerFWlbl = New System.Windows.Forms.Label()
        Me.lblVerHWlbl = New System.Windows.Forms.Label()
        Me.gbImpostazioni.SuspendLayout()
        Me.gbDO.SuspendLayout()
        CType(Me.txtFailTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbDI.SuspendLayout()
        CType(Me.txtFilterDI4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilterDI3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilterDI2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilterDI1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAI.SuspendLayout()
        CType(Me.txtFilterAI2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilterAI1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFS2Ing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFS1Ing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIS2Ing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIS1Ing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTempoCampionamento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIS1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCommunicationPort2.SuspendLayout()
        Me.grpParity2.SuspendLayout()
        CType(Me.txtIndirizzoLetto2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCommunicationPort1.SuspendLayout()
        Me.grpParity1.SuspendLayout()
        CType(Me.txtIndirizzoLetto1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.gbImpostazioni.Controls.Add(Me.gbDO)
        Me.gbImpostazioni.Controls.Add(Me.gbDI)
        Me.gbImpostazioni.Controls.Add(Me.gbAI)
        Me.gbImpostazioni.Controls.Add(Me.gbCommunicationPort2)
        Me.gbImpostazioni.Controls.Add(Me.gbCommunicationPort1)
        resources.ApplyResources(Me.gbImpostazioni, "gbImpostazioni")
        Me.gbImpostazioni.Name = "gbImpostazioni"
        Me.gbImpostazioni.TabStop = False
        '
        'gbDO
        '
        Me.gbDO.Controls.Add(Me.lblFailValue2)
        Me.gbDO.Controls.Add(Me.cmbFailValue2)
        Me.gbDO.Controls.Add(Me.lblFailValue1)
        Me.gbDO.Controls.Add(Me.cmbFailValue1)
        Me.gbDO.Controls.Add(Me.lblDoutFailMode)
        Me.gbDO.Controls.Add(Me.chkDoutFailMode)
        Me.gbDO.Controls.Add(Me.lblFailTimeout)
        Me.gbDO.Controls.Add(Me.txtFailTimeout)
        resources.ApplyResources(Me.gbDO, "gbDO")
        Me.gbDO.Name = "gbDO"
        Me.gbDO.TabStop = False
        '
        'lblFailValue2
        '
        resources.ApplyResources(Me.lblFailValue2, "lblFailValue2")
        Me.lblFailValue2.Name = "lblFailValue2"
        '
        'cmbFailValue2
        '
        Me.cmbFailValue2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFailValue2, "cmbFailValue2")
        Me.cmbFailValue2.Name = "cmbFailValue2"
        '
        'lblFailValue1
        '
        resources.ApplyResources(Me.lblFailValue1, "lblFailValue1")
        Me.lblFailValue1.Name = "lblFailValue1"
        '
        'cmbFailValue1
        '
        Me.cmbFailValue1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFailValue1, "cmbFailValue1")
        Me.cmbFailValue1.Name = "cmbFailValue1"
        '
        'lblDoutFailMode
        '
        resources.ApplyResources(Me.lblDoutFailMode, "lblDoutFailMode")
        Me.lblDoutFailMode.Name = "lblDoutFailMode"
        '
        'chkDoutFailMode
        '
        resources.ApplyResources(Me.chkDoutFailMode, "chkDoutFailMode")
        Me.chkDoutFailMode.Name = "chkDoutFailMode"
        Me.chkDoutFailMode.UseVisualStyleBackColor = True
        '
        'lblFailTimeout
        '
        resources.ApplyResources(Me.lblFailTimeout, "lblFailTimeout")
        Me.lblFailTimeout.Name = "lblFailTimeout"
        '
        'txtFailTimeout
        '
        resources.ApplyResources(Me.txtFailTimeout, "txtFailTimeout")
        Me.txtFailTimeout.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtFailTimeout.Name = "txtFailTimeout"
        '
        'gbDI
        '
        Me.gbDI.Controls.Add(Me.lblFilterDI4)
        Me.gbDI.Controls.Add(Me.txtFilterDI4)
        Me.gbDI.Controls.Add(Me.lblFilterDI3)
        Me.gbDI.Controls.Add(Me.txtFilterDI3)
        Me.gbDI.Controls.Add(Me.lblFilterDI2)
        Me.gbDI.Controls.Add(Me.txtFilterDI2)
        Me.gbDI.Controls.Add(Me.lblFilterDI1)
        Me.gbDI.Controls.Add(Me.txtFilterDI1)
        Me.gbDI.Controls.Add(Me.lblFilterDI)
        Me.gbDI.Controls.Add(Me.lblTipoIngressoDI)
        Me.gbDI.Controls.Add(Me.cmbTypeDI)
        resources.ApplyResources(Me.gbDI, "gbDI")
        Me.gbDI.Name = "gbDI"
        Me.gbDI.TabStop = False
        '
        'lblFilterDI4
        '
        resources.ApplyResources(Me.lblFilterDI4, "lblFilterDI4")
        Me.lblFilterDI4.Name = "lblFilterDI4"
        '
        'txtFilterDI4
        '
        resources.ApplyResources(Me.txtFilterDI4, "txtFilterDI4")
        Me.txtFilterDI4.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtFilterDI4.Name = "txtFilterDI4"
        '
        'lblFilterDI3
        '
        resources.ApplyResources(Me.lblFilterDI3, "lblFilterDI3")
        Me.lblFilterDI3.Name = "lblFilterDI3"
        '
        'txtFilterDI3
        '
        resources.ApplyResources(Me.txtFilterDI3, "txtFilterDI3")
        Me.txtFilterDI3.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtFilterDI3.Name = "txtFilterDI3"
        '
        'lblFilterDI2
        '
        resources.ApplyResources(Me.lblFilterDI2, "lblFilterDI2")
        Me.lblFilterDI2.Name = "lblFilterDI2"
        '
        'txtFilterDI2
        '
        resources.ApplyResources(Me.txtFilterDI2, "txtFilterDI2")
        Me.txtFilterDI2.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtFilterDI2.Name = "txtFilterDI2"
        '
        'lblFilterDI1
        '
        resources.ApplyResources(Me.lblFilterDI1, "lblFilterDI1")
        Me.lblFilterDI1.Name = "lblFilterDI1"
        '
        'txtFilterDI1
        '
        resources.ApplyResources(Me.txtFilterDI1, "txtFilterDI1")
        Me.txtFilterDI1.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtFilterDI1.Name = "txtFilterDI1"
        '
        'lblFilterDI
        '
        resources.ApplyResources(Me.lblFilterDI, "lblFilterDI")
        Me.lblFilterDI.Name = "lblFilterDI"
        '
        'lblTipoIngressoDI
        '
        resources.ApplyResources(Me.lblTipoIngressoDI, "lblTipoIngressoDI")
        Me.lblTipoIngressoDI.Name = "lblTipoIngressoDI"
        '
        'cmbTypeDI
        '
        Me.cmbTypeDI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTypeDI, "cmbTypeDI")
        Me.cmbTypeDI.Name = "cmbTypeDI"
        '
        'gbAI
        '
        Me.gbAI.Controls.Add(Me.lblUdmFS1)
        Me.gbAI.Controls.Add(Me.lblUdmIS1)
        Me.gbAI.Controls.Add(Me.txtFilterAI2)
        Me.gbAI.Controls.Add(Me.lblFilterAI)
        Me.gbAI.Controls.Add(Me.txtFilterAI1)
        Me.gbAI.Controls.Add(Me.txtFS2Ing)
        Me.gbAI.Controls.Add(Me.lblFineScalaIng)
        Me.gbAI.Controls.Add(Me.txtFS1Ing)
        Me.gbAI.Controls.Add(Me.txtIS2Ing)
        Me.gbAI.Controls.Add(Me.lblInizioScalaIng)
        Me.gbAI.Controls.Add(Me.txtIS1Ing)
        Me.gbAI.Controls.Add(Me.txtFS2)
        Me.gbAI.Controls.Add(Me.lblFineScala)
        Me.gbAI.Controls.Add(Me.txtFS1)
        Me.gbAI.Controls.Add(Me.lblUdmFS2)
        Me.gbAI.Controls.Add(Me.txtIS2)
        Me.gbAI.Controls.Add(Me.lblCanale2)
        Me.gbAI.Controls.Add(Me.cmbTypeAIN2)
        Me.gbAI.Controls.Add(Me.lblTipoIngresso)
        Me.gbAI.Controls.Add(Me.cmbTypeAIN1)
        Me.gbAI.Controls.Add(Me.lblCanale1)
        Me.gbAI.Controls.Add(Me.lblTempoCampionamento)
        Me.gbAI.Controls.Add(Me.lblTempoCampionamentoUdm)
        Me.gbAI.Controls.Add(Me.txtTempoCampionamento)
        Me.gbAI.Controls.Add(Me.lblInizioScala)
        Me.gbAI.Controls.Add(Me.txtIS1)
        Me.gbAI.Controls.Add(Me.lblUdmIS2)
        resources.ApplyResources(Me.gbAI, "gbAI")
        Me.gbAI.Name = "gbAI"
        Me.gbAI.TabStop = False
        '
        'lblUdmFS1
        '
        resources.ApplyResources(Me.lblUdmFS1, "lblUdmFS1")
        Me.lblUdmFS1.Name = "lblUdmFS1"
        '
        'lblUdmIS1
        '
        resources.ApplyResources(Me.lblUdmIS1, "lblUdmIS1")
        Me.lblUdmIS1.Name = "lblUdmIS1"
        '
        'txtFilterAI2
        '
        resources.ApplyResources(Me.txtFilterAI2, "txtFilterAI2")
        Me.txtFilterAI2.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtFilterAI2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtFilterAI2.Name = "txtFilterAI2"
        Me.txtFilterAI2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblFilterAI
        '
        resources.ApplyResources(Me.lblFilterAI, "lblFilterAI")
        Me.lblFilterAI.Name = "lblFilterAI"
        '
        'txtFilterAI1
        '
        resources.ApplyResources(Me.txtFilterAI1, "txtFilterAI1")
        Me.txtFilterAI1.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtFilterAI1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtFilterAI1.Name = "txtFilterAI1"
        Me.txtFilterAI1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtFS2Ing
        '
        resources.ApplyResources(Me.txtFS2Ing, "txtFS2Ing")
        Me.txtFS2Ing.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.txtFS2Ing.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtFS2Ing.Name = "txtFS2Ing"
        '
        'lblFineScalaIng
        '
        resources.ApplyResources(Me.lblFineScalaIng, "lblFineScalaIng")
        Me.lblFineScalaIng.Name = "lblFineScalaIng"
        '
        'txtFS1Ing
        '
        resources.ApplyResources(Me.txtFS1Ing, "txtFS1Ing")
        Me.txtFS1Ing.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.txtFS1Ing.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtFS1Ing.Name = "txtFS1Ing"
        '
        'txtIS2Ing
        '
        resources.ApplyResources(Me.txtIS2Ing, "txtIS2Ing")
        Me.txtIS2Ing.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.txtIS2Ing.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtIS2Ing.Name = "txtIS2Ing"
        '
        'lblInizioScalaIng
        '
        resources.ApplyResources(Me.lblInizioScalaIng, "lblInizioScalaIng")
        Me.lblInizioScalaIng.Name = "lblInizioScalaIng"
        '
        'txtIS1Ing
        '
        resources.ApplyResources(Me.txtIS1Ing, "txtIS1Ing")
        Me.txtIS1Ing.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.txtIS1Ing.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtIS1Ing.Name = "txtIS1Ing"
        '
        'txtFS2
        '
        resources.ApplyResources(Me.txtFS2, "txtFS2")
        Me.txtFS2.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.txtFS2.Name = "txtFS2"
        '
        'lblFineScala
        '
        resources.ApplyResources(Me.lblFineScala, "lblFineScala")
        Me.lblFineScala.Name = "lblFineScala"
        '
        'txtFS1
        '
        resources.ApplyResources(Me.txtFS1, "txtFS1")
        Me.txtFS1.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.txtFS1.Name = "txtFS1"
        '
        'lblUdmFS2
        '
        resources.ApplyResources(Me.lblUdmFS2, "lblUdmFS2")
        Me.lblUdmFS2.Name = "lblUdmFS2"
        '
        'txtIS2
        '
        resources.ApplyResources(Me.txtIS2, "txtIS2")
        Me.txtIS2.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.txtIS2.Name = "txtIS2"
        '
        'lblCanale2
        '
        resources.ApplyResources(Me.lblCanale2, "lblCanale2")
        Me.lblCanale2.Name = "lblCanale2"
        '
        'cmbTypeAIN2
        '
        Me.cmbTypeAIN2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTypeAIN2, "cmbTypeAIN2")
        Me.cmbTypeAIN2.Name = "cmbTypeAIN2"
        '
        'lblTipoIngresso
        '
        resources.ApplyResources(Me.lblTipoIngresso, "lblTipoIngresso")
        Me.lblTipoIngresso.Name = "lblTipoIngresso"
        '
        'cmbTypeAIN1
        '
        Me.cmbTypeAIN1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTypeAIN1, "cmbTypeAIN1")
        Me.cmbTypeAIN1.Name = "cmbTypeAIN1"
        '
        'lblCanale1
        '
        resources.ApplyResources(Me.lblCanale1, "lblCanale1")
        Me.lblCanale1.Name = "lblCanale1"
        '
        'lblTempoCampionamento
        '
        resources.ApplyResources(Me.lblTempoCampionamento, "lblTempoCampionamento")
        Me.lblTempoCampionamento.Name = "lblTempoCampionamento"
        '
        'lblTempoCampionamentoUdm
        '
        resources.ApplyResources(Me.lblTempoCampionamentoUdm, "lblTempoCampionamentoUdm")
        Me.lblTempoCampionamentoUdm.Name = "lblTempoCampionamentoUdm"
        '
        'txtTempoCampionamento
        '
        resources.ApplyResources(Me.txtTempoCampionamento, "txtTempoCampionamento")
        Me.txtTempoCampionamento.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.txtTempoCampionamento.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtTempoCampionamento.Name = "txtTempoCampionamento"
        Me.txtTempoCampionamento.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblInizioScala
        '
        resources.ApplyResources(Me.lblInizioScala, "lblInizioScala")
        Me.lblInizioScala.Name = "lblInizioScala"
        '
        'txtIS1
        '
        resources.ApplyResources(Me.txtIS1, "txtIS1")
        Me.txtIS1.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.txtIS1.Name = "txtIS1"
        '
        'lblUdmIS2
        '
        resources.ApplyResources(Me.lblUdmIS2, "lblUdmIS2")
        Me.lblUdmIS2.Name = "lblUdmIS2"
        '
        'gbCommunicationPort2
        '
        Me.gbCommunicationPort2.Controls.Add(Me.cmbStopBit2)
        Me.gbCommunicationPort2.Controls.Add(Me.lblStopBit2)
        Me.gbCommunicationPort2.Controls.Add(Me.grpParity2)
        Me.gbCommunicationPort2.Controls.Add(Me.txtIndirizzoLetto2)
        Me.gbCommunicationPort2.Controls.Add(Me.lblIndirizzo2)
        Me.gbCommunicationPort2.Controls.Add(Me.cmbBaudRate2)
        Me.gbCommunicationPort2.Controls.Add(Me.lblBaudrate2)
        resources.ApplyResources(Me.gbCommunicationPort2, "gbCommunicationPort2")
        Me.gbCommunicationPort2.Name = "gbCommunicationPort2"
        Me.gbCommunicationPort2.TabStop = False
        '
        'cmbStopBit2
        '
        Me.cmbStopBit2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbStopBit2, "cmbStopBit2")
        Me.cmbStopBit2.Name = "cmbStopBit2"
        '
        'lblStopBit2
        '
        resources.ApplyResources(Me.lblStopBit2, "lblStopBit2")
        Me.lblStopBit2.Name = "lblStopBit2"
        '
        'grpParity2
        '
        Me.grpParity2.Controls.Add(Me.rbDispari2)
        Me.grpParity2.Controls.Add(Me.rbPari2)
        Me.grpParity2.Controls.Add(Me.rbNessuna2)
        resources.ApplyResources(Me.grpParity2, "grpParity2")
        Me.grpParity2.Name = "grpParity2"
        Me.grpParity2.TabStop = False
        '
        'rbDispari2
        '
        resources.ApplyResources(Me.rbDispari2, "rbDispari2")
        Me.rbDispari2.Name = "rbDispari2"
        '
        'rbPari2
        '
        resources.ApplyResources(Me.rbPari2, "rbPari2")
        Me.rbPari2.Name = "rbPari2"
        '
        'rbNessuna2
        '
        resources.ApplyResources(Me.rbNessuna2, "rbNessuna2")
        Me.rbNessuna2.Name = "rbNessuna2"
        '
        'txtIndirizzoLetto2
        '
        resources.ApplyResources(Me.txtIndirizzoLetto2, "txtIndirizzoLetto2")
        Me.txtIndirizzoLetto2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtIndirizzoLetto2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzoLetto2.Name = "txtIndirizzoLetto2"
        Me.txtIndirizzoLetto2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblIndirizzo2
        '
        resources.ApplyResources(Me.lblIndirizzo2, "lblIndirizzo2")
        Me.lblIndirizzo2.Name = "lblIndirizzo2"
        '
        'cmbBaudRate2
        '
        Me.cmbBaudRate2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbBaudRate2, "cmbBaudRate2")
        Me.cmbBaudRate2.Name = "cmbBaudRate2"
        '
        'lblBaudrate2
        '
        resources.ApplyResources(Me.lblBaudrate2, "lblBaudrate2")
        Me.lblBaudrate2.Name = "lblBaudrate2"
        '
        'gbCommunicationPort1
        '
        Me.gbCommunicationPort1.Controls.Add(Me.cmbStopBit1)
        Me.gbCommunicationPort1.Controls.Add(Me.lblStopBit1)
        Me.gbCommunicationPort1.Controls.Add(Me.grpParity1)
        Me.gbCommunicationPort1.Controls.Add(Me.txtIndirizzoLetto1)
        Me.gbCommunicationPort1.Controls.Add(Me.lblIndirizzo1)
        Me.gbCommunicationPort1.Controls.Add(Me.cmbBaudRate1)
        Me.gbCommunicationPort1.Controls.Add(Me.lblBaudrate1)
        resources.ApplyResources(Me.gbCommunicationPort1, "gbCommunicationPort1")
        Me.gbCommunicationPort1.Name = "gbCommunicationPort1"
        Me.gbCommunicationPort1.TabStop = False
        '
        'cmbStopBit1
        '
        Me.cmbStopBit1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbStopBit1, "cmbStopBit1")
        Me.cmbStopBit1.Name = "cmbStopBit1"
        '
        'lblStopBit1
        '
        resources.ApplyResources(Me.lblStopBit1, "lblStopBit1")
        Me.lblStopBit1.Name = "lblStopBit1"
        '
        'grpParity1
        '
        Me.grpParity1.Controls.Add(Me.rbDispari1)
        Me.grpParity1.Controls.Add(Me.rbPari1)
        Me.grpParity1.Controls.Add(Me.rbNessuna1)
        resources.ApplyResources(Me.grpParity1, "grpParity1")
        Me.grpParity1.Name = "grpParity1"
        Me.grpParity1.TabStop = False
        '
        'rbDispari1
        '
        resources.ApplyResources(Me.rbDispari1, "rbDispari1")
        Me.rbDispari1.Name = "rbDispari1"
        '
        'rbPari1
        '
        resources.ApplyResources(Me.rbPari1, "rbPari1")
        Me.rbPari1.Name = "rbPari1"
        '
        'rbNessuna1
        '
        resources.ApplyResources(Me.rbNessuna1, "rbNessuna1")
        Me.rbNessuna1.Name = "rbNessuna1"
        '
        'txtIndirizzoLetto1
        '
        resources.ApplyResources(Me.txtIndirizzoLetto1, "txtIndirizzoLetto1")
        Me.txtIndirizzoLetto1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtIndirizzoLetto1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzoLetto1.Name = "txtIndirizzoLetto1"
        Me.txtIndirizzoLetto1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblIndirizzo1
        '
        resources.ApplyResources(Me.lblIndirizzo1, "lblIndirizzo1")
        Me.lblIndirizzo1.Name = "lblIndirizzo1"
        '
        'cmbBaudRate1
        '
        Me.cmbBaudRate1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbBaudRate1, "cmbBaudRate1")
        Me.cmbBaudRate1.Name = "cmbBaudRate1"
        '
        'lblBaudrate1
        '
        resources.ApplyResources(Me.lblBaudrate1, "lblBaudrate1")
        Me.lblBaudrate1.Name = "lblBaudrate1"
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
        'ctlZ4DI2AI2DO
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbVersionFW_HW)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Controls.Add(Me.gbImpostazioni)
        Me.Name = "ctlZ4DI2AI2DO"
        Me.gbImpostazioni.ResumeLayout(False)
        Me.gbDO.ResumeLayout(False)
        CType(Me.txtFailTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbDI.ResumeLayout(False)
        CType(Me.txtFilterDI4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilterDI3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilterDI2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilterDI1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAI.ResumeLayout(False)
        CType(Me.txtFilterAI2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilterAI1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFS2Ing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFS1Ing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIS2Ing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIS1Ing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFS2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIS2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTempoCampionamento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIS1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCommunicationPort2.ResumeLayout(False)
        Me.grpParity2.ResumeLayout(False)
        CType(Me.txtIndirizzoLetto2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCommunicationPort1.ResumeLayout(False)
        Me.grpParity1.ResumeLayout(False)
        CType(Me.txtIndirizzoLetto1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbVersionFW_HW.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Protected WithEvents btnReset As Button
    Protected WithEvents btnLeggiConfig As Button
    Protected WithEvents btnInviaConfig As Button
    Friend WithEvents gbImpostazioni As GroupBox
    Friend WithEvents gbCommunicationPort1 As GroupBox
    Friend WithEvents grpParity1 As GroupBox
    Friend WithEvents rbDispari1 As RadioButton
    Friend WithEvents rbPari1 As RadioButton
    Friend WithEvents rbNessuna1 As RadioButton
    Protected WithEvents txtIndirizzoLetto1 As NumericUpDown
    Friend WithEvents lblIndirizzo1 As Label
    Friend WithEvents cmbBaudRate1 As ComboBox
    Friend WithEvents lblBaudrate1 As Label
    Friend WithEvents lblInizioScala As Label
    Friend WithEvents lblUdmIS2 As Label
    Protected WithEvents txtIS1 As NumericUpDown
    Friend WithEvents gbCommunicationPort2 As GroupBox
    Friend WithEvents grpParity2 As GroupBox
    Friend WithEvents rbDispari2 As RadioButton
    Friend WithEvents rbPari2 As RadioButton
    Friend WithEvents rbNessuna2 As RadioButton
    Protected WithEvents txtIndirizzoLetto2 As NumericUpDown
    Friend WithEvents lblIndirizzo2 As Label
    Friend WithEvents cmbBaudRate2 As ComboBox
    Friend WithEvents lblBaudrate2 As Label
    Friend WithEvents gbAI As GroupBox
    Friend WithEvents lblTempoCampionamento As Label
    Friend WithEvents lblTempoCampionamentoUdm As Label
    Protected WithEvents txtTempoCampionamento As NumericUpDown
    Friend WithEvents lblTipoIngresso As Label
    Friend WithEvents cmbTypeAIN1 As ComboBox
    Friend WithEvents lblCanale1 As Label
    Friend WithEvents lblCanale2 As Label
    Friend WithEvents cmbTypeAIN2 As ComboBox
    Protected WithEvents txtIS2 As NumericUpDown
    Protected WithEvents txtFilterAI2 As NumericUpDown
    Friend WithEvents lblFilterAI As Label
    Protected WithEvents txtFilterAI1 As NumericUpDown
    Protected WithEvents txtFS2Ing As NumericUpDown
    Friend WithEvents lblFineScalaIng As Label
    Protected WithEvents txtFS1Ing As NumericUpDown
    Protected WithEvents txtIS2Ing As NumericUpDown
    Friend WithEvents lblInizioScalaIng As Label
    Protected WithEvents txtIS1Ing As NumericUpDown
    Protected WithEvents txtFS2 As NumericUpDown
    Friend WithEvents lblFineScala As Label
    Protected WithEvents txtFS1 As NumericUpDown
    Friend WithEvents lblUdmFS2 As Label
    Friend WithEvents lblUdmFS1 As Label
    Friend WithEvents lblUdmIS1 As Label
    Friend WithEvents gbDI As GroupBox
    Friend WithEvents lblTipoIngressoDI As Label
    Friend WithEvents cmbTypeDI As ComboBox
    Friend WithEvents lblFilterDI4 As Label
    Protected WithEvents txtFilterDI4 As NumericUpDown
    Friend WithEvents lblFilterDI3 As Label
    Protected WithEvents txtFilterDI3 As NumericUpDown
    Friend WithEvents lblFilterDI2 As Label
    Protected WithEvents txtFilterDI2 As NumericUpDown
    Friend WithEvents lblFilterDI1 As Label
    Protected WithEvents txtFilterDI1 As NumericUpDown
    Friend WithEvents lblFilterDI As Label
    Friend WithEvents gbDO As GroupBox
    Friend WithEvents lblFailTimeout As Label
    Protected WithEvents txtFailTimeout As NumericUpDown
    Friend WithEvents lblDoutFailMode As Label
    Friend WithEvents chkDoutFailMode As CheckBox
    Friend WithEvents lblFailValue2 As Label
    Friend WithEvents cmbFailValue2 As ComboBox
    Friend WithEvents lblFailValue1 As Label
    Friend WithEvents cmbFailValue1 As ComboBox
    Friend WithEvents cmbStopBit2 As ComboBox
    Friend WithEvents lblStopBit2 As Label
    Friend WithEvents cmbStopBit1 As ComboBox
    Friend WithEvents lblStopBit1 As Label
    Friend WithEvents gbVersionFW_HW As GroupBox
    Friend WithEvents lblVerFW As Label
    Friend WithEvents lblVerHW As Label
    Friend WithEvents lblVerFWlbl As Label
    Friend WithEvents lblVerHWlbl As Label
End Class
End Namespace
