<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlRTU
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
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlRTU))
        Me.btnInviaConfig = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtFiltro = New System.Windows.Forms.NumericUpDown
        Me.cmbTipoDI8 = New System.Windows.Forms.ComboBox
        Me.cmbTipoDI7 = New System.Windows.Forms.ComboBox
        Me.cmbTipoDI6 = New System.Windows.Forms.ComboBox
        Me.cmbTipoDI5 = New System.Windows.Forms.ComboBox
        Me.cmbTipoDI4 = New System.Windows.Forms.ComboBox
        Me.cmbTipoDI3 = New System.Windows.Forms.ComboBox
        Me.cmbTipoDI2 = New System.Windows.Forms.ComboBox
        Me.cmbTipoDI = New System.Windows.Forms.ComboBox
        Me.cmbTipoAI2 = New System.Windows.Forms.ComboBox
        Me.cmbTipoAI1 = New System.Windows.Forms.ComboBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtDurataDO4 = New System.Windows.Forms.NumericUpDown
        Me.txtDurataDO3 = New System.Windows.Forms.NumericUpDown
        Me.txtDurataDO2 = New System.Windows.Forms.NumericUpDown
        Me.txtDurataDO1 = New System.Windows.Forms.NumericUpDown
        Me.Label40 = New System.Windows.Forms.Label
        Me.cmbTipoDO4 = New System.Windows.Forms.ComboBox
        Me.cmbTipoDO3 = New System.Windows.Forms.ComboBox
        Me.cmbTipoDO2 = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.cmbTipoDO1 = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.btnLeggiConfig = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtFiltro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDurataDO4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDurataDO3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDurataDO2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDurataDO1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnInviaConfig
        '
        Me.btnInviaConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnInviaConfig, "btnInviaConfig")
        Me.btnInviaConfig.Name = "btnInviaConfig"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtFiltro)
        Me.GroupBox1.Controls.Add(Me.cmbTipoDI8)
        Me.GroupBox1.Controls.Add(Me.cmbTipoDI7)
        Me.GroupBox1.Controls.Add(Me.cmbTipoDI6)
        Me.GroupBox1.Controls.Add(Me.cmbTipoDI5)
        Me.GroupBox1.Controls.Add(Me.cmbTipoDI4)
        Me.GroupBox1.Controls.Add(Me.cmbTipoDI3)
        Me.GroupBox1.Controls.Add(Me.cmbTipoDI2)
        Me.GroupBox1.Controls.Add(Me.cmbTipoDI)
        Me.GroupBox1.Controls.Add(Me.cmbTipoAI2)
        Me.GroupBox1.Controls.Add(Me.cmbTipoAI1)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.txtDurataDO4)
        Me.GroupBox1.Controls.Add(Me.txtDurataDO3)
        Me.GroupBox1.Controls.Add(Me.txtDurataDO2)
        Me.GroupBox1.Controls.Add(Me.txtDurataDO1)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.cmbTipoDO4)
        Me.GroupBox1.Controls.Add(Me.cmbTipoDO3)
        Me.GroupBox1.Controls.Add(Me.cmbTipoDO2)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.cmbTipoDO1)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.Label12)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'txtFiltro
        '
        resources.ApplyResources(Me.txtFiltro, "txtFiltro")
        Me.txtFiltro.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtFiltro.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cmbTipoDI8
        '
        Me.cmbTipoDI8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDI8, "cmbTipoDI8")
        Me.cmbTipoDI8.Name = "cmbTipoDI8"
        '
        'cmbTipoDI7
        '
        Me.cmbTipoDI7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDI7, "cmbTipoDI7")
        Me.cmbTipoDI7.Name = "cmbTipoDI7"
        '
        'cmbTipoDI6
        '
        Me.cmbTipoDI6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDI6, "cmbTipoDI6")
        Me.cmbTipoDI6.Name = "cmbTipoDI6"
        '
        'cmbTipoDI5
        '
        Me.cmbTipoDI5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDI5, "cmbTipoDI5")
        Me.cmbTipoDI5.Name = "cmbTipoDI5"
        '
        'cmbTipoDI4
        '
        Me.cmbTipoDI4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDI4, "cmbTipoDI4")
        Me.cmbTipoDI4.Name = "cmbTipoDI4"
        '
        'cmbTipoDI3
        '
        Me.cmbTipoDI3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDI3, "cmbTipoDI3")
        Me.cmbTipoDI3.Name = "cmbTipoDI3"
        '
        'cmbTipoDI2
        '
        Me.cmbTipoDI2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDI2, "cmbTipoDI2")
        Me.cmbTipoDI2.Name = "cmbTipoDI2"
        '
        'cmbTipoDI
        '
        Me.cmbTipoDI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDI, "cmbTipoDI")
        Me.cmbTipoDI.Name = "cmbTipoDI"
        '
        'cmbTipoAI2
        '
        Me.cmbTipoAI2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoAI2, "cmbTipoAI2")
        Me.cmbTipoAI2.Name = "cmbTipoAI2"
        '
        'cmbTipoAI1
        '
        Me.cmbTipoAI1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoAI1, "cmbTipoAI1")
        Me.cmbTipoAI1.Name = "cmbTipoAI1"
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        '
        'txtDurataDO4
        '
        resources.ApplyResources(Me.txtDurataDO4, "txtDurataDO4")
        Me.txtDurataDO4.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtDurataDO4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtDurataDO4.Name = "txtDurataDO4"
        Me.txtDurataDO4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtDurataDO3
        '
        resources.ApplyResources(Me.txtDurataDO3, "txtDurataDO3")
        Me.txtDurataDO3.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtDurataDO3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtDurataDO3.Name = "txtDurataDO3"
        Me.txtDurataDO3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtDurataDO2
        '
        resources.ApplyResources(Me.txtDurataDO2, "txtDurataDO2")
        Me.txtDurataDO2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtDurataDO2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtDurataDO2.Name = "txtDurataDO2"
        Me.txtDurataDO2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtDurataDO1
        '
        resources.ApplyResources(Me.txtDurataDO1, "txtDurataDO1")
        Me.txtDurataDO1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtDurataDO1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtDurataDO1.Name = "txtDurataDO1"
        Me.txtDurataDO1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.Name = "Label40"
        '
        'cmbTipoDO4
        '
        Me.cmbTipoDO4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDO4, "cmbTipoDO4")
        Me.cmbTipoDO4.Name = "cmbTipoDO4"
        '
        'cmbTipoDO3
        '
        Me.cmbTipoDO3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDO3, "cmbTipoDO3")
        Me.cmbTipoDO3.Name = "cmbTipoDO3"
        '
        'cmbTipoDO2
        '
        Me.cmbTipoDO2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDO2, "cmbTipoDO2")
        Me.cmbTipoDO2.Name = "cmbTipoDO2"
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.Name = "Label38"
        '
        'cmbTipoDO1
        '
        Me.cmbTipoDO1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDO1, "cmbTipoDO1")
        Me.cmbTipoDO1.Name = "cmbTipoDO1"
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'btnLeggiConfig
        '
        Me.btnLeggiConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnLeggiConfig, "btnLeggiConfig")
        Me.btnLeggiConfig.Name = "btnLeggiConfig"
        '
        'ctlRTU
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Name = "ctlRTU"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.txtFiltro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDurataDO4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDurataDO3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDurataDO2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDurataDO1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Protected WithEvents txtFiltro As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbTipoDI8 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoDI7 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoDI6 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoDI5 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoDI4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoDI3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoDI2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoDI As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoAI2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoAI1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Protected WithEvents txtDurataDO4 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtDurataDO3 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtDurataDO2 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtDurataDO1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoDO4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoDO3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoDO2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoDO1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Protected WithEvents btnLeggiConfig As System.Windows.Forms.Button

End Class
