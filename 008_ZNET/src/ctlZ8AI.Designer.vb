<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ8AI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ8AI))
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnLeggiConfig = New System.Windows.Forms.Button
        Me.btnInviaConfig = New System.Windows.Forms.Button
        Me.gbSettings = New System.Windows.Forms.GroupBox
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.CtlZ8AI1 = New ZNET.ctlZ8AI_CH
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.CtlZ8AI2 = New ZNET.ctlZ8AI_CH
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.CtlZ8AI3 = New ZNET.ctlZ8AI_CH
        Me.TabPage44 = New System.Windows.Forms.TabPage
        Me.CtlZ8AI4 = New ZNET.ctlZ8AI_CH
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.CtlZ8AI5 = New ZNET.ctlZ8AI_CH
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.CtlZ8AI6 = New ZNET.ctlZ8AI_CH
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.CtlZ8AI7 = New ZNET.ctlZ8AI_CH
        Me.TabPage88 = New System.Windows.Forms.TabPage
        Me.CtlZ8AI8 = New ZNET.ctlZ8AI_CH
        Me.txtRitardoComunicazione = New System.Windows.Forms.NumericUpDown
        Me.Label223 = New System.Windows.Forms.Label
        Me.txtIndirizzoLetto = New System.Windows.Forms.NumericUpDown
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.chkJack = New System.Windows.Forms.CheckBox
        Me.gbSettings.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage44.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage88.SuspendLayout()
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnReset
        '
        Me.btnReset.AccessibleDescription = Nothing
        Me.btnReset.AccessibleName = Nothing
        resources.ApplyResources(Me.btnReset, "btnReset")
        Me.btnReset.BackgroundImage = Nothing
        Me.btnReset.Name = "btnReset"
        '
        'btnLeggiConfig
        '
        Me.btnLeggiConfig.AccessibleDescription = Nothing
        Me.btnLeggiConfig.AccessibleName = Nothing
        resources.ApplyResources(Me.btnLeggiConfig, "btnLeggiConfig")
        Me.btnLeggiConfig.BackgroundImage = Nothing
        Me.btnLeggiConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnLeggiConfig.Name = "btnLeggiConfig"
        '
        'btnInviaConfig
        '
        Me.btnInviaConfig.AccessibleDescription = Nothing
        Me.btnInviaConfig.AccessibleName = Nothing
        resources.ApplyResources(Me.btnInviaConfig, "btnInviaConfig")
        Me.btnInviaConfig.BackgroundImage = Nothing
        Me.btnInviaConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnInviaConfig.Name = "btnInviaConfig"
        '
        'gbSettings
        '
        Me.gbSettings.AccessibleDescription = Nothing
        Me.gbSettings.AccessibleName = Nothing
        resources.ApplyResources(Me.gbSettings, "gbSettings")
        Me.gbSettings.BackgroundImage = Nothing
        Me.gbSettings.Controls.Add(Me.TabControl)
        Me.gbSettings.Controls.Add(Me.txtRitardoComunicazione)
        Me.gbSettings.Controls.Add(Me.Label223)
        Me.gbSettings.Controls.Add(Me.txtIndirizzoLetto)
        Me.gbSettings.Controls.Add(Me.Label13)
        Me.gbSettings.Controls.Add(Me.cmbBaudRate)
        Me.gbSettings.Controls.Add(Me.Label12)
        Me.gbSettings.Name = "gbSettings"
        Me.gbSettings.TabStop = False
        '
        'TabControl
        '
        Me.TabControl.AccessibleDescription = Nothing
        Me.TabControl.AccessibleName = Nothing
        resources.ApplyResources(Me.TabControl, "TabControl")
        Me.TabControl.BackgroundImage = Nothing
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage44)
        Me.TabControl.Controls.Add(Me.TabPage5)
        Me.TabControl.Controls.Add(Me.TabPage6)
        Me.TabControl.Controls.Add(Me.TabPage7)
        Me.TabControl.Controls.Add(Me.TabPage88)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AccessibleDescription = Nothing
        Me.TabPage1.AccessibleName = Nothing
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.BackgroundImage = Nothing
        Me.TabPage1.Controls.Add(Me.CtlZ8AI1)
        Me.TabPage1.Font = Nothing
        Me.TabPage1.Name = "TabPage1"
        '
        'CtlZ8AI1
        '
        Me.CtlZ8AI1.AccessibleDescription = Nothing
        Me.CtlZ8AI1.AccessibleName = Nothing
        resources.ApplyResources(Me.CtlZ8AI1, "CtlZ8AI1")
        Me.CtlZ8AI1.BackgroundImage = Nothing
        Me.CtlZ8AI1.Name = "CtlZ8AI1"
        '
        'TabPage2
        '
        Me.TabPage2.AccessibleDescription = Nothing
        Me.TabPage2.AccessibleName = Nothing
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.BackgroundImage = Nothing
        Me.TabPage2.Controls.Add(Me.CtlZ8AI2)
        Me.TabPage2.Font = Nothing
        Me.TabPage2.Name = "TabPage2"
        '
        'CtlZ8AI2
        '
        Me.CtlZ8AI2.AccessibleDescription = Nothing
        Me.CtlZ8AI2.AccessibleName = Nothing
        resources.ApplyResources(Me.CtlZ8AI2, "CtlZ8AI2")
        Me.CtlZ8AI2.BackgroundImage = Nothing
        Me.CtlZ8AI2.Name = "CtlZ8AI2"
        '
        'TabPage3
        '
        Me.TabPage3.AccessibleDescription = Nothing
        Me.TabPage3.AccessibleName = Nothing
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.BackgroundImage = Nothing
        Me.TabPage3.Controls.Add(Me.CtlZ8AI3)
        Me.TabPage3.Font = Nothing
        Me.TabPage3.Name = "TabPage3"
        '
        'CtlZ8AI3
        '
        Me.CtlZ8AI3.AccessibleDescription = Nothing
        Me.CtlZ8AI3.AccessibleName = Nothing
        resources.ApplyResources(Me.CtlZ8AI3, "CtlZ8AI3")
        Me.CtlZ8AI3.BackgroundImage = Nothing
        Me.CtlZ8AI3.Name = "CtlZ8AI3"
        '
        'TabPage44
        '
        Me.TabPage44.AccessibleDescription = Nothing
        Me.TabPage44.AccessibleName = Nothing
        resources.ApplyResources(Me.TabPage44, "TabPage44")
        Me.TabPage44.BackgroundImage = Nothing
        Me.TabPage44.Controls.Add(Me.CtlZ8AI4)
        Me.TabPage44.Font = Nothing
        Me.TabPage44.Name = "TabPage44"
        '
        'CtlZ8AI4
        '
        Me.CtlZ8AI4.AccessibleDescription = Nothing
        Me.CtlZ8AI4.AccessibleName = Nothing
        resources.ApplyResources(Me.CtlZ8AI4, "CtlZ8AI4")
        Me.CtlZ8AI4.BackgroundImage = Nothing
        Me.CtlZ8AI4.Name = "CtlZ8AI4"
        '
        'TabPage5
        '
        Me.TabPage5.AccessibleDescription = Nothing
        Me.TabPage5.AccessibleName = Nothing
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.BackgroundImage = Nothing
        Me.TabPage5.Controls.Add(Me.CtlZ8AI5)
        Me.TabPage5.Font = Nothing
        Me.TabPage5.Name = "TabPage5"
        '
        'CtlZ8AI5
        '
        Me.CtlZ8AI5.AccessibleDescription = Nothing
        Me.CtlZ8AI5.AccessibleName = Nothing
        resources.ApplyResources(Me.CtlZ8AI5, "CtlZ8AI5")
        Me.CtlZ8AI5.BackgroundImage = Nothing
        Me.CtlZ8AI5.Name = "CtlZ8AI5"
        '
        'TabPage6
        '
        Me.TabPage6.AccessibleDescription = Nothing
        Me.TabPage6.AccessibleName = Nothing
        resources.ApplyResources(Me.TabPage6, "TabPage6")
        Me.TabPage6.BackgroundImage = Nothing
        Me.TabPage6.Controls.Add(Me.CtlZ8AI6)
        Me.TabPage6.Font = Nothing
        Me.TabPage6.Name = "TabPage6"
        '
        'CtlZ8AI6
        '
        Me.CtlZ8AI6.AccessibleDescription = Nothing
        Me.CtlZ8AI6.AccessibleName = Nothing
        resources.ApplyResources(Me.CtlZ8AI6, "CtlZ8AI6")
        Me.CtlZ8AI6.BackgroundImage = Nothing
        Me.CtlZ8AI6.Name = "CtlZ8AI6"
        '
        'TabPage7
        '
        Me.TabPage7.AccessibleDescription = Nothing
        Me.TabPage7.AccessibleName = Nothing
        resources.ApplyResources(Me.TabPage7, "TabPage7")
        Me.TabPage7.BackgroundImage = Nothing
        Me.TabPage7.Controls.Add(Me.CtlZ8AI7)
        Me.TabPage7.Font = Nothing
        Me.TabPage7.Name = "TabPage7"
        '
        'CtlZ8AI7
        '
        Me.CtlZ8AI7.AccessibleDescription = Nothing
        Me.CtlZ8AI7.AccessibleName = Nothing
        resources.ApplyResources(Me.CtlZ8AI7, "CtlZ8AI7")
        Me.CtlZ8AI7.BackgroundImage = Nothing
        Me.CtlZ8AI7.Name = "CtlZ8AI7"
        '
        'TabPage88
        '
        Me.TabPage88.AccessibleDescription = Nothing
        Me.TabPage88.AccessibleName = Nothing
        resources.ApplyResources(Me.TabPage88, "TabPage88")
        Me.TabPage88.BackgroundImage = Nothing
        Me.TabPage88.Controls.Add(Me.CtlZ8AI8)
        Me.TabPage88.Font = Nothing
        Me.TabPage88.Name = "TabPage88"
        '
        'CtlZ8AI8
        '
        Me.CtlZ8AI8.AccessibleDescription = Nothing
        Me.CtlZ8AI8.AccessibleName = Nothing
        resources.ApplyResources(Me.CtlZ8AI8, "CtlZ8AI8")
        Me.CtlZ8AI8.BackgroundImage = Nothing
        Me.CtlZ8AI8.Name = "CtlZ8AI8"
        '
        'txtRitardoComunicazione
        '
        Me.txtRitardoComunicazione.AccessibleDescription = Nothing
        Me.txtRitardoComunicazione.AccessibleName = Nothing
        resources.ApplyResources(Me.txtRitardoComunicazione, "txtRitardoComunicazione")
        Me.txtRitardoComunicazione.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtRitardoComunicazione.Name = "txtRitardoComunicazione"
        '
        'Label223
        '
        Me.Label223.AccessibleDescription = Nothing
        Me.Label223.AccessibleName = Nothing
        resources.ApplyResources(Me.Label223, "Label223")
        Me.Label223.Name = "Label223"
        '
        'txtIndirizzoLetto
        '
        Me.txtIndirizzoLetto.AccessibleDescription = Nothing
        Me.txtIndirizzoLetto.AccessibleName = Nothing
        resources.ApplyResources(Me.txtIndirizzoLetto, "txtIndirizzoLetto")
        Me.txtIndirizzoLetto.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtIndirizzoLetto.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzoLetto.Name = "txtIndirizzoLetto"
        Me.txtIndirizzoLetto.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AccessibleDescription = Nothing
        Me.Label13.AccessibleName = Nothing
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'cmbBaudRate
        '
        Me.cmbBaudRate.AccessibleDescription = Nothing
        Me.cmbBaudRate.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbBaudRate, "cmbBaudRate")
        Me.cmbBaudRate.BackgroundImage = Nothing
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRate.Name = "cmbBaudRate"
        '
        'Label12
        '
        Me.Label12.AccessibleDescription = Nothing
        Me.Label12.AccessibleName = Nothing
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'chkJack
        '
        Me.chkJack.AccessibleDescription = Nothing
        Me.chkJack.AccessibleName = Nothing
        resources.ApplyResources(Me.chkJack, "chkJack")
        Me.chkJack.BackgroundImage = Nothing
        Me.chkJack.Font = Nothing
        Me.chkJack.Name = "chkJack"
        Me.chkJack.UseVisualStyleBackColor = True
        '
        'ctlZ8AI
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.chkJack)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Controls.Add(Me.gbSettings)
        Me.Name = "ctlZ8AI"
        Me.gbSettings.ResumeLayout(False)
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage44.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage88.ResumeLayout(False)
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected WithEvents btnReset As System.Windows.Forms.Button
    Protected WithEvents btnLeggiConfig As System.Windows.Forms.Button
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents gbSettings As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents CtlZ8AI1 As ZNET.ctlZ8AI_CH
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents CtlZ8AI2 As ZNET.ctlZ8AI_CH
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents CtlZ8AI3 As ZNET.ctlZ8AI_CH
    Friend WithEvents TabPage44 As System.Windows.Forms.TabPage
    Friend WithEvents CtlZ8AI4 As ZNET.ctlZ8AI_CH
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents CtlZ8AI5 As ZNET.ctlZ8AI_CH
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents CtlZ8AI6 As ZNET.ctlZ8AI_CH
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents CtlZ8AI7 As ZNET.ctlZ8AI_CH
    Friend WithEvents TabPage88 As System.Windows.Forms.TabPage
    Friend WithEvents CtlZ8AI8 As ZNET.ctlZ8AI_CH
    Friend WithEvents txtRitardoComunicazione As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label223 As System.Windows.Forms.Label
    Protected WithEvents txtIndirizzoLetto As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkJack As System.Windows.Forms.CheckBox
End Class
