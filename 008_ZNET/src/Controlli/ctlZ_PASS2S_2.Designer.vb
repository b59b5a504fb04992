Namespace Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctlZ_PASS2S_2
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ_PASS2S_2))
        Me.gbDigitalIOConfig = New System.Windows.Forms.GroupBox()
        Me.cmbSettingInOut2 = New System.Windows.Forms.ComboBox()
        Me.lblSettingInOut2 = New System.Windows.Forms.Label()
        Me.cmbSettingInOut1 = New System.Windows.Forms.ComboBox()
        Me.lblSettingInOut1 = New System.Windows.Forms.Label()
        Me.cmbSettingOutput2 = New System.Windows.Forms.ComboBox()
        Me.lblSettingOutput2 = New System.Windows.Forms.Label()
        Me.cmbSettingInput2 = New System.Windows.Forms.ComboBox()
        Me.lblSettingInput2 = New System.Windows.Forms.Label()
        Me.cmbSettingOutput1 = New System.Windows.Forms.ComboBox()
        Me.lblSettingOutput1 = New System.Windows.Forms.Label()
        Me.cmbSettingInput1 = New System.Windows.Forms.ComboBox()
        Me.lblSettingInput1 = New System.Windows.Forms.Label()
        Me.gbSecurityLevel = New System.Windows.Forms.GroupBox()
        Me.cmbSettingSicurezza = New System.Windows.Forms.ComboBox()
        Me.lblServiceDisabled = New System.Windows.Forms.Label()
        Me.gbDigitalIOConfig.SuspendLayout()
        Me.gbSecurityLevel.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbDigitalIOConfig
        '
        resources.ApplyResources(Me.gbDigitalIOConfig, "gbDigitalIOConfig")
        Me.gbDigitalIOConfig.Controls.Add(Me.cmbSettingInOut2)
        Me.gbDigitalIOConfig.Controls.Add(Me.lblSettingInOut2)
        Me.gbDigitalIOConfig.Controls.Add(Me.cmbSettingInOut1)
        Me.gbDigitalIOConfig.Controls.Add(Me.lblSettingInOut1)
        Me.gbDigitalIOConfig.Controls.Add(Me.cmbSettingOutput2)
        Me.gbDigitalIOConfig.Controls.Add(Me.lblSettingOutput2)
        Me.gbDigitalIOConfig.Controls.Add(Me.cmbSettingInput2)
        Me.gbDigitalIOConfig.Controls.Add(Me.lblSettingInput2)
        Me.gbDigitalIOConfig.Controls.Add(Me.cmbSettingOutput1)
        Me.gbDigitalIOConfig.Controls.Add(Me.lblSettingOutput1)
        Me.gbDigitalIOConfig.Controls.Add(Me.cmbSettingInput1)
        Me.gbDigitalIOConfig.Controls.Add(Me.lblSettingInput1)
        Me.gbDigitalIOConfig.Name = "gbDigitalIOConfig"
        Me.gbDigitalIOConfig.TabStop = False
        '
        'cmbSettingInOut2
        '
        resources.ApplyResources(Me.cmbSettingInOut2, "cmbSettingInOut2")
        Me.cmbSettingInOut2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSettingInOut2.Name = "cmbSettingInOut2"
        '
        'lblSettingInOut2
        '
        resources.ApplyResources(Me.lblSettingInOut2, "lblSettingInOut2")
        Me.lblSettingInOut2.Name = "lblSettingInOut2"
        '
        'cmbSettingInOut1
        '
        resources.ApplyResources(Me.cmbSettingInOut1, "cmbSettingInOut1")
        Me.cmbSettingInOut1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSettingInOut1.Name = "cmbSettingInOut1"
        '
        'lblSettingInOut1
        '
        resources.ApplyResources(Me.lblSettingInOut1, "lblSettingInOut1")
        Me.lblSettingInOut1.Name = "lblSettingInOut1"
        '
        'cmbSettingOutput2
        '
        resources.ApplyResources(Me.cmbSettingOutput2, "cmbSettingOutput2")
        Me.cmbSettingOutput2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSettingOutput2.Name = "cmbSettingOutput2"
        '
        'lblSettingOutput2
        '
        resources.ApplyResources(Me.lblSettingOutput2, "lblSettingOutput2")
        Me.lblSettingOutput2.Name = "lblSettingOutput2"
        '
        'cmbSettingInput2
        '
        resources.ApplyResources(Me.cmbSettingInput2, "cmbSettingInput2")
        Me.cmbSettingInput2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSettingInput2.Name = "cmbSettingInput2"
        '
        'lblSettingInput2
        '
        resources.ApplyResources(Me.lblSettingInput2, "lblSettingInput2")
        Me.lblSettingInput2.Name = "lblSettingInput2"
        '
        'cmbSettingOutput1
        '
        resources.ApplyResources(Me.cmbSettingOutput1, "cmbSettingOutput1")
        Me.cmbSettingOutput1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSettingOutput1.Name = "cmbSettingOutput1"
        '
        'lblSettingOutput1
        '
        resources.ApplyResources(Me.lblSettingOutput1, "lblSettingOutput1")
        Me.lblSettingOutput1.Name = "lblSettingOutput1"
        '
        'cmbSettingInput1
        '
        resources.ApplyResources(Me.cmbSettingInput1, "cmbSettingInput1")
        Me.cmbSettingInput1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSettingInput1.Name = "cmbSettingInput1"
        '
        'lblSettingInput1
        '
        resources.ApplyResources(Me.lblSettingInput1, "lblSettingInput1")
        Me.lblSettingInput1.Name = "lblSettingInput1"
        '
        'gbSecurityLevel
        '
        resources.ApplyResources(Me.gbSecurityLevel, "gbSecurityLevel")
        Me.gbSecurityLevel.Controls.Add(Me.cmbSettingSicurezza)
        Me.gbSecurityLevel.Controls.Add(Me.lblServiceDisabled)
        Me.gbSecurityLevel.Name = "gbSecurityLevel"
        Me.gbSecurityLevel.TabStop = False
        '
        'cmbSettingSicurezza
        '
        resources.ApplyResources(Me.cmbSettingSicurezza, "cmbSettingSicurezza")
        Me.cmbSettingSicurezza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSettingSicurezza.Name = "cmbSettingSicurezza"
        '
        'lblServiceDisabled
        '
        resources.ApplyResources(Me.lblServiceDisabled, "lblServiceDisabled")
        Me.lblServiceDisabled.Name = "lblServiceDisabled"
        '
        'ctlZ_PASS2S_2
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.gbSecurityLevel)
        Me.Controls.Add(Me.gbDigitalIOConfig)
        Me.Name = "ctlZ_PASS2S_2"
        Me.gbDigitalIOConfig.ResumeLayout(False)
        Me.gbSecurityLevel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbDigitalIOConfig As GroupBox
    Friend WithEvents cmbSettingInput1 As ComboBox
    Friend WithEvents lblSettingInput1 As Label
    Friend WithEvents cmbSettingOutput1 As ComboBox
    Friend WithEvents lblSettingOutput1 As Label
    Friend WithEvents cmbSettingOutput2 As ComboBox
    Friend WithEvents lblSettingOutput2 As Label
    Friend WithEvents cmbSettingInput2 As ComboBox
    Friend WithEvents lblSettingInput2 As Label
    Friend WithEvents cmbSettingInOut2 As ComboBox
    Friend WithEvents lblSettingInOut2 As Label
    Friend WithEvents cmbSettingInOut1 As ComboBox
    Friend WithEvents lblSettingInOut1 As Label
    Friend WithEvents gbSecurityLevel As GroupBox
    Friend WithEvents cmbSettingSicurezza As ComboBox
    Friend WithEvents lblServiceDisabled As Label
End Class
End Namespace
