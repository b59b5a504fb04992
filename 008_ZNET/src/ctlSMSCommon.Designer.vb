<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlSMSCommon
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Me.Closing()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlSMSCommon))
        Me.chkEnabled = New System.Windows.Forms.CheckBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtIntervalloRichieste = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtCodice = New Landador.Controlli.RegExTextBox2
        Me.Label10 = New System.Windows.Forms.Label
        Me.chkEnabledStati = New System.Windows.Forms.CheckBox
        Me.chkDebugON = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        CType(Me.txtIntervalloRichieste, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkEnabled
        '
        Me.chkEnabled.AccessibleDescription = Nothing
        Me.chkEnabled.AccessibleName = Nothing
        resources.ApplyResources(Me.chkEnabled, "chkEnabled")
        Me.chkEnabled.BackgroundImage = Nothing
        Me.chkEnabled.Font = Nothing
        Me.chkEnabled.Name = "chkEnabled"
        '
        'Label18
        '
        Me.Label18.AccessibleDescription = Nothing
        Me.Label18.AccessibleName = Nothing
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Font = Nothing
        Me.Label18.Name = "Label18"
        '
        'txtIntervalloRichieste
        '
        Me.txtIntervalloRichieste.AccessibleDescription = Nothing
        Me.txtIntervalloRichieste.AccessibleName = Nothing
        resources.ApplyResources(Me.txtIntervalloRichieste, "txtIntervalloRichieste")
        Me.txtIntervalloRichieste.Font = Nothing
        Me.txtIntervalloRichieste.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtIntervalloRichieste.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.txtIntervalloRichieste.Minimum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.txtIntervalloRichieste.Name = "txtIntervalloRichieste"
        Me.txtIntervalloRichieste.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label12
        '
        Me.Label12.AccessibleDescription = Nothing
        Me.Label12.AccessibleName = Nothing
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Font = Nothing
        Me.Label12.Name = "Label12"
        '
        'txtCodice
        '
        Me.txtCodice.AccessibleDescription = Nothing
        Me.txtCodice.AccessibleName = Nothing
        resources.ApplyResources(Me.txtCodice, "txtCodice")
        Me.txtCodice.BackgroundImage = Nothing
        Me.txtCodice.Font = Nothing
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.Pattern = "^((\w{5})?)$"
        '
        'Label10
        '
        Me.Label10.AccessibleDescription = Nothing
        Me.Label10.AccessibleName = Nothing
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Font = Nothing
        Me.Label10.Name = "Label10"
        '
        'chkEnabledStati
        '
        Me.chkEnabledStati.AccessibleDescription = Nothing
        Me.chkEnabledStati.AccessibleName = Nothing
        resources.ApplyResources(Me.chkEnabledStati, "chkEnabledStati")
        Me.chkEnabledStati.BackgroundImage = Nothing
        Me.chkEnabledStati.Font = Nothing
        Me.chkEnabledStati.Name = "chkEnabledStati"
        '
        'chkDebugON
        '
        Me.chkDebugON.AccessibleDescription = Nothing
        Me.chkDebugON.AccessibleName = Nothing
        resources.ApplyResources(Me.chkDebugON, "chkDebugON")
        Me.chkDebugON.BackgroundImage = Nothing
        Me.chkDebugON.Font = Nothing
        Me.chkDebugON.Name = "chkDebugON"
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.chkDebugON)
        Me.GroupBox1.Controls.Add(Me.txtIntervalloRichieste)
        Me.GroupBox1.Controls.Add(Me.chkEnabledStati)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.chkEnabled)
        Me.GroupBox1.Controls.Add(Me.txtCodice)
        Me.GroupBox1.Font = Nothing
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'ctlSMSCommon
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ctlSMSCommon"
        CType(Me.txtIntervalloRichieste, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtIntervalloRichieste As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCodice As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkEnabledStati As System.Windows.Forms.CheckBox
    Friend WithEvents chkDebugON As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

End Class
