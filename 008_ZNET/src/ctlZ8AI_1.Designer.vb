Imports ZNET.Controlli
Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ8AI_1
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
    'Non modificarla piuttosto nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ8AI_1))
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnLeggiConfig = New System.Windows.Forms.Button
        Me.btnInviaConfig = New System.Windows.Forms.Button
        Me.gbIngressi = New System.Windows.Forms.GroupBox
        Me.chkEnabled7 = New System.Windows.Forms.CheckBox
        Me.chkEnabled6 = New System.Windows.Forms.CheckBox
        Me.chkEnabled5 = New System.Windows.Forms.CheckBox
        Me.chkEnabled4 = New System.Windows.Forms.CheckBox
        Me.txtFSN7 = New System.Windows.Forms.NumericUpDown
        Me.txtFSN6 = New System.Windows.Forms.NumericUpDown
        Me.txtFSN5 = New System.Windows.Forms.NumericUpDown
        Me.txtFSN4 = New System.Windows.Forms.NumericUpDown
        Me.txtISN7 = New System.Windows.Forms.NumericUpDown
        Me.txtISN6 = New System.Windows.Forms.NumericUpDown
        Me.txtISN5 = New System.Windows.Forms.NumericUpDown
        Me.txtISN4 = New System.Windows.Forms.NumericUpDown
        Me.lblFS4 = New System.Windows.Forms.Label
        Me.lblFS7 = New System.Windows.Forms.Label
        Me.lblFS6 = New System.Windows.Forms.Label
        Me.lblFS5 = New System.Windows.Forms.Label
        Me.txtFS7 = New System.Windows.Forms.NumericUpDown
        Me.txtFS6 = New System.Windows.Forms.NumericUpDown
        Me.txtFS5 = New System.Windows.Forms.NumericUpDown
        Me.txtFS4 = New System.Windows.Forms.NumericUpDown
        Me.txtIS7 = New System.Windows.Forms.NumericUpDown
        Me.txtIS6 = New System.Windows.Forms.NumericUpDown
        Me.txtIS5 = New System.Windows.Forms.NumericUpDown
        Me.txtIS4 = New System.Windows.Forms.NumericUpDown
        Me.cmbType7 = New System.Windows.Forms.ComboBox
        Me.cmbType6 = New System.Windows.Forms.ComboBox
        Me.cmbType5 = New System.Windows.Forms.ComboBox
        Me.cmbType4 = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.cmbFiltro7 = New System.Windows.Forms.ComboBox
        Me.cmbFiltro6 = New System.Windows.Forms.ComboBox
        Me.cmbFiltro5 = New System.Windows.Forms.ComboBox
        Me.cmbFiltro4 = New System.Windows.Forms.ComboBox
        Me.chkEnabled3 = New System.Windows.Forms.CheckBox
        Me.chkEnabled2 = New System.Windows.Forms.CheckBox
        Me.chkEnabled1 = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.chkEnabled0 = New System.Windows.Forms.CheckBox
        Me.txtFSN3 = New System.Windows.Forms.NumericUpDown
        Me.txtFSN2 = New System.Windows.Forms.NumericUpDown
        Me.txtFSN1 = New System.Windows.Forms.NumericUpDown
        Me.txtFSN0 = New System.Windows.Forms.NumericUpDown
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtISN3 = New System.Windows.Forms.NumericUpDown
        Me.txtISN2 = New System.Windows.Forms.NumericUpDown
        Me.txtISN1 = New System.Windows.Forms.NumericUpDown
        Me.txtISN0 = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblFS0 = New System.Windows.Forms.Label
        Me.lblFS3 = New System.Windows.Forms.Label
        Me.lblFS2 = New System.Windows.Forms.Label
        Me.lblFS1 = New System.Windows.Forms.Label
        Me.txtFS3 = New System.Windows.Forms.NumericUpDown
        Me.txtFS2 = New System.Windows.Forms.NumericUpDown
        Me.txtFS1 = New System.Windows.Forms.NumericUpDown
        Me.txtFS0 = New System.Windows.Forms.NumericUpDown
        Me.txtIS3 = New System.Windows.Forms.NumericUpDown
        Me.txtIS2 = New System.Windows.Forms.NumericUpDown
        Me.txtIS1 = New System.Windows.Forms.NumericUpDown
        Me.txtIS0 = New System.Windows.Forms.NumericUpDown
        Me.cmbType3 = New System.Windows.Forms.ComboBox
        Me.cmbType2 = New System.Windows.Forms.ComboBox
        Me.cmbType1 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbType0 = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbFiltro3 = New System.Windows.Forms.ComboBox
        Me.cmbFiltro2 = New System.Windows.Forms.ComboBox
        Me.cmbFiltro1 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbFiltro0 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.grpParità = New System.Windows.Forms.GroupBox
        Me.rbDispari = New System.Windows.Forms.RadioButton
        Me.rbPari = New System.Windows.Forms.RadioButton
        Me.rbNessuna = New System.Windows.Forms.RadioButton
        Me.txtIndirizzoLetto = New System.Windows.Forms.NumericUpDown
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.gbComunicazione = New System.Windows.Forms.GroupBox
        Me.txtRitardoComunicazione = New System.Windows.Forms.NumericUpDown
        Me.Label223 = New System.Windows.Forms.Label
        Me.gbImpostazioni = New System.Windows.Forms.GroupBox
        Me.chkJack = New System.Windows.Forms.CheckBox
        Me.gbIngressi.SuspendLayout()
        CType(Me.txtFSN7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFSN6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFSN5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFSN4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtISN7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtISN6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtISN5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtISN4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFS7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFS6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFS5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFS4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIS7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIS6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIS5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIS4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFSN3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFSN2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFSN1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFSN0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtISN3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtISN2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtISN1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtISN0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFS3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFS0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIS3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIS0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpParità.SuspendLayout()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbComunicazione.SuspendLayout()
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbImpostazioni.SuspendLayout()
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
        'gbIngressi
        '
        Me.gbIngressi.Controls.Add(Me.chkEnabled7)
        Me.gbIngressi.Controls.Add(Me.chkEnabled6)
        Me.gbIngressi.Controls.Add(Me.chkEnabled5)
        Me.gbIngressi.Controls.Add(Me.chkEnabled4)
        Me.gbIngressi.Controls.Add(Me.txtFSN7)
        Me.gbIngressi.Controls.Add(Me.txtFSN6)
        Me.gbIngressi.Controls.Add(Me.txtFSN5)
        Me.gbIngressi.Controls.Add(Me.txtFSN4)
        Me.gbIngressi.Controls.Add(Me.txtISN7)
        Me.gbIngressi.Controls.Add(Me.txtISN6)
        Me.gbIngressi.Controls.Add(Me.txtISN5)
        Me.gbIngressi.Controls.Add(Me.txtISN4)
        Me.gbIngressi.Controls.Add(Me.lblFS4)
        Me.gbIngressi.Controls.Add(Me.lblFS7)
        Me.gbIngressi.Controls.Add(Me.lblFS6)
        Me.gbIngressi.Controls.Add(Me.lblFS5)
        Me.gbIngressi.Controls.Add(Me.txtFS7)
        Me.gbIngressi.Controls.Add(Me.txtFS6)
        Me.gbIngressi.Controls.Add(Me.txtFS5)
        Me.gbIngressi.Controls.Add(Me.txtFS4)
        Me.gbIngressi.Controls.Add(Me.txtIS7)
        Me.gbIngressi.Controls.Add(Me.txtIS6)
        Me.gbIngressi.Controls.Add(Me.txtIS5)
        Me.gbIngressi.Controls.Add(Me.txtIS4)
        Me.gbIngressi.Controls.Add(Me.cmbType7)
        Me.gbIngressi.Controls.Add(Me.cmbType6)
        Me.gbIngressi.Controls.Add(Me.cmbType5)
        Me.gbIngressi.Controls.Add(Me.cmbType4)
        Me.gbIngressi.Controls.Add(Me.Label16)
        Me.gbIngressi.Controls.Add(Me.Label18)
        Me.gbIngressi.Controls.Add(Me.Label19)
        Me.gbIngressi.Controls.Add(Me.Label21)
        Me.gbIngressi.Controls.Add(Me.cmbFiltro7)
        Me.gbIngressi.Controls.Add(Me.cmbFiltro6)
        Me.gbIngressi.Controls.Add(Me.cmbFiltro5)
        Me.gbIngressi.Controls.Add(Me.cmbFiltro4)
        Me.gbIngressi.Controls.Add(Me.chkEnabled3)
        Me.gbIngressi.Controls.Add(Me.chkEnabled2)
        Me.gbIngressi.Controls.Add(Me.chkEnabled1)
        Me.gbIngressi.Controls.Add(Me.Label9)
        Me.gbIngressi.Controls.Add(Me.chkEnabled0)
        Me.gbIngressi.Controls.Add(Me.txtFSN3)
        Me.gbIngressi.Controls.Add(Me.txtFSN2)
        Me.gbIngressi.Controls.Add(Me.txtFSN1)
        Me.gbIngressi.Controls.Add(Me.txtFSN0)
        Me.gbIngressi.Controls.Add(Me.Label20)
        Me.gbIngressi.Controls.Add(Me.txtISN3)
        Me.gbIngressi.Controls.Add(Me.txtISN2)
        Me.gbIngressi.Controls.Add(Me.txtISN1)
        Me.gbIngressi.Controls.Add(Me.txtISN0)
        Me.gbIngressi.Controls.Add(Me.Label2)
        Me.gbIngressi.Controls.Add(Me.lblFS0)
        Me.gbIngressi.Controls.Add(Me.lblFS3)
        Me.gbIngressi.Controls.Add(Me.lblFS2)
        Me.gbIngressi.Controls.Add(Me.lblFS1)
        Me.gbIngressi.Controls.Add(Me.txtFS3)
        Me.gbIngressi.Controls.Add(Me.txtFS2)
        Me.gbIngressi.Controls.Add(Me.txtFS1)
        Me.gbIngressi.Controls.Add(Me.txtFS0)
        Me.gbIngressi.Controls.Add(Me.txtIS3)
        Me.gbIngressi.Controls.Add(Me.txtIS2)
        Me.gbIngressi.Controls.Add(Me.txtIS1)
        Me.gbIngressi.Controls.Add(Me.txtIS0)
        Me.gbIngressi.Controls.Add(Me.cmbType3)
        Me.gbIngressi.Controls.Add(Me.cmbType2)
        Me.gbIngressi.Controls.Add(Me.cmbType1)
        Me.gbIngressi.Controls.Add(Me.Label1)
        Me.gbIngressi.Controls.Add(Me.cmbType0)
        Me.gbIngressi.Controls.Add(Me.Label17)
        Me.gbIngressi.Controls.Add(Me.Label7)
        Me.gbIngressi.Controls.Add(Me.Label8)
        Me.gbIngressi.Controls.Add(Me.Label6)
        Me.gbIngressi.Controls.Add(Me.Label5)
        Me.gbIngressi.Controls.Add(Me.cmbFiltro3)
        Me.gbIngressi.Controls.Add(Me.cmbFiltro2)
        Me.gbIngressi.Controls.Add(Me.cmbFiltro1)
        Me.gbIngressi.Controls.Add(Me.Label4)
        Me.gbIngressi.Controls.Add(Me.cmbFiltro0)
        Me.gbIngressi.Controls.Add(Me.Label3)
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
        '
        'chkEnabled7
        '
        resources.ApplyResources(Me.chkEnabled7, "chkEnabled7")
        Me.chkEnabled7.Name = "chkEnabled7"
        Me.chkEnabled7.UseVisualStyleBackColor = True
        '
        'chkEnabled6
        '
        resources.ApplyResources(Me.chkEnabled6, "chkEnabled6")
        Me.chkEnabled6.Name = "chkEnabled6"
        Me.chkEnabled6.UseVisualStyleBackColor = True
        '
        'chkEnabled5
        '
        resources.ApplyResources(Me.chkEnabled5, "chkEnabled5")
        Me.chkEnabled5.Name = "chkEnabled5"
        Me.chkEnabled5.UseVisualStyleBackColor = True
        '
        'chkEnabled4
        '
        resources.ApplyResources(Me.chkEnabled4, "chkEnabled4")
        Me.chkEnabled4.Name = "chkEnabled4"
        Me.chkEnabled4.UseVisualStyleBackColor = True
        '
        'txtFSN7
        '
        resources.ApplyResources(Me.txtFSN7, "txtFSN7")
        Me.txtFSN7.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.txtFSN7.Minimum = New Decimal(New Integer() {32000, 0, 0, -2147483648})
        Me.txtFSN7.Name = "txtFSN7"
        Me.txtFSN7.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'txtFSN6
        '
        resources.ApplyResources(Me.txtFSN6, "txtFSN6")
        Me.txtFSN6.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.txtFSN6.Minimum = New Decimal(New Integer() {32000, 0, 0, -2147483648})
        Me.txtFSN6.Name = "txtFSN6"
        Me.txtFSN6.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'txtFSN5
        '
        resources.ApplyResources(Me.txtFSN5, "txtFSN5")
        Me.txtFSN5.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.txtFSN5.Minimum = New Decimal(New Integer() {32000, 0, 0, -2147483648})
        Me.txtFSN5.Name = "txtFSN5"
        Me.txtFSN5.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'txtFSN4
        '
        resources.ApplyResources(Me.txtFSN4, "txtFSN4")
        Me.txtFSN4.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.txtFSN4.Minimum = New Decimal(New Integer() {32000, 0, 0, -2147483648})
        Me.txtFSN4.Name = "txtFSN4"
        Me.txtFSN4.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'txtISN7
        '
        resources.ApplyResources(Me.txtISN7, "txtISN7")
        Me.txtISN7.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.txtISN7.Minimum = New Decimal(New Integer() {32000, 0, 0, -2147483648})
        Me.txtISN7.Name = "txtISN7"
        '
        'txtISN6
        '
        resources.ApplyResources(Me.txtISN6, "txtISN6")
        Me.txtISN6.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.txtISN6.Minimum = New Decimal(New Integer() {32000, 0, 0, -2147483648})
        Me.txtISN6.Name = "txtISN6"
        '
        'txtISN5
        '
        resources.ApplyResources(Me.txtISN5, "txtISN5")
        Me.txtISN5.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.txtISN5.Minimum = New Decimal(New Integer() {32000, 0, 0, -2147483648})
        Me.txtISN5.Name = "txtISN5"
        '
        'txtISN4
        '
        resources.ApplyResources(Me.txtISN4, "txtISN4")
        Me.txtISN4.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.txtISN4.Minimum = New Decimal(New Integer() {32000, 0, 0, -2147483648})
        Me.txtISN4.Name = "txtISN4"
        '
        'lblFS4
        '
        resources.ApplyResources(Me.lblFS4, "lblFS4")
        Me.lblFS4.Name = "lblFS4"
        '
        'lblFS7
        '
        resources.ApplyResources(Me.lblFS7, "lblFS7")
        Me.lblFS7.Name = "lblFS7"
        '
        'lblFS6
        '
        resources.ApplyResources(Me.lblFS6, "lblFS6")
        Me.lblFS6.Name = "lblFS6"
        '
        'lblFS5
        '
        resources.ApplyResources(Me.lblFS5, "lblFS5")
        Me.lblFS5.Name = "lblFS5"
        '
        'txtFS7
        '
        resources.ApplyResources(Me.txtFS7, "txtFS7")
        Me.txtFS7.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtFS7.Name = "txtFS7"
        Me.txtFS7.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'txtFS6
        '
        resources.ApplyResources(Me.txtFS6, "txtFS6")
        Me.txtFS6.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtFS6.Name = "txtFS6"
        Me.txtFS6.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'txtFS5
        '
        resources.ApplyResources(Me.txtFS5, "txtFS5")
        Me.txtFS5.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtFS5.Name = "txtFS5"
        Me.txtFS5.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'txtFS4
        '
        resources.ApplyResources(Me.txtFS4, "txtFS4")
        Me.txtFS4.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtFS4.Name = "txtFS4"
        Me.txtFS4.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'txtIS7
        '
        resources.ApplyResources(Me.txtIS7, "txtIS7")
        Me.txtIS7.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtIS7.Name = "txtIS7"
        '
        'txtIS6
        '
        resources.ApplyResources(Me.txtIS6, "txtIS6")
        Me.txtIS6.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtIS6.Name = "txtIS6"
        '
        'txtIS5
        '
        resources.ApplyResources(Me.txtIS5, "txtIS5")
        Me.txtIS5.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtIS5.Name = "txtIS5"
        '
        'txtIS4
        '
        resources.ApplyResources(Me.txtIS4, "txtIS4")
        Me.txtIS4.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtIS4.Name = "txtIS4"
        '
        'cmbType7
        '
        Me.cmbType7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbType7, "cmbType7")
        Me.cmbType7.Name = "cmbType7"
        '
        'cmbType6
        '
        Me.cmbType6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbType6, "cmbType6")
        Me.cmbType6.Name = "cmbType6"
        '
        'cmbType5
        '
        Me.cmbType5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbType5, "cmbType5")
        Me.cmbType5.Name = "cmbType5"
        '
        'cmbType4
        '
        Me.cmbType4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbType4, "cmbType4")
        Me.cmbType4.Name = "cmbType4"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'cmbFiltro7
        '
        Me.cmbFiltro7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFiltro7, "cmbFiltro7")
        Me.cmbFiltro7.Name = "cmbFiltro7"
        '
        'cmbFiltro6
        '
        Me.cmbFiltro6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFiltro6, "cmbFiltro6")
        Me.cmbFiltro6.Name = "cmbFiltro6"
        '
        'cmbFiltro5
        '
        Me.cmbFiltro5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFiltro5, "cmbFiltro5")
        Me.cmbFiltro5.Name = "cmbFiltro5"
        '
        'cmbFiltro4
        '
        Me.cmbFiltro4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFiltro4, "cmbFiltro4")
        Me.cmbFiltro4.Name = "cmbFiltro4"
        '
        'chkEnabled3
        '
        resources.ApplyResources(Me.chkEnabled3, "chkEnabled3")
        Me.chkEnabled3.Name = "chkEnabled3"
        Me.chkEnabled3.UseVisualStyleBackColor = True
        '
        'chkEnabled2
        '
        resources.ApplyResources(Me.chkEnabled2, "chkEnabled2")
        Me.chkEnabled2.Name = "chkEnabled2"
        Me.chkEnabled2.UseVisualStyleBackColor = True
        '
        'chkEnabled1
        '
        resources.ApplyResources(Me.chkEnabled1, "chkEnabled1")
        Me.chkEnabled1.Name = "chkEnabled1"
        Me.chkEnabled1.UseVisualStyleBackColor = True
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'chkEnabled0
        '
        resources.ApplyResources(Me.chkEnabled0, "chkEnabled0")
        Me.chkEnabled0.Name = "chkEnabled0"
        Me.chkEnabled0.UseVisualStyleBackColor = True
        '
        'txtFSN3
        '
        resources.ApplyResources(Me.txtFSN3, "txtFSN3")
        Me.txtFSN3.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.txtFSN3.Minimum = New Decimal(New Integer() {32000, 0, 0, -2147483648})
        Me.txtFSN3.Name = "txtFSN3"
        Me.txtFSN3.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'txtFSN2
        '
        resources.ApplyResources(Me.txtFSN2, "txtFSN2")
        Me.txtFSN2.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.txtFSN2.Minimum = New Decimal(New Integer() {32000, 0, 0, -2147483648})
        Me.txtFSN2.Name = "txtFSN2"
        Me.txtFSN2.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'txtFSN1
        '
        resources.ApplyResources(Me.txtFSN1, "txtFSN1")
        Me.txtFSN1.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.txtFSN1.Minimum = New Decimal(New Integer() {32000, 0, 0, -2147483648})
        Me.txtFSN1.Name = "txtFSN1"
        Me.txtFSN1.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'txtFSN0
        '
        resources.ApplyResources(Me.txtFSN0, "txtFSN0")
        Me.txtFSN0.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.txtFSN0.Minimum = New Decimal(New Integer() {32000, 0, 0, -2147483648})
        Me.txtFSN0.Name = "txtFSN0"
        Me.txtFSN0.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'txtISN3
        '
        resources.ApplyResources(Me.txtISN3, "txtISN3")
        Me.txtISN3.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.txtISN3.Minimum = New Decimal(New Integer() {32000, 0, 0, -2147483648})
        Me.txtISN3.Name = "txtISN3"
        '
        'txtISN2
        '
        resources.ApplyResources(Me.txtISN2, "txtISN2")
        Me.txtISN2.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.txtISN2.Minimum = New Decimal(New Integer() {32000, 0, 0, -2147483648})
        Me.txtISN2.Name = "txtISN2"
        '
        'txtISN1
        '
        resources.ApplyResources(Me.txtISN1, "txtISN1")
        Me.txtISN1.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.txtISN1.Minimum = New Decimal(New Integer() {32000, 0, 0, -2147483648})
        Me.txtISN1.Name = "txtISN1"
        '
        'txtISN0
        '
        resources.ApplyResources(Me.txtISN0, "txtISN0")
        Me.txtISN0.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.txtISN0.Minimum = New Decimal(New Integer() {32000, 0, 0, -2147483648})
        Me.txtISN0.Name = "txtISN0"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'lblFS0
        '
        resources.ApplyResources(Me.lblFS0, "lblFS0")
        Me.lblFS0.Name = "lblFS0"
        '
        'lblFS3
        '
        resources.ApplyResources(Me.lblFS3, "lblFS3")
        Me.lblFS3.Name = "lblFS3"
        '
        'lblFS2
        '
        resources.ApplyResources(Me.lblFS2, "lblFS2")
        Me.lblFS2.Name = "lblFS2"
        '
        'lblFS1
        '
        resources.ApplyResources(Me.lblFS1, "lblFS1")
        Me.lblFS1.Name = "lblFS1"
        '
        'txtFS3
        '
        resources.ApplyResources(Me.txtFS3, "txtFS3")
        Me.txtFS3.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtFS3.Name = "txtFS3"
        Me.txtFS3.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'txtFS2
        '
        resources.ApplyResources(Me.txtFS2, "txtFS2")
        Me.txtFS2.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtFS2.Name = "txtFS2"
        Me.txtFS2.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'txtFS1
        '
        resources.ApplyResources(Me.txtFS1, "txtFS1")
        Me.txtFS1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtFS1.Name = "txtFS1"
        Me.txtFS1.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'txtFS0
        '
        resources.ApplyResources(Me.txtFS0, "txtFS0")
        Me.txtFS0.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtFS0.Name = "txtFS0"
        Me.txtFS0.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'txtIS3
        '
        resources.ApplyResources(Me.txtIS3, "txtIS3")
        Me.txtIS3.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtIS3.Name = "txtIS3"
        '
        'txtIS2
        '
        resources.ApplyResources(Me.txtIS2, "txtIS2")
        Me.txtIS2.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtIS2.Name = "txtIS2"
        '
        'txtIS1
        '
        resources.ApplyResources(Me.txtIS1, "txtIS1")
        Me.txtIS1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtIS1.Name = "txtIS1"
        '
        'txtIS0
        '
        resources.ApplyResources(Me.txtIS0, "txtIS0")
        Me.txtIS0.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtIS0.Name = "txtIS0"
        '
        'cmbType3
        '
        Me.cmbType3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbType3, "cmbType3")
        Me.cmbType3.Name = "cmbType3"
        '
        'cmbType2
        '
        Me.cmbType2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbType2, "cmbType2")
        Me.cmbType2.Name = "cmbType2"
        '
        'cmbType1
        '
        Me.cmbType1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbType1, "cmbType1")
        Me.cmbType1.Name = "cmbType1"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'cmbType0
        '
        Me.cmbType0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbType0, "cmbType0")
        Me.cmbType0.Name = "cmbType0"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'cmbFiltro3
        '
        Me.cmbFiltro3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFiltro3, "cmbFiltro3")
        Me.cmbFiltro3.Name = "cmbFiltro3"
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
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'cmbFiltro0
        '
        Me.cmbFiltro0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFiltro0, "cmbFiltro0")
        Me.cmbFiltro0.Name = "cmbFiltro0"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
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
        'gbComunicazione
        '
        Me.gbComunicazione.Controls.Add(Me.txtRitardoComunicazione)
        Me.gbComunicazione.Controls.Add(Me.Label223)
        Me.gbComunicazione.Controls.Add(Me.Label13)
        Me.gbComunicazione.Controls.Add(Me.grpParità)
        Me.gbComunicazione.Controls.Add(Me.Label12)
        Me.gbComunicazione.Controls.Add(Me.cmbBaudRate)
        Me.gbComunicazione.Controls.Add(Me.txtIndirizzoLetto)
        resources.ApplyResources(Me.gbComunicazione, "gbComunicazione")
        Me.gbComunicazione.Name = "gbComunicazione"
        Me.gbComunicazione.TabStop = False
        '
        'txtRitardoComunicazione
        '
        resources.ApplyResources(Me.txtRitardoComunicazione, "txtRitardoComunicazione")
        Me.txtRitardoComunicazione.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtRitardoComunicazione.Name = "txtRitardoComunicazione"
        '
        'Label223
        '
        resources.ApplyResources(Me.Label223, "Label223")
        Me.Label223.Name = "Label223"
        '
        'gbImpostazioni
        '
        Me.gbImpostazioni.Controls.Add(Me.gbIngressi)
        Me.gbImpostazioni.Controls.Add(Me.gbComunicazione)
        resources.ApplyResources(Me.gbImpostazioni, "gbImpostazioni")
        Me.gbImpostazioni.Name = "gbImpostazioni"
        Me.gbImpostazioni.TabStop = False
        '
        'chkJack
        '
        resources.ApplyResources(Me.chkJack, "chkJack")
        Me.chkJack.Name = "chkJack"
        Me.chkJack.UseVisualStyleBackColor = True
        '
        'ctlZ8AI_1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.chkJack)
        Me.Controls.Add(Me.gbImpostazioni)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Name = "ctlZ8AI_1"
        Me.gbIngressi.ResumeLayout(False)
        Me.gbIngressi.PerformLayout()
        CType(Me.txtFSN7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFSN6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFSN5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFSN4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtISN7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtISN6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtISN5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtISN4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFS7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFS6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFS5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFS4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIS7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIS6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIS5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIS4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFSN3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFSN2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFSN1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFSN0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtISN3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtISN2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtISN1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtISN0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFS3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFS2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFS0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIS3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIS2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIS0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpParità.ResumeLayout(False)
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbComunicazione.ResumeLayout(False)
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbImpostazioni.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected WithEvents btnReset As System.Windows.Forms.Button
    Protected WithEvents btnLeggiConfig As System.Windows.Forms.Button
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbFiltro3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFiltro2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFiltro1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbFiltro0 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grpParità As System.Windows.Forms.GroupBox
    Friend WithEvents rbDispari As System.Windows.Forms.RadioButton
    Friend WithEvents rbPari As System.Windows.Forms.RadioButton
    Friend WithEvents rbNessuna As System.Windows.Forms.RadioButton
    Protected WithEvents txtIndirizzoLetto As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbType3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbType2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbType1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbType0 As System.Windows.Forms.ComboBox
    Friend WithEvents gbComunicazione As System.Windows.Forms.GroupBox
    Protected WithEvents txtIS3 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtIS2 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtIS1 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtIS0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFS0 As System.Windows.Forms.Label
    Friend WithEvents lblFS3 As System.Windows.Forms.Label
    Friend WithEvents lblFS2 As System.Windows.Forms.Label
    Friend WithEvents lblFS1 As System.Windows.Forms.Label
    Protected WithEvents txtFS3 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtFS2 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtFS1 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtFS0 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtFSN3 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtFSN2 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtFSN1 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtFSN0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Protected WithEvents txtISN3 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtISN2 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtISN1 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtISN0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents gbImpostazioni As System.Windows.Forms.GroupBox
    Friend WithEvents txtRitardoComunicazione As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label223 As System.Windows.Forms.Label
    Friend WithEvents chkEnabled3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnabled2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnabled1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkEnabled0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnabled7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnabled6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnabled5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnabled4 As System.Windows.Forms.CheckBox
    Protected WithEvents txtFSN7 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtFSN6 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtFSN5 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtFSN4 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtISN7 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtISN6 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtISN5 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtISN4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFS4 As System.Windows.Forms.Label
    Friend WithEvents lblFS7 As System.Windows.Forms.Label
    Friend WithEvents lblFS6 As System.Windows.Forms.Label
    Friend WithEvents lblFS5 As System.Windows.Forms.Label
    Protected WithEvents txtFS7 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtFS6 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtFS5 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtFS4 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtIS7 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtIS6 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtIS5 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtIS4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbType7 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbType6 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbType5 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbType4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmbFiltro7 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFiltro6 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFiltro5 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFiltro4 As System.Windows.Forms.ComboBox
    Friend WithEvents chkJack As System.Windows.Forms.CheckBox

End Class
End Namespace
