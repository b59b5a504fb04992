Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZSG
    Inherits Global.System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As Global.System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZSG))
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnLeggiConfig = New System.Windows.Forms.Button()
        Me.btnInviaConfig = New System.Windows.Forms.Button()
        Me.gbImpostazioni = New System.Windows.Forms.GroupBox()
        Me.LBSW2 = New System.Windows.Forms.Label()
        Me.LbSW1 = New System.Windows.Forms.Label()
        Me.LbSW2_8 = New System.Windows.Forms.Label()
        Me.LbSW2_7 = New System.Windows.Forms.Label()
        Me.LbSW2_6 = New System.Windows.Forms.Label()
        Me.LbSW2_5 = New System.Windows.Forms.Label()
        Me.LbSW2_4 = New System.Windows.Forms.Label()
        Me.LbSW2_3 = New System.Windows.Forms.Label()
        Me.LbSW2_2 = New System.Windows.Forms.Label()
        Me.LbSW2_1 = New System.Windows.Forms.Label()
        Me.SW2_Dip8 = New System.Windows.Forms.PictureBox()
        Me.SW2_Dip7 = New System.Windows.Forms.PictureBox()
        Me.SW2_Dip6 = New System.Windows.Forms.PictureBox()
        Me.SW2_Dip5 = New System.Windows.Forms.PictureBox()
        Me.SW2_Dip4 = New System.Windows.Forms.PictureBox()
        Me.SW2_Dip3 = New System.Windows.Forms.PictureBox()
        Me.SW2_Dip2 = New System.Windows.Forms.PictureBox()
        Me.SW2_Dip1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LbSW1_8 = New System.Windows.Forms.Label()
        Me.LbSW1_7 = New System.Windows.Forms.Label()
        Me.LbSW1_6 = New System.Windows.Forms.Label()
        Me.LbSW1_5 = New System.Windows.Forms.Label()
        Me.LbSW1_4 = New System.Windows.Forms.Label()
        Me.LbSW1_3 = New System.Windows.Forms.Label()
        Me.LbSW1_2 = New System.Windows.Forms.Label()
        Me.LbSW1_1 = New System.Windows.Forms.Label()
        Me.SW1_Dip8 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtDTime = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDPeso = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SW1_Dip7 = New System.Windows.Forms.PictureBox()
        Me.gbAO = New System.Windows.Forms.GroupBox()
        Me.cmbAOType = New System.Windows.Forms.ComboBox()
        Me.lblAOType = New System.Windows.Forms.Label()
        Me.lblMinOut = New System.Windows.Forms.Label()
        Me.lblMaxOut = New System.Windows.Forms.Label()
        Me.txtMinOUT = New System.Windows.Forms.NumericUpDown()
        Me.txtMaxOUT = New System.Windows.Forms.NumericUpDown()
        Me.SW1_Dip6 = New System.Windows.Forms.PictureBox()
        Me.btnTaratura = New System.Windows.Forms.Button()
        Me.SW1_Dip5 = New System.Windows.Forms.PictureBox()
        Me.btnTara = New System.Windows.Forms.Button()
        Me.SW1_Dip4 = New System.Windows.Forms.PictureBox()
        Me.gbDIDO = New System.Windows.Forms.GroupBox()
        Me.cmbSelezioneIN_OUT = New System.Windows.Forms.ComboBox()
        Me.lblSelezioneIN_OUT = New System.Windows.Forms.Label()
        Me.rbOutNO = New System.Windows.Forms.RadioButton()
        Me.rbOutNC = New System.Windows.Forms.RadioButton()
        Me.cmbDigOutType = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtThres = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SW1_Dip3 = New System.Windows.Forms.PictureBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtNr_Campioni = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmbFreqCamp = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtRisoluzione = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkRisoluzioneInfinita = New System.Windows.Forms.CheckBox()
        Me.SW1_Dip2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxCellSensibility = New System.Windows.Forms.GroupBox()
        Me.lbSensibilityFromSW2 = New System.Windows.Forms.Label()
        Me.cbSensibility = New System.Windows.Forms.ComboBox()
        Me.txtSensibility = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBoxADCPolarity = New System.Windows.Forms.GroupBox()
        Me.chkVerFwGt1008 = New System.Windows.Forms.CheckBox()
        Me.cmbPolarity = New System.Windows.Forms.ComboBox()
        Me.cmbMode = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtFondoScala = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPesoNoto = New System.Windows.Forms.NumericUpDown()
        Me.SW1_Dip1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.grpParity = New System.Windows.Forms.GroupBox()
        Me.rbDispari = New System.Windows.Forms.RadioButton()
        Me.rbPari = New System.Windows.Forms.RadioButton()
        Me.rbNessuna = New System.Windows.Forms.RadioButton()
        Me.txtRitardoComunicazione = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtIndirizzoLetto = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkJack = New System.Windows.Forms.CheckBox()
        Me.gbVersionFW_HW = New System.Windows.Forms.GroupBox()
        Me.lblVerFW = New System.Windows.Forms.Label()
        Me.lblVerHW = New System.Windows.Forms.Label()
        Me.lblVerFWlbl = New System.Windows.Forms.Label()
        Me.lblVerHWlbl = New System.Windows.Forms.Label()
        Me.gbImpostazioni.SuspendLayout()
        CType(Me.SW2_Dip8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SW2_Dip7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SW2_Dip6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SW2_Dip5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SW2_Dip4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SW2_Dip3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SW2_Dip2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SW2_Dip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SW1_Dip8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.txtDTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDPeso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SW1_Dip7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAO.SuspendLayout()
        CType(Me.txtMinOUT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxOUT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SW1_Dip6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SW1_Dip5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SW1_Dip4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbDIDO.SuspendLayout()
        CType(Me.txtThres, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SW1_Dip3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.txtNr_Campioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRisoluzione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SW1_Dip2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBoxCellSensibility.SuspendLayout()
        CType(Me.txtSensibility, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxADCPolarity.SuspendLayout()
        CType(Me.txtFondoScala, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPesoNoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SW1_Dip1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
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
        Me.btnLeggiConfig.DialogResult = Global.System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnLeggiConfig, "btnLeggiConfig")
        Me.btnLeggiConfig.Name = "btnLeggiConfig"
        '
        'btnInviaConfig
        '
        Me.btnInviaConfig.DialogResult = Global.System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnInviaConfig, "btnInviaConfig")
        Me.btnInviaConfig.Name = "btnInviaConfig"
        '
        'gbImpostazioni
        '
        Me.gbImpostazioni.Controls.Add(Me.LBSW2)
        Me.gbImpostazioni.Controls.Add(Me.LbSW1)
        Me.gbImpostazioni.Controls.Add(Me.LbSW2_8)
        Me.gbImpostazioni.Controls.Add(Me.LbSW2_7)
        Me.gbImpostazioni.Controls.Add(Me.LbSW2_6)
        Me.gbImpostazioni.Controls.Add(Me.LbSW2_5)
        Me.gbImpostazioni.Controls.Add(Me.LbSW2_4)
        Me.gbImpostazioni.Controls.Add(Me.LbSW2_3)
        Me.gbImpostazioni.Controls.Add(Me.LbSW2_2)
        Me.gbImpostazioni.Controls.Add(Me.LbSW2_1)
        Me.gbImpostazioni.Controls.Add(Me.SW2_Dip8)
        Me.gbImpostazioni.Controls.Add(Me.SW2_Dip7)
        Me.gbImpostazioni.Controls.Add(Me.SW2_Dip6)
        Me.gbImpostazioni.Controls.Add(Me.SW2_Dip5)
        Me.gbImpostazioni.Controls.Add(Me.SW2_Dip4)
        Me.gbImpostazioni.Controls.Add(Me.SW2_Dip3)
        Me.gbImpostazioni.Controls.Add(Me.SW2_Dip2)
        Me.gbImpostazioni.Controls.Add(Me.SW2_Dip1)
        Me.gbImpostazioni.Controls.Add(Me.Label2)
        Me.gbImpostazioni.Controls.Add(Me.LbSW1_8)
        Me.gbImpostazioni.Controls.Add(Me.LbSW1_7)
        Me.gbImpostazioni.Controls.Add(Me.LbSW1_6)
        Me.gbImpostazioni.Controls.Add(Me.LbSW1_5)
        Me.gbImpostazioni.Controls.Add(Me.LbSW1_4)
        Me.gbImpostazioni.Controls.Add(Me.LbSW1_3)
        Me.gbImpostazioni.Controls.Add(Me.LbSW1_2)
        Me.gbImpostazioni.Controls.Add(Me.LbSW1_1)
        Me.gbImpostazioni.Controls.Add(Me.SW1_Dip8)
        Me.gbImpostazioni.Controls.Add(Me.GroupBox2)
        Me.gbImpostazioni.Controls.Add(Me.SW1_Dip7)
        Me.gbImpostazioni.Controls.Add(Me.gbAO)
        Me.gbImpostazioni.Controls.Add(Me.SW1_Dip6)
        Me.gbImpostazioni.Controls.Add(Me.btnTaratura)
        Me.gbImpostazioni.Controls.Add(Me.SW1_Dip5)
        Me.gbImpostazioni.Controls.Add(Me.btnTara)
        Me.gbImpostazioni.Controls.Add(Me.SW1_Dip4)
        Me.gbImpostazioni.Controls.Add(Me.gbDIDO)
        Me.gbImpostazioni.Controls.Add(Me.SW1_Dip3)
        Me.gbImpostazioni.Controls.Add(Me.GroupBox4)
        Me.gbImpostazioni.Controls.Add(Me.SW1_Dip2)
        Me.gbImpostazioni.Controls.Add(Me.GroupBox5)
        Me.gbImpostazioni.Controls.Add(Me.SW1_Dip1)
        Me.gbImpostazioni.Controls.Add(Me.GroupBox3)
        resources.ApplyResources(Me.gbImpostazioni, "gbImpostazioni")
        Me.gbImpostazioni.Name = "gbImpostazioni"
        Me.gbImpostazioni.TabStop = False
        '
        'LBSW2
        '
        resources.ApplyResources(Me.LBSW2, "LBSW2")
        Me.LBSW2.Name = "LBSW2"
        '
        'LbSW1
        '
        resources.ApplyResources(Me.LbSW1, "LbSW1")
        Me.LbSW1.Name = "LbSW1"
        '
        'LbSW2_8
        '
        resources.ApplyResources(Me.LbSW2_8, "LbSW2_8")
        Me.LbSW2_8.Name = "LbSW2_8"
        '
        'LbSW2_7
        '
        resources.ApplyResources(Me.LbSW2_7, "LbSW2_7")
        Me.LbSW2_7.Name = "LbSW2_7"
        '
        'LbSW2_6
        '
        resources.ApplyResources(Me.LbSW2_6, "LbSW2_6")
        Me.LbSW2_6.Name = "LbSW2_6"
        '
        'LbSW2_5
        '
        resources.ApplyResources(Me.LbSW2_5, "LbSW2_5")
        Me.LbSW2_5.Name = "LbSW2_5"
        '
        'LbSW2_4
        '
        resources.ApplyResources(Me.LbSW2_4, "LbSW2_4")
        Me.LbSW2_4.Name = "LbSW2_4"
        '
        'LbSW2_3
        '
        resources.ApplyResources(Me.LbSW2_3, "LbSW2_3")
        Me.LbSW2_3.Name = "LbSW2_3"
        '
        'LbSW2_2
        '
        resources.ApplyResources(Me.LbSW2_2, "LbSW2_2")
        Me.LbSW2_2.Name = "LbSW2_2"
        '
        'LbSW2_1
        '
        resources.ApplyResources(Me.LbSW2_1, "LbSW2_1")
        Me.LbSW2_1.Name = "LbSW2_1"
        '
        'SW2_Dip8
        '
        Me.SW2_Dip8.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.SW2_Dip8, "SW2_Dip8")
        Me.SW2_Dip8.InitialImage = Risorse.AppRes.dip_generic_off
        Me.SW2_Dip8.Name = "SW2_Dip8"
        Me.SW2_Dip8.TabStop = False
        '
        'SW2_Dip7
        '
        Me.SW2_Dip7.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.SW2_Dip7, "SW2_Dip7")
        Me.SW2_Dip7.InitialImage = Risorse.AppRes.dip_generic_off
        Me.SW2_Dip7.Name = "SW2_Dip7"
        Me.SW2_Dip7.TabStop = False
        '
        'SW2_Dip6
        '
        Me.SW2_Dip6.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.SW2_Dip6, "SW2_Dip6")
        Me.SW2_Dip6.InitialImage = Risorse.AppRes.dip_generic_off
        Me.SW2_Dip6.Name = "SW2_Dip6"
        Me.SW2_Dip6.TabStop = False
        '
        'SW2_Dip5
        '
        Me.SW2_Dip5.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.SW2_Dip5, "SW2_Dip5")
        Me.SW2_Dip5.InitialImage = Risorse.AppRes.dip_generic_off
        Me.SW2_Dip5.Name = "SW2_Dip5"
        Me.SW2_Dip5.TabStop = False
        '
        'SW2_Dip4
        '
        Me.SW2_Dip4.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.SW2_Dip4, "SW2_Dip4")
        Me.SW2_Dip4.InitialImage = Risorse.AppRes.dip_generic_off
        Me.SW2_Dip4.Name = "SW2_Dip4"
        Me.SW2_Dip4.TabStop = False
        '
        'SW2_Dip3
        '
        Me.SW2_Dip3.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.SW2_Dip3, "SW2_Dip3")
        Me.SW2_Dip3.InitialImage = Risorse.AppRes.dip_generic_off
        Me.SW2_Dip3.Name = "SW2_Dip3"
        Me.SW2_Dip3.TabStop = False
        '
        'SW2_Dip2
        '
        Me.SW2_Dip2.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.SW2_Dip2, "SW2_Dip2")
        Me.SW2_Dip2.InitialImage = Risorse.AppRes.dip_generic_off
        Me.SW2_Dip2.Name = "SW2_Dip2"
        Me.SW2_Dip2.TabStop = False
        '
        'SW2_Dip1
        '
        Me.SW2_Dip1.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.SW2_Dip1, "SW2_Dip1")
        Me.SW2_Dip1.InitialImage = Risorse.AppRes.dip_generic_off
        Me.SW2_Dip1.Name = "SW2_Dip1"
        Me.SW2_Dip1.TabStop = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'LbSW1_8
        '
        resources.ApplyResources(Me.LbSW1_8, "LbSW1_8")
        Me.LbSW1_8.Name = "LbSW1_8"
        '
        'LbSW1_7
        '
        resources.ApplyResources(Me.LbSW1_7, "LbSW1_7")
        Me.LbSW1_7.Name = "LbSW1_7"
        '
        'LbSW1_6
        '
        resources.ApplyResources(Me.LbSW1_6, "LbSW1_6")
        Me.LbSW1_6.Name = "LbSW1_6"
        '
        'LbSW1_5
        '
        resources.ApplyResources(Me.LbSW1_5, "LbSW1_5")
        Me.LbSW1_5.Name = "LbSW1_5"
        '
        'LbSW1_4
        '
        resources.ApplyResources(Me.LbSW1_4, "LbSW1_4")
        Me.LbSW1_4.Name = "LbSW1_4"
        '
        'LbSW1_3
        '
        resources.ApplyResources(Me.LbSW1_3, "LbSW1_3")
        Me.LbSW1_3.Name = "LbSW1_3"
        '
        'LbSW1_2
        '
        resources.ApplyResources(Me.LbSW1_2, "LbSW1_2")
        Me.LbSW1_2.Name = "LbSW1_2"
        '
        'LbSW1_1
        '
        resources.ApplyResources(Me.LbSW1_1, "LbSW1_1")
        Me.LbSW1_1.Name = "LbSW1_1"
        '
        'SW1_Dip8
        '
        Me.SW1_Dip8.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.SW1_Dip8, "SW1_Dip8")
        Me.SW1_Dip8.InitialImage = Risorse.AppRes.dip_generic_off
        Me.SW1_Dip8.Name = "SW1_Dip8"
        Me.SW1_Dip8.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtDTime)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtDPeso)
        Me.GroupBox2.Controls.Add(Me.Label8)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'txtDTime
        '
        Me.txtDTime.DecimalPlaces = 1
        resources.ApplyResources(Me.txtDTime, "txtDTime")
        Me.txtDTime.Maximum = New Decimal(New Integer() {2400, 0, 0, 0})
        Me.txtDTime.Name = "txtDTime"
        Me.txtDTime.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'txtDPeso
        '
        Me.txtDPeso.DecimalPlaces = 2
        resources.ApplyResources(Me.txtDPeso, "txtDPeso")
        Me.txtDPeso.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtDPeso.Name = "txtDPeso"
        Me.txtDPeso.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'SW1_Dip7
        '
        Me.SW1_Dip7.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.SW1_Dip7, "SW1_Dip7")
        Me.SW1_Dip7.InitialImage = Risorse.AppRes.dip_generic_off
        Me.SW1_Dip7.Name = "SW1_Dip7"
        Me.SW1_Dip7.TabStop = False
        '
        'gbAO
        '
        Me.gbAO.Controls.Add(Me.cmbAOType)
        Me.gbAO.Controls.Add(Me.lblAOType)
        Me.gbAO.Controls.Add(Me.lblMinOut)
        Me.gbAO.Controls.Add(Me.lblMaxOut)
        Me.gbAO.Controls.Add(Me.txtMinOUT)
        Me.gbAO.Controls.Add(Me.txtMaxOUT)
        resources.ApplyResources(Me.gbAO, "gbAO")
        Me.gbAO.Name = "gbAO"
        Me.gbAO.TabStop = False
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
        'lblMinOut
        '
        resources.ApplyResources(Me.lblMinOut, "lblMinOut")
        Me.lblMinOut.Name = "lblMinOut"
        '
        'lblMaxOut
        '
        resources.ApplyResources(Me.lblMaxOut, "lblMaxOut")
        Me.lblMaxOut.Name = "lblMaxOut"
        '
        'txtMinOUT
        '
        Me.txtMinOUT.DecimalPlaces = 2
        resources.ApplyResources(Me.txtMinOUT, "txtMinOUT")
        Me.txtMinOUT.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtMinOUT.Name = "txtMinOUT"
        Me.txtMinOUT.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtMaxOUT
        '
        Me.txtMaxOUT.DecimalPlaces = 2
        resources.ApplyResources(Me.txtMaxOUT, "txtMaxOUT")
        Me.txtMaxOUT.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtMaxOUT.Name = "txtMaxOUT"
        Me.txtMaxOUT.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'SW1_Dip6
        '
        Me.SW1_Dip6.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.SW1_Dip6, "SW1_Dip6")
        Me.SW1_Dip6.InitialImage = Risorse.AppRes.dip_generic_off
        Me.SW1_Dip6.Name = "SW1_Dip6"
        Me.SW1_Dip6.TabStop = False
        '
        'btnTaratura
        '
        Me.btnTaratura.DialogResult = Global.System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnTaratura, "btnTaratura")
        Me.btnTaratura.Name = "btnTaratura"
        '
        'SW1_Dip5
        '
        Me.SW1_Dip5.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.SW1_Dip5, "SW1_Dip5")
        Me.SW1_Dip5.InitialImage = Risorse.AppRes.dip_generic_off
        Me.SW1_Dip5.Name = "SW1_Dip5"
        Me.SW1_Dip5.TabStop = False
        '
        'btnTara
        '
        Me.btnTara.DialogResult = Global.System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnTara, "btnTara")
        Me.btnTara.Name = "btnTara"
        '
        'SW1_Dip4
        '
        Me.SW1_Dip4.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.SW1_Dip4, "SW1_Dip4")
        Me.SW1_Dip4.InitialImage = Risorse.AppRes.dip_generic_off
        Me.SW1_Dip4.Name = "SW1_Dip4"
        Me.SW1_Dip4.TabStop = False
        '
        'gbDIDO
        '
        Me.gbDIDO.Controls.Add(Me.cmbSelezioneIN_OUT)
        Me.gbDIDO.Controls.Add(Me.lblSelezioneIN_OUT)
        Me.gbDIDO.Controls.Add(Me.rbOutNO)
        Me.gbDIDO.Controls.Add(Me.rbOutNC)
        Me.gbDIDO.Controls.Add(Me.cmbDigOutType)
        Me.gbDIDO.Controls.Add(Me.Label22)
        Me.gbDIDO.Controls.Add(Me.txtThres)
        Me.gbDIDO.Controls.Add(Me.Label5)
        resources.ApplyResources(Me.gbDIDO, "gbDIDO")
        Me.gbDIDO.Name = "gbDIDO"
        Me.gbDIDO.TabStop = False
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
        'rbOutNO
        '
        resources.ApplyResources(Me.rbOutNO, "rbOutNO")
        Me.rbOutNO.Name = "rbOutNO"
        Me.rbOutNO.TabStop = True
        Me.rbOutNO.UseVisualStyleBackColor = True
        '
        'rbOutNC
        '
        resources.ApplyResources(Me.rbOutNC, "rbOutNC")
        Me.rbOutNC.Name = "rbOutNC"
        Me.rbOutNC.TabStop = True
        Me.rbOutNC.UseVisualStyleBackColor = True
        '
        'cmbDigOutType
        '
        Me.cmbDigOutType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbDigOutType, "cmbDigOutType")
        Me.cmbDigOutType.Name = "cmbDigOutType"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'txtThres
        '
        Me.txtThres.DecimalPlaces = 2
        resources.ApplyResources(Me.txtThres, "txtThres")
        Me.txtThres.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtThres.Name = "txtThres"
        Me.txtThres.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'SW1_Dip3
        '
        Me.SW1_Dip3.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.SW1_Dip3, "SW1_Dip3")
        Me.SW1_Dip3.InitialImage = Risorse.AppRes.dip_generic_off
        Me.SW1_Dip3.Name = "SW1_Dip3"
        Me.SW1_Dip3.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtNr_Campioni)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.cmbFreqCamp)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.txtRisoluzione)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.chkRisoluzioneInfinita)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'txtNr_Campioni
        '
        resources.ApplyResources(Me.txtNr_Campioni, "txtNr_Campioni")
        Me.txtNr_Campioni.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtNr_Campioni.Name = "txtNr_Campioni"
        Me.txtNr_Campioni.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'cmbFreqCamp
        '
        Me.cmbFreqCamp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFreqCamp, "cmbFreqCamp")
        Me.cmbFreqCamp.Name = "cmbFreqCamp"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'txtRisoluzione
        '
        resources.ApplyResources(Me.txtRisoluzione, "txtRisoluzione")
        Me.txtRisoluzione.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.txtRisoluzione.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtRisoluzione.Name = "txtRisoluzione"
        Me.txtRisoluzione.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'chkRisoluzioneInfinita
        '
        resources.ApplyResources(Me.chkRisoluzioneInfinita, "chkRisoluzioneInfinita")
        Me.chkRisoluzioneInfinita.Name = "chkRisoluzioneInfinita"
        Me.chkRisoluzioneInfinita.UseVisualStyleBackColor = True
        '
        'SW1_Dip2
        '
        Me.SW1_Dip2.Image = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.SW1_Dip2, "SW1_Dip2")
        Me.SW1_Dip2.InitialImage = Risorse.AppRes.dip_generic_off
        Me.SW1_Dip2.Name = "SW1_Dip2"
        Me.SW1_Dip2.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBoxCellSensibility)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.GroupBoxADCPolarity)
        Me.GroupBox5.Controls.Add(Me.cmbMode)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.txtFondoScala)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.txtPesoNoto)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'GroupBoxCellSensibility
        '
        Me.GroupBoxCellSensibility.Controls.Add(Me.lbSensibilityFromSW2)
        Me.GroupBoxCellSensibility.Controls.Add(Me.cbSensibility)
        Me.GroupBoxCellSensibility.Controls.Add(Me.txtSensibility)
        resources.ApplyResources(Me.GroupBoxCellSensibility, "GroupBoxCellSensibility")
        Me.GroupBoxCellSensibility.Name = "GroupBoxCellSensibility"
        Me.GroupBoxCellSensibility.TabStop = False
        '
        'lbSensibilityFromSW2
        '
        resources.ApplyResources(Me.lbSensibilityFromSW2, "lbSensibilityFromSW2")
        Me.lbSensibilityFromSW2.Name = "lbSensibilityFromSW2"
        '
        'cbSensibility
        '
        Me.cbSensibility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSensibility.FormattingEnabled = True
        Me.cbSensibility.Items.AddRange(New Object() {resources.GetString("cbSensibility.Items"), resources.GetString("cbSensibility.Items1"), resources.GetString("cbSensibility.Items2"), resources.GetString("cbSensibility.Items3"), resources.GetString("cbSensibility.Items4"), resources.GetString("cbSensibility.Items5"), resources.GetString("cbSensibility.Items6"), resources.GetString("cbSensibility.Items7")})
        resources.ApplyResources(Me.cbSensibility, "cbSensibility")
        Me.cbSensibility.Name = "cbSensibility"
        '
        'txtSensibility
        '
        Me.txtSensibility.DecimalPlaces = 4
        resources.ApplyResources(Me.txtSensibility, "txtSensibility")
        Me.txtSensibility.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtSensibility.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtSensibility.Name = "txtSensibility"
        Me.txtSensibility.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'GroupBoxADCPolarity
        '
        Me.GroupBoxADCPolarity.Controls.Add(Me.chkVerFwGt1008)
        Me.GroupBoxADCPolarity.Controls.Add(Me.cmbPolarity)
        resources.ApplyResources(Me.GroupBoxADCPolarity, "GroupBoxADCPolarity")
        Me.GroupBoxADCPolarity.Name = "GroupBoxADCPolarity"
        Me.GroupBoxADCPolarity.TabStop = False
        '
        'chkVerFwGt1008
        '
        resources.ApplyResources(Me.chkVerFwGt1008, "chkVerFwGt1008")
        Me.chkVerFwGt1008.Name = "chkVerFwGt1008"
        Me.chkVerFwGt1008.UseVisualStyleBackColor = True
        '
        'cmbPolarity
        '
        Me.cmbPolarity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbPolarity, "cmbPolarity")
        Me.cmbPolarity.Name = "cmbPolarity"
        '
        'cmbMode
        '
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbMode, "cmbMode")
        Me.cmbMode.Name = "cmbMode"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'txtFondoScala
        '
        Me.txtFondoScala.DecimalPlaces = 2
        resources.ApplyResources(Me.txtFondoScala, "txtFondoScala")
        Me.txtFondoScala.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtFondoScala.Name = "txtFondoScala"
        Me.txtFondoScala.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'txtPesoNoto
        '
        Me.txtPesoNoto.DecimalPlaces = 2
        resources.ApplyResources(Me.txtPesoNoto, "txtPesoNoto")
        Me.txtPesoNoto.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtPesoNoto.Name = "txtPesoNoto"
        Me.txtPesoNoto.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'SW1_Dip1
        '
        Me.SW1_Dip1.Image = Risorse.AppRes.dip_generic_off
        Me.SW1_Dip1.InitialImage = Risorse.AppRes.dip_generic_off
        resources.ApplyResources(Me.SW1_Dip1, "SW1_Dip1")
        Me.SW1_Dip1.Name = "SW1_Dip1"
        Me.SW1_Dip1.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.grpParity)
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
        'chkJack
        '
        resources.ApplyResources(Me.chkJack, "chkJack")
        Me.chkJack.Name = "chkJack"
        Me.chkJack.UseVisualStyleBackColor = True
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
        'ctlZSG
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbVersionFW_HW)
        Me.Controls.Add(Me.chkJack)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Controls.Add(Me.gbImpostazioni)
        Me.Name = "ctlZSG"
        Me.gbImpostazioni.ResumeLayout(False)
        Me.gbImpostazioni.PerformLayout()
        CType(Me.SW2_Dip8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SW2_Dip7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SW2_Dip6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SW2_Dip5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SW2_Dip4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SW2_Dip3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SW2_Dip2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SW2_Dip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SW1_Dip8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.txtDTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDPeso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SW1_Dip7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAO.ResumeLayout(False)
        CType(Me.txtMinOUT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxOUT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SW1_Dip6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SW1_Dip5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SW1_Dip4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbDIDO.ResumeLayout(False)
        Me.gbDIDO.PerformLayout()
        CType(Me.txtThres, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SW1_Dip3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.txtNr_Campioni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRisoluzione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SW1_Dip2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBoxCellSensibility.ResumeLayout(False)
        CType(Me.txtSensibility, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxADCPolarity.ResumeLayout(False)
        Me.GroupBoxADCPolarity.PerformLayout()
        CType(Me.txtFondoScala, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPesoNoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SW1_Dip1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.grpParity.ResumeLayout(False)
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbVersionFW_HW.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected WithEvents btnReset As System.Windows.Forms.Button
    Protected WithEvents btnLeggiConfig As System.Windows.Forms.Button
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents gbImpostazioni As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents grpParity As GroupBox
    Friend WithEvents rbDispari As RadioButton
    Friend WithEvents rbPari As RadioButton
    Friend WithEvents rbNessuna As RadioButton
    Friend WithEvents txtRitardoComunicazione As NumericUpDown
    Friend WithEvents Label11 As Label
    Protected WithEvents txtIndirizzoLetto As NumericUpDown
    Friend WithEvents Label13 As Label
    Friend WithEvents cmbBaudRate As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtPesoNoto As NumericUpDown
    Friend WithEvents Label7 As Label
    Friend WithEvents txtDTime As NumericUpDown
    Friend WithEvents Label5 As Label
    Friend WithEvents txtThres As NumericUpDown
    Friend WithEvents Label8 As Label
    Friend WithEvents txtDPeso As NumericUpDown
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents txtNr_Campioni As NumericUpDown
    Friend WithEvents Label9 As Label
    Friend WithEvents cmbFreqCamp As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents gbDIDO As GroupBox
    Friend WithEvents cmbDigOutType As ComboBox
    Friend WithEvents Label22 As Label
    Friend WithEvents rbOutNC As RadioButton
    Friend WithEvents rbOutNO As RadioButton
    Protected WithEvents btnTara As Button
    Protected WithEvents btnTaratura As Button
    Friend WithEvents Label15 As Label
    Friend WithEvents txtFondoScala As NumericUpDown
    Friend WithEvents txtSensibility As NumericUpDown
    Friend WithEvents lblMinOut As Label
    Friend WithEvents txtMinOUT As NumericUpDown
    Friend WithEvents lblMaxOut As Label
    Friend WithEvents txtMaxOUT As NumericUpDown
    Friend WithEvents gbAO As GroupBox
    Friend WithEvents chkJack As CheckBox
    Friend WithEvents chkRisoluzioneInfinita As CheckBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents txtRisoluzione As NumericUpDown
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents cmbMode As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cmbSelezioneIN_OUT As ComboBox
    Friend WithEvents lblSelezioneIN_OUT As Label
    Friend WithEvents cmbAOType As ComboBox
    Friend WithEvents lblAOType As Label
    Friend WithEvents gbVersionFW_HW As GroupBox
    Friend WithEvents lblVerFW As Label
    Friend WithEvents lblVerHW As Label
    Friend WithEvents lblVerFWlbl As Label
    Friend WithEvents lblVerHWlbl As Label
    Friend WithEvents cmbPolarity As ComboBox
    Friend WithEvents GroupBoxADCPolarity As GroupBox
    Friend WithEvents chkVerFwGt1008 As CheckBox
    Friend WithEvents LBSW2 As Label
    Friend WithEvents LbSW1 As Label
    Friend WithEvents LbSW2_8 As Label
    Friend WithEvents LbSW2_7 As Label
    Friend WithEvents LbSW2_6 As Label
    Friend WithEvents LbSW2_5 As Label
    Friend WithEvents LbSW2_4 As Label
    Friend WithEvents LbSW2_3 As Label
    Friend WithEvents LbSW2_2 As Label
    Friend WithEvents LbSW2_1 As Label
    Friend WithEvents SW2_Dip8 As PictureBox
    Friend WithEvents SW2_Dip7 As PictureBox
    Friend WithEvents SW2_Dip6 As PictureBox
    Friend WithEvents SW2_Dip5 As PictureBox
    Friend WithEvents SW2_Dip4 As PictureBox
    Friend WithEvents SW2_Dip3 As PictureBox
    Friend WithEvents SW2_Dip2 As PictureBox
    Friend WithEvents SW2_Dip1 As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents LbSW1_8 As Label
    Friend WithEvents LbSW1_7 As Label
    Friend WithEvents LbSW1_6 As Label
    Friend WithEvents LbSW1_5 As Label
    Friend WithEvents LbSW1_4 As Label
    Friend WithEvents LbSW1_3 As Label
    Friend WithEvents LbSW1_2 As Label
    Friend WithEvents LbSW1_1 As Label
    Friend WithEvents SW1_Dip8 As PictureBox
    Friend WithEvents SW1_Dip7 As PictureBox
    Friend WithEvents SW1_Dip6 As PictureBox
    Friend WithEvents SW1_Dip5 As PictureBox
    Friend WithEvents SW1_Dip4 As PictureBox
    Friend WithEvents SW1_Dip3 As PictureBox
    Friend WithEvents SW1_Dip2 As PictureBox
    Friend WithEvents SW1_Dip1 As PictureBox
    Friend WithEvents Label6 As Label
    Friend WithEvents GroupBoxCellSensibility As GroupBox
    Friend WithEvents cbSensibility As ComboBox
    Friend WithEvents lbSensibilityFromSW2 As Label
End Class
End Namespace
