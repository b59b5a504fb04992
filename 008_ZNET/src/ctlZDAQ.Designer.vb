<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZDAQ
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZDAQ))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtZero = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtSpan = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnLeggiConfig = New System.Windows.Forms.Button
        Me.btnInviaConfig = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkRitardoRisposta = New System.Windows.Forms.CheckBox
        Me.chkEstrazioneRadice = New System.Windows.Forms.CheckBox
        Me.lblUdMFS = New System.Windows.Forms.Label
        Me.lblUdMIS = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtFSCALA = New Landador.Controlli.RegExTextBox2
        Me.txtISCALA = New Landador.Controlli.RegExTextBox2
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtFSCAM = New Landador.Controlli.RegExTextBox2
        Me.txtISCAM = New Landador.Controlli.RegExTextBox2
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbFiltro = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbTipoIngresso = New System.Windows.Forms.ComboBox
        Me.chkQuattroFili = New System.Windows.Forms.CheckBox
        Me.chkRotturaSensore = New System.Windows.Forms.CheckBox
        Me.txtIndirizzoLetto = New System.Windows.Forms.NumericUpDown
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.btnReset = New System.Windows.Forms.Button
        Me.GroupBox3.SuspendLayout()
        CType(Me.txtZero, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.AccessibleDescription = Nothing
        Me.GroupBox3.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.BackgroundImage = Nothing
        Me.GroupBox3.Controls.Add(Me.txtZero)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtSpan)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'txtZero
        '
        Me.txtZero.AccessibleDescription = Nothing
        Me.txtZero.AccessibleName = Nothing
        resources.ApplyResources(Me.txtZero, "txtZero")
        Me.txtZero.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.txtZero.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.txtZero.Name = "txtZero"
        Me.txtZero.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AccessibleDescription = Nothing
        Me.Label9.AccessibleName = Nothing
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'txtSpan
        '
        Me.txtSpan.AccessibleDescription = Nothing
        Me.txtSpan.AccessibleName = Nothing
        resources.ApplyResources(Me.txtSpan, "txtSpan")
        Me.txtSpan.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.txtSpan.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.txtSpan.Name = "txtSpan"
        Me.txtSpan.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.AccessibleDescription = Nothing
        Me.Label11.AccessibleName = Nothing
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'btnLeggiConfig
        '
        Me.btnLeggiConfig.AccessibleDescription = Nothing
        Me.btnLeggiConfig.AccessibleName = Nothing
        resources.ApplyResources(Me.btnLeggiConfig, "btnLeggiConfig")
        Me.btnLeggiConfig.BackgroundImage = Nothing
        Me.btnLeggiConfig.Name = "btnLeggiConfig"
        '
        'btnInviaConfig
        '
        Me.btnInviaConfig.AccessibleDescription = Nothing
        Me.btnInviaConfig.AccessibleName = Nothing
        resources.ApplyResources(Me.btnInviaConfig, "btnInviaConfig")
        Me.btnInviaConfig.BackgroundImage = Nothing
        Me.btnInviaConfig.Name = "btnInviaConfig"
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Controls.Add(Me.chkRitardoRisposta)
        Me.GroupBox1.Controls.Add(Me.chkEstrazioneRadice)
        Me.GroupBox1.Controls.Add(Me.lblUdMFS)
        Me.GroupBox1.Controls.Add(Me.lblUdMIS)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtFSCALA)
        Me.GroupBox1.Controls.Add(Me.txtISCALA)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtFSCAM)
        Me.GroupBox1.Controls.Add(Me.txtISCAM)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmbFiltro)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cmbTipoIngresso)
        Me.GroupBox1.Controls.Add(Me.chkQuattroFili)
        Me.GroupBox1.Controls.Add(Me.chkRotturaSensore)
        Me.GroupBox1.Controls.Add(Me.txtIndirizzoLetto)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.cmbBaudRate)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'chkRitardoRisposta
        '
        Me.chkRitardoRisposta.AccessibleDescription = Nothing
        Me.chkRitardoRisposta.AccessibleName = Nothing
        resources.ApplyResources(Me.chkRitardoRisposta, "chkRitardoRisposta")
        Me.chkRitardoRisposta.BackgroundImage = Nothing
        Me.chkRitardoRisposta.Name = "chkRitardoRisposta"
        '
        'chkEstrazioneRadice
        '
        Me.chkEstrazioneRadice.AccessibleDescription = Nothing
        Me.chkEstrazioneRadice.AccessibleName = Nothing
        resources.ApplyResources(Me.chkEstrazioneRadice, "chkEstrazioneRadice")
        Me.chkEstrazioneRadice.BackgroundImage = Nothing
        Me.chkEstrazioneRadice.Name = "chkEstrazioneRadice"
        '
        'lblUdMFS
        '
        Me.lblUdMFS.AccessibleDescription = Nothing
        Me.lblUdMFS.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUdMFS, "lblUdMFS")
        Me.lblUdMFS.Name = "lblUdMFS"
        '
        'lblUdMIS
        '
        Me.lblUdMIS.AccessibleDescription = Nothing
        Me.lblUdMIS.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUdMIS, "lblUdMIS")
        Me.lblUdMIS.Name = "lblUdMIS"
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = Nothing
        Me.Label7.AccessibleName = Nothing
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        Me.Label8.AccessibleDescription = Nothing
        Me.Label8.AccessibleName = Nothing
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'txtFSCALA
        '
        Me.txtFSCALA.AccessibleDescription = Nothing
        Me.txtFSCALA.AccessibleName = Nothing
        resources.ApplyResources(Me.txtFSCALA, "txtFSCALA")
        Me.txtFSCALA.BackgroundImage = Nothing
        Me.txtFSCALA.MaxValue = "32000"
        Me.txtFSCALA.MinValue = "0"
        Me.txtFSCALA.Name = "txtFSCALA"
        Me.txtFSCALA.Pattern = "^(-?[0-9]+)$"
        Me.txtFSCALA.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Inter
        Me.txtFSCALA.RegExType = Landador.RegularExpressions.RegExp.Patterns.Inter
        '
        'txtISCALA
        '
        Me.txtISCALA.AccessibleDescription = Nothing
        Me.txtISCALA.AccessibleName = Nothing
        resources.ApplyResources(Me.txtISCALA, "txtISCALA")
        Me.txtISCALA.BackgroundImage = Nothing
        Me.txtISCALA.MaxValue = "32000"
        Me.txtISCALA.MinValue = "0"
        Me.txtISCALA.Name = "txtISCALA"
        Me.txtISCALA.Pattern = "^(-?[0-9]+)$"
        Me.txtISCALA.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Inter
        Me.txtISCALA.RegExType = Landador.RegularExpressions.RegExp.Patterns.Inter
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = Nothing
        Me.Label6.AccessibleName = Nothing
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'txtFSCAM
        '
        Me.txtFSCAM.AccessibleDescription = Nothing
        Me.txtFSCAM.AccessibleName = Nothing
        resources.ApplyResources(Me.txtFSCAM, "txtFSCAM")
        Me.txtFSCAM.BackgroundImage = Nothing
        Me.txtFSCAM.MaxValue = "32000"
        Me.txtFSCAM.MinValue = "-32000"
        Me.txtFSCAM.Name = "txtFSCAM"
        Me.txtFSCAM.Pattern = "^(-?[0-9]+)$"
        Me.txtFSCAM.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Inter
        Me.txtFSCAM.RegExType = Landador.RegularExpressions.RegExp.Patterns.Inter
        '
        'txtISCAM
        '
        Me.txtISCAM.AccessibleDescription = Nothing
        Me.txtISCAM.AccessibleName = Nothing
        resources.ApplyResources(Me.txtISCAM, "txtISCAM")
        Me.txtISCAM.BackgroundImage = Nothing
        Me.txtISCAM.MaxValue = "32000"
        Me.txtISCAM.MinValue = "-32000"
        Me.txtISCAM.Name = "txtISCAM"
        Me.txtISCAM.Pattern = "^(-?[0-9]+)$"
        Me.txtISCAM.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Inter
        Me.txtISCAM.RegExType = Landador.RegularExpressions.RegExp.Patterns.Inter
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'cmbFiltro
        '
        Me.cmbFiltro.AccessibleDescription = Nothing
        Me.cmbFiltro.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbFiltro, "cmbFiltro")
        Me.cmbFiltro.BackgroundImage = Nothing
        Me.cmbFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltro.Name = "cmbFiltro"
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cmbTipoIngresso
        '
        Me.cmbTipoIngresso.AccessibleDescription = Nothing
        Me.cmbTipoIngresso.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbTipoIngresso, "cmbTipoIngresso")
        Me.cmbTipoIngresso.BackgroundImage = Nothing
        Me.cmbTipoIngresso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoIngresso.Name = "cmbTipoIngresso"
        '
        'chkQuattroFili
        '
        Me.chkQuattroFili.AccessibleDescription = Nothing
        Me.chkQuattroFili.AccessibleName = Nothing
        resources.ApplyResources(Me.chkQuattroFili, "chkQuattroFili")
        Me.chkQuattroFili.BackgroundImage = Nothing
        Me.chkQuattroFili.Name = "chkQuattroFili"
        '
        'chkRotturaSensore
        '
        Me.chkRotturaSensore.AccessibleDescription = Nothing
        Me.chkRotturaSensore.AccessibleName = Nothing
        resources.ApplyResources(Me.chkRotturaSensore, "chkRotturaSensore")
        Me.chkRotturaSensore.BackgroundImage = Nothing
        Me.chkRotturaSensore.Name = "chkRotturaSensore"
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
        'Label13
        '
        Me.Label13.AccessibleDescription = Nothing
        Me.Label13.AccessibleName = Nothing
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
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
        'Label12
        '
        Me.Label12.AccessibleDescription = Nothing
        Me.Label12.AccessibleName = Nothing
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'btnReset
        '
        Me.btnReset.AccessibleDescription = Nothing
        Me.btnReset.AccessibleName = Nothing
        resources.ApplyResources(Me.btnReset, "btnReset")
        Me.btnReset.BackgroundImage = Nothing
        Me.btnReset.Name = "btnReset"
        '
        'ctlZDAQ
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ctlZDAQ"
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.txtZero, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

  End Sub
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
  Friend WithEvents txtZero As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents txtSpan As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Protected WithEvents btnLeggiConfig As System.Windows.Forms.Button
  Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents chkRitardoRisposta As System.Windows.Forms.CheckBox
  Friend WithEvents chkEstrazioneRadice As System.Windows.Forms.CheckBox
  Friend WithEvents lblUdMFS As System.Windows.Forms.Label
  Friend WithEvents lblUdMIS As System.Windows.Forms.Label
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents txtFSCALA As Landador.Controlli.RegExTextBox2
  Friend WithEvents txtISCALA As Landador.Controlli.RegExTextBox2
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents txtFSCAM As Landador.Controlli.RegExTextBox2
  Friend WithEvents txtISCAM As Landador.Controlli.RegExTextBox2
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents cmbFiltro As System.Windows.Forms.ComboBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents cmbTipoIngresso As System.Windows.Forms.ComboBox
  Friend WithEvents chkQuattroFili As System.Windows.Forms.CheckBox
  Friend WithEvents chkRotturaSensore As System.Windows.Forms.CheckBox
  Protected WithEvents txtIndirizzoLetto As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label13 As System.Windows.Forms.Label
  Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Protected WithEvents btnReset As System.Windows.Forms.Button

End Class
