<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ203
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
    'E' possibile modificarla in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ203))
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
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.cmbTipoSegnale = New System.Windows.Forms.ComboBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.cmbUscitaRitrasmessa = New System.Windows.Forms.ComboBox
		Me.Label43 = New System.Windows.Forms.Label
		Me.GroupBox4 = New System.Windows.Forms.GroupBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.txtTA_Ratio = New System.Windows.Forms.NumericUpDown
		Me.chkJack = New System.Windows.Forms.CheckBox
		Me.cmbTA = New System.Windows.Forms.ComboBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.GroupBox1.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.grpParità.SuspendLayout()
		CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox4.SuspendLayout()
		CType(Me.txtTA_Ratio, System.ComponentModel.ISupportInitialize).BeginInit()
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
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.cmbTipoSegnale)
		Me.GroupBox2.Controls.Add(Me.Label3)
		Me.GroupBox2.Controls.Add(Me.cmbUscitaRitrasmessa)
		Me.GroupBox2.Controls.Add(Me.Label43)
		resources.ApplyResources(Me.GroupBox2, "GroupBox2")
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.TabStop = False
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
		'Label4
		'
		resources.ApplyResources(Me.Label4, "Label4")
		Me.Label4.Name = "Label4"
		'
		'ctlZ203
		'
		resources.ApplyResources(Me, "$this")
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.chkJack)
		Me.Controls.Add(Me.btnReset)
		Me.Controls.Add(Me.btnLeggiConfig)
		Me.Controls.Add(Me.btnInviaConfig)
		Me.Controls.Add(Me.GroupBox1)
		Me.Name = "ctlZ203"
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox3.ResumeLayout(False)
		Me.grpParità.ResumeLayout(False)
		CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox4.ResumeLayout(False)
		CType(Me.txtTA_Ratio, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Protected WithEvents btnReset As System.Windows.Forms.Button
    Protected WithEvents btnLeggiConfig As System.Windows.Forms.Button
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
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
    Friend WithEvents cmbTipoSegnale As System.Windows.Forms.ComboBox
    Friend WithEvents cmbUscitaRitrasmessa As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTA_Ratio As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkJack As System.Windows.Forms.CheckBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents cmbTA As System.Windows.Forms.ComboBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
