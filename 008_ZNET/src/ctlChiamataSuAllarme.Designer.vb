<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlChiamataSuAllarme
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlChiamataSuAllarme))
        Me.lblTimeoutCSA2 = New System.Windows.Forms.Label
        Me.lblIndirizzoChiamante = New System.Windows.Forms.Label
        Me.txtIndirizzoChiamante = New Landador.Controlli.RegExTextBox2
        Me.lblTimeoutCSA = New System.Windows.Forms.Label
        Me.txtTimeoutCSA = New System.Windows.Forms.NumericUpDown
        Me.lblPasswordCSA = New System.Windows.Forms.Label
        Me.txtPasswordCSA = New Landador.Controlli.RegExTextBox2
        Me.lblUserCSA = New System.Windows.Forms.Label
        Me.txtUserCSA = New Landador.Controlli.RegExTextBox2
        Me.lblStringaModemCSA = New System.Windows.Forms.Label
        Me.txtStringaModemCSA = New Landador.Controlli.RegExTextBox2
        Me.lblNumTelServer = New System.Windows.Forms.Label
        Me.txtNumTelServer = New Landador.Controlli.RegExTextBox2
        Me.chkCSA = New System.Windows.Forms.CheckBox
        CType(Me.txtTimeoutCSA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTimeoutCSA2
        '
        Me.lblTimeoutCSA2.AccessibleDescription = Nothing
        Me.lblTimeoutCSA2.AccessibleName = Nothing
        resources.ApplyResources(Me.lblTimeoutCSA2, "lblTimeoutCSA2")
        Me.lblTimeoutCSA2.Font = Nothing
        Me.lblTimeoutCSA2.Name = "lblTimeoutCSA2"
        '
        'lblIndirizzoChiamante
        '
        Me.lblIndirizzoChiamante.AccessibleDescription = Nothing
        Me.lblIndirizzoChiamante.AccessibleName = Nothing
        resources.ApplyResources(Me.lblIndirizzoChiamante, "lblIndirizzoChiamante")
        Me.lblIndirizzoChiamante.Font = Nothing
        Me.lblIndirizzoChiamante.Name = "lblIndirizzoChiamante"
        '
        'txtIndirizzoChiamante
        '
        Me.txtIndirizzoChiamante.AccessibleDescription = Nothing
        Me.txtIndirizzoChiamante.AccessibleName = Nothing
        resources.ApplyResources(Me.txtIndirizzoChiamante, "txtIndirizzoChiamante")
        Me.txtIndirizzoChiamante.BackgroundImage = Nothing
        Me.txtIndirizzoChiamante.Font = Nothing
        Me.txtIndirizzoChiamante.Name = "txtIndirizzoChiamante"
        Me.txtIndirizzoChiamante.Pattern = "^(((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-" & _
            "9]|1[0-9][0-9]|[1-9][0-9]|[0-9]))?$"
        '
        'lblTimeoutCSA
        '
        Me.lblTimeoutCSA.AccessibleDescription = Nothing
        Me.lblTimeoutCSA.AccessibleName = Nothing
        resources.ApplyResources(Me.lblTimeoutCSA, "lblTimeoutCSA")
        Me.lblTimeoutCSA.Font = Nothing
        Me.lblTimeoutCSA.Name = "lblTimeoutCSA"
        '
        'txtTimeoutCSA
        '
        Me.txtTimeoutCSA.AccessibleDescription = Nothing
        Me.txtTimeoutCSA.AccessibleName = Nothing
        resources.ApplyResources(Me.txtTimeoutCSA, "txtTimeoutCSA")
        Me.txtTimeoutCSA.Font = Nothing
        Me.txtTimeoutCSA.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.txtTimeoutCSA.Minimum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.txtTimeoutCSA.Name = "txtTimeoutCSA"
        Me.txtTimeoutCSA.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'lblPasswordCSA
        '
        Me.lblPasswordCSA.AccessibleDescription = Nothing
        Me.lblPasswordCSA.AccessibleName = Nothing
        resources.ApplyResources(Me.lblPasswordCSA, "lblPasswordCSA")
        Me.lblPasswordCSA.Font = Nothing
        Me.lblPasswordCSA.Name = "lblPasswordCSA"
        '
        'txtPasswordCSA
        '
        Me.txtPasswordCSA.AccessibleDescription = Nothing
        Me.txtPasswordCSA.AccessibleName = Nothing
        resources.ApplyResources(Me.txtPasswordCSA, "txtPasswordCSA")
        Me.txtPasswordCSA.BackgroundImage = Nothing
        Me.txtPasswordCSA.Font = Nothing
        Me.txtPasswordCSA.Name = "txtPasswordCSA"
        Me.txtPasswordCSA.Pattern = "^(.{0,32})$"
        '
        'lblUserCSA
        '
        Me.lblUserCSA.AccessibleDescription = Nothing
        Me.lblUserCSA.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUserCSA, "lblUserCSA")
        Me.lblUserCSA.Font = Nothing
        Me.lblUserCSA.Name = "lblUserCSA"
        '
        'txtUserCSA
        '
        Me.txtUserCSA.AccessibleDescription = Nothing
        Me.txtUserCSA.AccessibleName = Nothing
        resources.ApplyResources(Me.txtUserCSA, "txtUserCSA")
        Me.txtUserCSA.BackgroundImage = Nothing
        Me.txtUserCSA.Font = Nothing
        Me.txtUserCSA.Name = "txtUserCSA"
        Me.txtUserCSA.Pattern = "^(.{0,32})$"
        '
        'lblStringaModemCSA
        '
        Me.lblStringaModemCSA.AccessibleDescription = Nothing
        Me.lblStringaModemCSA.AccessibleName = Nothing
        resources.ApplyResources(Me.lblStringaModemCSA, "lblStringaModemCSA")
        Me.lblStringaModemCSA.Font = Nothing
        Me.lblStringaModemCSA.Name = "lblStringaModemCSA"
        '
        'txtStringaModemCSA
        '
        Me.txtStringaModemCSA.AccessibleDescription = Nothing
        Me.txtStringaModemCSA.AccessibleName = Nothing
        resources.ApplyResources(Me.txtStringaModemCSA, "txtStringaModemCSA")
        Me.txtStringaModemCSA.BackgroundImage = Nothing
        Me.txtStringaModemCSA.Font = Nothing
        Me.txtStringaModemCSA.Name = "txtStringaModemCSA"
        Me.txtStringaModemCSA.Pattern = "^(.{0,128})$"
        '
        'lblNumTelServer
        '
        Me.lblNumTelServer.AccessibleDescription = Nothing
        Me.lblNumTelServer.AccessibleName = Nothing
        resources.ApplyResources(Me.lblNumTelServer, "lblNumTelServer")
        Me.lblNumTelServer.Font = Nothing
        Me.lblNumTelServer.Name = "lblNumTelServer"
        '
        'txtNumTelServer
        '
        Me.txtNumTelServer.AccessibleDescription = Nothing
        Me.txtNumTelServer.AccessibleName = Nothing
        resources.ApplyResources(Me.txtNumTelServer, "txtNumTelServer")
        Me.txtNumTelServer.BackgroundImage = Nothing
        Me.txtNumTelServer.Font = Nothing
        Me.txtNumTelServer.Name = "txtNumTelServer"
        Me.txtNumTelServer.Pattern = "^(\+?\d{0,20})?$"
        '
        'chkCSA
        '
        Me.chkCSA.AccessibleDescription = Nothing
        Me.chkCSA.AccessibleName = Nothing
        resources.ApplyResources(Me.chkCSA, "chkCSA")
        Me.chkCSA.BackgroundImage = Nothing
        Me.chkCSA.Font = Nothing
        Me.chkCSA.Name = "chkCSA"
        '
        'ctlChiamataSuAllarme
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.lblTimeoutCSA2)
        Me.Controls.Add(Me.lblIndirizzoChiamante)
        Me.Controls.Add(Me.txtIndirizzoChiamante)
        Me.Controls.Add(Me.lblTimeoutCSA)
        Me.Controls.Add(Me.txtTimeoutCSA)
        Me.Controls.Add(Me.lblPasswordCSA)
        Me.Controls.Add(Me.txtPasswordCSA)
        Me.Controls.Add(Me.lblUserCSA)
        Me.Controls.Add(Me.txtUserCSA)
        Me.Controls.Add(Me.lblStringaModemCSA)
        Me.Controls.Add(Me.txtStringaModemCSA)
        Me.Controls.Add(Me.lblNumTelServer)
        Me.Controls.Add(Me.txtNumTelServer)
        Me.Controls.Add(Me.chkCSA)
        Me.Name = "ctlChiamataSuAllarme"
        CType(Me.txtTimeoutCSA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTimeoutCSA2 As System.Windows.Forms.Label
    Friend WithEvents lblIndirizzoChiamante As System.Windows.Forms.Label
    Friend WithEvents txtIndirizzoChiamante As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblTimeoutCSA As System.Windows.Forms.Label
    Friend WithEvents txtTimeoutCSA As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPasswordCSA As System.Windows.Forms.Label
    Friend WithEvents txtPasswordCSA As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblUserCSA As System.Windows.Forms.Label
    Friend WithEvents txtUserCSA As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblStringaModemCSA As System.Windows.Forms.Label
    Friend WithEvents txtStringaModemCSA As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblNumTelServer As System.Windows.Forms.Label
    Friend WithEvents txtNumTelServer As Landador.Controlli.RegExTextBox2
    Friend WithEvents chkCSA As System.Windows.Forms.CheckBox

End Class
