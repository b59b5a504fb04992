Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctlImpVarLogGroup
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlImpVarLogGroup))
        Me.gb = New System.Windows.Forms.GroupBox()
        Me.btnVariabileTrigger = New System.Windows.Forms.Button()
        Me.cmbSerapatoreCSV = New System.Windows.Forms.ComboBox()
        Me.cmbSeparatoreDecimale = New System.Windows.Forms.ComboBox()
        Me.txtTriggerMaxSamples = New System.Windows.Forms.NumericUpDown()
        Me.txtTriggerDelay = New System.Windows.Forms.NumericUpDown()
        Me.txtVariabileTrigger = New Landador.Controlli.RegExTextBox2()
        Me.txtPeriodoCampionamento = New System.Windows.Forms.NumericUpDown()
        Me.chkPeriodic = New System.Windows.Forms.CheckBox()
        Me.chkTrigger = New System.Windows.Forms.CheckBox()
        Me.chkTriggerInverted = New System.Windows.Forms.CheckBox()
        Me.lblGruppoIndex = New Landador.Controlli.LabelEx()
        Me.gb.SuspendLayout()
        CType(Me.txtTriggerMaxSamples, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTriggerDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPeriodoCampionamento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gb
        '
        resources.ApplyResources(Me.gb, "gb")
        Me.gb.Controls.Add(Me.btnVariabileTrigger)
        Me.gb.Controls.Add(Me.cmbSerapatoreCSV)
        Me.gb.Controls.Add(Me.cmbSeparatoreDecimale)
        Me.gb.Controls.Add(Me.txtTriggerMaxSamples)
        Me.gb.Controls.Add(Me.txtTriggerDelay)
        Me.gb.Controls.Add(Me.txtVariabileTrigger)
        Me.gb.Controls.Add(Me.txtPeriodoCampionamento)
        Me.gb.Controls.Add(Me.chkPeriodic)
        Me.gb.Controls.Add(Me.chkTrigger)
        Me.gb.Controls.Add(Me.chkTriggerInverted)
        Me.gb.Name = "gb"
        Me.gb.TabStop = False
        '
        'btnVariabileTrigger
        '
        resources.ApplyResources(Me.btnVariabileTrigger, "btnVariabileTrigger")
        Me.btnVariabileTrigger.Name = "btnVariabileTrigger"
        Me.btnVariabileTrigger.UseVisualStyleBackColor = True
        '
        'cmbSerapatoreCSV
        '
        resources.ApplyResources(Me.cmbSerapatoreCSV, "cmbSerapatoreCSV")
        Me.cmbSerapatoreCSV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSerapatoreCSV.FormattingEnabled = True
        Me.cmbSerapatoreCSV.Name = "cmbSerapatoreCSV"
        '
        'cmbSeparatoreDecimale
        '
        resources.ApplyResources(Me.cmbSeparatoreDecimale, "cmbSeparatoreDecimale")
        Me.cmbSeparatoreDecimale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSeparatoreDecimale.FormattingEnabled = True
        Me.cmbSeparatoreDecimale.Name = "cmbSeparatoreDecimale"
        '
        'txtTriggerMaxSamples
        '
        resources.ApplyResources(Me.txtTriggerMaxSamples, "txtTriggerMaxSamples")
        Me.txtTriggerMaxSamples.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtTriggerMaxSamples.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtTriggerMaxSamples.Name = "txtTriggerMaxSamples"
        Me.txtTriggerMaxSamples.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'txtTriggerDelay
        '
        resources.ApplyResources(Me.txtTriggerDelay, "txtTriggerDelay")
        Me.txtTriggerDelay.Maximum = New Decimal(New Integer() {1800, 0, 0, 0})
        Me.txtTriggerDelay.Name = "txtTriggerDelay"
        Me.txtTriggerDelay.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtVariabileTrigger
        '
        resources.ApplyResources(Me.txtVariabileTrigger, "txtVariabileTrigger")
        Me.txtVariabileTrigger.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVariabileTrigger.Name = "txtVariabileTrigger"
        Me.txtVariabileTrigger.Pattern = "^((\w{1,32}))?$"
        Me.txtVariabileTrigger.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.VariableNameStrict
        Me.txtVariabileTrigger.RegExType = Landador.RegularExpressions.RegExp.Patterns.VariableNameStrict
        Me.txtVariabileTrigger.ZeroOrOne = True
        '
        'txtPeriodoCampionamento
        '
        resources.ApplyResources(Me.txtPeriodoCampionamento, "txtPeriodoCampionamento")
        Me.txtPeriodoCampionamento.Maximum = New Decimal(New Integer() {7200, 0, 0, 0})
        Me.txtPeriodoCampionamento.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPeriodoCampionamento.Name = "txtPeriodoCampionamento"
        Me.txtPeriodoCampionamento.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'chkPeriodic
        '
        resources.ApplyResources(Me.chkPeriodic, "chkPeriodic")
        Me.chkPeriodic.Name = "chkPeriodic"
        '
        'chkTrigger
        '
        resources.ApplyResources(Me.chkTrigger, "chkTrigger")
        Me.chkTrigger.Name = "chkTrigger"
        '
        'chkTriggerInverted
        '
        resources.ApplyResources(Me.chkTriggerInverted, "chkTriggerInverted")
        Me.chkTriggerInverted.Name = "chkTriggerInverted"
        '
        'lblGruppoIndex
        '
        resources.ApplyResources(Me.lblGruppoIndex, "lblGruppoIndex")
        Me.lblGruppoIndex.Name = "lblGruppoIndex"
        '
        'ctlImpVarLogGroup
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblGruppoIndex)
        Me.Controls.Add(Me.gb)
        Me.Name = "ctlImpVarLogGroup"
        Me.gb.ResumeLayout(False)
        Me.gb.PerformLayout()
        CType(Me.txtTriggerMaxSamples, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTriggerDelay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPeriodoCampionamento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gb As System.Windows.Forms.GroupBox
    Friend WithEvents chkPeriodic As System.Windows.Forms.CheckBox
    Friend WithEvents chkTrigger As System.Windows.Forms.CheckBox
    Friend WithEvents chkTriggerInverted As System.Windows.Forms.CheckBox
    Friend WithEvents lblGruppoIndex As Landador.Controlli.LabelEx
    Friend WithEvents txtPeriodoCampionamento As NumericUpDown
    Friend WithEvents txtVariabileTrigger As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtTriggerDelay As NumericUpDown
    Friend WithEvents txtTriggerMaxSamples As NumericUpDown
    Friend WithEvents cmbSerapatoreCSV As ComboBox
    Friend WithEvents cmbSeparatoreDecimale As ComboBox
    Friend WithEvents btnVariabileTrigger As Button
End Class
End Namespace
