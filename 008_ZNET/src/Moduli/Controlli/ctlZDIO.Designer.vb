Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZDIO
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZDIO))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmbMode = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbRitardoAllarme = New System.Windows.Forms.ComboBox()
        Me.gbRitardoAllarme = New System.Windows.Forms.GroupBox()
        Me.txtRitardoValMot = New System.Windows.Forms.NumericUpDown()
        Me.txtRitardoValPneumatica = New System.Windows.Forms.NumericUpDown()
        Me.txtRitardoMotore = New System.Windows.Forms.NumericUpDown()
        Me.LabelEx4 = New Landador.Controlli.LabelEx()
        Me.LabelEx3 = New Landador.Controlli.LabelEx()
        Me.LabelEx2 = New Landador.Controlli.LabelEx()
        Me.btnLeggiConfig = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbParity = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtIndirizzoLetto = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtRitardoComunicazione = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnInviaConfig = New System.Windows.Forms.Button()
        Me.gbVersionFW_HW = New System.Windows.Forms.GroupBox()
        Me.lblVerFW = New System.Windows.Forms.Label()
        Me.lblVerHW = New System.Windows.Forms.Label()
        Me.lblVerFWlbl = New System.Windows.Forms.Label()
        Me.lblVerHWlbl = New System.Windows.Forms.Label()
        Me.GroupBox3.SuspendLayout()
        Me.gbRitardoAllarme.SuspendLayout()
        CType(Me.txtRitardoValMot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRitardoValPneumatica, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRitardoMotore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbVersionFW_HW.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmbMode)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.cmbRitardoAllarme)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'cmbMode
        '
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbMode, "cmbMode")
        Me.cmbMode.Name = "cmbMode"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'cmbRitardoAllarme
        '
        Me.cmbRitardoAllarme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbRitardoAllarme, "cmbRitardoAllarme")
        Me.cmbRitardoAllarme.Name = "cmbRitardoAllarme"
        '
        'gbRitardoAllarme
        '
        Me.gbRitardoAllarme.Controls.Add(Me.txtRitardoValMot)
        Me.gbRitardoAllarme.Controls.Add(Me.txtRitardoValPneumatica)
        Me.gbRitardoAllarme.Controls.Add(Me.txtRitardoMotore)
        Me.gbRitardoAllarme.Controls.Add(Me.LabelEx4)
        Me.gbRitardoAllarme.Controls.Add(Me.LabelEx3)
        Me.gbRitardoAllarme.Controls.Add(Me.LabelEx2)
        resources.ApplyResources(Me.gbRitardoAllarme, "gbRitardoAllarme")
        Me.gbRitardoAllarme.Name = "gbRitardoAllarme"
        Me.gbRitardoAllarme.TabStop = False
        '
        'txtRitardoValMot
        '
        Me.txtRitardoValMot.DecimalPlaces = 1
        resources.ApplyResources(Me.txtRitardoValMot, "txtRitardoValMot")
        Me.txtRitardoValMot.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtRitardoValMot.Name = "txtRitardoValMot"
        Me.txtRitardoValMot.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtRitardoValPneumatica
        '
        Me.txtRitardoValPneumatica.DecimalPlaces = 1
        resources.ApplyResources(Me.txtRitardoValPneumatica, "txtRitardoValPneumatica")
        Me.txtRitardoValPneumatica.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtRitardoValPneumatica.Name = "txtRitardoValPneumatica"
        Me.txtRitardoValPneumatica.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtRitardoMotore
        '
        Me.txtRitardoMotore.DecimalPlaces = 1
        resources.ApplyResources(Me.txtRitardoMotore, "txtRitardoMotore")
        Me.txtRitardoMotore.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtRitardoMotore.Name = "txtRitardoMotore"
        Me.txtRitardoMotore.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LabelEx4
        '
        resources.ApplyResources(Me.LabelEx4, "LabelEx4")
        Me.LabelEx4.Name = "LabelEx4"
        '
        'LabelEx3
        '
        resources.ApplyResources(Me.LabelEx3, "LabelEx3")
        Me.LabelEx3.Name = "LabelEx3"
        '
        'LabelEx2
        '
        resources.ApplyResources(Me.LabelEx2, "LabelEx2")
        Me.LabelEx2.Name = "LabelEx2"
        '
        'btnLeggiConfig
        '
        Me.btnLeggiConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnLeggiConfig, "btnLeggiConfig")
        Me.btnLeggiConfig.Name = "btnLeggiConfig"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbParity)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txtIndirizzoLetto)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.cmbBaudRate)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtRitardoComunicazione)
        Me.GroupBox1.Controls.Add(Me.Label11)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'cmbParity
        '
        Me.cmbParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbParity, "cmbParity")
        Me.cmbParity.Name = "cmbParity"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'txtIndirizzoLetto
        '
        resources.ApplyResources(Me.txtIndirizzoLetto, "txtIndirizzoLetto")
        Me.txtIndirizzoLetto.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtIndirizzoLetto.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzoLetto.Name = "txtIndirizzoLetto"
        Me.txtIndirizzoLetto.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'cmbBaudRate
        '
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbBaudRate, "cmbBaudRate")
        Me.cmbBaudRate.Name = "cmbBaudRate"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'txtRitardoComunicazione
        '
        resources.ApplyResources(Me.txtRitardoComunicazione, "txtRitardoComunicazione")
        Me.txtRitardoComunicazione.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtRitardoComunicazione.Name = "txtRitardoComunicazione"
        Me.txtRitardoComunicazione.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'btnInviaConfig
        '
        Me.btnInviaConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnInviaConfig, "btnInviaConfig")
        Me.btnInviaConfig.Name = "btnInviaConfig"
        '
        'gbVersionFW_HW
        '
        Me.gbVersionFW_HW.Controls.Add(Me.lblVerFW)
        Me.gbVersionFW_HW.Controls.Add(Me.lblVerHW)
        Me.gbVersionFW_HW.Controls.Add(Me.lblVerFWlbl)
        Me.gbVersionFW_HW.Controls.Add(Me.lblVerHWlbl)
        resources.ApplyResources(Me.gbVersionFW_HW, "gbVersionFW_HW")
        Me.gbVersionFW_HW.Name = "gbVersionFW_HW"
        Me.gbVersionFW_HW.TabStop = False
        '
        'lblVerFW
        '
        Me.lblVerFW.BackColor = System.Drawing.SystemColors.Window
        Me.lblVerFW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblVerFW, "lblVerFW")
        Me.lblVerFW.Name = "lblVerFW"
        '
        'lblVerHW
        '
        Me.lblVerHW.BackColor = System.Drawing.SystemColors.Window
        Me.lblVerHW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblVerHW, "lblVerHW")
        Me.lblVerHW.Name = "lblVerHW"
        '
        'lblVerFWlbl
        '
        resources.ApplyResources(Me.lblVerFWlbl, "lblVerFWlbl")
        Me.lblVerFWlbl.Name = "lblVerFWlbl"
        '
        'lblVerHWlbl
        '
        resources.ApplyResources(Me.lblVerHWlbl, "lblVerHWlbl")
        Me.lblVerHWlbl.Name = "lblVerHWlbl"
        '
        'ctlZDIO
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbVersionFW_HW)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.gbRitardoAllarme)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Name = "ctlZDIO"
        Me.GroupBox3.ResumeLayout(False)
        Me.gbRitardoAllarme.ResumeLayout(False)
        CType(Me.txtRitardoValMot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRitardoValPneumatica, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRitardoMotore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbVersionFW_HW.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbRitardoAllarme As System.Windows.Forms.ComboBox
    Friend WithEvents gbRitardoAllarme As System.Windows.Forms.GroupBox
    Friend WithEvents txtRitardoValMot As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtRitardoValPneumatica As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtRitardoMotore As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelEx4 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx3 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx2 As Landador.Controlli.LabelEx
    Protected WithEvents btnLeggiConfig As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbParity As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Protected WithEvents txtIndirizzoLetto As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtRitardoComunicazione As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents gbVersionFW_HW As System.Windows.Forms.GroupBox
    Friend WithEvents lblVerFW As System.Windows.Forms.Label
    Friend WithEvents lblVerHW As System.Windows.Forms.Label
    Friend WithEvents lblVerFWlbl As System.Windows.Forms.Label
    Friend WithEvents lblVerHWlbl As System.Windows.Forms.Label

End Class
End Namespace
