<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlSMSStati
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Closing()
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlSMSStati))
        Me.CtlStatoSMS1 = New Finestre.ctlStatoSMS
        Me.CtlStatoSMS2 = New Finestre.ctlStatoSMS
        Me.CtlStatoSMS3 = New Finestre.ctlStatoSMS
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtRetrySMS = New System.Windows.Forms.NumericUpDown
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtTimeoutSMSMax = New System.Windows.Forms.NumericUpDown
        Me.txtTimeSeparazione = New System.Windows.Forms.NumericUpDown
        Me.txtTimeoutSMS = New System.Windows.Forms.NumericUpDown
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtCentroServiziSMS = New Landador.Controlli.RegExTextBox2
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtNomeImpianto = New Landador.Controlli.RegExTextBox2
        CType(Me.txtRetrySMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTimeoutSMSMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTimeSeparazione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTimeoutSMS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CtlStatoSMS1
        '
        Me.CtlStatoSMS1.AccessibleDescription = Nothing
        Me.CtlStatoSMS1.AccessibleName = Nothing
        resources.ApplyResources(Me.CtlStatoSMS1, "CtlStatoSMS1")
        Me.CtlStatoSMS1.BackgroundImage = Nothing
        Me.CtlStatoSMS1.Font = Nothing
        Me.CtlStatoSMS1.Name = "CtlStatoSMS1"
        '
        'CtlStatoSMS2
        '
        Me.CtlStatoSMS2.AccessibleDescription = Nothing
        Me.CtlStatoSMS2.AccessibleName = Nothing
        resources.ApplyResources(Me.CtlStatoSMS2, "CtlStatoSMS2")
        Me.CtlStatoSMS2.BackgroundImage = Nothing
        Me.CtlStatoSMS2.Font = Nothing
        Me.CtlStatoSMS2.Name = "CtlStatoSMS2"
        '
        'CtlStatoSMS3
        '
        Me.CtlStatoSMS3.AccessibleDescription = Nothing
        Me.CtlStatoSMS3.AccessibleName = Nothing
        resources.ApplyResources(Me.CtlStatoSMS3, "CtlStatoSMS3")
        Me.CtlStatoSMS3.BackgroundImage = Nothing
        Me.CtlStatoSMS3.Font = Nothing
        Me.CtlStatoSMS3.Name = "CtlStatoSMS3"
        '
        'Label51
        '
        Me.Label51.AccessibleDescription = Nothing
        Me.Label51.AccessibleName = Nothing
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.Font = Nothing
        Me.Label51.Name = "Label51"
        '
        'Label52
        '
        Me.Label52.AccessibleDescription = Nothing
        Me.Label52.AccessibleName = Nothing
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.Font = Nothing
        Me.Label52.Name = "Label52"
        '
        'Label45
        '
        Me.Label45.AccessibleDescription = Nothing
        Me.Label45.AccessibleName = Nothing
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Font = Nothing
        Me.Label45.Name = "Label45"
        '
        'Label46
        '
        Me.Label46.AccessibleDescription = Nothing
        Me.Label46.AccessibleName = Nothing
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Font = Nothing
        Me.Label46.Name = "Label46"
        '
        'Label47
        '
        Me.Label47.AccessibleDescription = Nothing
        Me.Label47.AccessibleName = Nothing
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Font = Nothing
        Me.Label47.Name = "Label47"
        '
        'txtRetrySMS
        '
        Me.txtRetrySMS.AccessibleDescription = Nothing
        Me.txtRetrySMS.AccessibleName = Nothing
        resources.ApplyResources(Me.txtRetrySMS, "txtRetrySMS")
        Me.txtRetrySMS.Font = Nothing
        Me.txtRetrySMS.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.txtRetrySMS.Minimum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.txtRetrySMS.Name = "txtRetrySMS"
        Me.txtRetrySMS.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label48
        '
        Me.Label48.AccessibleDescription = Nothing
        Me.Label48.AccessibleName = Nothing
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Font = Nothing
        Me.Label48.Name = "Label48"
        '
        'txtTimeoutSMSMax
        '
        Me.txtTimeoutSMSMax.AccessibleDescription = Nothing
        Me.txtTimeoutSMSMax.AccessibleName = Nothing
        resources.ApplyResources(Me.txtTimeoutSMSMax, "txtTimeoutSMSMax")
        Me.txtTimeoutSMSMax.Font = Nothing
        Me.txtTimeoutSMSMax.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.txtTimeoutSMSMax.Minimum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.txtTimeoutSMSMax.Name = "txtTimeoutSMSMax"
        Me.txtTimeoutSMSMax.Value = New Decimal(New Integer() {240, 0, 0, 0})
        '
        'txtTimeSeparazione
        '
        Me.txtTimeSeparazione.AccessibleDescription = Nothing
        Me.txtTimeSeparazione.AccessibleName = Nothing
        resources.ApplyResources(Me.txtTimeSeparazione, "txtTimeSeparazione")
        Me.txtTimeSeparazione.Font = Nothing
        Me.txtTimeSeparazione.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.txtTimeSeparazione.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtTimeSeparazione.Name = "txtTimeSeparazione"
        Me.txtTimeSeparazione.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'txtTimeoutSMS
        '
        Me.txtTimeoutSMS.AccessibleDescription = Nothing
        Me.txtTimeoutSMS.AccessibleName = Nothing
        resources.ApplyResources(Me.txtTimeoutSMS, "txtTimeoutSMS")
        Me.txtTimeoutSMS.Font = Nothing
        Me.txtTimeoutSMS.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.txtTimeoutSMS.Minimum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.txtTimeoutSMS.Name = "txtTimeoutSMS"
        Me.txtTimeoutSMS.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'Label49
        '
        Me.Label49.AccessibleDescription = Nothing
        Me.Label49.AccessibleName = Nothing
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.Font = Nothing
        Me.Label49.Name = "Label49"
        '
        'txtCentroServiziSMS
        '
        Me.txtCentroServiziSMS.AccessibleDescription = Nothing
        Me.txtCentroServiziSMS.AccessibleName = Nothing
        resources.ApplyResources(Me.txtCentroServiziSMS, "txtCentroServiziSMS")
        Me.txtCentroServiziSMS.BackgroundImage = Nothing
        Me.txtCentroServiziSMS.Font = Nothing
        Me.txtCentroServiziSMS.Name = "txtCentroServiziSMS"
        Me.txtCentroServiziSMS.Pattern = "^(\+?\d{6,20}|.{0})$"
        '
        'Label50
        '
        Me.Label50.AccessibleDescription = Nothing
        Me.Label50.AccessibleName = Nothing
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.Font = Nothing
        Me.Label50.Name = "Label50"
        '
        'txtNomeImpianto
        '
        Me.txtNomeImpianto.AccessibleDescription = Nothing
        Me.txtNomeImpianto.AccessibleName = Nothing
        resources.ApplyResources(Me.txtNomeImpianto, "txtNomeImpianto")
        Me.txtNomeImpianto.BackgroundImage = Nothing
        Me.txtNomeImpianto.Font = Nothing
        Me.txtNomeImpianto.Name = "txtNomeImpianto"
        Me.txtNomeImpianto.Pattern = "^(.{0,64})$"
        '
        'ctlSMSStati
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.CtlStatoSMS1)
        Me.Controls.Add(Me.CtlStatoSMS2)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.CtlStatoSMS3)
        Me.Controls.Add(Me.txtNomeImpianto)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.txtCentroServiziSMS)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.txtTimeoutSMS)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.txtTimeSeparazione)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.txtTimeoutSMSMax)
        Me.Controls.Add(Me.txtRetrySMS)
        Me.Controls.Add(Me.Label48)
        Me.Name = "ctlSMSStati"
        CType(Me.txtRetrySMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTimeoutSMSMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTimeSeparazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTimeoutSMS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtRetrySMS As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtTimeoutSMSMax As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtTimeSeparazione As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtTimeoutSMS As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtCentroServiziSMS As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtNomeImpianto As Landador.Controlli.RegExTextBox2
    Friend WithEvents CtlStatoSMS1 As Finestre.ctlStatoSMS
    Friend WithEvents CtlStatoSMS2 As Finestre.ctlStatoSMS
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents CtlStatoSMS3 As Finestre.ctlStatoSMS

End Class
