Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZDIN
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZDIN))
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnLeggiConfig = New System.Windows.Forms.Button()
        Me.btnInviaConfig = New System.Windows.Forms.Button()
        Me.gbImpostazioni = New System.Windows.Forms.GroupBox()
        Me.chkRitardoRisposta = New System.Windows.Forms.CheckBox()
        Me.grpParity = New System.Windows.Forms.GroupBox()
        Me.rbDispari = New System.Windows.Forms.RadioButton()
        Me.rbPari = New System.Windows.Forms.RadioButton()
        Me.rbNessuna = New System.Windows.Forms.RadioButton()
        Me.txtIndirizzoLetto = New System.Windows.Forms.NumericUpDown()
        Me.lblIndirizzo = New System.Windows.Forms.Label()
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox()
        Me.lblBaudrate = New System.Windows.Forms.Label()
        Me.chkIngressiNegati = New System.Windows.Forms.CheckBox()
        Me.chkLetturaVeloce = New System.Windows.Forms.CheckBox()
        Me.txtFiltro = New System.Windows.Forms.NumericUpDown()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.gbImpostazioni.SuspendLayout()
        Me.grpParity.SuspendLayout()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFiltro, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'gbImpostazioni
        '
        Me.gbImpostazioni.Controls.Add(Me.chkRitardoRisposta)
        Me.gbImpostazioni.Controls.Add(Me.grpParity)
        Me.gbImpostazioni.Controls.Add(Me.txtIndirizzoLetto)
        Me.gbImpostazioni.Controls.Add(Me.lblIndirizzo)
        Me.gbImpostazioni.Controls.Add(Me.cmbBaudRate)
        Me.gbImpostazioni.Controls.Add(Me.lblBaudrate)
        Me.gbImpostazioni.Controls.Add(Me.chkIngressiNegati)
        Me.gbImpostazioni.Controls.Add(Me.chkLetturaVeloce)
        Me.gbImpostazioni.Controls.Add(Me.txtFiltro)
        Me.gbImpostazioni.Controls.Add(Me.lblFilter)
        resources.ApplyResources(Me.gbImpostazioni, "gbImpostazioni")
        Me.gbImpostazioni.Name = "gbImpostazioni"
        Me.gbImpostazioni.TabStop = False
        '
        'chkRitardoRisposta
        '
        resources.ApplyResources(Me.chkRitardoRisposta, "chkRitardoRisposta")
        Me.chkRitardoRisposta.Name = "chkRitardoRisposta"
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
        'txtIndirizzoLetto
        '
        resources.ApplyResources(Me.txtIndirizzoLetto, "txtIndirizzoLetto")
        Me.txtIndirizzoLetto.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtIndirizzoLetto.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzoLetto.Name = "txtIndirizzoLetto"
        Me.txtIndirizzoLetto.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblIndirizzo
        '
        resources.ApplyResources(Me.lblIndirizzo, "lblIndirizzo")
        Me.lblIndirizzo.Name = "lblIndirizzo"
        '
        'cmbBaudRate
        '
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbBaudRate, "cmbBaudRate")
        Me.cmbBaudRate.Name = "cmbBaudRate"
        '
        'lblBaudrate
        '
        resources.ApplyResources(Me.lblBaudrate, "lblBaudrate")
        Me.lblBaudrate.Name = "lblBaudrate"
        '
        'chkIngressiNegati
        '
        resources.ApplyResources(Me.chkIngressiNegati, "chkIngressiNegati")
        Me.chkIngressiNegati.Name = "chkIngressiNegati"
        '
        'chkLetturaVeloce
        '
        resources.ApplyResources(Me.chkLetturaVeloce, "chkLetturaVeloce")
        Me.chkLetturaVeloce.Name = "chkLetturaVeloce"
        '
        'txtFiltro
        '
        resources.ApplyResources(Me.txtFiltro, "txtFiltro")
        Me.txtFiltro.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.txtFiltro.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblFilter
        '
        resources.ApplyResources(Me.lblFilter, "lblFilter")
        Me.lblFilter.Name = "lblFilter"
        '
        'ctlZDIN
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Controls.Add(Me.gbImpostazioni)
        Me.Name = "ctlZDIN"
        Me.gbImpostazioni.ResumeLayout(False)
        Me.grpParity.ResumeLayout(False)
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFiltro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents btnReset As Button
    Protected WithEvents btnLeggiConfig As Button
    Protected WithEvents btnInviaConfig As Button
    Friend WithEvents gbImpostazioni As GroupBox
    Friend WithEvents chkRitardoRisposta As CheckBox
    Friend WithEvents grpParity As GroupBox
    Friend WithEvents rbDispari As System.Windows.Forms.RadioButton
    Friend WithEvents rbPari As System.Windows.Forms.RadioButton
    Friend WithEvents rbNessuna As System.Windows.Forms.RadioButton
    Protected WithEvents txtIndirizzoLetto As NumericUpDown
    Friend WithEvents lblIndirizzo As Label
    Friend WithEvents cmbBaudRate As ComboBox
    Friend WithEvents lblBaudrate As Label
    Friend WithEvents chkIngressiNegati As CheckBox
    Friend WithEvents chkLetturaVeloce As CheckBox
    Friend WithEvents txtFiltro As NumericUpDown
    Friend WithEvents lblFilter As Label
End Class
End Namespace
