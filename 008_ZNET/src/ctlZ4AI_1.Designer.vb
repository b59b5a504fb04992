Imports ZNET.Controlli
Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ4AI_1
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ4AI_1))
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnLeggiConfig = New System.Windows.Forms.Button
        Me.btnInviaConfig = New System.Windows.Forms.Button
        Me.gbIngressi = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmbSampleSpeed = New System.Windows.Forms.ComboBox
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
        Me.chkRitardoRisposta = New System.Windows.Forms.CheckBox
        Me.gbComunicazione = New System.Windows.Forms.GroupBox
        Me.gbImpostazioni = New System.Windows.Forms.GroupBox
        Me.chkJack = New System.Windows.Forms.CheckBox
        Me.gbIngressi.SuspendLayout()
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
        Me.gbIngressi.Controls.Add(Me.Label9)
        Me.gbIngressi.Controls.Add(Me.cmbSampleSpeed)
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
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'cmbSampleSpeed
        '
        Me.cmbSampleSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbSampleSpeed, "cmbSampleSpeed")
        Me.cmbSampleSpeed.Name = "cmbSampleSpeed"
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
        'chkRitardoRisposta
        '
        resources.ApplyResources(Me.chkRitardoRisposta, "chkRitardoRisposta")
        Me.chkRitardoRisposta.Name = "chkRitardoRisposta"
        '
        'gbComunicazione
        '
        Me.gbComunicazione.Controls.Add(Me.Label13)
        Me.gbComunicazione.Controls.Add(Me.grpParità)
        Me.gbComunicazione.Controls.Add(Me.Label12)
        Me.gbComunicazione.Controls.Add(Me.cmbBaudRate)
        Me.gbComunicazione.Controls.Add(Me.txtIndirizzoLetto)
        Me.gbComunicazione.Controls.Add(Me.chkRitardoRisposta)
        resources.ApplyResources(Me.gbComunicazione, "gbComunicazione")
        Me.gbComunicazione.Name = "gbComunicazione"
        Me.gbComunicazione.TabStop = False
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
        'ctlZ4AI_1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.chkJack)
        Me.Controls.Add(Me.gbImpostazioni)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Name = "ctlZ4AI_1"
        Me.gbIngressi.ResumeLayout(False)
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
    Friend WithEvents chkRitardoRisposta As System.Windows.Forms.CheckBox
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
    Friend WithEvents chkJack As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbSampleSpeed As System.Windows.Forms.ComboBox

End Class
End Namespace
