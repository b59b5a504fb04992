Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ203_1
    Inherits UserControl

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ203_1))
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnLeggiConfig = New System.Windows.Forms.Button()
        Me.btnInviaConfig = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtDigRatio = New System.Windows.Forms.NumericUpDown()
        Me.lblDigRatio = New System.Windows.Forms.Label()
        Me.txtEnergyRatio = New System.Windows.Forms.NumericUpDown()
        Me.lblFattoreEnergia = New System.Windows.Forms.Label()
        Me.lblUdmFSU = New System.Windows.Forms.Label()
        Me.lblUdmISU = New System.Windows.Forms.Label()
        Me.txtFSU = New System.Windows.Forms.NumericUpDown()
        Me.txtISU = New System.Windows.Forms.NumericUpDown()
        Me.lblUscita = New System.Windows.Forms.Label()
        Me.lblUdmFSI = New System.Windows.Forms.Label()
        Me.lblFondoScala = New System.Windows.Forms.Label()
        Me.lblInizioScala = New System.Windows.Forms.Label()
        Me.lblUdmISI = New System.Windows.Forms.Label()
        Me.txtFSI = New System.Windows.Forms.NumericUpDown()
        Me.txtISI = New System.Windows.Forms.NumericUpDown()
        Me.lblIngresso = New System.Windows.Forms.Label()
        Me.cmbFrequenzaRete = New System.Windows.Forms.ComboBox()
        Me.lblFrequenzaRete = New System.Windows.Forms.Label()
        Me.cmbTipoSegnale = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbUscitaRitrasmessa = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbTA = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTA_Ratio = New System.Windows.Forms.NumericUpDown()
        Me.chkJack = New System.Windows.Forms.CheckBox()
        Me.gbVersionFW_HW = New System.Windows.Forms.GroupBox()
        Me.lblVerFW = New System.Windows.Forms.Label()
        Me.lblVerHW = New System.Windows.Forms.Label()
        Me.lblVerFWlbl = New System.Windows.Forms.Label()
        Me.lblVerHWlbl = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grpParity.SuspendLayout()
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.txtDigRatio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEnergyRatio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFSU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtISU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFSI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtISI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.txtTA_Ratio, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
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
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtDigRatio)
        Me.GroupBox2.Controls.Add(Me.lblDigRatio)
        Me.GroupBox2.Controls.Add(Me.txtEnergyRatio)
        Me.GroupBox2.Controls.Add(Me.lblFattoreEnergia)
        Me.GroupBox2.Controls.Add(Me.lblUdmFSU)
        Me.GroupBox2.Controls.Add(Me.lblUdmISU)
        Me.GroupBox2.Controls.Add(Me.txtFSU)
        Me.GroupBox2.Controls.Add(Me.txtISU)
        Me.GroupBox2.Controls.Add(Me.lblUscita)
        Me.GroupBox2.Controls.Add(Me.lblUdmFSI)
        Me.GroupBox2.Controls.Add(Me.lblFondoScala)
        Me.GroupBox2.Controls.Add(Me.lblInizioScala)
        Me.GroupBox2.Controls.Add(Me.lblUdmISI)
        Me.GroupBox2.Controls.Add(Me.txtFSI)
        Me.GroupBox2.Controls.Add(Me.txtISI)
        Me.GroupBox2.Controls.Add(Me.lblIngresso)
        Me.GroupBox2.Controls.Add(Me.cmbFrequenzaRete)
        Me.GroupBox2.Controls.Add(Me.lblFrequenzaRete)
        Me.GroupBox2.Controls.Add(Me.cmbTipoSegnale)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.cmbUscitaRitrasmessa)
        Me.GroupBox2.Controls.Add(Me.Label43)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'txtDigRatio
        '
        resources.ApplyResources(Me.txtDigRatio, "txtDigRatio")
        Me.txtDigRatio.Maximum = New Decimal(New Integer() {-1, 0, 0, 0})
        Me.txtDigRatio.Name = "txtDigRatio"
        '
        'lblDigRatio
        '
        resources.ApplyResources(Me.lblDigRatio, "lblDigRatio")
        Me.lblDigRatio.Name = "lblDigRatio"
        '
        'txtEnergyRatio
        '
        Me.txtEnergyRatio.DecimalPlaces = 5
        resources.ApplyResources(Me.txtEnergyRatio, "txtEnergyRatio")
        Me.txtEnergyRatio.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.txtEnergyRatio.Maximum = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.txtEnergyRatio.Name = "txtEnergyRatio"
        '
        'lblFattoreEnergia
        '
        resources.ApplyResources(Me.lblFattoreEnergia, "lblFattoreEnergia")
        Me.lblFattoreEnergia.Name = "lblFattoreEnergia"
        '
        'lblUdmFSU
        '
        resources.ApplyResources(Me.lblUdmFSU, "lblUdmFSU")
        Me.lblUdmFSU.Name = "lblUdmFSU"
        '
        'lblUdmISU
        '
        resources.ApplyResources(Me.lblUdmISU, "lblUdmISU")
        Me.lblUdmISU.Name = "lblUdmISU"
        '
        'txtFSU
        '
        Me.txtFSU.DecimalPlaces = 1
        resources.ApplyResources(Me.txtFSU, "txtFSU")
        Me.txtFSU.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtFSU.Name = "txtFSU"
        Me.txtFSU.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'txtISU
        '
        Me.txtISU.DecimalPlaces = 1
        resources.ApplyResources(Me.txtISU, "txtISU")
        Me.txtISU.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtISU.Name = "txtISU"
        '
        'lblUscita
        '
        resources.ApplyResources(Me.lblUscita, "lblUscita")
        Me.lblUscita.Name = "lblUscita"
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
        Me.txtFSI.DecimalPlaces = 3
        resources.ApplyResources(Me.txtFSI, "txtFSI")
        Me.txtFSI.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.txtFSI.Name = "txtFSI"
        Me.txtFSI.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'txtISI
        '
        Me.txtISI.DecimalPlaces = 3
        resources.ApplyResources(Me.txtISI, "txtISI")
        Me.txtISI.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.txtISI.Name = "txtISI"
        '
        'lblIngresso
        '
        resources.ApplyResources(Me.lblIngresso, "lblIngresso")
        Me.lblIngresso.Name = "lblIngresso"
        '
        'cmbFrequenzaRete
        '
        Me.cmbFrequenzaRete.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFrequenzaRete, "cmbFrequenzaRete")
        Me.cmbFrequenzaRete.Name = "cmbFrequenzaRete"
        '
        'lblFrequenzaRete
        '
        resources.ApplyResources(Me.lblFrequenzaRete, "lblFrequenzaRete")
        Me.lblFrequenzaRete.Name = "lblFrequenzaRete"
        '
        'cmbTipoSegnale
        '
        Me.cmbTipoSegnale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoSegnale, "cmbTipoSegnale")
        Me.cmbTipoSegnale.Name = "cmbTipoSegnale"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cmbUscitaRitrasmessa
        '
        Me.cmbUscitaRitrasmessa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbUscitaRitrasmessa, "cmbUscitaRitrasmessa")
        Me.cmbUscitaRitrasmessa.Name = "cmbUscitaRitrasmessa"
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.cmbTA)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.txtTA_Ratio)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'cmbTA
        '
        Me.cmbTA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTA, "cmbTA")
        Me.cmbTA.Name = "cmbTA"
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
        'txtTA_Ratio
        '
        resources.ApplyResources(Me.txtTA_Ratio, "txtTA_Ratio")
        Me.txtTA_Ratio.Maximum = New Decimal(New Integer() {32500, 0, 0, 0})
        Me.txtTA_Ratio.Name = "txtTA_Ratio"
        Me.txtTA_Ratio.Value = New Decimal(New Integer() {5, 0, 0, 0})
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
        'ctlZ203_1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbVersionFW_HW)
        Me.Controls.Add(Me.chkJack)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ctlZ203_1"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.grpParity.ResumeLayout(False)
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.txtDigRatio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEnergyRatio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFSU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtISU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFSI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtISI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.txtTA_Ratio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbVersionFW_HW.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected WithEvents btnReset As Button
    Protected WithEvents btnLeggiConfig As Button
    Protected WithEvents btnInviaConfig As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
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
    Friend WithEvents cmbTipoSegnale As ComboBox
    Friend WithEvents cmbUscitaRitrasmessa As ComboBox
    Friend WithEvents Label43 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents txtTA_Ratio As NumericUpDown
    Friend WithEvents Label3 As Label
    Friend WithEvents chkJack As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cmbTA As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cmbFrequenzaRete As ComboBox
    Friend WithEvents lblFrequenzaRete As Label
    Friend WithEvents lblUdmFSU As Label
    Friend WithEvents lblUdmISU As Label
    Protected WithEvents txtFSU As NumericUpDown
    Protected WithEvents txtISU As NumericUpDown
    Friend WithEvents lblUscita As Label
    Friend WithEvents lblUdmFSI As Label
    Friend WithEvents lblFondoScala As Label
    Friend WithEvents lblInizioScala As Label
    Friend WithEvents lblUdmISI As Label
    Protected WithEvents txtFSI As NumericUpDown
    Protected WithEvents txtISI As NumericUpDown
    Friend WithEvents lblIngresso As Label
    Protected WithEvents txtEnergyRatio As NumericUpDown
    Friend WithEvents lblFattoreEnergia As Label
    Friend WithEvents lblDigRatio As Label
    Protected WithEvents txtDigRatio As NumericUpDown
    Friend WithEvents gbVersionFW_HW As GroupBox
    Friend WithEvents lblVerFW As Label
    Friend WithEvents lblVerHW As Label
    Friend WithEvents lblVerFWlbl As Label
    Friend WithEvents lblVerHWlbl As Label
End Class
End Namespace
