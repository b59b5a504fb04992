Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlS6001
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlS6001))
        Me.btnLeggiConfig = New System.Windows.Forms.Button()
        Me.btnInviaConfig = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblSensibility = New System.Windows.Forms.Label()
        Me.txtSensibility = New System.Windows.Forms.NumericUpDown()
        Me.lblSensibilityUdm = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtSensibility, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.GroupBox1.Controls.Add(Me.lblSensibility)
        Me.GroupBox1.Controls.Add(Me.txtSensibility)
        Me.GroupBox1.Controls.Add(Me.lblSensibilityUdm)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lblSensibility
        '
        resources.ApplyResources(Me.lblSensibility, "lblSensibility")
        Me.lblSensibility.Name = "lblSensibility"
        '
        'txtSensibility
        '
        resources.ApplyResources(Me.txtSensibility, "txtSensibility")
        Me.txtSensibility.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtSensibility.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSensibility.Name = "txtSensibility"
        Me.txtSensibility.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblSensibilityUdm
        '
        resources.ApplyResources(Me.lblSensibilityUdm, "lblSensibilityUdm")
        Me.lblSensibilityUdm.Name = "lblSensibilityUdm"
        '
        'ctlS6001
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ctlS6001"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.txtSensibility, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Protected WithEvents btnLeggiConfig As System.Windows.Forms.Button
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSensibility As System.Windows.Forms.Label
    Friend WithEvents txtSensibility As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSensibilityUdm As System.Windows.Forms.Label
End Class
End Namespace
