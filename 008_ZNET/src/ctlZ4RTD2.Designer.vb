Imports ZNET.Controlli
Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ4RTD2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ4RTD2))
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnLeggiConfig = New System.Windows.Forms.Button
        Me.btnInviaConfig = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblUdm4b = New System.Windows.Forms.Label
        Me.lblUdm3b = New System.Windows.Forms.Label
        Me.lblUdm2b = New System.Windows.Forms.Label
        Me.lblUdm1b = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtValoreFault4 = New System.Windows.Forms.NumericUpDown
        Me.txtValoreFault3 = New System.Windows.Forms.NumericUpDown
        Me.txtValoreFault2 = New System.Windows.Forms.NumericUpDown
        Me.txtValoreFault1 = New System.Windows.Forms.NumericUpDown
        Me.cmbAzioneFault4 = New System.Windows.Forms.ComboBox
        Me.cmbAzioneFault3 = New System.Windows.Forms.ComboBox
        Me.cmbAzioneFault2 = New System.Windows.Forms.ComboBox
        Me.cmbAzioneFault1 = New System.Windows.Forms.ComboBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cmbTipoDato4 = New System.Windows.Forms.ComboBox
        Me.cmbTipoDato3 = New System.Windows.Forms.ComboBox
        Me.cmbTipoDato2 = New System.Windows.Forms.ComboBox
        Me.cmbTipoDato1 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkCompenzazione3filo4 = New System.Windows.Forms.CheckBox
        Me.chkCompenzazione3filo3 = New System.Windows.Forms.CheckBox
        Me.chkCompenzazione3filo2 = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkCompenzazione3filo1 = New System.Windows.Forms.CheckBox
        Me.cmbFiltro4 = New System.Windows.Forms.ComboBox
        Me.cmbTipoSensore4 = New System.Windows.Forms.ComboBox
        Me.cmbFiltro3 = New System.Windows.Forms.ComboBox
        Me.cmbTipoSensore3 = New System.Windows.Forms.ComboBox
        Me.cmbFiltro2 = New System.Windows.Forms.ComboBox
        Me.cmbFiltro1 = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.cmbReiezione = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbTipoSensore2 = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmbTipoSensore1 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.chkJack = New System.Windows.Forms.CheckBox
        Me.lblCanale = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grpParità.SuspendLayout()
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.txtValoreFault4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtValoreFault3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtValoreFault2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtValoreFault1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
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
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblUdm4b)
        Me.GroupBox2.Controls.Add(Me.lblUdm3b)
        Me.GroupBox2.Controls.Add(Me.lblUdm2b)
        Me.GroupBox2.Controls.Add(Me.lblUdm1b)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.Label45)
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.GroupBox2.Controls.Add(Me.Label47)
        Me.GroupBox2.Controls.Add(Me.txtValoreFault4)
        Me.GroupBox2.Controls.Add(Me.txtValoreFault3)
        Me.GroupBox2.Controls.Add(Me.txtValoreFault2)
        Me.GroupBox2.Controls.Add(Me.txtValoreFault1)
        Me.GroupBox2.Controls.Add(Me.cmbAzioneFault4)
        Me.GroupBox2.Controls.Add(Me.cmbAzioneFault3)
        Me.GroupBox2.Controls.Add(Me.cmbAzioneFault2)
        Me.GroupBox2.Controls.Add(Me.cmbAzioneFault1)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.Label3)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'lblUdm4b
        '
        resources.ApplyResources(Me.lblUdm4b, "lblUdm4b")
        Me.lblUdm4b.Name = "lblUdm4b"
        '
        'lblUdm3b
        '
        resources.ApplyResources(Me.lblUdm3b, "lblUdm3b")
        Me.lblUdm3b.Name = "lblUdm3b"
        '
        'lblUdm2b
        '
        resources.ApplyResources(Me.lblUdm2b, "lblUdm2b")
        Me.lblUdm2b.Name = "lblUdm2b"
        '
        'lblUdm1b
        '
        resources.ApplyResources(Me.lblUdm1b, "lblUdm1b")
        Me.lblUdm1b.Name = "lblUdm1b"
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Name = "Label47"
        '
        'txtValoreFault4
        '
        resources.ApplyResources(Me.txtValoreFault4, "txtValoreFault4")
        Me.txtValoreFault4.Maximum = New Decimal(New Integer() {32768, 0, 0, 0})
        Me.txtValoreFault4.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtValoreFault4.Name = "txtValoreFault4"
        '
        'txtValoreFault3
        '
        resources.ApplyResources(Me.txtValoreFault3, "txtValoreFault3")
        Me.txtValoreFault3.Maximum = New Decimal(New Integer() {32768, 0, 0, 0})
        Me.txtValoreFault3.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtValoreFault3.Name = "txtValoreFault3"
        '
        'txtValoreFault2
        '
        resources.ApplyResources(Me.txtValoreFault2, "txtValoreFault2")
        Me.txtValoreFault2.Maximum = New Decimal(New Integer() {32768, 0, 0, 0})
        Me.txtValoreFault2.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtValoreFault2.Name = "txtValoreFault2"
        '
        'txtValoreFault1
        '
        resources.ApplyResources(Me.txtValoreFault1, "txtValoreFault1")
        Me.txtValoreFault1.Maximum = New Decimal(New Integer() {32768, 0, 0, 0})
        Me.txtValoreFault1.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtValoreFault1.Name = "txtValoreFault1"
        '
        'cmbAzioneFault4
        '
        Me.cmbAzioneFault4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbAzioneFault4, "cmbAzioneFault4")
        Me.cmbAzioneFault4.Name = "cmbAzioneFault4"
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
        'cmbAzioneFault1
        '
        Me.cmbAzioneFault1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbAzioneFault1, "cmbAzioneFault1")
        Me.cmbAzioneFault1.Name = "cmbAzioneFault1"
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmbTipoDato4)
        Me.GroupBox4.Controls.Add(Me.cmbTipoDato3)
        Me.GroupBox4.Controls.Add(Me.cmbTipoDato2)
        Me.GroupBox4.Controls.Add(Me.cmbTipoDato1)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.chkCompenzazione3filo4)
        Me.GroupBox4.Controls.Add(Me.chkCompenzazione3filo3)
        Me.GroupBox4.Controls.Add(Me.chkCompenzazione3filo2)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.chkCompenzazione3filo1)
        Me.GroupBox4.Controls.Add(Me.cmbFiltro4)
        Me.GroupBox4.Controls.Add(Me.cmbTipoSensore4)
        Me.GroupBox4.Controls.Add(Me.cmbFiltro3)
        Me.GroupBox4.Controls.Add(Me.cmbTipoSensore3)
        Me.GroupBox4.Controls.Add(Me.cmbFiltro2)
        Me.GroupBox4.Controls.Add(Me.cmbFiltro1)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.cmbReiezione)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.cmbTipoSensore2)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.cmbTipoSensore1)
        Me.GroupBox4.Controls.Add(Me.Label7)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'cmbTipoDato4
        '
        Me.cmbTipoDato4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDato4, "cmbTipoDato4")
        Me.cmbTipoDato4.Name = "cmbTipoDato4"
        '
        'cmbTipoDato3
        '
        Me.cmbTipoDato3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDato3, "cmbTipoDato3")
        Me.cmbTipoDato3.Name = "cmbTipoDato3"
        '
        'cmbTipoDato2
        '
        Me.cmbTipoDato2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDato2, "cmbTipoDato2")
        Me.cmbTipoDato2.Name = "cmbTipoDato2"
        '
        'cmbTipoDato1
        '
        Me.cmbTipoDato1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDato1, "cmbTipoDato1")
        Me.cmbTipoDato1.Name = "cmbTipoDato1"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'chkCompenzazione3filo4
        '
        resources.ApplyResources(Me.chkCompenzazione3filo4, "chkCompenzazione3filo4")
        Me.chkCompenzazione3filo4.Name = "chkCompenzazione3filo4"
        Me.chkCompenzazione3filo4.UseVisualStyleBackColor = True
        '
        'chkCompenzazione3filo3
        '
        resources.ApplyResources(Me.chkCompenzazione3filo3, "chkCompenzazione3filo3")
        Me.chkCompenzazione3filo3.Name = "chkCompenzazione3filo3"
        Me.chkCompenzazione3filo3.UseVisualStyleBackColor = True
        '
        'chkCompenzazione3filo2
        '
        resources.ApplyResources(Me.chkCompenzazione3filo2, "chkCompenzazione3filo2")
        Me.chkCompenzazione3filo2.Name = "chkCompenzazione3filo2"
        Me.chkCompenzazione3filo2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'chkCompenzazione3filo1
        '
        resources.ApplyResources(Me.chkCompenzazione3filo1, "chkCompenzazione3filo1")
        Me.chkCompenzazione3filo1.Name = "chkCompenzazione3filo1"
        Me.chkCompenzazione3filo1.UseVisualStyleBackColor = True
        '
        'cmbFiltro4
        '
        Me.cmbFiltro4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFiltro4, "cmbFiltro4")
        Me.cmbFiltro4.Name = "cmbFiltro4"
        '
        'cmbTipoSensore4
        '
        Me.cmbTipoSensore4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoSensore4, "cmbTipoSensore4")
        Me.cmbTipoSensore4.Name = "cmbTipoSensore4"
        '
        'cmbFiltro3
        '
        Me.cmbFiltro3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFiltro3, "cmbFiltro3")
        Me.cmbFiltro3.Name = "cmbFiltro3"
        '
        'cmbTipoSensore3
        '
        Me.cmbTipoSensore3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoSensore3, "cmbTipoSensore3")
        Me.cmbTipoSensore3.Name = "cmbTipoSensore3"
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
        'cmbReiezione
        '
        Me.cmbReiezione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbReiezione, "cmbReiezione")
        Me.cmbReiezione.Name = "cmbReiezione"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'cmbTipoSensore2
        '
        Me.cmbTipoSensore2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoSensore2, "cmbTipoSensore2")
        Me.cmbTipoSensore2.Name = "cmbTipoSensore2"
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
        'cmbTipoSensore1
        '
        Me.cmbTipoSensore1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoSensore1, "cmbTipoSensore1")
        Me.cmbTipoSensore1.Name = "cmbTipoSensore1"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'chkJack
        '
        resources.ApplyResources(Me.chkJack, "chkJack")
        Me.chkJack.Name = "chkJack"
        Me.chkJack.UseVisualStyleBackColor = True
        '
        'lblCanale
        '
        resources.ApplyResources(Me.lblCanale, "lblCanale")
        Me.lblCanale.Name = "lblCanale"
        Me.lblCanale.Tag = ""
        '
        'ctlZ4RTD2
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblCanale)
        Me.Controls.Add(Me.chkJack)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ctlZ4RTD2"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.grpParità.ResumeLayout(False)
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.txtValoreFault4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtValoreFault3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtValoreFault2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtValoreFault1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected WithEvents btnReset As System.Windows.Forms.Button
    Protected WithEvents btnLeggiConfig As System.Windows.Forms.Button
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFiltro4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoSensore4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFiltro3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoSensore3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFiltro2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFiltro1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmbReiezione As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoSensore2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoSensore1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoDato4 As System.Windows.Forms.ComboBox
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
    Friend WithEvents chkCompenzazione3filo4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCompenzazione3filo3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCompenzazione3filo2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkCompenzazione3filo1 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbAzioneFault4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAzioneFault3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAzioneFault2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAzioneFault1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Protected WithEvents txtValoreFault4 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtValoreFault3 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtValoreFault2 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtValoreFault1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents lblUdm4b As System.Windows.Forms.Label
    Friend WithEvents lblUdm3b As System.Windows.Forms.Label
    Friend WithEvents lblUdm2b As System.Windows.Forms.Label
    Friend WithEvents lblUdm1b As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbBA As System.Windows.Forms.RadioButton
    Friend WithEvents rbAB As System.Windows.Forms.RadioButton
    Friend WithEvents chkJack As System.Windows.Forms.CheckBox
    Friend WithEvents lblCanale As System.Windows.Forms.Label
End Class
End Namespace
