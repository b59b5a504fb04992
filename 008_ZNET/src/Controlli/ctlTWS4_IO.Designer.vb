Namespace Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlTWS4_IO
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlTWS4_IO))
        Me.gbDigitalIOConfig = New System.Windows.Forms.GroupBox
        Me.cmbSettingInOut2 = New System.Windows.Forms.ComboBox
        Me.lblSettingInOut2 = New System.Windows.Forms.Label
        Me.cmbSettingInOut1 = New System.Windows.Forms.ComboBox
        Me.lblSettingInOut1 = New System.Windows.Forms.Label
        Me.cmbSettingOutput2 = New System.Windows.Forms.ComboBox
        Me.lblSettingOutput2 = New System.Windows.Forms.Label
        Me.cmbSettingOutput1 = New System.Windows.Forms.ComboBox
        Me.lblSettingOutput1 = New System.Windows.Forms.Label
        Me.gbSecurityLevel = New System.Windows.Forms.GroupBox
        Me.cmbSettingSicurezza = New System.Windows.Forms.ComboBox
        Me.lblServiceDisabled = New System.Windows.Forms.Label
        Me.gbDigitalIOConfig.SuspendLayout()
        Me.gbSecurityLevel.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbDigitalIOConfig
        '
        Me.gbDigitalIOConfig.Controls.Add(Me.cmbSettingInOut2)
        Me.gbDigitalIOConfig.Controls.Add(Me.lblSettingInOut2)
        Me.gbDigitalIOConfig.Controls.Add(Me.cmbSettingInOut1)
        Me.gbDigitalIOConfig.Controls.Add(Me.lblSettingInOut1)
        Me.gbDigitalIOConfig.Controls.Add(Me.cmbSettingOutput2)
        Me.gbDigitalIOConfig.Controls.Add(Me.lblSettingOutput2)
        Me.gbDigitalIOConfig.Controls.Add(Me.cmbSettingOutput1)
        Me.gbDigitalIOConfig.Controls.Add(Me.lblSettingOutput1)
        resources.ApplyResources(Me.gbDigitalIOConfig, "gbDigitalIOConfig")
        Me.gbDigitalIOConfig.Name = "gbDigitalIOConfig"
        Me.gbDigitalIOConfig.TabStop = False
        '
        'cmbSettingInOut2
        '
        Me.cmbSettingInOut2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbSettingInOut2, "cmbSettingInOut2")
        Me.cmbSettingInOut2.Name = "cmbSettingInOut2"
        '
        'lblSettingInOut2
        '
        resources.ApplyResources(Me.lblSettingInOut2, "lblSettingInOut2")
        Me.lblSettingInOut2.Name = "lblSettingInOut2"
        '
        'cmbSettingInOut1
        '
        Me.cmbSettingInOut1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbSettingInOut1, "cmbSettingInOut1")
        Me.cmbSettingInOut1.Name = "cmbSettingInOut1"
        '
        'lblSettingInOut1
        '
        resources.ApplyResources(Me.lblSettingInOut1, "lblSettingInOut1")
        Me.lblSettingInOut1.Name = "lblSettingInOut1"
        '
        'cmbSettingOutput2
        '
        Me.cmbSettingOutput2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbSettingOutput2, "cmbSettingOutput2")
        Me.cmbSettingOutput2.Name = "cmbSettingOutput2"
        '
        'lblSettingOutput2
        '
        resources.ApplyResources(Me.lblSettingOutput2, "lblSettingOutput2")
        Me.lblSettingOutput2.Name = "lblSettingOutput2"
        '
        'cmbSettingOutput1
        '
        Me.cmbSettingOutput1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbSettingOutput1, "cmbSettingOutput1")
        Me.cmbSettingOutput1.Name = "cmbSettingOutput1"
        '
        'lblSettingOutput1
        '
        resources.ApplyResources(Me.lblSettingOutput1, "lblSettingOutput1")
        Me.lblSettingOutput1.Name = "lblSettingOutput1"
        '
        'gbSecurityLevel
        '
        Me.gbSecurityLevel.Controls.Add(Me.cmbSettingSicurezza)
        Me.gbSecurityLevel.Controls.Add(Me.lblServiceDisabled)
        resources.ApplyResources(Me.gbSecurityLevel, "gbSecurityLevel")
        Me.gbSecurityLevel.Name = "gbSecurityLevel"
        Me.gbSecurityLevel.TabStop = False
        '
        'cmbSettingSicurezza
        '
        Me.cmbSettingSicurezza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbSettingSicurezza, "cmbSettingSicurezza")
        Me.cmbSettingSicurezza.Name = "cmbSettingSicurezza"
        '
        'lblServiceDisabled
        '
        resources.ApplyResources(Me.lblServiceDisabled, "lblServiceDisabled")
        Me.lblServiceDisabled.Name = "lblServiceDisabled"
        '
        'ctlTWS4_IO
        '
        Me.Controls.Add(Me.gbSecurityLevel)
        Me.Controls.Add(Me.gbDigitalIOConfig)
        Me.Name = "ctlTWS4_IO"
        resources.ApplyResources(Me, "$this")
        Me.gbDigitalIOConfig.ResumeLayout(False)
        Me.gbSecurityLevel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbDigitalIOConfig As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSettingOutput1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSettingOutput1 As System.Windows.Forms.Label
    Friend WithEvents cmbSettingOutput2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSettingOutput2 As System.Windows.Forms.Label
    Friend WithEvents cmbSettingInOut2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSettingInOut2 As System.Windows.Forms.Label
    Friend WithEvents cmbSettingInOut1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSettingInOut1 As System.Windows.Forms.Label
    Friend WithEvents gbSecurityLevel As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSettingSicurezza As System.Windows.Forms.ComboBox
    Friend WithEvents lblServiceDisabled As System.Windows.Forms.Label


End Class
End Namespace
