Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ10DIN_HW2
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
  'Non modificarla tramite l'editor del codice.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ10DIN_HW2))
    Me.btnReset = New System.Windows.Forms.Button()
    Me.btnLeggiConfig = New System.Windows.Forms.Button()
    Me.btnInviaConfig = New System.Windows.Forms.Button()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.lbCutFrequency = New System.Windows.Forms.Label()
    Me.txtCutFrequency = New System.Windows.Forms.TextBox()
    Me.cmbTotIng9_10 = New System.Windows.Forms.ComboBox()
    Me.Label18 = New System.Windows.Forms.Label()
    Me.chkIngressiNegati = New System.Windows.Forms.CheckBox()
    Me.chkConteggioIndietro = New System.Windows.Forms.CheckBox()
    Me.txtFiltro = New System.Windows.Forms.NumericUpDown()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.chkRitardoRisposta = New System.Windows.Forms.CheckBox()
    Me.txtIndirizzoLetto = New System.Windows.Forms.NumericUpDown()
    Me.cmbBaudRate = New System.Windows.Forms.ComboBox()
    Me.gbComunicazione = New System.Windows.Forms.GroupBox()
    Me.grpParity = New System.Windows.Forms.GroupBox()
    Me.rbDispari = New System.Windows.Forms.RadioButton()
    Me.rbPari = New System.Windows.Forms.RadioButton()
    Me.rbNessuna = New System.Windows.Forms.RadioButton()
    Me.Label13 = New System.Windows.Forms.Label()
    Me.Label12 = New System.Windows.Forms.Label()
    Me.gbVersionFW_HW = New System.Windows.Forms.GroupBox()
    Me.lblVerFW = New System.Windows.Forms.Label()
    Me.lblVerHW = New System.Windows.Forms.Label()
    Me.lblVerFWlbl = New System.Windows.Forms.Label()
    Me.lblVerHWlbl = New System.Windows.Forms.Label()
    Me.GroupBox1.SuspendLayout
    CType(Me.txtFiltro,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.txtIndirizzoLetto,System.ComponentModel.ISupportInitialize).BeginInit
    Me.gbComunicazione.SuspendLayout
    Me.grpParity.SuspendLayout
    Me.gbVersionFW_HW.SuspendLayout
    Me.SuspendLayout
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
    Me.GroupBox1.Controls.Add(Me.lbCutFrequency)
    Me.GroupBox1.Controls.Add(Me.txtCutFrequency)
    Me.GroupBox1.Controls.Add(Me.cmbTotIng9_10)
    Me.GroupBox1.Controls.Add(Me.Label18)
    Me.GroupBox1.Controls.Add(Me.chkIngressiNegati)
    Me.GroupBox1.Controls.Add(Me.chkConteggioIndietro)
    Me.GroupBox1.Controls.Add(Me.txtFiltro)
    Me.GroupBox1.Controls.Add(Me.Label11)
    resources.ApplyResources(Me.GroupBox1, "GroupBox1")
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.TabStop = false
    '
    'lbCutFrequency
    '
    resources.ApplyResources(Me.lbCutFrequency, "lbCutFrequency")
    Me.lbCutFrequency.Name = "lbCutFrequency"
    '
    'txtCutFrequency
    '
    resources.ApplyResources(Me.txtCutFrequency, "txtCutFrequency")
    Me.txtCutFrequency.Name = "txtCutFrequency"
    Me.txtCutFrequency.ReadOnly = true
    '
    'cmbTotIng9_10
    '
    Me.cmbTotIng9_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    resources.ApplyResources(Me.cmbTotIng9_10, "cmbTotIng9_10")
    Me.cmbTotIng9_10.Name = "cmbTotIng9_10"
    '
    'Label18
    '
    resources.ApplyResources(Me.Label18, "Label18")
    Me.Label18.Name = "Label18"
    '
    'chkIngressiNegati
    '
    resources.ApplyResources(Me.chkIngressiNegati, "chkIngressiNegati")
    Me.chkIngressiNegati.Name = "chkIngressiNegati"
    '
    'chkConteggioIndietro
    '
    resources.ApplyResources(Me.chkConteggioIndietro, "chkConteggioIndietro")
    Me.chkConteggioIndietro.Name = "chkConteggioIndietro"
    '
    'txtFiltro
    '
    resources.ApplyResources(Me.txtFiltro, "txtFiltro")
    Me.txtFiltro.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
    Me.txtFiltro.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    Me.txtFiltro.Name = "txtFiltro"
    Me.txtFiltro.Value = New Decimal(New Integer() {1, 0, 0, 0})
    '
    'Label11
    '
    resources.ApplyResources(Me.Label11, "Label11")
    Me.Label11.Name = "Label11"
    '
    'chkRitardoRisposta
    '
    resources.ApplyResources(Me.chkRitardoRisposta, "chkRitardoRisposta")
    Me.chkRitardoRisposta.Name = "chkRitardoRisposta"
    '
    'txtIndirizzoLetto
    '
    resources.ApplyResources(Me.txtIndirizzoLetto, "txtIndirizzoLetto")
    Me.txtIndirizzoLetto.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
    Me.txtIndirizzoLetto.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    Me.txtIndirizzoLetto.Name = "txtIndirizzoLetto"
    Me.txtIndirizzoLetto.Value = New Decimal(New Integer() {1, 0, 0, 0})
    '
    'cmbBaudRate
    '
    Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    resources.ApplyResources(Me.cmbBaudRate, "cmbBaudRate")
    Me.cmbBaudRate.Name = "cmbBaudRate"
    '
    'gbComunicazione
    '
    Me.gbComunicazione.Controls.Add(Me.grpParity)
    Me.gbComunicazione.Controls.Add(Me.Label13)
    Me.gbComunicazione.Controls.Add(Me.Label12)
    Me.gbComunicazione.Controls.Add(Me.chkRitardoRisposta)
    Me.gbComunicazione.Controls.Add(Me.cmbBaudRate)
    Me.gbComunicazione.Controls.Add(Me.txtIndirizzoLetto)
    resources.ApplyResources(Me.gbComunicazione, "gbComunicazione")
    Me.gbComunicazione.Name = "gbComunicazione"
    Me.gbComunicazione.TabStop = false
    '
    'grpParity
    '
    Me.grpParity.Controls.Add(Me.rbDispari)
    Me.grpParity.Controls.Add(Me.rbPari)
    Me.grpParity.Controls.Add(Me.rbNessuna)
    resources.ApplyResources(Me.grpParity, "grpParity")
    Me.grpParity.Name = "grpParity"
    Me.grpParity.TabStop = false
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
    'Label13
    '
    resources.ApplyResources(Me.Label13, "Label13")
    Me.Label13.Name = "Label13"
    '
    'Label12
    '
    resources.ApplyResources(Me.Label12, "Label12")
    Me.Label12.Name = "Label12"
    '
    'gbVersionFW_HW
    '
    Me.gbVersionFW_HW.Controls.Add(Me.lblVerFW)
    Me.gbVersionFW_HW.Controls.Add(Me.lblVerHW)
    Me.gbVersionFW_HW.Controls.Add(Me.lblVerFWlbl)
    Me.gbVersionFW_HW.Controls.Add(Me.lblVerHWlbl)
    resources.ApplyResources(Me.gbVersionFW_HW, "gbVersionFW_HW")
    Me.gbVersionFW_HW.Name = "gbVersionFW_HW"
    Me.gbVersionFW_HW.TabStop = false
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
    'ctlZ10DIN_HW2
    '
    resources.ApplyResources(Me, "$this")
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.gbVersionFW_HW)
    Me.Controls.Add(Me.gbComunicazione)
    Me.Controls.Add(Me.btnReset)
    Me.Controls.Add(Me.btnLeggiConfig)
    Me.Controls.Add(Me.btnInviaConfig)
    Me.Controls.Add(Me.GroupBox1)
    Me.Name = "ctlZ10DIN_HW2"
    Me.GroupBox1.ResumeLayout(false)
    Me.GroupBox1.PerformLayout
    CType(Me.txtFiltro,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.txtIndirizzoLetto,System.ComponentModel.ISupportInitialize).EndInit
    Me.gbComunicazione.ResumeLayout(false)
    Me.grpParity.ResumeLayout(false)
    Me.gbVersionFW_HW.ResumeLayout(false)
    Me.ResumeLayout(false)

