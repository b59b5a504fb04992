<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ204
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ204))
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnLeggiConfig = New System.Windows.Forms.Button
        Me.btnInviaConfig = New System.Windows.Forms.Button
        Me.gbImpostazioni = New System.Windows.Forms.GroupBox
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
        Me.gb = New System.Windows.Forms.GroupBox
        Me.lblUdmFSUVoltage = New System.Windows.Forms.Label
        Me.lblUdmISUVoltage = New System.Windows.Forms.Label
        Me.txtFSUVoltage = New System.Windows.Forms.NumericUpDown
        Me.txtISUVoltage = New System.Windows.Forms.NumericUpDown
        Me.lblUscitaVoltage = New System.Windows.Forms.Label
        Me.lblUdmFSUCurrent = New System.Windows.Forms.Label
        Me.lblUdmISUCurrent = New System.Windows.Forms.Label
        Me.txtFSUCurrent = New System.Windows.Forms.NumericUpDown
        Me.cmbOutSet = New System.Windows.Forms.ComboBox
        Me.lblOutSet = New System.Windows.Forms.Label
        Me.cmbInputScale = New System.Windows.Forms.ComboBox
        Me.txtISUCurrent = New System.Windows.Forms.NumericUpDown
        Me.lblInputScale = New System.Windows.Forms.Label
        Me.lblUscitaCurrent = New System.Windows.Forms.Label
        Me.lblUdmFSI = New System.Windows.Forms.Label
        Me.lblFondoScala = New System.Windows.Forms.Label
        Me.lblInizioScala = New System.Windows.Forms.Label
        Me.lblUdmISI = New System.Windows.Forms.Label
        Me.txtFSI = New System.Windows.Forms.NumericUpDown
        Me.txtISI = New System.Windows.Forms.NumericUpDown
        Me.lblIngresso = New System.Windows.Forms.Label
        Me.chkJack = New System.Windows.Forms.CheckBox
        Me.gbImpostazioni.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grpParità.SuspendLayout()
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb.SuspendLayout()
        CType(Me.txtFSUVoltage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtISUVoltage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFSUCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtISUCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFSI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtISI, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.gbImpostazioni.Controls.Add(Me.GroupBox3)
        Me.gbImpostazioni.Controls.Add(Me.gb)
        Me.gbImpostazioni.Name = "gbImpostazioni"
        Me.gbImpostazioni.TabStop = False
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.grpParità)
        Me.GroupBox3.Controls.Add(Me.txtRitardoComunicazione)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txtIndirizzoLetto)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.cmbBaudRate)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'grpParità
        '
        resources.ApplyResources(Me.grpParità, "grpParità")
        Me.grpParità.Controls.Add(Me.rbDispari)
        Me.grpParità.Controls.Add(Me.rbPari)
        Me.grpParità.Controls.Add(Me.rbNessuna)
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
        Me.txtRitardoComunicazione.Maximum = New Decimal(New Integer() {65000, 0, 0, 0})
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
        resources.ApplyResources(Me.cmbBaudRate, "cmbBaudRate")
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRate.Name = "cmbBaudRate"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'gb
        '
        resources.ApplyResources(Me.gb, "gb")
        Me.gb.Controls.Add(Me.lblUdmFSUVoltage)
        Me.gb.Controls.Add(Me.lblUdmISUVoltage)
        Me.gb.Controls.Add(Me.txtFSUVoltage)
        Me.gb.Controls.Add(Me.txtISUVoltage)
        Me.gb.Controls.Add(Me.lblUscitaVoltage)
        Me.gb.Controls.Add(Me.lblUdmFSUCurrent)
        Me.gb.Controls.Add(Me.lblUdmISUCurrent)
        Me.gb.Controls.Add(Me.txtFSUCurrent)
        Me.gb.Controls.Add(Me.cmbOutSet)
        Me.gb.Controls.Add(Me.lblOutSet)
        Me.gb.Controls.Add(Me.cmbInputScale)
        Me.gb.Controls.Add(Me.txtISUCurrent)
        Me.gb.Controls.Add(Me.lblInputScale)
        Me.gb.Controls.Add(Me.lblUscitaCurrent)
        Me.gb.Controls.Add(Me.lblUdmFSI)
        Me.gb.Controls.Add(Me.lblFondoScala)
        Me.gb.Controls.Add(Me.lblInizioScala)
        Me.gb.Controls.Add(Me.lblUdmISI)
        Me.gb.Controls.Add(Me.txtFSI)
        Me.gb.Controls.Add(Me.txtISI)
        Me.gb.Controls.Add(Me.lblIngresso)
        Me.gb.Name = "gb"
        Me.gb.TabStop = False
        '
        'lblUdmFSUVoltage
        '
        resources.ApplyResources(Me.lblUdmFSUVoltage, "lblUdmFSUVoltage")
        Me.lblUdmFSUVoltage.Name = "lblUdmFSUVoltage"
        '
        'lblUdmISUVoltage
        '
        resources.ApplyResources(Me.lblUdmISUVoltage, "lblUdmISUVoltage")
        Me.lblUdmISUVoltage.Name = "lblUdmISUVoltage"
        '
        'txtFSUVoltage
        '
        resources.ApplyResources(Me.txtFSUVoltage, "txtFSUVoltage")
        Me.txtFSUVoltage.DecimalPlaces = 3
        Me.txtFSUVoltage.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtFSUVoltage.Name = "txtFSUVoltage"
        Me.txtFSUVoltage.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'txtISUVoltage
        '
        resources.ApplyResources(Me.txtISUVoltage, "txtISUVoltage")
        Me.txtISUVoltage.DecimalPlaces = 3
        Me.txtISUVoltage.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtISUVoltage.Name = "txtISUVoltage"
        '
        'lblUscitaVoltage
        '
        resources.ApplyResources(Me.lblUscitaVoltage, "lblUscitaVoltage")
        Me.lblUscitaVoltage.Name = "lblUscitaVoltage"
        '
        'lblUdmFSUCurrent
        '
        resources.ApplyResources(Me.lblUdmFSUCurrent, "lblUdmFSUCurrent")
        Me.lblUdmFSUCurrent.Name = "lblUdmFSUCurrent"
        '
        'lblUdmISUCurrent
        '
        resources.ApplyResources(Me.lblUdmISUCurrent, "lblUdmISUCurrent")
        Me.lblUdmISUCurrent.Name = "lblUdmISUCurrent"
        '
        'txtFSUCurrent
        '
        resources.ApplyResources(Me.txtFSUCurrent, "txtFSUCurrent")
        Me.txtFSUCurrent.DecimalPlaces = 3
        Me.txtFSUCurrent.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.txtFSUCurrent.Name = "txtFSUCurrent"
        Me.txtFSUCurrent.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'cmbOutSet
        '
        resources.ApplyResources(Me.cmbOutSet, "cmbOutSet")
        Me.cmbOutSet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOutSet.Name = "cmbOutSet"
        '
        'lblOutSet
        '
        resources.ApplyResources(Me.lblOutSet, "lblOutSet")
        Me.lblOutSet.Name = "lblOutSet"
        '
        'cmbInputScale
        '
        resources.ApplyResources(Me.cmbInputScale, "cmbInputScale")
        Me.cmbInputScale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInputScale.Name = "cmbInputScale"
        '
        'txtISUCurrent
        '
        resources.ApplyResources(Me.txtISUCurrent, "txtISUCurrent")
        Me.txtISUCurrent.DecimalPlaces = 3
        Me.txtISUCurrent.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.txtISUCurrent.Name = "txtISUCurrent"
        Me.txtISUCurrent.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'lblInputScale
        '
        resources.ApplyResources(Me.lblInputScale, "lblInputScale")
        Me.lblInputScale.Name = "lblInputScale"
        '
        'lblUscitaCurrent
        '
        resources.ApplyResources(Me.lblUscitaCurrent, "lblUscitaCurrent")
        Me.lblUscitaCurrent.Name = "lblUscitaCurrent"
        '
        'lblUdmFSI
        '
        resources.ApplyResources(Me.lblUdmFSI, "lblUdmFSI")
        Me.lblUdmFSI.Name = "lblUdmFSI"
        '
        'lblFondoScala
        '
        resources.ApplyResources(Me.lblFondoScala, "lblFondoScala")
        Me.lblFondoScala.Name = "lblFondoScala"
        '
        'lblInizioScala
        '
        resources.ApplyResources(Me.lblInizioScala, "lblInizioScala")
        Me.lblInizioScala.Name = "lblInizioScala"
        '
        'lblUdmISI
        '
        resources.ApplyResources(Me.lblUdmISI, "lblUdmISI")
        Me.lblUdmISI.Name = "lblUdmISI"
        '
        'txtFSI
        '
        resources.ApplyResources(Me.txtFSI, "txtFSI")
        Me.txtFSI.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.txtFSI.Name = "txtFSI"
        Me.txtFSI.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'txtISI
        '
        resources.ApplyResources(Me.txtISI, "txtISI")
        Me.txtISI.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.txtISI.Name = "txtISI"
        '
        'lblIngresso
        '
        resources.ApplyResources(Me.lblIngresso, "lblIngresso")
        Me.lblIngresso.Name = "lblIngresso"
        '
        'chkJack
        '
        resources.ApplyResources(Me.chkJack, "chkJack")
        Me.chkJack.Name = "chkJack"
        Me.chkJack.UseVisualStyleBackColor = True
        '
        'ctlZ204
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.chkJack)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Controls.Add(Me.gbImpostazioni)
        Me.Name = "ctlZ204"
        Me.gbImpostazioni.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.grpParità.ResumeLayout(False)
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb.ResumeLayout(False)
        CType(Me.txtFSUVoltage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtISUVoltage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFSUCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtISUCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFSI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtISI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected WithEvents btnReset As System.Windows.Forms.Button
    Protected WithEvents btnLeggiConfig As System.Windows.Forms.Button
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents gbImpostazioni As System.Windows.Forms.GroupBox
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
    Friend WithEvents cmbOutSet As System.Windows.Forms.ComboBox
    Friend WithEvents gb As System.Windows.Forms.GroupBox
    Friend WithEvents lblOutSet As System.Windows.Forms.Label
    Friend WithEvents chkJack As System.Windows.Forms.CheckBox
    Friend WithEvents cmbInputScale As System.Windows.Forms.ComboBox
    Friend WithEvents lblInputScale As System.Windows.Forms.Label
    Friend WithEvents lblUdmFSUCurrent As System.Windows.Forms.Label
    Friend WithEvents lblUdmISUCurrent As System.Windows.Forms.Label
    Protected WithEvents txtFSUCurrent As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtISUCurrent As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUscitaCurrent As System.Windows.Forms.Label
    Friend WithEvents lblUdmFSI As System.Windows.Forms.Label
    Friend WithEvents lblFondoScala As System.Windows.Forms.Label
    Friend WithEvents lblInizioScala As System.Windows.Forms.Label
    Friend WithEvents lblUdmISI As System.Windows.Forms.Label
    Protected WithEvents txtFSI As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtISI As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblIngresso As System.Windows.Forms.Label
    Friend WithEvents lblUdmFSUVoltage As System.Windows.Forms.Label
    Friend WithEvents lblUdmISUVoltage As System.Windows.Forms.Label
    Protected WithEvents txtFSUVoltage As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtISUVoltage As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUscitaVoltage As System.Windows.Forms.Label
End Class
