Imports ZNET.Controlli
Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ3AO_1
    Inherits System.Windows.Forms.UserControl

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ3AO_1))
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnLeggiConfig = New System.Windows.Forms.Button
        Me.btnInviaConfig = New System.Windows.Forms.Button
        Me.gbImpostazioni = New System.Windows.Forms.GroupBox
        Me.gbSW = New System.Windows.Forms.GroupBox
        Me.sw1_2 = New Global.ZNET.Controlli.ctlDipSwitch
        Me.sw1_1 = New Global.ZNET.Controlli.ctlDipSwitch
        Me.sw1_0 = New Global.ZNET.Controlli.ctlDipSwitch
        Me.Label16 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkAttivazioneSicurezza = New System.Windows.Forms.CheckBox
        Me.txtTimeout = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.gbComunicazione = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.chkRitardoRisposta = New System.Windows.Forms.CheckBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox
        Me.txtIndirizzoLetto = New System.Windows.Forms.NumericUpDown
        Me.grpParità = New System.Windows.Forms.GroupBox
        Me.rbDispari = New System.Windows.Forms.RadioButton
        Me.rbPari = New System.Windows.Forms.RadioButton
        Me.rbNessuna = New System.Windows.Forms.RadioButton
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblFS3 = New System.Windows.Forms.Label
        Me.lblIS3 = New System.Windows.Forms.Label
        Me.cmbTipoUscita3 = New System.Windows.Forms.ComboBox
        Me.txtFS3 = New System.Windows.Forms.NumericUpDown
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtIS3 = New System.Windows.Forms.NumericUpDown
        Me.txtDefault3 = New System.Windows.Forms.NumericUpDown
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblFS2 = New System.Windows.Forms.Label
        Me.lblIS2 = New System.Windows.Forms.Label
        Me.cmbTipoUscita2 = New System.Windows.Forms.ComboBox
        Me.txtFS2 = New System.Windows.Forms.NumericUpDown
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtIS2 = New System.Windows.Forms.NumericUpDown
        Me.txtDefault2 = New System.Windows.Forms.NumericUpDown
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblFS1 = New System.Windows.Forms.Label
        Me.lblIS1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbTipoUscita1 = New System.Windows.Forms.ComboBox
        Me.txtFS1 = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtIS1 = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDefault1 = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkJack = New System.Windows.Forms.CheckBox
        Me.gbImpostazioni.SuspendLayout()
        Me.gbSW.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbComunicazione.SuspendLayout()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpParità.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.txtFS3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIS3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefault3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefault2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefault1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnReset
        '
        Me.btnReset.AccessibleDescription = Nothing
        Me.btnReset.AccessibleName = Nothing
        resources.ApplyResources(Me.btnReset, "btnReset")
        Me.btnReset.BackgroundImage = Nothing
        Me.btnReset.Name = "btnReset"
        '
        'btnLeggiConfig
        '
        Me.btnLeggiConfig.AccessibleDescription = Nothing
        Me.btnLeggiConfig.AccessibleName = Nothing
        resources.ApplyResources(Me.btnLeggiConfig, "btnLeggiConfig")
        Me.btnLeggiConfig.BackgroundImage = Nothing
        Me.btnLeggiConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnLeggiConfig.Name = "btnLeggiConfig"
        '
        'btnInviaConfig
        '
        Me.btnInviaConfig.AccessibleDescription = Nothing
        Me.btnInviaConfig.AccessibleName = Nothing
        resources.ApplyResources(Me.btnInviaConfig, "btnInviaConfig")
        Me.btnInviaConfig.BackgroundImage = Nothing
        Me.btnInviaConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnInviaConfig.Name = "btnInviaConfig"
        '
        'gbImpostazioni
        '
        Me.gbImpostazioni.AccessibleDescription = Nothing
        Me.gbImpostazioni.AccessibleName = Nothing
        resources.ApplyResources(Me.gbImpostazioni, "gbImpostazioni")
        Me.gbImpostazioni.BackgroundImage = Nothing
        Me.gbImpostazioni.Controls.Add(Me.gbSW)
        Me.gbImpostazioni.Controls.Add(Me.GroupBox1)
        Me.gbImpostazioni.Controls.Add(Me.gbComunicazione)
        Me.gbImpostazioni.Controls.Add(Me.GroupBox6)
        Me.gbImpostazioni.Name = "gbImpostazioni"
        Me.gbImpostazioni.TabStop = False
        '
        'gbSW
        '
        Me.gbSW.AccessibleDescription = Nothing
        Me.gbSW.AccessibleName = Nothing
        resources.ApplyResources(Me.gbSW, "gbSW")
        Me.gbSW.BackgroundImage = Nothing
        Me.gbSW.Controls.Add(Me.sw1_2)
        Me.gbSW.Controls.Add(Me.sw1_1)
        Me.gbSW.Controls.Add(Me.sw1_0)
        Me.gbSW.Controls.Add(Me.Label16)
        Me.gbSW.Name = "gbSW"
        Me.gbSW.TabStop = False
        '
        'sw1_2
        '
        Me.sw1_2.AccessibleDescription = Nothing
        Me.sw1_2.AccessibleName = Nothing
        resources.ApplyResources(Me.sw1_2, "sw1_2")
        Me.sw1_2.BackgroundImage = Nothing
        Me.sw1_2.Font = Nothing
        Me.sw1_2.MaximumSize = New System.Drawing.Size(16, 45)
        Me.sw1_2.MinimumSize = New System.Drawing.Size(16, 45)
        Me.sw1_2.Name = "sw1_2"
        Me.sw1_2.Num = Global.ZNET.Controlli.ctlDipSwitch.DIP_Number.Nr_3
        '
        'sw1_1
        '
        Me.sw1_1.AccessibleDescription = Nothing
        Me.sw1_1.AccessibleName = Nothing
        resources.ApplyResources(Me.sw1_1, "sw1_1")
        Me.sw1_1.BackgroundImage = Nothing
        Me.sw1_1.Font = Nothing
        Me.sw1_1.MaximumSize = New System.Drawing.Size(16, 45)
        Me.sw1_1.MinimumSize = New System.Drawing.Size(16, 45)
        Me.sw1_1.Name = "sw1_1"
        Me.sw1_1.Num = Global.ZNET.Controlli.ctlDipSwitch.DIP_Number.Nr_2
        '
        'sw1_0
        '
        Me.sw1_0.AccessibleDescription = Nothing
        Me.sw1_0.AccessibleName = Nothing
        resources.ApplyResources(Me.sw1_0, "sw1_0")
        Me.sw1_0.BackgroundImage = Nothing
        Me.sw1_0.Font = Nothing
        Me.sw1_0.MaximumSize = New System.Drawing.Size(16, 45)
        Me.sw1_0.MinimumSize = New System.Drawing.Size(16, 45)
        Me.sw1_0.Name = "sw1_0"
        Me.sw1_0.Num = Global.ZNET.Controlli.ctlDipSwitch.DIP_Number.Nr_1
        '
        'Label16
        '
        Me.Label16.AccessibleDescription = Nothing
        Me.Label16.AccessibleName = Nothing
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Font = Nothing
        Me.Label16.Name = "Label16"
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Controls.Add(Me.chkAttivazioneSicurezza)
        Me.GroupBox1.Controls.Add(Me.txtTimeout)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'chkAttivazioneSicurezza
        '
        Me.chkAttivazioneSicurezza.AccessibleDescription = Nothing
        Me.chkAttivazioneSicurezza.AccessibleName = Nothing
        resources.ApplyResources(Me.chkAttivazioneSicurezza, "chkAttivazioneSicurezza")
        Me.chkAttivazioneSicurezza.BackgroundImage = Nothing
        Me.chkAttivazioneSicurezza.Name = "chkAttivazioneSicurezza"
        '
        'txtTimeout
        '
        Me.txtTimeout.AccessibleDescription = Nothing
        Me.txtTimeout.AccessibleName = Nothing
        resources.ApplyResources(Me.txtTimeout, "txtTimeout")
        Me.txtTimeout.DecimalPlaces = 1
        Me.txtTimeout.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtTimeout.Maximum = New Decimal(New Integer() {255, 0, 0, 65536})
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'gbComunicazione
        '
        Me.gbComunicazione.AccessibleDescription = Nothing
        Me.gbComunicazione.AccessibleName = Nothing
        resources.ApplyResources(Me.gbComunicazione, "gbComunicazione")
        Me.gbComunicazione.BackgroundImage = Nothing
        Me.gbComunicazione.Controls.Add(Me.Label13)
        Me.gbComunicazione.Controls.Add(Me.chkRitardoRisposta)
        Me.gbComunicazione.Controls.Add(Me.Label12)
        Me.gbComunicazione.Controls.Add(Me.cmbBaudRate)
        Me.gbComunicazione.Controls.Add(Me.txtIndirizzoLetto)
        Me.gbComunicazione.Controls.Add(Me.grpParità)
        Me.gbComunicazione.Name = "gbComunicazione"
        Me.gbComunicazione.TabStop = False
        '
        'Label13
        '
        Me.Label13.AccessibleDescription = Nothing
        Me.Label13.AccessibleName = Nothing
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'chkRitardoRisposta
        '
        Me.chkRitardoRisposta.AccessibleDescription = Nothing
        Me.chkRitardoRisposta.AccessibleName = Nothing
        resources.ApplyResources(Me.chkRitardoRisposta, "chkRitardoRisposta")
        Me.chkRitardoRisposta.BackgroundImage = Nothing
        Me.chkRitardoRisposta.Name = "chkRitardoRisposta"
        '
        'Label12
        '
        Me.Label12.AccessibleDescription = Nothing
        Me.Label12.AccessibleName = Nothing
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'cmbBaudRate
        '
        Me.cmbBaudRate.AccessibleDescription = Nothing
        Me.cmbBaudRate.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbBaudRate, "cmbBaudRate")
        Me.cmbBaudRate.BackgroundImage = Nothing
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRate.Name = "cmbBaudRate"
        '
        'txtIndirizzoLetto
        '
        Me.txtIndirizzoLetto.AccessibleDescription = Nothing
        Me.txtIndirizzoLetto.AccessibleName = Nothing
        resources.ApplyResources(Me.txtIndirizzoLetto, "txtIndirizzoLetto")
        Me.txtIndirizzoLetto.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtIndirizzoLetto.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzoLetto.Name = "txtIndirizzoLetto"
        Me.txtIndirizzoLetto.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'grpParità
        '
        Me.grpParità.AccessibleDescription = Nothing
        Me.grpParità.AccessibleName = Nothing
        resources.ApplyResources(Me.grpParità, "grpParità")
        Me.grpParità.BackgroundImage = Nothing
        Me.grpParità.Controls.Add(Me.rbDispari)
        Me.grpParità.Controls.Add(Me.rbPari)
        Me.grpParità.Controls.Add(Me.rbNessuna)
        Me.grpParità.Name = "grpParità"
        Me.grpParità.TabStop = False
        '
        'rbDispari
        '
        Me.rbDispari.AccessibleDescription = Nothing
        Me.rbDispari.AccessibleName = Nothing
        resources.ApplyResources(Me.rbDispari, "rbDispari")
        Me.rbDispari.BackgroundImage = Nothing
        Me.rbDispari.Name = "rbDispari"
        '
        'rbPari
        '
        Me.rbPari.AccessibleDescription = Nothing
        Me.rbPari.AccessibleName = Nothing
        resources.ApplyResources(Me.rbPari, "rbPari")
        Me.rbPari.BackgroundImage = Nothing
        Me.rbPari.Name = "rbPari"
        '
        'rbNessuna
        '
        Me.rbNessuna.AccessibleDescription = Nothing
        Me.rbNessuna.AccessibleName = Nothing
        resources.ApplyResources(Me.rbNessuna, "rbNessuna")
        Me.rbNessuna.BackgroundImage = Nothing
        Me.rbNessuna.Name = "rbNessuna"
        '
        'GroupBox6
        '
        Me.GroupBox6.AccessibleDescription = Nothing
        Me.GroupBox6.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.BackgroundImage = Nothing
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.lblFS3)
        Me.GroupBox6.Controls.Add(Me.lblIS3)
        Me.GroupBox6.Controls.Add(Me.cmbTipoUscita3)
        Me.GroupBox6.Controls.Add(Me.txtFS3)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.txtIS3)
        Me.GroupBox6.Controls.Add(Me.txtDefault3)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.lblFS2)
        Me.GroupBox6.Controls.Add(Me.lblIS2)
        Me.GroupBox6.Controls.Add(Me.cmbTipoUscita2)
        Me.GroupBox6.Controls.Add(Me.txtFS2)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.txtIS2)
        Me.GroupBox6.Controls.Add(Me.txtDefault2)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.lblFS1)
        Me.GroupBox6.Controls.Add(Me.lblIS1)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.cmbTipoUscita1)
        Me.GroupBox6.Controls.Add(Me.txtFS1)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.txtIS1)
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Controls.Add(Me.txtDefault1)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'Label22
        '
        Me.Label22.AccessibleDescription = Nothing
        Me.Label22.AccessibleName = Nothing
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'lblFS3
        '
        Me.lblFS3.AccessibleDescription = Nothing
        Me.lblFS3.AccessibleName = Nothing
        resources.ApplyResources(Me.lblFS3, "lblFS3")
        Me.lblFS3.Name = "lblFS3"
        '
        'lblIS3
        '
        Me.lblIS3.AccessibleDescription = Nothing
        Me.lblIS3.AccessibleName = Nothing
        resources.ApplyResources(Me.lblIS3, "lblIS3")
        Me.lblIS3.Name = "lblIS3"
        '
        'cmbTipoUscita3
        '
        Me.cmbTipoUscita3.AccessibleDescription = Nothing
        Me.cmbTipoUscita3.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbTipoUscita3, "cmbTipoUscita3")
        Me.cmbTipoUscita3.BackgroundImage = Nothing
        Me.cmbTipoUscita3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoUscita3.Name = "cmbTipoUscita3"
        '
        'txtFS3
        '
        Me.txtFS3.AccessibleDescription = Nothing
        Me.txtFS3.AccessibleName = Nothing
        resources.ApplyResources(Me.txtFS3, "txtFS3")
        Me.txtFS3.DecimalPlaces = 3
        Me.txtFS3.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtFS3.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtFS3.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.txtFS3.Name = "txtFS3"
        '
        'Label25
        '
        Me.Label25.AccessibleDescription = Nothing
        Me.Label25.AccessibleName = Nothing
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'txtIS3
        '
        Me.txtIS3.AccessibleDescription = Nothing
        Me.txtIS3.AccessibleName = Nothing
        resources.ApplyResources(Me.txtIS3, "txtIS3")
        Me.txtIS3.DecimalPlaces = 3
        Me.txtIS3.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtIS3.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtIS3.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.txtIS3.Name = "txtIS3"
        '
        'txtDefault3
        '
        Me.txtDefault3.AccessibleDescription = Nothing
        Me.txtDefault3.AccessibleName = Nothing
        resources.ApplyResources(Me.txtDefault3, "txtDefault3")
        Me.txtDefault3.DecimalPlaces = 2
        Me.txtDefault3.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.txtDefault3.Name = "txtDefault3"
        '
        'Label18
        '
        Me.Label18.AccessibleDescription = Nothing
        Me.Label18.AccessibleName = Nothing
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'lblFS2
        '
        Me.lblFS2.AccessibleDescription = Nothing
        Me.lblFS2.AccessibleName = Nothing
        resources.ApplyResources(Me.lblFS2, "lblFS2")
        Me.lblFS2.Name = "lblFS2"
        '
        'lblIS2
        '
        Me.lblIS2.AccessibleDescription = Nothing
        Me.lblIS2.AccessibleName = Nothing
        resources.ApplyResources(Me.lblIS2, "lblIS2")
        Me.lblIS2.Name = "lblIS2"
        '
        'cmbTipoUscita2
        '
        Me.cmbTipoUscita2.AccessibleDescription = Nothing
        Me.cmbTipoUscita2.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbTipoUscita2, "cmbTipoUscita2")
        Me.cmbTipoUscita2.BackgroundImage = Nothing
        Me.cmbTipoUscita2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoUscita2.Name = "cmbTipoUscita2"
        '
        'txtFS2
        '
        Me.txtFS2.AccessibleDescription = Nothing
        Me.txtFS2.AccessibleName = Nothing
        resources.ApplyResources(Me.txtFS2, "txtFS2")
        Me.txtFS2.DecimalPlaces = 3
        Me.txtFS2.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtFS2.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtFS2.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.txtFS2.Name = "txtFS2"
        '
        'Label21
        '
        Me.Label21.AccessibleDescription = Nothing
        Me.Label21.AccessibleName = Nothing
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'txtIS2
        '
        Me.txtIS2.AccessibleDescription = Nothing
        Me.txtIS2.AccessibleName = Nothing
        resources.ApplyResources(Me.txtIS2, "txtIS2")
        Me.txtIS2.DecimalPlaces = 3
        Me.txtIS2.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtIS2.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtIS2.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.txtIS2.Name = "txtIS2"
        '
        'txtDefault2
        '
        Me.txtDefault2.AccessibleDescription = Nothing
        Me.txtDefault2.AccessibleName = Nothing
        resources.ApplyResources(Me.txtDefault2, "txtDefault2")
        Me.txtDefault2.DecimalPlaces = 2
        Me.txtDefault2.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.txtDefault2.Name = "txtDefault2"
        '
        'Label17
        '
        Me.Label17.AccessibleDescription = Nothing
        Me.Label17.AccessibleName = Nothing
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'lblFS1
        '
        Me.lblFS1.AccessibleDescription = Nothing
        Me.lblFS1.AccessibleName = Nothing
        resources.ApplyResources(Me.lblFS1, "lblFS1")
        Me.lblFS1.Name = "lblFS1"
        '
        'lblIS1
        '
        Me.lblIS1.AccessibleDescription = Nothing
        Me.lblIS1.AccessibleName = Nothing
        resources.ApplyResources(Me.lblIS1, "lblIS1")
        Me.lblIS1.Name = "lblIS1"
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'cmbTipoUscita1
        '
        Me.cmbTipoUscita1.AccessibleDescription = Nothing
        Me.cmbTipoUscita1.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbTipoUscita1, "cmbTipoUscita1")
        Me.cmbTipoUscita1.BackgroundImage = Nothing
        Me.cmbTipoUscita1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoUscita1.Name = "cmbTipoUscita1"
        '
        'txtFS1
        '
        Me.txtFS1.AccessibleDescription = Nothing
        Me.txtFS1.AccessibleName = Nothing
        resources.ApplyResources(Me.txtFS1, "txtFS1")
        Me.txtFS1.DecimalPlaces = 3
        Me.txtFS1.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtFS1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtFS1.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.txtFS1.Name = "txtFS1"
        '
        'Label8
        '
        Me.Label8.AccessibleDescription = Nothing
        Me.Label8.AccessibleName = Nothing
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = Nothing
        Me.Label7.AccessibleName = Nothing
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'txtIS1
        '
        Me.txtIS1.AccessibleDescription = Nothing
        Me.txtIS1.AccessibleName = Nothing
        resources.ApplyResources(Me.txtIS1, "txtIS1")
        Me.txtIS1.DecimalPlaces = 3
        Me.txtIS1.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtIS1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtIS1.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.txtIS1.Name = "txtIS1"
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtDefault1
        '
        Me.txtDefault1.AccessibleDescription = Nothing
        Me.txtDefault1.AccessibleName = Nothing
        resources.ApplyResources(Me.txtDefault1, "txtDefault1")
        Me.txtDefault1.DecimalPlaces = 2
        Me.txtDefault1.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.txtDefault1.Name = "txtDefault1"
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = Nothing
        Me.Label6.AccessibleName = Nothing
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'chkJack
        '
        Me.chkJack.AccessibleDescription = Nothing
        Me.chkJack.AccessibleName = Nothing
        resources.ApplyResources(Me.chkJack, "chkJack")
        Me.chkJack.BackgroundImage = Nothing
        Me.chkJack.Font = Nothing
        Me.chkJack.Name = "chkJack"
        Me.chkJack.UseVisualStyleBackColor = True
        '
        'ctlZ3AO_1
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.chkJack)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Controls.Add(Me.gbImpostazioni)
        Me.Name = "ctlZ3AO_1"
        Me.gbImpostazioni.ResumeLayout(False)
        Me.gbSW.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.txtTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbComunicazione.ResumeLayout(False)
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpParità.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.txtFS3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIS3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefault3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFS2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIS2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefault2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefault1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected WithEvents btnReset As System.Windows.Forms.Button
    Protected WithEvents btnLeggiConfig As System.Windows.Forms.Button
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents gbImpostazioni As System.Windows.Forms.GroupBox
    Friend WithEvents chkRitardoRisposta As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Protected WithEvents txtDefault1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkAttivazioneSicurezza As System.Windows.Forms.CheckBox
    Friend WithEvents grpParità As System.Windows.Forms.GroupBox
    Friend WithEvents rbDispari As System.Windows.Forms.RadioButton
    Friend WithEvents rbPari As System.Windows.Forms.RadioButton
    Friend WithEvents rbNessuna As System.Windows.Forms.RadioButton
    Protected WithEvents txtTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Protected WithEvents txtIndirizzoLetto As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkJack As System.Windows.Forms.CheckBox
    Friend WithEvents gbComunicazione As System.Windows.Forms.GroupBox
    Protected WithEvents txtIS1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Protected WithEvents txtFS1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblFS1 As System.Windows.Forms.Label
    Friend WithEvents lblIS1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoUscita1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblFS3 As System.Windows.Forms.Label
    Friend WithEvents lblIS3 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoUscita3 As System.Windows.Forms.ComboBox
    Protected WithEvents txtFS3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Protected WithEvents txtIS3 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtDefault3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblFS2 As System.Windows.Forms.Label
    Friend WithEvents lblIS2 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoUscita2 As System.Windows.Forms.ComboBox
    Protected WithEvents txtFS2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Protected WithEvents txtIS2 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtDefault2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gbSW As System.Windows.Forms.GroupBox
    Friend WithEvents sw1_2 As ctlDipSwitch
    Friend WithEvents sw1_1 As ctlDipSwitch
    Friend WithEvents sw1_0 As ctlDipSwitch
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
End Namespace