End Sub
  Protected WithEvents btnReset As System.Windows.Forms.Button
  Protected WithEvents btnLeggiConfig As System.Windows.Forms.Button
  Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents cmbTotIng9_10 As System.Windows.Forms.ComboBox
  Friend WithEvents Label18 As System.Windows.Forms.Label
  Friend WithEvents chkRitardoRisposta As System.Windows.Forms.CheckBox
  Friend WithEvents chkConteggioIndietro As System.Windows.Forms.CheckBox
  Protected WithEvents txtIndirizzoLetto As System.Windows.Forms.NumericUpDown
  Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
  Friend WithEvents chkIngressiNegati As System.Windows.Forms.CheckBox
  Friend WithEvents txtFiltro As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents gbComunicazione As System.Windows.Forms.GroupBox
  Friend WithEvents Label13 As System.Windows.Forms.Label
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents grpParity As System.Windows.Forms.GroupBox
  Friend WithEvents rbDispari As System.Windows.Forms.RadioButton
  Friend WithEvents rbPari As System.Windows.Forms.RadioButton
  Friend WithEvents rbNessuna As System.Windows.Forms.RadioButton
  Friend WithEvents gbVersionFW_HW As System.Windows.Forms.GroupBox
  Friend WithEvents lblVerFW As System.Windows.Forms.Label
  Friend WithEvents lblVerHW As System.Windows.Forms.Label
  Friend WithEvents lblVerFWlbl As System.Windows.Forms.Label
  Friend WithEvents lblVerHWlbl As System.Windows.Forms.Label
  Friend WithEvents lbCutFrequency As System.Windows.Forms.Label
  Friend WithEvents txtCutFrequency As System.Windows.Forms.TextBox
End Class
End Namespace
