Namespace Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlR_PASS_S
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents gbDigitalIOConfig As System.Windows.Forms.GroupBox

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlR_PASS_S))
        Me.gbDigitalIOConfig = New System.Windows.Forms.GroupBox
        Me.txtSettingOutput4 = New System.Windows.Forms.TextBox
        Me.txtSettingOutput3 = New System.Windows.Forms.TextBox
        Me.txtSettingInput4 = New System.Windows.Forms.TextBox
        Me.txtSettingInput3 = New System.Windows.Forms.TextBox
        Me.lblSettingOutput4 = New System.Windows.Forms.Label
        Me.lblSettingOutput3 = New System.Windows.Forms.Label
        Me.lblSettingInput4 = New System.Windows.Forms.Label
        Me.lblSettingInput3 = New System.Windows.Forms.Label
        Me.cmbSettingOutput2 = New System.Windows.Forms.ComboBox
        Me.lblSettingOutput2 = New System.Windows.Forms.Label
        Me.cmbSettingInput2 = New System.Windows.Forms.ComboBox
        Me.lblSettingInput2 = New System.Windows.Forms.Label
        Me.cmbSettingOutput1 = New System.Windows.Forms.ComboBox
        Me.lblSettingOutput1 = New System.Windows.Forms.Label
        Me.cmbSettingInput1 = New System.Windows.Forms.ComboBox
        Me.lblSettingInput1 = New System.Windows.Forms.Label
        Me.gbSecurityLevel = New System.Windows.Forms.GroupBox
        Me.cmbSettingSicurezza = New System.Windows.Forms.ComboBox
        Me.lblServiceDisabled = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbSettingAnaInput2 = New System.Windows.Forms.ComboBox
        Me.lblSettingAnaInput2 = New System.Windows.Forms.Label
        Me.cmbSettingAnaInput1 = New System.Windows.Forms.ComboBox
        Me.lblSettingAnaInput1 = New System.Windows.Forms.Label
        Me.gbDigitalIOConfig.SuspendLayout()
        Me.gbSecurityLevel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbDigitalIOConfig
        '
        resources.ApplyResources(Me.gbDigitalIOConfig, "gbDigitalIOConfig")
        Me.gbDigitalIOConfig.Controls.Add(Me.txtSettingOutput4)
        Me.gbDigitalIOConfig.Controls.Add(Me.txtSettingOutput3)
        Me.gbDigitalIOConfig.Controls.Add(Me.txtSettingInput4)
        Me.gbDigitalIOConfig.Controls.Add(Me.txtSettingInput3)
        Me.gbDigitalIOConfig.Controls.Add(Me.lblSettingOutput4)
        Me.gbDigitalIOConfig.Controls.Add(Me.lblSettingOutput3)
        Me.gbDigitalIOConfig.Controls.Add(Me.lblSettingInput4)
        Me.gbDigitalIOConfig.Controls.Add(Me.lblSettingInput3)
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
        'txtSettingOutput4
        '
        resources.ApplyResources(Me.txtSettingOutput4, "txtSettingOutput4")
        Me.txtSettingOutput4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSettingOutput4.Name = "txtSettingOutput4"
        Me.txtSettingOutput4.ReadOnly = True
        '
        'txtSettingOutput3
        '
        resources.ApplyResources(Me.txtSettingOutput3, "txtSettingOutput3")
        Me.txtSettingOutput3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSettingOutput3.Name = "txtSettingOutput3"
        Me.txtSettingOutput3.ReadOnly = True
        '
        'txtSettingInput4
        '
        resources.ApplyResources(Me.txtSettingInput4, "txtSettingInput4")
        Me.txtSettingInput4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSettingInput4.Name = "txtSettingInput4"
        Me.txtSettingInput4.ReadOnly = True
        '
        'txtSettingInput3
        '
        resources.ApplyResources(Me.txtSettingInput3, "txtSettingInput3")
        Me.txtSettingInput3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSettingInput3.Name = "txtSettingInput3"
        Me.txtSettingInput3.ReadOnly = True
        '
        'lblSettingOutput4
        '
        resources.ApplyResources(Me.lblSettingOutput4, "lblSettingOutput4")
        Me.lblSettingOutput4.Name = "lblSettingOutput4"
        '
        'lblSettingOutput3
        '
        resources.ApplyResources(Me.lblSettingOutput3, "lblSettingOutput3")
        Me.lblSettingOutput3.Name = "lblSettingOutput3"
        '
        'lblSettingInput4
        '
        resources.ApplyResources(Me.lblSettingInput4, "lblSettingInput4")
        Me.lblSettingInput4.Name = "lblSettingInput4"
        '
        'lblSettingInput3
        '
        resources.ApplyResources(Me.lblSettingInput3, "lblSettingInput3")
        Me.lblSettingInput3.Name = "lblSettingInput3"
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
        'ctlR_PASS_S
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbSecurityLevel)
        Me.Controls.Add(Me.gbDigitalIOConfig)
        Me.Name = "ctlR_PASS_S"
        Me.gbDigitalIOConfig.ResumeLayout(False)
        Me.gbDigitalIOConfig.PerformLayout()
        Me.gbSecurityLevel.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbSettingInput1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSettingInput1 As System.Windows.Forms.Label
    Friend WithEvents cmbSettingOutput1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSettingOutput1 As System.Windows.Forms.Label
    Friend WithEvents cmbSettingOutput2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSettingOutput2 As System.Windows.Forms.Label
    Friend WithEvents cmbSettingInput2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSettingInput2 As System.Windows.Forms.Label
    Friend WithEvents gbSecurityLevel As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSettingSicurezza As System.Windows.Forms.ComboBox
    Friend WithEvents lblServiceDisabled As System.Windows.Forms.Label
    Friend WithEvents lblSettingInput4 As System.Windows.Forms.Label
    Friend WithEvents lblSettingInput3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSettingAnaInput2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSettingAnaInput2 As System.Windows.Forms.Label
    Friend WithEvents cmbSettingAnaInput1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSettingAnaInput1 As System.Windows.Forms.Label
    Friend WithEvents lblSettingOutput4 As System.Windows.Forms.Label
    Friend WithEvents lblSettingOutput3 As System.Windows.Forms.Label
    Friend WithEvents txtSettingOutput4 As System.Windows.Forms.TextBox
    Friend WithEvents txtSettingOutput3 As System.Windows.Forms.TextBox
    Friend WithEvents txtSettingInput4 As System.Windows.Forms.TextBox
    Friend WithEvents txtSettingInput3 As System.Windows.Forms.TextBox

End Class
End Namespace
