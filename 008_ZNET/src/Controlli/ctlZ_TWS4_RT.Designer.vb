Namespace Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ_TWS4_RT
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
    Friend WithEvents gbDigitalIOConfig As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSettingDigIO1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSettingDigIO1 As System.Windows.Forms.Label
    Friend WithEvents cmbSettingDigIO5 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSettingDigIO5 As System.Windows.Forms.Label
    Friend WithEvents cmbSettingDigIO6 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSettingDigIO6 As System.Windows.Forms.Label
    Friend WithEvents cmbSettingDigIO2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSettingDigIO2 As System.Windows.Forms.Label
    Friend WithEvents gbSecurityLevel As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSettingSicurezza As System.Windows.Forms.ComboBox
    Friend WithEvents lblServiceDisabled As System.Windows.Forms.Label
    Friend WithEvents lblSettingDigIO4 As System.Windows.Forms.Label
    Friend WithEvents lblSettingDigIO3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSettingAnaInput2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSettingAnaInput2 As System.Windows.Forms.Label
    Friend WithEvents cmbSettingAnaInput1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSettingAnaInput1 As System.Windows.Forms.Label
    Friend WithEvents cmbSettingDigIO4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSettingDigIO3 As System.Windows.Forms.ComboBox

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ_TWS4_RT))
        Me.gbDigitalIOConfig = New System.Windows.Forms.GroupBox()
        Me.cmbSettingDigIO4 = New System.Windows.Forms.ComboBox()
        Me.cmbSettingDigIO3 = New System.Windows.Forms.ComboBox()
        Me.lblSettingDigIO4 = New System.Windows.Forms.Label()
        Me.lblSettingDigIO3 = New System.Windows.Forms.Label()
        Me.cmbSettingDigIO6 = New System.Windows.Forms.ComboBox()
        Me.lblSettingDigIO6 = New System.Windows.Forms.Label()
        Me.cmbSettingDigIO2 = New System.Windows.Forms.ComboBox()
        Me.lblSettingDigIO2 = New System.Windows.Forms.Label()
        Me.cmbSettingDigIO5 = New System.Windows.Forms.ComboBox()
        Me.lblSettingDigIO5 = New System.Windows.Forms.Label()
        Me.cmbSettingDigIO1 = New System.Windows.Forms.ComboBox()
        Me.lblSettingDigIO1 = New System.Windows.Forms.Label()
        Me.gbSecurityLevel = New System.Windows.Forms.GroupBox()
        Me.cmbSettingSicurezza = New System.Windows.Forms.ComboBox()
        Me.lblServiceDisabled = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbSettingAnaInput2 = New System.Windows.Forms.ComboBox()
        Me.lblSettingAnaInput2 = New System.Windows.Forms.Label()
        Me.cmbSettingAnaInput1 = New System.Windows.Forms.ComboBox()
        Me.lblSettingAnaInput1 = New System.Windows.Forms.Label()
        Me.gbDigitalIOConfig.SuspendLayout()
        Me.gbSecurityLevel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbDigitalIOConfig
        '
        resources.ApplyResources(Me.gbDigitalIOConfig, "gbDigitalIOConfig")
        Me.gbDigitalIOConfig.Controls.Add(Me.cmbSettingDigIO4)
        Me.gbDigitalIOConfig.Controls.Add(Me.cmbSettingDigIO3)
        Me.gbDigitalIOConfig.Controls.Add(Me.lblSettingDigIO4)
        Me.gbDigitalIOConfig.Controls.Add(Me.lblSettingDigIO3)
        Me.gbDigitalIOConfig.Controls.Add(Me.cmbSettingDigIO6)
        Me.gbDigitalIOConfig.Controls.Add(Me.lblSettingDigIO6)
        Me.gbDigitalIOConfig.Controls.Add(Me.cmbSettingDigIO2)
        Me.gbDigitalIOConfig.Controls.Add(Me.lblSettingDigIO2)
        Me.gbDigitalIOConfig.Controls.Add(Me.cmbSettingDigIO5)
        Me.gbDigitalIOConfig.Controls.Add(Me.lblSettingDigIO5)
        Me.gbDigitalIOConfig.Controls.Add(Me.cmbSettingDigIO1)
        Me.gbDigitalIOConfig.Controls.Add(Me.lblSettingDigIO1)
        Me.gbDigitalIOConfig.Name = "gbDigitalIOConfig"
        Me.gbDigitalIOConfig.TabStop = False
        '
        'cmbSettingDigIO4
        '
        resources.ApplyResources(Me.cmbSettingDigIO4, "cmbSettingDigIO4")
        Me.cmbSettingDigIO4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSettingDigIO4.Name = "cmbSettingDigIO4"
        '
        'cmbSettingDigIO3
        '
        resources.ApplyResources(Me.cmbSettingDigIO3, "cmbSettingDigIO3")
        Me.cmbSettingDigIO3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSettingDigIO3.Name = "cmbSettingDigIO3"
        '
        'lblSettingDigIO4
        '
        resources.ApplyResources(Me.lblSettingDigIO4, "lblSettingDigIO4")
        Me.lblSettingDigIO4.Name = "lblSettingDigIO4"
        '
        'lblSettingDigIO3
        '
        resources.ApplyResources(Me.lblSettingDigIO3, "lblSettingDigIO3")
        Me.lblSettingDigIO3.Name = "lblSettingDigIO3"
        '
        'cmbSettingDigIO6
        '
        resources.ApplyResources(Me.cmbSettingDigIO6, "cmbSettingDigIO6")
        Me.cmbSettingDigIO6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSettingDigIO6.Name = "cmbSettingDigIO6"
        '
        'lblSettingDigIO6
        '
        resources.ApplyResources(Me.lblSettingDigIO6, "lblSettingDigIO6")
        Me.lblSettingDigIO6.Name = "lblSettingDigIO6"
        '
        'cmbSettingDigIO2
        '
        resources.ApplyResources(Me.cmbSettingDigIO2, "cmbSettingDigIO2")
        Me.cmbSettingDigIO2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSettingDigIO2.Name = "cmbSettingDigIO2"
        '
        'lblSettingDigIO2
        '
        resources.ApplyResources(Me.lblSettingDigIO2, "lblSettingDigIO2")
        Me.lblSettingDigIO2.Name = "lblSettingDigIO2"
        '
        'cmbSettingDigIO5
        '
        resources.ApplyResources(Me.cmbSettingDigIO5, "cmbSettingDigIO5")
        Me.cmbSettingDigIO5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSettingDigIO5.Name = "cmbSettingDigIO5"
        '
        'lblSettingDigIO5
        '
        resources.ApplyResources(Me.lblSettingDigIO5, "lblSettingDigIO5")
        Me.lblSettingDigIO5.Name = "lblSettingDigIO5"
        '
        'cmbSettingDigIO1
        '
        resources.ApplyResources(Me.cmbSettingDigIO1, "cmbSettingDigIO1")
        Me.cmbSettingDigIO1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSettingDigIO1.Name = "cmbSettingDigIO1"
        '
        'lblSettingDigIO1
        '
        resources.ApplyResources(Me.lblSettingDigIO1, "lblSettingDigIO1")
        Me.lblSettingDigIO1.Name = "lblSettingDigIO1"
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
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.cmbSettingAnaInput2)
        Me.GroupBox1.Controls.Add(Me.lblSettingAnaInput2)
        Me.GroupBox1.Controls.Add(Me.cmbSettingAnaInput1)
        Me.GroupBox1.Controls.Add(Me.lblSettingAnaInput1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'cmbSettingAnaInput2
        '
        resources.ApplyResources(Me.cmbSettingAnaInput2, "cmbSettingAnaInput2")
        Me.cmbSettingAnaInput2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSettingAnaInput2.Name = "cmbSettingAnaInput2"
        '
        'lblSettingAnaInput2
        '
        resources.ApplyResources(Me.lblSettingAnaInput2, "lblSettingAnaInput2")
        Me.lblSettingAnaInput2.Name = "lblSettingAnaInput2"
        '
        'cmbSettingAnaInput1
        '
        resources.ApplyResources(Me.cmbSettingAnaInput1, "cmbSettingAnaInput1")
        Me.cmbSettingAnaInput1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSettingAnaInput1.Name = "cmbSettingAnaInput1"
        '
        'lblSettingAnaInput1
        '
        resources.ApplyResources(Me.lblSettingAnaInput1, "lblSettingAnaInput1")
        Me.lblSettingAnaInput1.Name = "lblSettingAnaInput1"
        '
        'ctlZ_TWS4_RT
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbSecurityLevel)
        Me.Controls.Add(Me.gbDigitalIOConfig)
        Me.Name = "ctlZ_TWS4_RT"
        Me.gbDigitalIOConfig.ResumeLayout(False)
        Me.gbSecurityLevel.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
