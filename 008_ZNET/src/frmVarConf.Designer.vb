<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVarConf
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Protected WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVarConf))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnApplica = New System.Windows.Forms.Button
        Me.lblNomeModulo = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnHelp = New System.Windows.Forms.Button
        Me.tc = New TD.SandDock.TabControl
        Me.tpVarConf = New TD.SandDock.TabPage
        Me.btnRicalcolaNA = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtNumeroWord = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtUpdateFlash = New System.Windows.Forms.NumericUpDown
        Me.tpIEC870 = New TD.SandDock.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtCommonAddressASDU = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbCommonAddressASDUSize = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtScanTime = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.chkEnable104 = New System.Windows.Forms.CheckBox
        Me.txtOriginatorAddress = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbPort = New System.Windows.Forms.ComboBox
        Me.txtAddressFieldLink = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbInformationObjectAddressSize = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbAddressFieldLinkSize = New System.Windows.Forms.ComboBox
        Me.chkEnable101 = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.tc.SuspendLayout()
        Me.tpVarConf.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtNumeroWord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUpdateFlash, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpIEC870.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.txtCommonAddressASDU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.txtScanTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOriginatorAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.txtAddressFieldLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.AccessibleDescription = Nothing
        Me.btnOK.AccessibleName = Nothing
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.BackgroundImage = Nothing
        Me.btnOK.Name = "btnOK"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.AccessibleDescription = Nothing
        Me.btnAnnulla.AccessibleName = Nothing
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.BackgroundImage = Nothing
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'btnApplica
        '
        Me.btnApplica.AccessibleDescription = Nothing
        Me.btnApplica.AccessibleName = Nothing
        resources.ApplyResources(Me.btnApplica, "btnApplica")
        Me.btnApplica.BackgroundImage = Nothing
        Me.btnApplica.Name = "btnApplica"
        '
        'lblNomeModulo
        '
        Me.lblNomeModulo.AccessibleDescription = Nothing
        Me.lblNomeModulo.AccessibleName = Nothing
        resources.ApplyResources(Me.lblNomeModulo, "lblNomeModulo")
        Me.lblNomeModulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblNomeModulo.Name = "lblNomeModulo"
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = Nothing
        Me.Panel1.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackgroundImage = Nothing
        Me.Panel1.Controls.Add(Me.btnHelp)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Controls.Add(Me.btnApplica)
        Me.Panel1.Controls.Add(Me.lblNomeModulo)
        Me.Panel1.Font = Nothing
        Me.Panel1.Name = "Panel1"
        '
        'btnHelp
        '
        Me.btnHelp.AccessibleDescription = Nothing
        Me.btnHelp.AccessibleName = Nothing
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.BackgroundImage = Nothing
        Me.btnHelp.Name = "btnHelp"
        '
        'tc
        '
        Me.tc.AccessibleDescription = Nothing
        Me.tc.AccessibleName = Nothing
        resources.ApplyResources(Me.tc, "tc")
        Me.tc.BackgroundImage = Nothing
        Me.tc.Controls.Add(Me.tpVarConf)
        Me.tc.Controls.Add(Me.tpIEC870)
        Me.tc.Font = Nothing
        Me.tc.Name = "tc"
        Me.tc.Renderer = New TD.SandDock.Rendering.WhidbeyRenderer
        Me.tc.TabLayout = TD.SandDock.TabLayout.SingleLineFixed
        '
        'tpVarConf
        '
        Me.tpVarConf.AccessibleDescription = Nothing
        Me.tpVarConf.AccessibleName = Nothing
        resources.ApplyResources(Me.tpVarConf, "tpVarConf")
        Me.tpVarConf.BackgroundImage = Nothing
        CType(Me.tpVarConf, System.Windows.Forms.Panel).BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpVarConf.Controls.Add(Me.btnRicalcolaNA)
        Me.tpVarConf.Controls.Add(Me.GroupBox1)
        Me.tpVarConf.Font = Nothing
        Me.tpVarConf.Name = "tpVarConf"
        Me.tpVarConf.Tag = "Guida/Configuratore/Variabili.htm"
        '
        'btnRicalcolaNA
        '
        Me.btnRicalcolaNA.AccessibleDescription = Nothing
        Me.btnRicalcolaNA.AccessibleName = Nothing
        resources.ApplyResources(Me.btnRicalcolaNA, "btnRicalcolaNA")
        Me.btnRicalcolaNA.BackgroundImage = Nothing
        Me.btnRicalcolaNA.Font = Nothing
        Me.btnRicalcolaNA.Name = "btnRicalcolaNA"
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtNumeroWord)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtUpdateFlash)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Label13
        '
        Me.Label13.AccessibleDescription = Nothing
        Me.Label13.AccessibleName = Nothing
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'txtNumeroWord
        '
        Me.txtNumeroWord.AccessibleDescription = Nothing
        Me.txtNumeroWord.AccessibleName = Nothing
        resources.ApplyResources(Me.txtNumeroWord, "txtNumeroWord")
        Me.txtNumeroWord.Maximum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.txtNumeroWord.Name = "txtNumeroWord"
        '
        'Label12
        '
        Me.Label12.AccessibleDescription = Nothing
        Me.Label12.AccessibleName = Nothing
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'txtUpdateFlash
        '
        Me.txtUpdateFlash.AccessibleDescription = Nothing
        Me.txtUpdateFlash.AccessibleName = Nothing
        resources.ApplyResources(Me.txtUpdateFlash, "txtUpdateFlash")
        Me.txtUpdateFlash.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.txtUpdateFlash.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtUpdateFlash.Name = "txtUpdateFlash"
        Me.txtUpdateFlash.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'tpIEC870
        '
        Me.tpIEC870.AccessibleDescription = Nothing
        Me.tpIEC870.AccessibleName = Nothing
        resources.ApplyResources(Me.tpIEC870, "tpIEC870")
        Me.tpIEC870.BackgroundImage = Nothing
        CType(Me.tpIEC870, System.Windows.Forms.Panel).BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpIEC870.Controls.Add(Me.GroupBox4)
        Me.tpIEC870.Controls.Add(Me.GroupBox3)
        Me.tpIEC870.Controls.Add(Me.GroupBox2)
        Me.tpIEC870.Font = Nothing
        Me.tpIEC870.Name = "tpIEC870"
        '
        'GroupBox4
        '
        Me.GroupBox4.AccessibleDescription = Nothing
        Me.GroupBox4.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.BackgroundImage = Nothing
        Me.GroupBox4.Controls.Add(Me.txtCommonAddressASDU)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.cmbCommonAddressASDUSize)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'txtCommonAddressASDU
        '
        Me.txtCommonAddressASDU.AccessibleDescription = Nothing
        Me.txtCommonAddressASDU.AccessibleName = Nothing
        resources.ApplyResources(Me.txtCommonAddressASDU, "txtCommonAddressASDU")
        Me.txtCommonAddressASDU.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtCommonAddressASDU.Name = "txtCommonAddressASDU"
        Me.txtCommonAddressASDU.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AccessibleDescription = Nothing
        Me.Label9.AccessibleName = Nothing
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label11
        '
        Me.Label11.AccessibleDescription = Nothing
        Me.Label11.AccessibleName = Nothing
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'cmbCommonAddressASDUSize
        '
        Me.cmbCommonAddressASDUSize.AccessibleDescription = Nothing
        Me.cmbCommonAddressASDUSize.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbCommonAddressASDUSize, "cmbCommonAddressASDUSize")
        Me.cmbCommonAddressASDUSize.BackgroundImage = Nothing
        Me.cmbCommonAddressASDUSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCommonAddressASDUSize.FormattingEnabled = True
        Me.cmbCommonAddressASDUSize.Name = "cmbCommonAddressASDUSize"
        '
        'GroupBox3
        '
        Me.GroupBox3.AccessibleDescription = Nothing
        Me.GroupBox3.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.BackgroundImage = Nothing
        Me.GroupBox3.Controls.Add(Me.txtScanTime)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.chkEnable104)
        Me.GroupBox3.Controls.Add(Me.txtOriginatorAddress)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'txtScanTime
        '
        Me.txtScanTime.AccessibleDescription = Nothing
        Me.txtScanTime.AccessibleName = Nothing
        resources.ApplyResources(Me.txtScanTime, "txtScanTime")
        Me.txtScanTime.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtScanTime.Maximum = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.txtScanTime.Name = "txtScanTime"
        Me.txtScanTime.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AccessibleDescription = Nothing
        Me.Label8.AccessibleName = Nothing
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = Nothing
        Me.Label7.AccessibleName = Nothing
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'chkEnable104
        '
        Me.chkEnable104.AccessibleDescription = Nothing
        Me.chkEnable104.AccessibleName = Nothing
        resources.ApplyResources(Me.chkEnable104, "chkEnable104")
        Me.chkEnable104.BackgroundImage = Nothing
        Me.chkEnable104.Name = "chkEnable104"
        Me.chkEnable104.UseVisualStyleBackColor = True
        '
        'txtOriginatorAddress
        '
        Me.txtOriginatorAddress.AccessibleDescription = Nothing
        Me.txtOriginatorAddress.AccessibleName = Nothing
        resources.ApplyResources(Me.txtOriginatorAddress, "txtOriginatorAddress")
        Me.txtOriginatorAddress.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtOriginatorAddress.Name = "txtOriginatorAddress"
        Me.txtOriginatorAddress.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = Nothing
        Me.Label6.AccessibleName = Nothing
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = Nothing
        Me.GroupBox2.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.BackgroundImage = Nothing
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.cmbPort)
        Me.GroupBox2.Controls.Add(Me.txtAddressFieldLink)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.cmbInformationObjectAddressSize)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cmbAddressFieldLinkSize)
        Me.GroupBox2.Controls.Add(Me.chkEnable101)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Label10
        '
        Me.Label10.AccessibleDescription = Nothing
        Me.Label10.AccessibleName = Nothing
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'cmbPort
        '
        Me.cmbPort.AccessibleDescription = Nothing
        Me.cmbPort.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbPort, "cmbPort")
        Me.cmbPort.BackgroundImage = Nothing
        Me.cmbPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPort.FormattingEnabled = True
        Me.cmbPort.Name = "cmbPort"
        '
        'txtAddressFieldLink
        '
        Me.txtAddressFieldLink.AccessibleDescription = Nothing
        Me.txtAddressFieldLink.AccessibleName = Nothing
        resources.ApplyResources(Me.txtAddressFieldLink, "txtAddressFieldLink")
        Me.txtAddressFieldLink.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtAddressFieldLink.Name = "txtAddressFieldLink"
        Me.txtAddressFieldLink.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cmbInformationObjectAddressSize
        '
        Me.cmbInformationObjectAddressSize.AccessibleDescription = Nothing
        Me.cmbInformationObjectAddressSize.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbInformationObjectAddressSize, "cmbInformationObjectAddressSize")
        Me.cmbInformationObjectAddressSize.BackgroundImage = Nothing
        Me.cmbInformationObjectAddressSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInformationObjectAddressSize.FormattingEnabled = True
        Me.cmbInformationObjectAddressSize.Name = "cmbInformationObjectAddressSize"
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'cmbAddressFieldLinkSize
        '
        Me.cmbAddressFieldLinkSize.AccessibleDescription = Nothing
        Me.cmbAddressFieldLinkSize.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbAddressFieldLinkSize, "cmbAddressFieldLinkSize")
        Me.cmbAddressFieldLinkSize.BackgroundImage = Nothing
        Me.cmbAddressFieldLinkSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAddressFieldLinkSize.FormattingEnabled = True
        Me.cmbAddressFieldLinkSize.Name = "cmbAddressFieldLinkSize"
        '
        'chkEnable101
        '
        Me.chkEnable101.AccessibleDescription = Nothing
        Me.chkEnable101.AccessibleName = Nothing
        resources.ApplyResources(Me.chkEnable101, "chkEnable101")
        Me.chkEnable101.BackgroundImage = Nothing
        Me.chkEnable101.Name = "chkEnable101"
        Me.chkEnable101.UseVisualStyleBackColor = True
        '
        'frmVarConf
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = Nothing
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVarConf"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida/ConfVariabili.htm"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tc.ResumeLayout(False)
        Me.tpVarConf.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.txtNumeroWord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUpdateFlash, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpIEC870.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.txtCommonAddressASDU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.txtScanTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOriginatorAddress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.txtAddressFieldLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tc As TD.SandDock.TabControl
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents tpVarConf As TD.SandDock.TabPage
    Friend WithEvents txtNumeroWord As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtUpdateFlash As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tpIEC870 As TD.SandDock.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkEnable101 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbAddressFieldLinkSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbInformationObjectAddressSize As System.Windows.Forms.ComboBox
    Friend WithEvents txtAddressFieldLink As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkEnable104 As System.Windows.Forms.CheckBox
    Friend WithEvents txtOriginatorAddress As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtScanTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCommonAddressASDU As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbCommonAddressASDUSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbPort As System.Windows.Forms.ComboBox
    Friend WithEvents btnRicalcolaNA As System.Windows.Forms.Button
End Class
