Imports ZNET.Controlli
Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ10DIN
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ10DIN))
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnLeggiConfig = New System.Windows.Forms.Button
        Me.btnInviaConfig = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbTotIng9_10 = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbIngresso2 = New System.Windows.Forms.ComboBox
        Me.cmbTipoMisura2 = New System.Windows.Forms.ComboBox
        Me.cmbIngresso1 = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmbTipoMisura1 = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.chkAutoAzzeramento = New System.Windows.Forms.CheckBox
        Me.chkRitardoRisposta = New System.Windows.Forms.CheckBox
        Me.chkConteggioIndietro = New System.Windows.Forms.CheckBox
        Me.txtIndirizzoLetto = New System.Windows.Forms.NumericUpDown
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox
        Me.chkIngressiNegati = New System.Windows.Forms.CheckBox
        Me.txtFiltro = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.gbComunicazione = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.grpParità = New System.Windows.Forms.GroupBox
        Me.rbDispari = New System.Windows.Forms.RadioButton
        Me.rbPari = New System.Windows.Forms.RadioButton
        Me.rbNessuna = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFiltro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbComunicazione.SuspendLayout()
        Me.grpParità.SuspendLayout()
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
        Me.GroupBox1.Controls.Add(Me.cmbTotIng9_10)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.cmbIngresso2)
        Me.GroupBox1.Controls.Add(Me.chkIngressiNegati)
        Me.GroupBox1.Controls.Add(Me.chkConteggioIndietro)
        Me.GroupBox1.Controls.Add(Me.cmbTipoMisura2)
        Me.GroupBox1.Controls.Add(Me.chkAutoAzzeramento)
        Me.GroupBox1.Controls.Add(Me.cmbIngresso1)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.cmbTipoMisura1)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtFiltro)
        Me.GroupBox1.Controls.Add(Me.Label11)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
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
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'cmbIngresso2
        '
        Me.cmbIngresso2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbIngresso2, "cmbIngresso2")
        Me.cmbIngresso2.Name = "cmbIngresso2"
        '
        'cmbTipoMisura2
        '
        Me.cmbTipoMisura2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoMisura2, "cmbTipoMisura2")
        Me.cmbTipoMisura2.Name = "cmbTipoMisura2"
        '
        'cmbIngresso1
        '
        Me.cmbIngresso1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbIngresso1, "cmbIngresso1")
        Me.cmbIngresso1.Name = "cmbIngresso1"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'cmbTipoMisura1
        '
        Me.cmbTipoMisura1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoMisura1, "cmbTipoMisura1")
        Me.cmbTipoMisura1.Name = "cmbTipoMisura1"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'chkAutoAzzeramento
        '
        resources.ApplyResources(Me.chkAutoAzzeramento, "chkAutoAzzeramento")
        Me.chkAutoAzzeramento.Name = "chkAutoAzzeramento"
        '
        'chkRitardoRisposta
        '
        resources.ApplyResources(Me.chkRitardoRisposta, "chkRitardoRisposta")
        Me.chkRitardoRisposta.Name = "chkRitardoRisposta"
        '
        'chkConteggioIndietro
        '
        resources.ApplyResources(Me.chkConteggioIndietro, "chkConteggioIndietro")
        Me.chkConteggioIndietro.Name = "chkConteggioIndietro"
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
        'chkIngressiNegati
        '
        resources.ApplyResources(Me.chkIngressiNegati, "chkIngressiNegati")
        Me.chkIngressiNegati.Name = "chkIngressiNegati"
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
        'gbComunicazione
        '
        Me.gbComunicazione.Controls.Add(Me.grpParità)
        Me.gbComunicazione.Controls.Add(Me.Label13)
        Me.gbComunicazione.Controls.Add(Me.Label12)
        Me.gbComunicazione.Controls.Add(Me.chkRitardoRisposta)
        Me.gbComunicazione.Controls.Add(Me.cmbBaudRate)
        Me.gbComunicazione.Controls.Add(Me.txtIndirizzoLetto)
        resources.ApplyResources(Me.gbComunicazione, "gbComunicazione")
        Me.gbComunicazione.Name = "gbComunicazione"
        Me.gbComunicazione.TabStop = False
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
        'ctlZ10DIN
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbComunicazione)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ctlZ10DIN"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFiltro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbComunicazione.ResumeLayout(False)
        Me.grpParità.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents btnReset As System.Windows.Forms.Button
    Protected WithEvents btnLeggiConfig As System.Windows.Forms.Button
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbTotIng9_10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbIngresso2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoMisura2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbIngresso1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoMisura1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkAutoAzzeramento As System.Windows.Forms.CheckBox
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
    Friend WithEvents grpParità As System.Windows.Forms.GroupBox
    Friend WithEvents rbDispari As System.Windows.Forms.RadioButton
    Friend WithEvents rbPari As System.Windows.Forms.RadioButton
    Friend WithEvents rbNessuna As System.Windows.Forms.RadioButton


End Class
End Namespace
