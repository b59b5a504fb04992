Imports ZNET.Controlli
Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZC24DI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZC24DI))
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnLeggiConfig = New System.Windows.Forms.Button
        Me.btnInviaConfig = New System.Windows.Forms.Button
        Me.gbIngressi = New System.Windows.Forms.GroupBox
        Me.txtIS7 = New System.Windows.Forms.NumericUpDown
        Me.txtIS6 = New System.Windows.Forms.NumericUpDown
        Me.txtIS5 = New System.Windows.Forms.NumericUpDown
        Me.txtIS4 = New System.Windows.Forms.NumericUpDown
        Me.lblCH7 = New System.Windows.Forms.Label
        Me.lblCH6 = New System.Windows.Forms.Label
        Me.lblCH5 = New System.Windows.Forms.Label
        Me.lblCH4 = New System.Windows.Forms.Label
        Me.txtIS3 = New System.Windows.Forms.NumericUpDown
        Me.txtIS2 = New System.Windows.Forms.NumericUpDown
        Me.txtIS1 = New System.Windows.Forms.NumericUpDown
        Me.txtIS0 = New System.Windows.Forms.NumericUpDown
        Me.lblCH3 = New System.Windows.Forms.Label
        Me.lblCH2 = New System.Windows.Forms.Label
        Me.lblCH1 = New System.Windows.Forms.Label
        Me.lblCH0 = New System.Windows.Forms.Label
        Me.lblFrequency = New System.Windows.Forms.Label
        Me.tbFiltro = New System.Windows.Forms.TrackBar
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbVeloci = New System.Windows.Forms.RadioButton
        Me.rbFiltrati = New System.Windows.Forms.RadioButton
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblHz = New System.Windows.Forms.Label
        Me.chkJack = New System.Windows.Forms.CheckBox
        Me.gbIngressi.SuspendLayout()
        CType(Me.txtIS7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIS6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIS5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIS4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIS3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIS0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFiltro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.grpParità.SuspendLayout()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbComunicazione.SuspendLayout()
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbImpostazioni.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        Me.gbIngressi.Controls.Add(Me.txtIS7)
        Me.gbIngressi.Controls.Add(Me.txtIS6)
        Me.gbIngressi.Controls.Add(Me.txtIS5)
        Me.gbIngressi.Controls.Add(Me.txtIS4)
        Me.gbIngressi.Controls.Add(Me.lblCH7)
        Me.gbIngressi.Controls.Add(Me.lblCH6)
        Me.gbIngressi.Controls.Add(Me.lblCH5)
        Me.gbIngressi.Controls.Add(Me.lblCH4)
        Me.gbIngressi.Controls.Add(Me.txtIS3)
        Me.gbIngressi.Controls.Add(Me.txtIS2)
        Me.gbIngressi.Controls.Add(Me.txtIS1)
        Me.gbIngressi.Controls.Add(Me.txtIS0)
        Me.gbIngressi.Controls.Add(Me.lblCH3)
        Me.gbIngressi.Controls.Add(Me.lblCH2)
        Me.gbIngressi.Controls.Add(Me.lblCH1)
        Me.gbIngressi.Controls.Add(Me.lblCH0)
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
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
        'lblCH7
        '
        resources.ApplyResources(Me.lblCH7, "lblCH7")
        Me.lblCH7.Name = "lblCH7"
        '
        'lblCH6
        '
        resources.ApplyResources(Me.lblCH6, "lblCH6")
        Me.lblCH6.Name = "lblCH6"
        '
        'lblCH5
        '
        resources.ApplyResources(Me.lblCH5, "lblCH5")
        Me.lblCH5.Name = "lblCH5"
        '
        'lblCH4
        '
        resources.ApplyResources(Me.lblCH4, "lblCH4")
        Me.lblCH4.Name = "lblCH4"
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
        'lblCH3
        '
        resources.ApplyResources(Me.lblCH3, "lblCH3")
        Me.lblCH3.Name = "lblCH3"
        '
        'lblCH2
        '
        resources.ApplyResources(Me.lblCH2, "lblCH2")
        Me.lblCH2.Name = "lblCH2"
        '
        'lblCH1
        '
        resources.ApplyResources(Me.lblCH1, "lblCH1")
        Me.lblCH1.Name = "lblCH1"
        '
        'lblCH0
        '
        resources.ApplyResources(Me.lblCH0, "lblCH0")
        Me.lblCH0.Name = "lblCH0"
        '
        'lblFrequency
        '
        Me.lblFrequency.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblFrequency, "lblFrequency")
        Me.lblFrequency.Name = "lblFrequency"
        '
        'tbFiltro
        '
        resources.ApplyResources(Me.tbFiltro, "tbFiltro")
        Me.tbFiltro.Maximum = 255
        Me.tbFiltro.Minimum = 1
        Me.tbFiltro.Name = "tbFiltro"
        Me.tbFiltro.TickFrequency = 15
        Me.tbFiltro.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tbFiltro.Value = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbVeloci)
        Me.GroupBox1.Controls.Add(Me.rbFiltrati)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'rbVeloci
        '
        resources.ApplyResources(Me.rbVeloci, "rbVeloci")
        Me.rbVeloci.Name = "rbVeloci"
        '
        'rbFiltrati
        '
        resources.ApplyResources(Me.rbFiltrati, "rbFiltrati")
        Me.rbFiltrati.Name = "rbFiltrati"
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
        Me.gbImpostazioni.Controls.Add(Me.GroupBox2)
        Me.gbImpostazioni.Controls.Add(Me.gbIngressi)
        Me.gbImpostazioni.Controls.Add(Me.gbComunicazione)
        Me.gbImpostazioni.Controls.Add(Me.GroupBox1)
        resources.ApplyResources(Me.gbImpostazioni, "gbImpostazioni")
        Me.gbImpostazioni.Name = "gbImpostazioni"
        Me.gbImpostazioni.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblHz)
        Me.GroupBox2.Controls.Add(Me.lblFrequency)
        Me.GroupBox2.Controls.Add(Me.tbFiltro)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'lblHz
        '
        resources.ApplyResources(Me.lblHz, "lblHz")
        Me.lblHz.Name = "lblHz"
        '
        'chkJack
        '
        resources.ApplyResources(Me.chkJack, "chkJack")
        Me.chkJack.Name = "chkJack"
        Me.chkJack.UseVisualStyleBackColor = True
        '
        'ctlZC24DI
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.chkJack)
        Me.Controls.Add(Me.gbImpostazioni)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Name = "ctlZC24DI"
        Me.gbIngressi.ResumeLayout(False)
        CType(Me.txtIS7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIS6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIS5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIS4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIS3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIS2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIS0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFiltro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.grpParità.ResumeLayout(False)
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbComunicazione.ResumeLayout(False)
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbImpostazioni.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected WithEvents btnReset As System.Windows.Forms.Button
    Protected WithEvents btnLeggiConfig As System.Windows.Forms.Button
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents lblCH3 As System.Windows.Forms.Label
    Friend WithEvents lblCH2 As System.Windows.Forms.Label
    Friend WithEvents lblCH1 As System.Windows.Forms.Label
    Friend WithEvents lblCH0 As System.Windows.Forms.Label
    Friend WithEvents grpParità As System.Windows.Forms.GroupBox
    Friend WithEvents rbDispari As System.Windows.Forms.RadioButton
    Friend WithEvents rbPari As System.Windows.Forms.RadioButton
    Friend WithEvents rbNessuna As System.Windows.Forms.RadioButton
    Protected WithEvents txtIndirizzoLetto As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents gbComunicazione As System.Windows.Forms.GroupBox
    Protected WithEvents txtIS3 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtIS2 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtIS1 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtIS0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbImpostazioni As System.Windows.Forms.GroupBox
    Friend WithEvents txtRitardoComunicazione As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label223 As System.Windows.Forms.Label
    Protected WithEvents txtIS7 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtIS6 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtIS5 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtIS4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCH7 As System.Windows.Forms.Label
    Friend WithEvents lblCH6 As System.Windows.Forms.Label
    Friend WithEvents lblCH5 As System.Windows.Forms.Label
    Friend WithEvents lblCH4 As System.Windows.Forms.Label
    Friend WithEvents chkJack As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbVeloci As System.Windows.Forms.RadioButton
    Friend WithEvents rbFiltrati As System.Windows.Forms.RadioButton
    Friend WithEvents tbFiltro As System.Windows.Forms.TrackBar
    Friend WithEvents lblFrequency As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblHz As System.Windows.Forms.Label
End Class
End Namespace
