Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ8NTC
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ8NTC))
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnLeggiConfig = New System.Windows.Forms.Button()
        Me.btnInviaConfig = New System.Windows.Forms.Button()
        Me.gbComunicazione = New System.Windows.Forms.GroupBox()
        Me.cmbStopBit = New System.Windows.Forms.ComboBox()
        Me.lbStopBit = New System.Windows.Forms.Label()
        Me.gbParity = New System.Windows.Forms.GroupBox()
        Me.rbParityOdd = New System.Windows.Forms.RadioButton()
        Me.rbParityEven = New System.Windows.Forms.RadioButton()
        Me.rbNoParity = New System.Windows.Forms.RadioButton()
        Me.gbOrdineLetturaFloat = New System.Windows.Forms.GroupBox()
        Me.rbBA = New System.Windows.Forms.RadioButton()
        Me.rbAB = New System.Windows.Forms.RadioButton()
        Me.udAddress = New System.Windows.Forms.NumericUpDown()
        Me.lbAddress = New System.Windows.Forms.Label()
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox()
        Me.lbBaudrate = New System.Windows.Forms.Label()
        Me.gbVersionFW_HW = New System.Windows.Forms.GroupBox()
        Me.lblVerFW = New System.Windows.Forms.Label()
        Me.lblVerHW = New System.Windows.Forms.Label()
        Me.lblVerFWlbl = New System.Windows.Forms.Label()
        Me.lblVerHWlbl = New System.Windows.Forms.Label()
        Me.gbGenerali = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbSW1_3 = New System.Windows.Forms.Label()
        Me.lbSW1_2 = New System.Windows.Forms.Label()
        Me.lbSW1_1 = New System.Windows.Forms.Label()
        Me.pbDipSwitch8 = New System.Windows.Forms.PictureBox()
        Me.pbDipSwitch7 = New System.Windows.Forms.PictureBox()
        Me.pbDipSwitch6 = New System.Windows.Forms.PictureBox()
        Me.pbDipSwitch5 = New System.Windows.Forms.PictureBox()
        Me.pbDipSwitch4 = New System.Windows.Forms.PictureBox()
        Me.pbDipSwitch3 = New System.Windows.Forms.PictureBox()
        Me.pbDipSwitch2 = New System.Windows.Forms.PictureBox()
        Me.pbDipSwitch1 = New System.Windows.Forms.PictureBox()
        Me.labelDipSwitch = New System.Windows.Forms.Label()
        Me.cbFiltroIntelligente = New System.Windows.Forms.ComboBox()
        Me.lbFiltroIntelligente = New System.Windows.Forms.Label()
        Me.cbFiltro = New System.Windows.Forms.ComboBox()
        Me.lbFiltro = New System.Windows.Forms.Label()
        Me.cbTipoMisura = New System.Windows.Forms.ComboBox()
        Me.lbTipoMisura = New System.Windows.Forms.Label()
        Me.gbCanali = New System.Windows.Forms.GroupBox()
        Me.lbCanale0 = New System.Windows.Forms.Label()
        Me.lbChPrecisionRange0 = New System.Windows.Forms.Label()
        Me.lbCanale7 = New System.Windows.Forms.Label()
        Me.gbCoefficientiCanale0 = New System.Windows.Forms.GroupBox()
        Me.udCoeffC_Ch0 = New System.Windows.Forms.NumericUpDown()
        Me.btImportaNTC_Ch0 = New System.Windows.Forms.Button()
        Me.lbCoeffC_Ch0 = New System.Windows.Forms.Label()
        Me.udCoeffB_Ch0 = New System.Windows.Forms.NumericUpDown()
        Me.btEsportaNTC_Ch0 = New System.Windows.Forms.Button()
        Me.lbCoeffB_Ch0 = New System.Windows.Forms.Label()
        Me.udCoeffA_Ch0 = New System.Windows.Forms.NumericUpDown()
        Me.lbCoeffA_Ch0 = New System.Windows.Forms.Label()
        Me.lbChPrecisionRange7 = New System.Windows.Forms.Label()
        Me.cbEnableChRes0 = New System.Windows.Forms.ComboBox()
        Me.gbCoefficientiCanale7 = New System.Windows.Forms.GroupBox()
        Me.udCoeffC_Ch7 = New System.Windows.Forms.NumericUpDown()
        Me.btImportaNTC_Ch7 = New System.Windows.Forms.Button()
        Me.lbCoeffC_Ch7 = New System.Windows.Forms.Label()
        Me.udCoeffB_Ch7 = New System.Windows.Forms.NumericUpDown()
        Me.btEsportaNTC_Ch7 = New System.Windows.Forms.Button()
        Me.lbCoeffB_Ch7 = New System.Windows.Forms.Label()
        Me.udCoeffA_Ch7 = New System.Windows.Forms.NumericUpDown()
        Me.lbCoeffA_Ch7 = New System.Windows.Forms.Label()
        Me.lbFondoScala0 = New System.Windows.Forms.Label()
        Me.cbEnableChRes7 = New System.Windows.Forms.ComboBox()
        Me.lbFondoScala7 = New System.Windows.Forms.Label()
        Me.lbCanale6 = New System.Windows.Forms.Label()
        Me.lbCanale5 = New System.Windows.Forms.Label()
        Me.lbChPrecisionRange6 = New System.Windows.Forms.Label()
        Me.gbCoefficientiCanale6 = New System.Windows.Forms.GroupBox()
        Me.udCoeffC_Ch6 = New System.Windows.Forms.NumericUpDown()
        Me.btImportaNTC_Ch6 = New System.Windows.Forms.Button()
        Me.lbCoeffC_Ch6 = New System.Windows.Forms.Label()
        Me.udCoeffB_Ch6 = New System.Windows.Forms.NumericUpDown()
        Me.btEsportaNTC_Ch6 = New System.Windows.Forms.Button()
        Me.lbCoeffB_Ch6 = New System.Windows.Forms.Label()
        Me.udCoeffA_Ch6 = New System.Windows.Forms.NumericUpDown()
        Me.lbCoeffA_Ch6 = New System.Windows.Forms.Label()
        Me.lbChPrecisionRange5 = New System.Windows.Forms.Label()
        Me.cbEnableChRes6 = New System.Windows.Forms.ComboBox()
        Me.gbCoefficientiCanale5 = New System.Windows.Forms.GroupBox()
        Me.udCoeffC_Ch5 = New System.Windows.Forms.NumericUpDown()
        Me.btImportaNTC_Ch5 = New System.Windows.Forms.Button()
        Me.lbCoeffC_Ch5 = New System.Windows.Forms.Label()
        Me.udCoeffB_Ch5 = New System.Windows.Forms.NumericUpDown()
        Me.btEsportaNTC_Ch5 = New System.Windows.Forms.Button()
        Me.lbCoeffB_Ch5 = New System.Windows.Forms.Label()
        Me.udCoeffA_Ch5 = New System.Windows.Forms.NumericUpDown()
        Me.lbCoeffA_Ch5 = New System.Windows.Forms.Label()
        Me.lbFondoScala6 = New System.Windows.Forms.Label()
        Me.cbEnableChRes5 = New System.Windows.Forms.ComboBox()
        Me.lbFondoScala5 = New System.Windows.Forms.Label()
        Me.lbCanale4 = New System.Windows.Forms.Label()
        Me.lbChPrecisionRange4 = New System.Windows.Forms.Label()
        Me.lbCanale3 = New System.Windows.Forms.Label()
        Me.gbCoefficientiCanale4 = New System.Windows.Forms.GroupBox()
        Me.udCoeffC_Ch4 = New System.Windows.Forms.NumericUpDown()
        Me.btImportaNTC_Ch4 = New System.Windows.Forms.Button()
        Me.lbCoeffC_Ch4 = New System.Windows.Forms.Label()
        Me.udCoeffB_Ch4 = New System.Windows.Forms.NumericUpDown()
        Me.btEsportaNTC_Ch4 = New System.Windows.Forms.Button()
        Me.lbCoeffB_Ch4 = New System.Windows.Forms.Label()
        Me.udCoeffA_Ch4 = New System.Windows.Forms.NumericUpDown()
        Me.lbCoeffA_Ch4 = New System.Windows.Forms.Label()
        Me.lbChPrecisionRange3 = New System.Windows.Forms.Label()
        Me.cbEnableChRes4 = New System.Windows.Forms.ComboBox()
        Me.gbCoefficientiCanale3 = New System.Windows.Forms.GroupBox()
        Me.udCoeffC_Ch3 = New System.Windows.Forms.NumericUpDown()
        Me.btImportaNTC_Ch3 = New System.Windows.Forms.Button()
        Me.lbCoeffC_Ch3 = New System.Windows.Forms.Label()
        Me.udCoeffB_Ch3 = New System.Windows.Forms.NumericUpDown()
        Me.btEsportaNTC_Ch3 = New System.Windows.Forms.Button()
        Me.lbCoeffB_Ch3 = New System.Windows.Forms.Label()
        Me.udCoeffA_Ch3 = New System.Windows.Forms.NumericUpDown()
        Me.lbCoeffA_Ch3 = New System.Windows.Forms.Label()
        Me.lbFondoScala4 = New System.Windows.Forms.Label()
        Me.cbEnableChRes3 = New System.Windows.Forms.ComboBox()
        Me.lbFondoScala3 = New System.Windows.Forms.Label()
        Me.lbCanale2 = New System.Windows.Forms.Label()
        Me.lbChPrecisionRange2 = New System.Windows.Forms.Label()
        Me.gbCoefficientiCanale2 = New System.Windows.Forms.GroupBox()
        Me.udCoeffC_Ch2 = New System.Windows.Forms.NumericUpDown()
        Me.btImportaNTC_Ch2 = New System.Windows.Forms.Button()
        Me.lbCoeffC_Ch2 = New System.Windows.Forms.Label()
        Me.udCoeffB_Ch2 = New System.Windows.Forms.NumericUpDown()
        Me.btEsportaNTC_Ch2 = New System.Windows.Forms.Button()
        Me.lbCoeffB_Ch2 = New System.Windows.Forms.Label()
        Me.udCoeffA_Ch2 = New System.Windows.Forms.NumericUpDown()
        Me.lbCoeffA_Ch2 = New System.Windows.Forms.Label()
        Me.cbEnableChRes2 = New System.Windows.Forms.ComboBox()
        Me.lbFondoScala2 = New System.Windows.Forms.Label()
        Me.lbCanale1 = New System.Windows.Forms.Label()
        Me.lbChPrecisionRange1 = New System.Windows.Forms.Label()
        Me.gbCoefficientiCanale1 = New System.Windows.Forms.GroupBox()
        Me.udCoeffC_Ch1 = New System.Windows.Forms.NumericUpDown()
        Me.btImportaNTC_Ch1 = New System.Windows.Forms.Button()
        Me.lbCoeffC_Ch1 = New System.Windows.Forms.Label()
        Me.udCoeffB_Ch1 = New System.Windows.Forms.NumericUpDown()
        Me.btEsportaNTC_Ch1 = New System.Windows.Forms.Button()
        Me.lbCoeffB_Ch1 = New System.Windows.Forms.Label()
        Me.udCoeffA_Ch1 = New System.Windows.Forms.NumericUpDown()
        Me.lbCoeffA_Ch1 = New System.Windows.Forms.Label()
        Me.cbEnableChRes1 = New System.Windows.Forms.ComboBox()
        Me.lbFondoScala1 = New System.Windows.Forms.Label()
        Me.gbCalcoloCoeffCh2 = New System.Windows.Forms.GroupBox()
        Me.btCalcolaCoefficienti = New System.Windows.Forms.Button()
        Me.btImportAllNtcFromFile = New System.Windows.Forms.Button()
        Me.gbComunicazione.SuspendLayout()
        Me.gbParity.SuspendLayout()
        Me.gbOrdineLetturaFloat.SuspendLayout()
        CType(Me.udAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbVersionFW_HW.SuspendLayout()
        Me.gbGenerali.SuspendLayout()
        CType(Me.pbDipSwitch8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDipSwitch7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDipSwitch6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDipSwitch5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDipSwitch4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDipSwitch3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDipSwitch2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDipSwitch1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCanali.SuspendLayout()
        Me.gbCoefficientiCanale0.SuspendLayout()
        CType(Me.udCoeffC_Ch0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCoeffB_Ch0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCoeffA_Ch0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCoefficientiCanale7.SuspendLayout()
        CType(Me.udCoeffC_Ch7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCoeffB_Ch7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCoeffA_Ch7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCoefficientiCanale6.SuspendLayout()
        CType(Me.udCoeffC_Ch6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCoeffB_Ch6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCoeffA_Ch6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCoefficientiCanale5.SuspendLayout()
        CType(Me.udCoeffC_Ch5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCoeffB_Ch5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCoeffA_Ch5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCoefficientiCanale4.SuspendLayout()
        CType(Me.udCoeffC_Ch4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCoeffB_Ch4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCoeffA_Ch4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCoefficientiCanale3.SuspendLayout()
        CType(Me.udCoeffC_Ch3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCoeffB_Ch3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCoeffA_Ch3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCoefficientiCanale2.SuspendLayout()
        CType(Me.udCoeffC_Ch2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCoeffB_Ch2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCoeffA_Ch2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCoefficientiCanale1.SuspendLayout()
        CType(Me.udCoeffC_Ch1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCoeffB_Ch1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCoeffA_Ch1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCalcoloCoeffCh2.SuspendLayout()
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
        'gbComunicazione
        '
        Me.gbComunicazione.Controls.Add(Me.cmbStopBit)
        Me.gbComunicazione.Controls.Add(Me.lbStopBit)
        Me.gbComunicazione.Controls.Add(Me.gbParity)
        Me.gbComunicazione.Controls.Add(Me.gbOrdineLetturaFloat)
        Me.gbComunicazione.Controls.Add(Me.udAddress)
        Me.gbComunicazione.Controls.Add(Me.lbAddress)
        Me.gbComunicazione.Controls.Add(Me.cmbBaudRate)
        Me.gbComunicazione.Controls.Add(Me.lbBaudrate)
        resources.ApplyResources(Me.gbComunicazione, "gbComunicazione")
        Me.gbComunicazione.Name = "gbComunicazione"
        Me.gbComunicazione.TabStop = False
        '
        'cmbStopBit
        '
        Me.cmbStopBit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbStopBit, "cmbStopBit")
        Me.cmbStopBit.Items.AddRange(New Object() {resources.GetString("cmbStopBit.Items"), resources.GetString("cmbStopBit.Items1")})
        Me.cmbStopBit.Name = "cmbStopBit"
        '
        'lbStopBit
        '
        resources.ApplyResources(Me.lbStopBit, "lbStopBit")
        Me.lbStopBit.Name = "lbStopBit"
        '
        'gbParity
        '
        Me.gbParity.Controls.Add(Me.rbParityOdd)
        Me.gbParity.Controls.Add(Me.rbParityEven)
        Me.gbParity.Controls.Add(Me.rbNoParity)
        resources.ApplyResources(Me.gbParity, "gbParity")
        Me.gbParity.Name = "gbParity"
        Me.gbParity.TabStop = False
        '
        'rbParityOdd
        '
        resources.ApplyResources(Me.rbParityOdd, "rbParityOdd")
        Me.rbParityOdd.Name = "rbParityOdd"
        '
        'rbParityEven
        '
        resources.ApplyResources(Me.rbParityEven, "rbParityEven")
        Me.rbParityEven.Name = "rbParityEven"
        '
        'rbNoParity
        '
        resources.ApplyResources(Me.rbNoParity, "rbNoParity")
        Me.rbNoParity.Name = "rbNoParity"
        '
        'gbOrdineLetturaFloat
        '
        Me.gbOrdineLetturaFloat.Controls.Add(Me.rbBA)
        Me.gbOrdineLetturaFloat.Controls.Add(Me.rbAB)
        resources.ApplyResources(Me.gbOrdineLetturaFloat, "gbOrdineLetturaFloat")
        Me.gbOrdineLetturaFloat.Name = "gbOrdineLetturaFloat"
        Me.gbOrdineLetturaFloat.TabStop = False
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
        'udAddress
        '
        resources.ApplyResources(Me.udAddress, "udAddress")
        Me.udAddress.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.udAddress.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udAddress.Name = "udAddress"
        Me.udAddress.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lbAddress
        '
        resources.ApplyResources(Me.lbAddress, "lbAddress")
        Me.lbAddress.Name = "lbAddress"
        '
        'cmbBaudRate
        '
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbBaudRate, "cmbBaudRate")
        Me.cmbBaudRate.Name = "cmbBaudRate"
        '
        'lbBaudrate
        '
        resources.ApplyResources(Me.lbBaudrate, "lbBaudrate")
        Me.lbBaudrate.Name = "lbBaudrate"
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
        'gbGenerali
        '
        Me.gbGenerali.Controls.Add(Me.Label5)
        Me.gbGenerali.Controls.Add(Me.Label4)
        Me.gbGenerali.Controls.Add(Me.Label3)
        Me.gbGenerali.Controls.Add(Me.Label2)
        Me.gbGenerali.Controls.Add(Me.Label1)
        Me.gbGenerali.Controls.Add(Me.lbSW1_3)
        Me.gbGenerali.Controls.Add(Me.lbSW1_2)
        Me.gbGenerali.Controls.Add(Me.lbSW1_1)
        Me.gbGenerali.Controls.Add(Me.pbDipSwitch8)
        Me.gbGenerali.Controls.Add(Me.pbDipSwitch7)
        Me.gbGenerali.Controls.Add(Me.pbDipSwitch6)
        Me.gbGenerali.Controls.Add(Me.pbDipSwitch5)
        Me.gbGenerali.Controls.Add(Me.pbDipSwitch4)
        Me.gbGenerali.Controls.Add(Me.pbDipSwitch3)
        Me.gbGenerali.Controls.Add(Me.pbDipSwitch2)
        Me.gbGenerali.Controls.Add(Me.pbDipSwitch1)
        Me.gbGenerali.Controls.Add(Me.labelDipSwitch)
        Me.gbGenerali.Controls.Add(Me.cbFiltroIntelligente)
        Me.gbGenerali.Controls.Add(Me.lbFiltroIntelligente)
        Me.gbGenerali.Controls.Add(Me.cbFiltro)
        Me.gbGenerali.Controls.Add(Me.lbFiltro)
        Me.gbGenerali.Controls.Add(Me.cbTipoMisura)
        Me.gbGenerali.Controls.Add(Me.lbTipoMisura)
        resources.ApplyResources(Me.gbGenerali, "gbGenerali")
        Me.gbGenerali.Name = "gbGenerali"
        Me.gbGenerali.TabStop = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'lbSW1_3
        '
        resources.ApplyResources(Me.lbSW1_3, "lbSW1_3")
        Me.lbSW1_3.Name = "lbSW1_3"
        '
        'lbSW1_2
        '
        resources.ApplyResources(Me.lbSW1_2, "lbSW1_2")
        Me.lbSW1_2.Name = "lbSW1_2"
        '
        'lbSW1_1
        '
        resources.ApplyResources(Me.lbSW1_1, "lbSW1_1")
        Me.lbSW1_1.Name = "lbSW1_1"
        '
        'pbDipSwitch8
        '
        Me.pbDipSwitch8.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.pbDipSwitch8, "pbDipSwitch8")
        Me.pbDipSwitch8.Name = "pbDipSwitch8"
        Me.pbDipSwitch8.TabStop = False
        '
        'pbDipSwitch7
        '
        Me.pbDipSwitch7.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.pbDipSwitch7, "pbDipSwitch7")
        Me.pbDipSwitch7.Name = "pbDipSwitch7"
        Me.pbDipSwitch7.TabStop = False
        '
        'pbDipSwitch6
        '
        Me.pbDipSwitch6.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.pbDipSwitch6, "pbDipSwitch6")
        Me.pbDipSwitch6.Name = "pbDipSwitch6"
        Me.pbDipSwitch6.TabStop = False
        '
        'pbDipSwitch5
        '
        Me.pbDipSwitch5.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.pbDipSwitch5, "pbDipSwitch5")
        Me.pbDipSwitch5.Name = "pbDipSwitch5"
        Me.pbDipSwitch5.TabStop = False
        '
        'pbDipSwitch4
        '
        Me.pbDipSwitch4.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.pbDipSwitch4, "pbDipSwitch4")
        Me.pbDipSwitch4.Name = "pbDipSwitch4"
        Me.pbDipSwitch4.TabStop = False
        '
        'pbDipSwitch3
        '
        Me.pbDipSwitch3.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.pbDipSwitch3, "pbDipSwitch3")
        Me.pbDipSwitch3.Name = "pbDipSwitch3"
        Me.pbDipSwitch3.TabStop = False
        '
        'pbDipSwitch2
        '
        Me.pbDipSwitch2.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.pbDipSwitch2, "pbDipSwitch2")
        Me.pbDipSwitch2.Name = "pbDipSwitch2"
        Me.pbDipSwitch2.TabStop = False
        '
        'pbDipSwitch1
        '
        Me.pbDipSwitch1.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.pbDipSwitch1, "pbDipSwitch1")
        Me.pbDipSwitch1.Name = "pbDipSwitch1"
        Me.pbDipSwitch1.TabStop = False
        '
        'labelDipSwitch
        '
        resources.ApplyResources(Me.labelDipSwitch, "labelDipSwitch")
        Me.labelDipSwitch.Name = "labelDipSwitch"
        '
        'cbFiltroIntelligente
        '
        Me.cbFiltroIntelligente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbFiltroIntelligente, "cbFiltroIntelligente")
        Me.cbFiltroIntelligente.Items.AddRange(New Object() {resources.GetString("cbFiltroIntelligente.Items"), resources.GetString("cbFiltroIntelligente.Items1")})
        Me.cbFiltroIntelligente.Name = "cbFiltroIntelligente"
        '
        'lbFiltroIntelligente
        '
        resources.ApplyResources(Me.lbFiltroIntelligente, "lbFiltroIntelligente")
        Me.lbFiltroIntelligente.Name = "lbFiltroIntelligente"
        '
        'cbFiltro
        '
        Me.cbFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbFiltro, "cbFiltro")
        Me.cbFiltro.Items.AddRange(New Object() {resources.GetString("cbFiltro.Items"), resources.GetString("cbFiltro.Items1"), resources.GetString("cbFiltro.Items2"), resources.GetString("cbFiltro.Items3")})
        Me.cbFiltro.Name = "cbFiltro"
        '
        'lbFiltro
        '
        resources.ApplyResources(Me.lbFiltro, "lbFiltro")
        Me.lbFiltro.Name = "lbFiltro"
        '
        'cbTipoMisura
        '
        Me.cbTipoMisura.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbTipoMisura, "cbTipoMisura")
        Me.cbTipoMisura.Items.AddRange(New Object() {resources.GetString("cbTipoMisura.Items"), resources.GetString("cbTipoMisura.Items1"), resources.GetString("cbTipoMisura.Items2"), resources.GetString("cbTipoMisura.Items3")})
        Me.cbTipoMisura.Name = "cbTipoMisura"
        '
        'lbTipoMisura
        '
        resources.ApplyResources(Me.lbTipoMisura, "lbTipoMisura")
        Me.lbTipoMisura.Name = "lbTipoMisura"
        '
        'gbCanali
        '
        Me.gbCanali.Controls.Add(Me.lbCanale0)
        Me.gbCanali.Controls.Add(Me.lbChPrecisionRange0)
        Me.gbCanali.Controls.Add(Me.lbCanale7)
        Me.gbCanali.Controls.Add(Me.gbCoefficientiCanale0)
        Me.gbCanali.Controls.Add(Me.lbChPrecisionRange7)
        Me.gbCanali.Controls.Add(Me.cbEnableChRes0)
        Me.gbCanali.Controls.Add(Me.gbCoefficientiCanale7)
        Me.gbCanali.Controls.Add(Me.lbFondoScala0)
        Me.gbCanali.Controls.Add(Me.cbEnableChRes7)
        Me.gbCanali.Controls.Add(Me.lbFondoScala7)
        Me.gbCanali.Controls.Add(Me.lbCanale6)
        Me.gbCanali.Controls.Add(Me.lbCanale5)
        Me.gbCanali.Controls.Add(Me.lbChPrecisionRange6)
        Me.gbCanali.Controls.Add(Me.gbCoefficientiCanale6)
        Me.gbCanali.Controls.Add(Me.lbChPrecisionRange5)
        Me.gbCanali.Controls.Add(Me.cbEnableChRes6)
        Me.gbCanali.Controls.Add(Me.gbCoefficientiCanale5)
        Me.gbCanali.Controls.Add(Me.lbFondoScala6)
        Me.gbCanali.Controls.Add(Me.cbEnableChRes5)
        Me.gbCanali.Controls.Add(Me.lbFondoScala5)
        Me.gbCanali.Controls.Add(Me.lbCanale4)
        Me.gbCanali.Controls.Add(Me.lbChPrecisionRange4)
        Me.gbCanali.Controls.Add(Me.lbCanale3)
        Me.gbCanali.Controls.Add(Me.gbCoefficientiCanale4)
        Me.gbCanali.Controls.Add(Me.lbChPrecisionRange3)
        Me.gbCanali.Controls.Add(Me.cbEnableChRes4)
        Me.gbCanali.Controls.Add(Me.gbCoefficientiCanale3)
        Me.gbCanali.Controls.Add(Me.lbFondoScala4)
        Me.gbCanali.Controls.Add(Me.cbEnableChRes3)
        Me.gbCanali.Controls.Add(Me.lbFondoScala3)
        Me.gbCanali.Controls.Add(Me.lbCanale2)
        Me.gbCanali.Controls.Add(Me.lbChPrecisionRange2)
        Me.gbCanali.Controls.Add(Me.gbCoefficientiCanale2)
        Me.gbCanali.Controls.Add(Me.cbEnableChRes2)
        Me.gbCanali.Controls.Add(Me.lbFondoScala2)
        Me.gbCanali.Controls.Add(Me.lbCanale1)
        Me.gbCanali.Controls.Add(Me.lbChPrecisionRange1)
        Me.gbCanali.Controls.Add(Me.gbCoefficientiCanale1)
        Me.gbCanali.Controls.Add(Me.cbEnableChRes1)
        Me.gbCanali.Controls.Add(Me.lbFondoScala1)
        resources.ApplyResources(Me.gbCanali, "gbCanali")
        Me.gbCanali.Name = "gbCanali"
        Me.gbCanali.TabStop = False
        '
        'lbCanale0
        '
        resources.ApplyResources(Me.lbCanale0, "lbCanale0")
        Me.lbCanale0.Name = "lbCanale0"
        '
        'lbChPrecisionRange0
        '
        resources.ApplyResources(Me.lbChPrecisionRange0, "lbChPrecisionRange0")
        Me.lbChPrecisionRange0.Name = "lbChPrecisionRange0"
        '
        'lbCanale7
        '
        resources.ApplyResources(Me.lbCanale7, "lbCanale7")
        Me.lbCanale7.Name = "lbCanale7"
        '
        'gbCoefficientiCanale0
        '
        Me.gbCoefficientiCanale0.Controls.Add(Me.udCoeffC_Ch0)
        Me.gbCoefficientiCanale0.Controls.Add(Me.btImportaNTC_Ch0)
        Me.gbCoefficientiCanale0.Controls.Add(Me.lbCoeffC_Ch0)
        Me.gbCoefficientiCanale0.Controls.Add(Me.udCoeffB_Ch0)
        Me.gbCoefficientiCanale0.Controls.Add(Me.btEsportaNTC_Ch0)
        Me.gbCoefficientiCanale0.Controls.Add(Me.lbCoeffB_Ch0)
        Me.gbCoefficientiCanale0.Controls.Add(Me.udCoeffA_Ch0)
        Me.gbCoefficientiCanale0.Controls.Add(Me.lbCoeffA_Ch0)
        resources.ApplyResources(Me.gbCoefficientiCanale0, "gbCoefficientiCanale0")
        Me.gbCoefficientiCanale0.Name = "gbCoefficientiCanale0"
        Me.gbCoefficientiCanale0.TabStop = False
        '
        'udCoeffC_Ch0
        '
        Me.udCoeffC_Ch0.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffC_Ch0, "udCoeffC_Ch0")
        Me.udCoeffC_Ch0.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffC_Ch0.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffC_Ch0.Name = "udCoeffC_Ch0"
        '
        'btImportaNTC_Ch0
        '
        resources.ApplyResources(Me.btImportaNTC_Ch0, "btImportaNTC_Ch0")
        Me.btImportaNTC_Ch0.Name = "btImportaNTC_Ch0"
        Me.btImportaNTC_Ch0.UseVisualStyleBackColor = True
        '
        'lbCoeffC_Ch0
        '
        resources.ApplyResources(Me.lbCoeffC_Ch0, "lbCoeffC_Ch0")
        Me.lbCoeffC_Ch0.Name = "lbCoeffC_Ch0"
        '
        'udCoeffB_Ch0
        '
        Me.udCoeffB_Ch0.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffB_Ch0, "udCoeffB_Ch0")
        Me.udCoeffB_Ch0.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffB_Ch0.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffB_Ch0.Name = "udCoeffB_Ch0"
        '
        'btEsportaNTC_Ch0
        '
        resources.ApplyResources(Me.btEsportaNTC_Ch0, "btEsportaNTC_Ch0")
        Me.btEsportaNTC_Ch0.Name = "btEsportaNTC_Ch0"
        Me.btEsportaNTC_Ch0.UseVisualStyleBackColor = True
        '
        'lbCoeffB_Ch0
        '
        resources.ApplyResources(Me.lbCoeffB_Ch0, "lbCoeffB_Ch0")
        Me.lbCoeffB_Ch0.Name = "lbCoeffB_Ch0"
        '
        'udCoeffA_Ch0
        '
        Me.udCoeffA_Ch0.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffA_Ch0, "udCoeffA_Ch0")
        Me.udCoeffA_Ch0.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffA_Ch0.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffA_Ch0.Name = "udCoeffA_Ch0"
        '
        'lbCoeffA_Ch0
        '
        resources.ApplyResources(Me.lbCoeffA_Ch0, "lbCoeffA_Ch0")
        Me.lbCoeffA_Ch0.Name = "lbCoeffA_Ch0"
        '
        'lbChPrecisionRange7
        '
        resources.ApplyResources(Me.lbChPrecisionRange7, "lbChPrecisionRange7")
        Me.lbChPrecisionRange7.Name = "lbChPrecisionRange7"
        '
        'cbEnableChRes0
        '
        Me.cbEnableChRes0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEnableChRes0.FormattingEnabled = True
        Me.cbEnableChRes0.Items.AddRange(New Object() {resources.GetString("cbEnableChRes0.Items"), resources.GetString("cbEnableChRes0.Items1"), resources.GetString("cbEnableChRes0.Items2"), resources.GetString("cbEnableChRes0.Items3")})
        resources.ApplyResources(Me.cbEnableChRes0, "cbEnableChRes0")
        Me.cbEnableChRes0.Name = "cbEnableChRes0"
        '
        'gbCoefficientiCanale7
        '
        Me.gbCoefficientiCanale7.Controls.Add(Me.udCoeffC_Ch7)
        Me.gbCoefficientiCanale7.Controls.Add(Me.btImportaNTC_Ch7)
        Me.gbCoefficientiCanale7.Controls.Add(Me.lbCoeffC_Ch7)
        Me.gbCoefficientiCanale7.Controls.Add(Me.udCoeffB_Ch7)
        Me.gbCoefficientiCanale7.Controls.Add(Me.btEsportaNTC_Ch7)
        Me.gbCoefficientiCanale7.Controls.Add(Me.lbCoeffB_Ch7)
        Me.gbCoefficientiCanale7.Controls.Add(Me.udCoeffA_Ch7)
        Me.gbCoefficientiCanale7.Controls.Add(Me.lbCoeffA_Ch7)
        resources.ApplyResources(Me.gbCoefficientiCanale7, "gbCoefficientiCanale7")
        Me.gbCoefficientiCanale7.Name = "gbCoefficientiCanale7"
        Me.gbCoefficientiCanale7.TabStop = False
        '
        'udCoeffC_Ch7
        '
        Me.udCoeffC_Ch7.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffC_Ch7, "udCoeffC_Ch7")
        Me.udCoeffC_Ch7.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffC_Ch7.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffC_Ch7.Name = "udCoeffC_Ch7"
        '
        'btImportaNTC_Ch7
        '
        resources.ApplyResources(Me.btImportaNTC_Ch7, "btImportaNTC_Ch7")
        Me.btImportaNTC_Ch7.Name = "btImportaNTC_Ch7"
        Me.btImportaNTC_Ch7.UseVisualStyleBackColor = True
        '
        'lbCoeffC_Ch7
        '
        resources.ApplyResources(Me.lbCoeffC_Ch7, "lbCoeffC_Ch7")
        Me.lbCoeffC_Ch7.Name = "lbCoeffC_Ch7"
        '
        'udCoeffB_Ch7
        '
        Me.udCoeffB_Ch7.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffB_Ch7, "udCoeffB_Ch7")
        Me.udCoeffB_Ch7.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffB_Ch7.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffB_Ch7.Name = "udCoeffB_Ch7"
        '
        'btEsportaNTC_Ch7
        '
        resources.ApplyResources(Me.btEsportaNTC_Ch7, "btEsportaNTC_Ch7")
        Me.btEsportaNTC_Ch7.Name = "btEsportaNTC_Ch7"
        Me.btEsportaNTC_Ch7.UseVisualStyleBackColor = True
        '
        'lbCoeffB_Ch7
        '
        resources.ApplyResources(Me.lbCoeffB_Ch7, "lbCoeffB_Ch7")
        Me.lbCoeffB_Ch7.Name = "lbCoeffB_Ch7"
        '
        'udCoeffA_Ch7
        '
        Me.udCoeffA_Ch7.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffA_Ch7, "udCoeffA_Ch7")
        Me.udCoeffA_Ch7.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffA_Ch7.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffA_Ch7.Name = "udCoeffA_Ch7"
        '
        'lbCoeffA_Ch7
        '
        resources.ApplyResources(Me.lbCoeffA_Ch7, "lbCoeffA_Ch7")
        Me.lbCoeffA_Ch7.Name = "lbCoeffA_Ch7"
        '
        'lbFondoScala0
        '
        resources.ApplyResources(Me.lbFondoScala0, "lbFondoScala0")
        Me.lbFondoScala0.Name = "lbFondoScala0"
        '
        'cbEnableChRes7
        '
        Me.cbEnableChRes7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEnableChRes7.FormattingEnabled = True
        Me.cbEnableChRes7.Items.AddRange(New Object() {resources.GetString("cbEnableChRes7.Items"), resources.GetString("cbEnableChRes7.Items1"), resources.GetString("cbEnableChRes7.Items2"), resources.GetString("cbEnableChRes7.Items3")})
        resources.ApplyResources(Me.cbEnableChRes7, "cbEnableChRes7")
        Me.cbEnableChRes7.Name = "cbEnableChRes7"
        '
        'lbFondoScala7
        '
        resources.ApplyResources(Me.lbFondoScala7, "lbFondoScala7")
        Me.lbFondoScala7.Name = "lbFondoScala7"
        '
        'lbCanale6
        '
        resources.ApplyResources(Me.lbCanale6, "lbCanale6")
        Me.lbCanale6.Name = "lbCanale6"
        '
        'lbCanale5
        '
        resources.ApplyResources(Me.lbCanale5, "lbCanale5")
        Me.lbCanale5.Name = "lbCanale5"
        '
        'lbChPrecisionRange6
        '
        resources.ApplyResources(Me.lbChPrecisionRange6, "lbChPrecisionRange6")
        Me.lbChPrecisionRange6.Name = "lbChPrecisionRange6"
        '
        'gbCoefficientiCanale6
        '
        Me.gbCoefficientiCanale6.Controls.Add(Me.udCoeffC_Ch6)
        Me.gbCoefficientiCanale6.Controls.Add(Me.btImportaNTC_Ch6)
        Me.gbCoefficientiCanale6.Controls.Add(Me.lbCoeffC_Ch6)
        Me.gbCoefficientiCanale6.Controls.Add(Me.udCoeffB_Ch6)
        Me.gbCoefficientiCanale6.Controls.Add(Me.btEsportaNTC_Ch6)
        Me.gbCoefficientiCanale6.Controls.Add(Me.lbCoeffB_Ch6)
        Me.gbCoefficientiCanale6.Controls.Add(Me.udCoeffA_Ch6)
        Me.gbCoefficientiCanale6.Controls.Add(Me.lbCoeffA_Ch6)
        resources.ApplyResources(Me.gbCoefficientiCanale6, "gbCoefficientiCanale6")
        Me.gbCoefficientiCanale6.Name = "gbCoefficientiCanale6"
        Me.gbCoefficientiCanale6.TabStop = False
        '
        'udCoeffC_Ch6
        '
        Me.udCoeffC_Ch6.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffC_Ch6, "udCoeffC_Ch6")
        Me.udCoeffC_Ch6.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffC_Ch6.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffC_Ch6.Name = "udCoeffC_Ch6"
        '
        'btImportaNTC_Ch6
        '
        resources.ApplyResources(Me.btImportaNTC_Ch6, "btImportaNTC_Ch6")
        Me.btImportaNTC_Ch6.Name = "btImportaNTC_Ch6"
        Me.btImportaNTC_Ch6.UseVisualStyleBackColor = True
        '
        'lbCoeffC_Ch6
        '
        resources.ApplyResources(Me.lbCoeffC_Ch6, "lbCoeffC_Ch6")
        Me.lbCoeffC_Ch6.Name = "lbCoeffC_Ch6"
        '
        'udCoeffB_Ch6
        '
        Me.udCoeffB_Ch6.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffB_Ch6, "udCoeffB_Ch6")
        Me.udCoeffB_Ch6.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffB_Ch6.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffB_Ch6.Name = "udCoeffB_Ch6"
        '
        'btEsportaNTC_Ch6
        '
        resources.ApplyResources(Me.btEsportaNTC_Ch6, "btEsportaNTC_Ch6")
        Me.btEsportaNTC_Ch6.Name = "btEsportaNTC_Ch6"
        Me.btEsportaNTC_Ch6.UseVisualStyleBackColor = True
        '
        'lbCoeffB_Ch6
        '
        resources.ApplyResources(Me.lbCoeffB_Ch6, "lbCoeffB_Ch6")
        Me.lbCoeffB_Ch6.Name = "lbCoeffB_Ch6"
        '
        'udCoeffA_Ch6
        '
        Me.udCoeffA_Ch6.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffA_Ch6, "udCoeffA_Ch6")
        Me.udCoeffA_Ch6.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffA_Ch6.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffA_Ch6.Name = "udCoeffA_Ch6"
        '
        'lbCoeffA_Ch6
        '
        resources.ApplyResources(Me.lbCoeffA_Ch6, "lbCoeffA_Ch6")
        Me.lbCoeffA_Ch6.Name = "lbCoeffA_Ch6"
        '
        'lbChPrecisionRange5
        '
        resources.ApplyResources(Me.lbChPrecisionRange5, "lbChPrecisionRange5")
        Me.lbChPrecisionRange5.Name = "lbChPrecisionRange5"
        '
        'cbEnableChRes6
        '
        Me.cbEnableChRes6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEnableChRes6.FormattingEnabled = True
        Me.cbEnableChRes6.Items.AddRange(New Object() {resources.GetString("cbEnableChRes6.Items"), resources.GetString("cbEnableChRes6.Items1"), resources.GetString("cbEnableChRes6.Items2"), resources.GetString("cbEnableChRes6.Items3")})
        resources.ApplyResources(Me.cbEnableChRes6, "cbEnableChRes6")
        Me.cbEnableChRes6.Name = "cbEnableChRes6"
        '
        'gbCoefficientiCanale5
        '
        Me.gbCoefficientiCanale5.Controls.Add(Me.udCoeffC_Ch5)
        Me.gbCoefficientiCanale5.Controls.Add(Me.btImportaNTC_Ch5)
        Me.gbCoefficientiCanale5.Controls.Add(Me.lbCoeffC_Ch5)
        Me.gbCoefficientiCanale5.Controls.Add(Me.udCoeffB_Ch5)
        Me.gbCoefficientiCanale5.Controls.Add(Me.btEsportaNTC_Ch5)
        Me.gbCoefficientiCanale5.Controls.Add(Me.lbCoeffB_Ch5)
        Me.gbCoefficientiCanale5.Controls.Add(Me.udCoeffA_Ch5)
        Me.gbCoefficientiCanale5.Controls.Add(Me.lbCoeffA_Ch5)
        resources.ApplyResources(Me.gbCoefficientiCanale5, "gbCoefficientiCanale5")
        Me.gbCoefficientiCanale5.Name = "gbCoefficientiCanale5"
        Me.gbCoefficientiCanale5.TabStop = False
        '
        'udCoeffC_Ch5
        '
        Me.udCoeffC_Ch5.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffC_Ch5, "udCoeffC_Ch5")
        Me.udCoeffC_Ch5.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffC_Ch5.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffC_Ch5.Name = "udCoeffC_Ch5"
        '
        'btImportaNTC_Ch5
        '
        resources.ApplyResources(Me.btImportaNTC_Ch5, "btImportaNTC_Ch5")
        Me.btImportaNTC_Ch5.Name = "btImportaNTC_Ch5"
        Me.btImportaNTC_Ch5.UseVisualStyleBackColor = True
        '
        'lbCoeffC_Ch5
        '
        resources.ApplyResources(Me.lbCoeffC_Ch5, "lbCoeffC_Ch5")
        Me.lbCoeffC_Ch5.Name = "lbCoeffC_Ch5"
        '
        'udCoeffB_Ch5
        '
        Me.udCoeffB_Ch5.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffB_Ch5, "udCoeffB_Ch5")
        Me.udCoeffB_Ch5.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffB_Ch5.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffB_Ch5.Name = "udCoeffB_Ch5"
        '
        'btEsportaNTC_Ch5
        '
        resources.ApplyResources(Me.btEsportaNTC_Ch5, "btEsportaNTC_Ch5")
        Me.btEsportaNTC_Ch5.Name = "btEsportaNTC_Ch5"
        Me.btEsportaNTC_Ch5.UseVisualStyleBackColor = True
        '
        'lbCoeffB_Ch5
        '
        resources.ApplyResources(Me.lbCoeffB_Ch5, "lbCoeffB_Ch5")
        Me.lbCoeffB_Ch5.Name = "lbCoeffB_Ch5"
        '
        'udCoeffA_Ch5
        '
        Me.udCoeffA_Ch5.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffA_Ch5, "udCoeffA_Ch5")
        Me.udCoeffA_Ch5.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffA_Ch5.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffA_Ch5.Name = "udCoeffA_Ch5"
        '
        'lbCoeffA_Ch5
        '
        resources.ApplyResources(Me.lbCoeffA_Ch5, "lbCoeffA_Ch5")
        Me.lbCoeffA_Ch5.Name = "lbCoeffA_Ch5"
        '
        'lbFondoScala6
        '
        resources.ApplyResources(Me.lbFondoScala6, "lbFondoScala6")
        Me.lbFondoScala6.Name = "lbFondoScala6"
        '
        'cbEnableChRes5
        '
        Me.cbEnableChRes5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEnableChRes5.FormattingEnabled = True
        Me.cbEnableChRes5.Items.AddRange(New Object() {resources.GetString("cbEnableChRes5.Items"), resources.GetString("cbEnableChRes5.Items1"), resources.GetString("cbEnableChRes5.Items2"), resources.GetString("cbEnableChRes5.Items3")})
        resources.ApplyResources(Me.cbEnableChRes5, "cbEnableChRes5")
        Me.cbEnableChRes5.Name = "cbEnableChRes5"
        '
        'lbFondoScala5
        '
        resources.ApplyResources(Me.lbFondoScala5, "lbFondoScala5")
        Me.lbFondoScala5.Name = "lbFondoScala5"
        '
        'lbCanale4
        '
        resources.ApplyResources(Me.lbCanale4, "lbCanale4")
        Me.lbCanale4.Name = "lbCanale4"
        '
        'lbChPrecisionRange4
        '
        resources.ApplyResources(Me.lbChPrecisionRange4, "lbChPrecisionRange4")
        Me.lbChPrecisionRange4.Name = "lbChPrecisionRange4"
        '
        'lbCanale3
        '
        resources.ApplyResources(Me.lbCanale3, "lbCanale3")
        Me.lbCanale3.Name = "lbCanale3"
        '
        'gbCoefficientiCanale4
        '
        Me.gbCoefficientiCanale4.Controls.Add(Me.udCoeffC_Ch4)
        Me.gbCoefficientiCanale4.Controls.Add(Me.btImportaNTC_Ch4)
        Me.gbCoefficientiCanale4.Controls.Add(Me.lbCoeffC_Ch4)
        Me.gbCoefficientiCanale4.Controls.Add(Me.udCoeffB_Ch4)
        Me.gbCoefficientiCanale4.Controls.Add(Me.btEsportaNTC_Ch4)
        Me.gbCoefficientiCanale4.Controls.Add(Me.lbCoeffB_Ch4)
        Me.gbCoefficientiCanale4.Controls.Add(Me.udCoeffA_Ch4)
        Me.gbCoefficientiCanale4.Controls.Add(Me.lbCoeffA_Ch4)
        resources.ApplyResources(Me.gbCoefficientiCanale4, "gbCoefficientiCanale4")
        Me.gbCoefficientiCanale4.Name = "gbCoefficientiCanale4"
        Me.gbCoefficientiCanale4.TabStop = False
        '
        'udCoeffC_Ch4
        '
        Me.udCoeffC_Ch4.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffC_Ch4, "udCoeffC_Ch4")
        Me.udCoeffC_Ch4.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffC_Ch4.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffC_Ch4.Name = "udCoeffC_Ch4"
        '
        'btImportaNTC_Ch4
        '
        resources.ApplyResources(Me.btImportaNTC_Ch4, "btImportaNTC_Ch4")
        Me.btImportaNTC_Ch4.Name = "btImportaNTC_Ch4"
        Me.btImportaNTC_Ch4.UseVisualStyleBackColor = True
        '
        'lbCoeffC_Ch4
        '
        resources.ApplyResources(Me.lbCoeffC_Ch4, "lbCoeffC_Ch4")
        Me.lbCoeffC_Ch4.Name = "lbCoeffC_Ch4"
        '
        'udCoeffB_Ch4
        '
        Me.udCoeffB_Ch4.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffB_Ch4, "udCoeffB_Ch4")
        Me.udCoeffB_Ch4.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffB_Ch4.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffB_Ch4.Name = "udCoeffB_Ch4"
        '
        'btEsportaNTC_Ch4
        '
        resources.ApplyResources(Me.btEsportaNTC_Ch4, "btEsportaNTC_Ch4")
        Me.btEsportaNTC_Ch4.Name = "btEsportaNTC_Ch4"
        Me.btEsportaNTC_Ch4.UseVisualStyleBackColor = True
        '
        'lbCoeffB_Ch4
        '
        resources.ApplyResources(Me.lbCoeffB_Ch4, "lbCoeffB_Ch4")
        Me.lbCoeffB_Ch4.Name = "lbCoeffB_Ch4"
        '
        'udCoeffA_Ch4
        '
        Me.udCoeffA_Ch4.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffA_Ch4, "udCoeffA_Ch4")
        Me.udCoeffA_Ch4.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffA_Ch4.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffA_Ch4.Name = "udCoeffA_Ch4"
        '
        'lbCoeffA_Ch4
        '
        resources.ApplyResources(Me.lbCoeffA_Ch4, "lbCoeffA_Ch4")
        Me.lbCoeffA_Ch4.Name = "lbCoeffA_Ch4"
        '
        'lbChPrecisionRange3
        '
        resources.ApplyResources(Me.lbChPrecisionRange3, "lbChPrecisionRange3")
        Me.lbChPrecisionRange3.Name = "lbChPrecisionRange3"
        '
        'cbEnableChRes4
        '
        Me.cbEnableChRes4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEnableChRes4.FormattingEnabled = True
        Me.cbEnableChRes4.Items.AddRange(New Object() {resources.GetString("cbEnableChRes4.Items"), resources.GetString("cbEnableChRes4.Items1"), resources.GetString("cbEnableChRes4.Items2"), resources.GetString("cbEnableChRes4.Items3")})
        resources.ApplyResources(Me.cbEnableChRes4, "cbEnableChRes4")
        Me.cbEnableChRes4.Name = "cbEnableChRes4"
        '
        'gbCoefficientiCanale3
        '
        Me.gbCoefficientiCanale3.Controls.Add(Me.udCoeffC_Ch3)
        Me.gbCoefficientiCanale3.Controls.Add(Me.btImportaNTC_Ch3)
        Me.gbCoefficientiCanale3.Controls.Add(Me.lbCoeffC_Ch3)
        Me.gbCoefficientiCanale3.Controls.Add(Me.udCoeffB_Ch3)
        Me.gbCoefficientiCanale3.Controls.Add(Me.btEsportaNTC_Ch3)
        Me.gbCoefficientiCanale3.Controls.Add(Me.lbCoeffB_Ch3)
        Me.gbCoefficientiCanale3.Controls.Add(Me.udCoeffA_Ch3)
        Me.gbCoefficientiCanale3.Controls.Add(Me.lbCoeffA_Ch3)
        resources.ApplyResources(Me.gbCoefficientiCanale3, "gbCoefficientiCanale3")
        Me.gbCoefficientiCanale3.Name = "gbCoefficientiCanale3"
        Me.gbCoefficientiCanale3.TabStop = False
        '
        'udCoeffC_Ch3
        '
        Me.udCoeffC_Ch3.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffC_Ch3, "udCoeffC_Ch3")
        Me.udCoeffC_Ch3.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffC_Ch3.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffC_Ch3.Name = "udCoeffC_Ch3"
        '
        'btImportaNTC_Ch3
        '
        resources.ApplyResources(Me.btImportaNTC_Ch3, "btImportaNTC_Ch3")
        Me.btImportaNTC_Ch3.Name = "btImportaNTC_Ch3"
        Me.btImportaNTC_Ch3.UseVisualStyleBackColor = True
        '
        'lbCoeffC_Ch3
        '
        resources.ApplyResources(Me.lbCoeffC_Ch3, "lbCoeffC_Ch3")
        Me.lbCoeffC_Ch3.Name = "lbCoeffC_Ch3"
        '
        'udCoeffB_Ch3
        '
        Me.udCoeffB_Ch3.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffB_Ch3, "udCoeffB_Ch3")
        Me.udCoeffB_Ch3.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffB_Ch3.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffB_Ch3.Name = "udCoeffB_Ch3"
        '
        'btEsportaNTC_Ch3
        '
        resources.ApplyResources(Me.btEsportaNTC_Ch3, "btEsportaNTC_Ch3")
        Me.btEsportaNTC_Ch3.Name = "btEsportaNTC_Ch3"
        Me.btEsportaNTC_Ch3.UseVisualStyleBackColor = True
        '
        'lbCoeffB_Ch3
        '
        resources.ApplyResources(Me.lbCoeffB_Ch3, "lbCoeffB_Ch3")
        Me.lbCoeffB_Ch3.Name = "lbCoeffB_Ch3"
        '
        'udCoeffA_Ch3
        '
        Me.udCoeffA_Ch3.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffA_Ch3, "udCoeffA_Ch3")
        Me.udCoeffA_Ch3.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffA_Ch3.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffA_Ch3.Name = "udCoeffA_Ch3"
        '
        'lbCoeffA_Ch3
        '
        resources.ApplyResources(Me.lbCoeffA_Ch3, "lbCoeffA_Ch3")
        Me.lbCoeffA_Ch3.Name = "lbCoeffA_Ch3"
        '
        'lbFondoScala4
        '
        resources.ApplyResources(Me.lbFondoScala4, "lbFondoScala4")
        Me.lbFondoScala4.Name = "lbFondoScala4"
        '
        'cbEnableChRes3
        '
        Me.cbEnableChRes3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEnableChRes3.FormattingEnabled = True
        Me.cbEnableChRes3.Items.AddRange(New Object() {resources.GetString("cbEnableChRes3.Items"), resources.GetString("cbEnableChRes3.Items1"), resources.GetString("cbEnableChRes3.Items2"), resources.GetString("cbEnableChRes3.Items3")})
        resources.ApplyResources(Me.cbEnableChRes3, "cbEnableChRes3")
        Me.cbEnableChRes3.Name = "cbEnableChRes3"
        '
        'lbFondoScala3
        '
        resources.ApplyResources(Me.lbFondoScala3, "lbFondoScala3")
        Me.lbFondoScala3.Name = "lbFondoScala3"
        '
        'lbCanale2
        '
        resources.ApplyResources(Me.lbCanale2, "lbCanale2")
        Me.lbCanale2.Name = "lbCanale2"
        '
        'lbChPrecisionRange2
        '
        resources.ApplyResources(Me.lbChPrecisionRange2, "lbChPrecisionRange2")
        Me.lbChPrecisionRange2.Name = "lbChPrecisionRange2"
        '
        'gbCoefficientiCanale2
        '
        Me.gbCoefficientiCanale2.Controls.Add(Me.udCoeffC_Ch2)
        Me.gbCoefficientiCanale2.Controls.Add(Me.btImportaNTC_Ch2)
        Me.gbCoefficientiCanale2.Controls.Add(Me.lbCoeffC_Ch2)
        Me.gbCoefficientiCanale2.Controls.Add(Me.udCoeffB_Ch2)
        Me.gbCoefficientiCanale2.Controls.Add(Me.btEsportaNTC_Ch2)
        Me.gbCoefficientiCanale2.Controls.Add(Me.lbCoeffB_Ch2)
        Me.gbCoefficientiCanale2.Controls.Add(Me.udCoeffA_Ch2)
        Me.gbCoefficientiCanale2.Controls.Add(Me.lbCoeffA_Ch2)
        resources.ApplyResources(Me.gbCoefficientiCanale2, "gbCoefficientiCanale2")
        Me.gbCoefficientiCanale2.Name = "gbCoefficientiCanale2"
        Me.gbCoefficientiCanale2.TabStop = False
        '
        'udCoeffC_Ch2
        '
        Me.udCoeffC_Ch2.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffC_Ch2, "udCoeffC_Ch2")
        Me.udCoeffC_Ch2.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffC_Ch2.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffC_Ch2.Name = "udCoeffC_Ch2"
        '
        'btImportaNTC_Ch2
        '
        resources.ApplyResources(Me.btImportaNTC_Ch2, "btImportaNTC_Ch2")
        Me.btImportaNTC_Ch2.Name = "btImportaNTC_Ch2"
        Me.btImportaNTC_Ch2.UseVisualStyleBackColor = True
        '
        'lbCoeffC_Ch2
        '
        resources.ApplyResources(Me.lbCoeffC_Ch2, "lbCoeffC_Ch2")
        Me.lbCoeffC_Ch2.Name = "lbCoeffC_Ch2"
        '
        'udCoeffB_Ch2
        '
        Me.udCoeffB_Ch2.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffB_Ch2, "udCoeffB_Ch2")
        Me.udCoeffB_Ch2.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffB_Ch2.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffB_Ch2.Name = "udCoeffB_Ch2"
        '
        'btEsportaNTC_Ch2
        '
        resources.ApplyResources(Me.btEsportaNTC_Ch2, "btEsportaNTC_Ch2")
        Me.btEsportaNTC_Ch2.Name = "btEsportaNTC_Ch2"
        Me.btEsportaNTC_Ch2.UseVisualStyleBackColor = True
        '
        'lbCoeffB_Ch2
        '
        resources.ApplyResources(Me.lbCoeffB_Ch2, "lbCoeffB_Ch2")
        Me.lbCoeffB_Ch2.Name = "lbCoeffB_Ch2"
        '
        'udCoeffA_Ch2
        '
        Me.udCoeffA_Ch2.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffA_Ch2, "udCoeffA_Ch2")
        Me.udCoeffA_Ch2.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffA_Ch2.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffA_Ch2.Name = "udCoeffA_Ch2"
        '
        'lbCoeffA_Ch2
        '
        resources.ApplyResources(Me.lbCoeffA_Ch2, "lbCoeffA_Ch2")
        Me.lbCoeffA_Ch2.Name = "lbCoeffA_Ch2"
        '
        'cbEnableChRes2
        '
        Me.cbEnableChRes2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEnableChRes2.FormattingEnabled = True
        Me.cbEnableChRes2.Items.AddRange(New Object() {resources.GetString("cbEnableChRes2.Items"), resources.GetString("cbEnableChRes2.Items1"), resources.GetString("cbEnableChRes2.Items2"), resources.GetString("cbEnableChRes2.Items3")})
        resources.ApplyResources(Me.cbEnableChRes2, "cbEnableChRes2")
        Me.cbEnableChRes2.Name = "cbEnableChRes2"
        '
        'lbFondoScala2
        '
        resources.ApplyResources(Me.lbFondoScala2, "lbFondoScala2")
        Me.lbFondoScala2.Name = "lbFondoScala2"
        '
        'lbCanale1
        '
        resources.ApplyResources(Me.lbCanale1, "lbCanale1")
        Me.lbCanale1.Name = "lbCanale1"
        '
        'lbChPrecisionRange1
        '
        resources.ApplyResources(Me.lbChPrecisionRange1, "lbChPrecisionRange1")
        Me.lbChPrecisionRange1.Name = "lbChPrecisionRange1"
        '
        'gbCoefficientiCanale1
        '
        Me.gbCoefficientiCanale1.Controls.Add(Me.udCoeffC_Ch1)
        Me.gbCoefficientiCanale1.Controls.Add(Me.btImportaNTC_Ch1)
        Me.gbCoefficientiCanale1.Controls.Add(Me.lbCoeffC_Ch1)
        Me.gbCoefficientiCanale1.Controls.Add(Me.udCoeffB_Ch1)
        Me.gbCoefficientiCanale1.Controls.Add(Me.btEsportaNTC_Ch1)
        Me.gbCoefficientiCanale1.Controls.Add(Me.lbCoeffB_Ch1)
        Me.gbCoefficientiCanale1.Controls.Add(Me.udCoeffA_Ch1)
        Me.gbCoefficientiCanale1.Controls.Add(Me.lbCoeffA_Ch1)
        resources.ApplyResources(Me.gbCoefficientiCanale1, "gbCoefficientiCanale1")
        Me.gbCoefficientiCanale1.Name = "gbCoefficientiCanale1"
        Me.gbCoefficientiCanale1.TabStop = False
        '
        'udCoeffC_Ch1
        '
        Me.udCoeffC_Ch1.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffC_Ch1, "udCoeffC_Ch1")
        Me.udCoeffC_Ch1.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffC_Ch1.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffC_Ch1.Name = "udCoeffC_Ch1"
        '
        'btImportaNTC_Ch1
        '
        resources.ApplyResources(Me.btImportaNTC_Ch1, "btImportaNTC_Ch1")
        Me.btImportaNTC_Ch1.Name = "btImportaNTC_Ch1"
        Me.btImportaNTC_Ch1.UseVisualStyleBackColor = True
        '
        'lbCoeffC_Ch1
        '
        resources.ApplyResources(Me.lbCoeffC_Ch1, "lbCoeffC_Ch1")
        Me.lbCoeffC_Ch1.Name = "lbCoeffC_Ch1"
        '
        'udCoeffB_Ch1
        '
        Me.udCoeffB_Ch1.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffB_Ch1, "udCoeffB_Ch1")
        Me.udCoeffB_Ch1.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffB_Ch1.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffB_Ch1.Name = "udCoeffB_Ch1"
        '
        'btEsportaNTC_Ch1
        '
        resources.ApplyResources(Me.btEsportaNTC_Ch1, "btEsportaNTC_Ch1")
        Me.btEsportaNTC_Ch1.Name = "btEsportaNTC_Ch1"
        Me.btEsportaNTC_Ch1.UseVisualStyleBackColor = True
        '
        'lbCoeffB_Ch1
        '
        resources.ApplyResources(Me.lbCoeffB_Ch1, "lbCoeffB_Ch1")
        Me.lbCoeffB_Ch1.Name = "lbCoeffB_Ch1"
        '
        'udCoeffA_Ch1
        '
        Me.udCoeffA_Ch1.DecimalPlaces = 32
        resources.ApplyResources(Me.udCoeffA_Ch1, "udCoeffA_Ch1")
        Me.udCoeffA_Ch1.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.udCoeffA_Ch1.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.udCoeffA_Ch1.Name = "udCoeffA_Ch1"
        '
        'lbCoeffA_Ch1
        '
        resources.ApplyResources(Me.lbCoeffA_Ch1, "lbCoeffA_Ch1")
        Me.lbCoeffA_Ch1.Name = "lbCoeffA_Ch1"
        '
        'cbEnableChRes1
        '
        Me.cbEnableChRes1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEnableChRes1.FormattingEnabled = True
        Me.cbEnableChRes1.Items.AddRange(New Object() {resources.GetString("cbEnableChRes1.Items"), resources.GetString("cbEnableChRes1.Items1"), resources.GetString("cbEnableChRes1.Items2"), resources.GetString("cbEnableChRes1.Items3")})
        resources.ApplyResources(Me.cbEnableChRes1, "cbEnableChRes1")
        Me.cbEnableChRes1.Name = "cbEnableChRes1"
        '
        'lbFondoScala1
        '
        resources.ApplyResources(Me.lbFondoScala1, "lbFondoScala1")
        Me.lbFondoScala1.Name = "lbFondoScala1"
        '
        'gbCalcoloCoeffCh2
        '
        Me.gbCalcoloCoeffCh2.Controls.Add(Me.btCalcolaCoefficienti)
        Me.gbCalcoloCoeffCh2.Controls.Add(Me.btImportAllNtcFromFile)
        resources.ApplyResources(Me.gbCalcoloCoeffCh2, "gbCalcoloCoeffCh2")
        Me.gbCalcoloCoeffCh2.Name = "gbCalcoloCoeffCh2"
        Me.gbCalcoloCoeffCh2.TabStop = False
        '
        'btCalcolaCoefficienti
        '
        resources.ApplyResources(Me.btCalcolaCoefficienti, "btCalcolaCoefficienti")
        Me.btCalcolaCoefficienti.Name = "btCalcolaCoefficienti"
        Me.btCalcolaCoefficienti.UseVisualStyleBackColor = True
        '
        'btImportAllNtcFromFile
        '
        resources.ApplyResources(Me.btImportAllNtcFromFile, "btImportAllNtcFromFile")
        Me.btImportAllNtcFromFile.Name = "btImportAllNtcFromFile"
        Me.btImportAllNtcFromFile.UseVisualStyleBackColor = True
        '
        'ctlZ8NTC
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbCalcoloCoeffCh2)
        Me.Controls.Add(Me.gbComunicazione)
        Me.Controls.Add(Me.gbGenerali)
        Me.Controls.Add(Me.gbCanali)
        Me.Controls.Add(Me.gbVersionFW_HW)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Name = "ctlZ8NTC"
        Me.gbComunicazione.ResumeLayout(False)
        Me.gbParity.ResumeLayout(False)
        Me.gbOrdineLetturaFloat.ResumeLayout(False)
        CType(Me.udAddress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbVersionFW_HW.ResumeLayout(False)
        Me.gbGenerali.ResumeLayout(False)
        Me.gbGenerali.PerformLayout()
        CType(Me.pbDipSwitch8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDipSwitch7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDipSwitch6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDipSwitch5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDipSwitch4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDipSwitch3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDipSwitch2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDipSwitch1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCanali.ResumeLayout(False)
        Me.gbCanali.PerformLayout()
        Me.gbCoefficientiCanale0.ResumeLayout(False)
        Me.gbCoefficientiCanale0.PerformLayout()
        CType(Me.udCoeffC_Ch0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCoeffB_Ch0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCoeffA_Ch0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCoefficientiCanale7.ResumeLayout(False)
        Me.gbCoefficientiCanale7.PerformLayout()
        CType(Me.udCoeffC_Ch7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCoeffB_Ch7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCoeffA_Ch7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCoefficientiCanale6.ResumeLayout(False)
        Me.gbCoefficientiCanale6.PerformLayout()
        CType(Me.udCoeffC_Ch6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCoeffB_Ch6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCoeffA_Ch6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCoefficientiCanale5.ResumeLayout(False)
        Me.gbCoefficientiCanale5.PerformLayout()
        CType(Me.udCoeffC_Ch5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCoeffB_Ch5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCoeffA_Ch5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCoefficientiCanale4.ResumeLayout(False)
        Me.gbCoefficientiCanale4.PerformLayout()
        CType(Me.udCoeffC_Ch4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCoeffB_Ch4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCoeffA_Ch4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCoefficientiCanale3.ResumeLayout(False)
        Me.gbCoefficientiCanale3.PerformLayout()
        CType(Me.udCoeffC_Ch3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCoeffB_Ch3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCoeffA_Ch3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCoefficientiCanale2.ResumeLayout(False)
        Me.gbCoefficientiCanale2.PerformLayout()
        CType(Me.udCoeffC_Ch2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCoeffB_Ch2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCoeffA_Ch2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCoefficientiCanale1.ResumeLayout(False)
        Me.gbCoefficientiCanale1.PerformLayout()
        CType(Me.udCoeffC_Ch1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCoeffB_Ch1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCoeffA_Ch1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCalcoloCoeffCh2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents btnReset As System.Windows.Forms.Button
    Protected WithEvents btnLeggiConfig As System.Windows.Forms.Button
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents gbComunicazione As System.Windows.Forms.GroupBox
    Friend WithEvents gbParity As System.Windows.Forms.GroupBox
    Friend WithEvents rbParityOdd As System.Windows.Forms.RadioButton
    Friend WithEvents rbParityEven As System.Windows.Forms.RadioButton
    Friend WithEvents rbNoParity As System.Windows.Forms.RadioButton
    Protected WithEvents udAddress As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbAddress As System.Windows.Forms.Label
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents lbBaudrate As System.Windows.Forms.Label
    Friend WithEvents gbOrdineLetturaFloat As System.Windows.Forms.GroupBox
    Friend WithEvents rbBA As System.Windows.Forms.RadioButton
    Friend WithEvents rbAB As System.Windows.Forms.RadioButton
    Friend WithEvents gbVersionFW_HW As System.Windows.Forms.GroupBox
    Friend WithEvents lblVerFW As System.Windows.Forms.Label
    Friend WithEvents lblVerHW As System.Windows.Forms.Label
    Friend WithEvents lblVerFWlbl As System.Windows.Forms.Label
    Friend WithEvents lblVerHWlbl As System.Windows.Forms.Label
    Friend WithEvents cmbStopBit As System.Windows.Forms.ComboBox
    Friend WithEvents lbStopBit As System.Windows.Forms.Label
    Friend WithEvents gbGenerali As System.Windows.Forms.GroupBox
    Friend WithEvents cbFiltroIntelligente As System.Windows.Forms.ComboBox
    Friend WithEvents lbFiltroIntelligente As System.Windows.Forms.Label
    Friend WithEvents cbFiltro As System.Windows.Forms.ComboBox
    Friend WithEvents lbFiltro As System.Windows.Forms.Label
    Friend WithEvents cbTipoMisura As System.Windows.Forms.ComboBox
    Friend WithEvents lbTipoMisura As System.Windows.Forms.Label
    Private WithEvents labelDipSwitch As System.Windows.Forms.Label
    Friend WithEvents pbDipSwitch1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbSW1_3 As System.Windows.Forms.Label
    Friend WithEvents lbSW1_2 As System.Windows.Forms.Label
    Friend WithEvents lbSW1_1 As System.Windows.Forms.Label
    Friend WithEvents pbDipSwitch8 As System.Windows.Forms.PictureBox
    Friend WithEvents pbDipSwitch7 As System.Windows.Forms.PictureBox
    Friend WithEvents pbDipSwitch6 As System.Windows.Forms.PictureBox
    Friend WithEvents pbDipSwitch5 As System.Windows.Forms.PictureBox
    Friend WithEvents pbDipSwitch4 As System.Windows.Forms.PictureBox
    Friend WithEvents pbDipSwitch3 As System.Windows.Forms.PictureBox
    Friend WithEvents pbDipSwitch2 As System.Windows.Forms.PictureBox
    Private WithEvents gbCanali As System.Windows.Forms.GroupBox
    Private WithEvents lbChPrecisionRange1 As System.Windows.Forms.Label
    Private WithEvents btEsportaNTC_Ch1 As System.Windows.Forms.Button
    Private WithEvents gbCoefficientiCanale1 As System.Windows.Forms.GroupBox
    Private WithEvents udCoeffC_Ch1 As System.Windows.Forms.NumericUpDown
    Private WithEvents udCoeffB_Ch1 As System.Windows.Forms.NumericUpDown
    Private WithEvents lbCoeffB_Ch1 As System.Windows.Forms.Label
    Private WithEvents udCoeffA_Ch1 As System.Windows.Forms.NumericUpDown
    Private WithEvents lbCoeffA_Ch1 As System.Windows.Forms.Label
    Private WithEvents cbEnableChRes1 As System.Windows.Forms.ComboBox
    Private WithEvents lbFondoScala1 As System.Windows.Forms.Label
    Private WithEvents btImportaNTC_Ch1 As System.Windows.Forms.Button
    Private WithEvents lbCoeffC_Ch1 As System.Windows.Forms.Label
    Friend WithEvents lbCanale1 As System.Windows.Forms.Label
    Friend WithEvents lbCanale0 As System.Windows.Forms.Label
    Private WithEvents lbChPrecisionRange0 As System.Windows.Forms.Label
    Friend WithEvents lbCanale7 As System.Windows.Forms.Label
    Private WithEvents gbCoefficientiCanale0 As System.Windows.Forms.GroupBox
    Private WithEvents udCoeffC_Ch0 As System.Windows.Forms.NumericUpDown
    Private WithEvents lbCoeffC_Ch0 As System.Windows.Forms.Label
    Private WithEvents udCoeffB_Ch0 As System.Windows.Forms.NumericUpDown
    Private WithEvents lbCoeffB_Ch0 As System.Windows.Forms.Label
    Private WithEvents udCoeffA_Ch0 As System.Windows.Forms.NumericUpDown
    Private WithEvents lbCoeffA_Ch0 As System.Windows.Forms.Label
    Private WithEvents lbChPrecisionRange7 As System.Windows.Forms.Label
    Private WithEvents cbEnableChRes0 As System.Windows.Forms.ComboBox
    Private WithEvents gbCoefficientiCanale7 As System.Windows.Forms.GroupBox
    Private WithEvents udCoeffC_Ch7 As System.Windows.Forms.NumericUpDown
    Private WithEvents btImportaNTC_Ch7 As System.Windows.Forms.Button
    Private WithEvents lbCoeffC_Ch7 As System.Windows.Forms.Label
    Private WithEvents udCoeffB_Ch7 As System.Windows.Forms.NumericUpDown
    Private WithEvents btEsportaNTC_Ch7 As System.Windows.Forms.Button
    Private WithEvents lbCoeffB_Ch7 As System.Windows.Forms.Label
    Private WithEvents udCoeffA_Ch7 As System.Windows.Forms.NumericUpDown
    Private WithEvents lbCoeffA_Ch7 As System.Windows.Forms.Label
    Private WithEvents lbFondoScala0 As System.Windows.Forms.Label
    Private WithEvents cbEnableChRes7 As System.Windows.Forms.ComboBox
    Private WithEvents lbFondoScala7 As System.Windows.Forms.Label
    Friend WithEvents lbCanale6 As System.Windows.Forms.Label
    Friend WithEvents lbCanale5 As System.Windows.Forms.Label
    Private WithEvents lbChPrecisionRange6 As System.Windows.Forms.Label
    Private WithEvents gbCoefficientiCanale6 As System.Windows.Forms.GroupBox
    Private WithEvents udCoeffC_Ch6 As System.Windows.Forms.NumericUpDown
    Private WithEvents btImportaNTC_Ch6 As System.Windows.Forms.Button
    Private WithEvents lbCoeffC_Ch6 As System.Windows.Forms.Label
    Private WithEvents udCoeffB_Ch6 As System.Windows.Forms.NumericUpDown
    Private WithEvents btEsportaNTC_Ch6 As System.Windows.Forms.Button
    Private WithEvents lbCoeffB_Ch6 As System.Windows.Forms.Label
    Private WithEvents udCoeffA_Ch6 As System.Windows.Forms.NumericUpDown
    Private WithEvents lbCoeffA_Ch6 As System.Windows.Forms.Label
    Private WithEvents lbChPrecisionRange5 As System.Windows.Forms.Label
    Private WithEvents cbEnableChRes6 As System.Windows.Forms.ComboBox
    Private WithEvents gbCoefficientiCanale5 As System.Windows.Forms.GroupBox
    Private WithEvents udCoeffC_Ch5 As System.Windows.Forms.NumericUpDown
    Private WithEvents btImportaNTC_Ch5 As System.Windows.Forms.Button
    Private WithEvents lbCoeffC_Ch5 As System.Windows.Forms.Label
    Private WithEvents udCoeffB_Ch5 As System.Windows.Forms.NumericUpDown
    Private WithEvents btEsportaNTC_Ch5 As System.Windows.Forms.Button
    Private WithEvents lbCoeffB_Ch5 As System.Windows.Forms.Label
    Private WithEvents udCoeffA_Ch5 As System.Windows.Forms.NumericUpDown
    Private WithEvents lbCoeffA_Ch5 As System.Windows.Forms.Label
    Private WithEvents lbFondoScala6 As System.Windows.Forms.Label
    Private WithEvents cbEnableChRes5 As System.Windows.Forms.ComboBox
    Private WithEvents lbFondoScala5 As System.Windows.Forms.Label
    Friend WithEvents lbCanale4 As System.Windows.Forms.Label
    Private WithEvents lbChPrecisionRange4 As System.Windows.Forms.Label
    Friend WithEvents lbCanale3 As System.Windows.Forms.Label
    Private WithEvents gbCoefficientiCanale4 As System.Windows.Forms.GroupBox
    Private WithEvents udCoeffC_Ch4 As System.Windows.Forms.NumericUpDown
    Private WithEvents btImportaNTC_Ch4 As System.Windows.Forms.Button
    Private WithEvents lbCoeffC_Ch4 As System.Windows.Forms.Label
    Private WithEvents udCoeffB_Ch4 As System.Windows.Forms.NumericUpDown
    Private WithEvents btEsportaNTC_Ch4 As System.Windows.Forms.Button
    Private WithEvents lbCoeffB_Ch4 As System.Windows.Forms.Label
    Private WithEvents udCoeffA_Ch4 As System.Windows.Forms.NumericUpDown
    Private WithEvents lbCoeffA_Ch4 As System.Windows.Forms.Label
    Private WithEvents lbChPrecisionRange3 As System.Windows.Forms.Label
    Private WithEvents cbEnableChRes4 As System.Windows.Forms.ComboBox
    Private WithEvents gbCoefficientiCanale3 As System.Windows.Forms.GroupBox
    Private WithEvents udCoeffC_Ch3 As System.Windows.Forms.NumericUpDown
    Private WithEvents btImportaNTC_Ch3 As System.Windows.Forms.Button
    Private WithEvents lbCoeffC_Ch3 As System.Windows.Forms.Label
    Private WithEvents udCoeffB_Ch3 As System.Windows.Forms.NumericUpDown
    Private WithEvents btEsportaNTC_Ch3 As System.Windows.Forms.Button
    Private WithEvents lbCoeffB_Ch3 As System.Windows.Forms.Label
    Private WithEvents udCoeffA_Ch3 As System.Windows.Forms.NumericUpDown
    Private WithEvents lbCoeffA_Ch3 As System.Windows.Forms.Label
    Private WithEvents lbFondoScala4 As System.Windows.Forms.Label
    Private WithEvents cbEnableChRes3 As System.Windows.Forms.ComboBox
    Private WithEvents lbFondoScala3 As System.Windows.Forms.Label
    Friend WithEvents lbCanale2 As System.Windows.Forms.Label
    Private WithEvents lbChPrecisionRange2 As System.Windows.Forms.Label
    Private WithEvents gbCoefficientiCanale2 As System.Windows.Forms.GroupBox
    Friend WithEvents gbCalcoloCoeffCh2 As System.Windows.Forms.GroupBox
    Private WithEvents udCoeffC_Ch2 As System.Windows.Forms.NumericUpDown
    Private WithEvents btImportaNTC_Ch2 As System.Windows.Forms.Button
    Private WithEvents lbCoeffC_Ch2 As System.Windows.Forms.Label
    Private WithEvents udCoeffB_Ch2 As System.Windows.Forms.NumericUpDown
    Private WithEvents btEsportaNTC_Ch2 As System.Windows.Forms.Button
    Private WithEvents lbCoeffB_Ch2 As System.Windows.Forms.Label
    Private WithEvents udCoeffA_Ch2 As System.Windows.Forms.NumericUpDown
    Private WithEvents lbCoeffA_Ch2 As System.Windows.Forms.Label
    Private WithEvents cbEnableChRes2 As System.Windows.Forms.ComboBox
    Private WithEvents lbFondoScala2 As System.Windows.Forms.Label
    Private WithEvents btImportaNTC_Ch0 As System.Windows.Forms.Button
    Private WithEvents btEsportaNTC_Ch0 As System.Windows.Forms.Button
    Friend WithEvents btImportAllNtcFromFile As System.Windows.Forms.Button
    Friend WithEvents btCalcolaCoefficienti As System.Windows.Forms.Button

End Class
End Namespace
