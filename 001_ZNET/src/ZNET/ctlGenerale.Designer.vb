Namespace ZNET
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlGenerale
    Inherits System.Windows.Forms.UserControl

    'Control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Control Designer
    'It can be modified using the Control Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlGenerale))
        Me.bp = New Landador.Controlli.BlendPanel
        Me.chkDemoMode = New System.Windows.Forms.CheckBox
        Me.grbCartellaDownload = New System.Windows.Forms.GroupBox
        Me.LabelEx15 = New Landador.Controlli.LabelEx
        Me.LabelEx14 = New Landador.Controlli.LabelEx
        Me.txtNomeFileRec = New Landador.Controlli.RegExTextBox2
        Me.btnCartellaDownload = New System.Windows.Forms.Button
        Me.lblCartellaDownload = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.LabelEx9 = New Landador.Controlli.LabelEx
        Me.cmbSavingTime = New System.Windows.Forms.ComboBox
        Me.cmbSampligTime = New System.Windows.Forms.ComboBox
        Me.LabelEx1 = New Landador.Controlli.LabelEx
        Me.btnChiudi = New System.Windows.Forms.Button
        Me.grbSerial = New System.Windows.Forms.GroupBox
        Me.cmbDataBits = New System.Windows.Forms.ComboBox
        Me.cmbStopBits = New System.Windows.Forms.ComboBox
        Me.cmbParity = New System.Windows.Forms.ComboBox
        Me.txtRetry2 = New System.Windows.Forms.NumericUpDown
        Me.cmbBaudrate = New System.Windows.Forms.ComboBox
        Me.txtTimeout2 = New System.Windows.Forms.NumericUpDown
        Me.LabelEx10 = New Landador.Controlli.LabelEx
        Me.LabelEx11 = New Landador.Controlli.LabelEx
        Me.LabelEx5 = New Landador.Controlli.LabelEx
        Me.LabelEx6 = New Landador.Controlli.LabelEx
        Me.LabelEx3 = New Landador.Controlli.LabelEx
        Me.LabelEx4 = New Landador.Controlli.LabelEx
        Me.cmbPortaCOM = New System.Windows.Forms.ComboBox
        Me.LabelEx2 = New Landador.Controlli.LabelEx
        Me.grbTCP = New System.Windows.Forms.GroupBox
        Me.LabelEx13 = New Landador.Controlli.LabelEx
        Me.LabelEx12 = New Landador.Controlli.LabelEx
        Me.lblTCPAddress = New Landador.Controlli.LabelEx
        Me.lblTCPPort = New Landador.Controlli.LabelEx
        Me.txtRetry = New System.Windows.Forms.NumericUpDown
        Me.txtTimeout = New System.Windows.Forms.NumericUpDown
        Me.LabelEx7 = New Landador.Controlli.LabelEx
        Me.LabelEx8 = New Landador.Controlli.LabelEx
        Me.SFB = New Landador.Controlli.ShellFolderBrowser
        Me.bp.SuspendLayout()
        Me.grbCartellaDownload.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grbSerial.SuspendLayout()
        CType(Me.txtRetry2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTimeout2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbTCP.SuspendLayout()
        CType(Me.txtRetry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bp
        '
        resources.ApplyResources(Me.bp, "bp")
        Me.bp.Controls.Add(Me.chkDemoMode)
        Me.bp.Controls.Add(Me.grbCartellaDownload)
        Me.bp.Controls.Add(Me.GroupBox2)
        Me.bp.Controls.Add(Me.btnChiudi)
        Me.bp.Controls.Add(Me.grbSerial)
        Me.bp.Controls.Add(Me.grbTCP)
        Me.bp.Name = "bp"
        '
        'chkDemoMode
        '
        resources.ApplyResources(Me.chkDemoMode, "chkDemoMode")
        Me.chkDemoMode.Name = "chkDemoMode"
        Me.chkDemoMode.UseVisualStyleBackColor = True
        '
        'grbCartellaDownload
        '
        Me.grbCartellaDownload.BackColor = System.Drawing.Color.Transparent
        Me.grbCartellaDownload.Controls.Add(Me.LabelEx15)
        Me.grbCartellaDownload.Controls.Add(Me.LabelEx14)
        Me.grbCartellaDownload.Controls.Add(Me.txtNomeFileRec)
        Me.grbCartellaDownload.Controls.Add(Me.btnCartellaDownload)
        Me.grbCartellaDownload.Controls.Add(Me.lblCartellaDownload)
        resources.ApplyResources(Me.grbCartellaDownload, "grbCartellaDownload")
        Me.grbCartellaDownload.Name = "grbCartellaDownload"
        Me.grbCartellaDownload.TabStop = False
        '
        'LabelEx15
        '
        resources.ApplyResources(Me.LabelEx15, "LabelEx15")
        Me.LabelEx15.GradientColorOne = System.Drawing.Color.Transparent
        Me.LabelEx15.Name = "LabelEx15"
        '
        'LabelEx14
        '
        resources.ApplyResources(Me.LabelEx14, "LabelEx14")
        Me.LabelEx14.GradientColorOne = System.Drawing.Color.Transparent
        Me.LabelEx14.Name = "LabelEx14"
        '
        'txtNomeFileRec
        '
        resources.ApplyResources(Me.txtNomeFileRec, "txtNomeFileRec")
        Me.txtNomeFileRec.Name = "txtNomeFileRec"
        Me.txtNomeFileRec.Pattern = "^(.{1,32})$"
        Me.txtNomeFileRec.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.NotNull
        '
        'btnCartellaDownload
        '
        resources.ApplyResources(Me.btnCartellaDownload, "btnCartellaDownload")
        Me.btnCartellaDownload.Name = "btnCartellaDownload"
        '
        'lblCartellaDownload
        '
        resources.ApplyResources(Me.lblCartellaDownload, "lblCartellaDownload")
        Me.lblCartellaDownload.BackColor = System.Drawing.Color.White
        Me.lblCartellaDownload.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCartellaDownload.Name = "lblCartellaDownload"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.LabelEx9)
        Me.GroupBox2.Controls.Add(Me.cmbSavingTime)
        Me.GroupBox2.Controls.Add(Me.cmbSampligTime)
        Me.GroupBox2.Controls.Add(Me.LabelEx1)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'LabelEx9
        '
        resources.ApplyResources(Me.LabelEx9, "LabelEx9")
        Me.LabelEx9.GradientColorOne = System.Drawing.Color.Transparent
        Me.LabelEx9.Name = "LabelEx9"
        '
        'cmbSavingTime
        '
        Me.cmbSavingTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbSavingTime, "cmbSavingTime")
        Me.cmbSavingTime.Name = "cmbSavingTime"
        '
        'cmbSampligTime
        '
        Me.cmbSampligTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbSampligTime, "cmbSampligTime")
        Me.cmbSampligTime.Name = "cmbSampligTime"
        '
        'LabelEx1
        '
        resources.ApplyResources(Me.LabelEx1, "LabelEx1")
        Me.LabelEx1.GradientColorOne = System.Drawing.Color.Transparent
        Me.LabelEx1.Name = "LabelEx1"
        '
        'btnChiudi
        '
        resources.ApplyResources(Me.btnChiudi, "btnChiudi")
        Me.btnChiudi.BackColor = System.Drawing.Color.Transparent
        Me.btnChiudi.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.UseVisualStyleBackColor = False
        '
        'grbSerial
        '
        Me.grbSerial.BackColor = System.Drawing.Color.Transparent
        Me.grbSerial.Controls.Add(Me.cmbDataBits)
        Me.grbSerial.Controls.Add(Me.cmbStopBits)
        Me.grbSerial.Controls.Add(Me.cmbParity)
        Me.grbSerial.Controls.Add(Me.txtRetry2)
        Me.grbSerial.Controls.Add(Me.cmbBaudrate)
        Me.grbSerial.Controls.Add(Me.txtTimeout2)
        Me.grbSerial.Controls.Add(Me.LabelEx10)
        Me.grbSerial.Controls.Add(Me.LabelEx11)
        Me.grbSerial.Controls.Add(Me.LabelEx5)
        Me.grbSerial.Controls.Add(Me.LabelEx6)
        Me.grbSerial.Controls.Add(Me.LabelEx3)
        Me.grbSerial.Controls.Add(Me.LabelEx4)
        Me.grbSerial.Controls.Add(Me.cmbPortaCOM)
        Me.grbSerial.Controls.Add(Me.LabelEx2)
        resources.ApplyResources(Me.grbSerial, "grbSerial")
        Me.grbSerial.Name = "grbSerial"
        Me.grbSerial.TabStop = False
        '
        'cmbDataBits
        '
        Me.cmbDataBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbDataBits, "cmbDataBits")
        Me.cmbDataBits.Name = "cmbDataBits"
        '
        'cmbStopBits
        '
        Me.cmbStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbStopBits, "cmbStopBits")
        Me.cmbStopBits.Name = "cmbStopBits"
        '
        'cmbParity
        '
        Me.cmbParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbParity, "cmbParity")
        Me.cmbParity.Name = "cmbParity"
        '
        'txtRetry2
        '
        resources.ApplyResources(Me.txtRetry2, "txtRetry2")
        Me.txtRetry2.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.txtRetry2.Name = "txtRetry2"
        Me.txtRetry2.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cmbBaudrate
        '
        Me.cmbBaudrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbBaudrate, "cmbBaudrate")
        Me.cmbBaudrate.Name = "cmbBaudrate"
        '
        'txtTimeout2
        '
        resources.ApplyResources(Me.txtTimeout2, "txtTimeout2")
        Me.txtTimeout2.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.txtTimeout2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtTimeout2.Name = "txtTimeout2"
        Me.txtTimeout2.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'LabelEx10
        '
        resources.ApplyResources(Me.LabelEx10, "LabelEx10")
        Me.LabelEx10.GradientColorOne = System.Drawing.Color.Transparent
        Me.LabelEx10.Name = "LabelEx10"
        '
        'LabelEx11
        '
        resources.ApplyResources(Me.LabelEx11, "LabelEx11")
        Me.LabelEx11.GradientColorOne = System.Drawing.Color.Transparent
        Me.LabelEx11.Name = "LabelEx11"
        '
        'LabelEx5
        '
        resources.ApplyResources(Me.LabelEx5, "LabelEx5")
        Me.LabelEx5.GradientColorOne = System.Drawing.Color.Transparent
        Me.LabelEx5.Name = "LabelEx5"
        '
        'LabelEx6
        '
        resources.ApplyResources(Me.LabelEx6, "LabelEx6")
        Me.LabelEx6.GradientColorOne = System.Drawing.Color.Transparent
        Me.LabelEx6.Name = "LabelEx6"
        '
        'LabelEx3
        '
        resources.ApplyResources(Me.LabelEx3, "LabelEx3")
        Me.LabelEx3.GradientColorOne = System.Drawing.Color.Transparent
        Me.LabelEx3.Name = "LabelEx3"
        '
        'LabelEx4
        '
        resources.ApplyResources(Me.LabelEx4, "LabelEx4")
        Me.LabelEx4.GradientColorOne = System.Drawing.Color.Transparent
        Me.LabelEx4.Name = "LabelEx4"
        '
        'cmbPortaCOM
        '
        resources.ApplyResources(Me.cmbPortaCOM, "cmbPortaCOM")
        Me.cmbPortaCOM.Name = "cmbPortaCOM"
        '
        'LabelEx2
        '
        resources.ApplyResources(Me.LabelEx2, "LabelEx2")
        Me.LabelEx2.GradientColorOne = System.Drawing.Color.Transparent
        Me.LabelEx2.Name = "LabelEx2"
        '
        'grbTCP
        '
        Me.grbTCP.BackColor = System.Drawing.Color.Transparent
        Me.grbTCP.Controls.Add(Me.LabelEx13)
        Me.grbTCP.Controls.Add(Me.LabelEx12)
        Me.grbTCP.Controls.Add(Me.lblTCPAddress)
        Me.grbTCP.Controls.Add(Me.lblTCPPort)
        Me.grbTCP.Controls.Add(Me.txtRetry)
        Me.grbTCP.Controls.Add(Me.txtTimeout)
        Me.grbTCP.Controls.Add(Me.LabelEx7)
        Me.grbTCP.Controls.Add(Me.LabelEx8)
        resources.ApplyResources(Me.grbTCP, "grbTCP")
        Me.grbTCP.Name = "grbTCP"
        Me.grbTCP.TabStop = False
        '
        'LabelEx13
        '
        resources.ApplyResources(Me.LabelEx13, "LabelEx13")
        Me.LabelEx13.GradientColorOne = System.Drawing.Color.Transparent
        Me.LabelEx13.GradientColorTwo = System.Drawing.Color.Transparent
        Me.LabelEx13.Name = "LabelEx13"
        '
        'LabelEx12
        '
        resources.ApplyResources(Me.LabelEx12, "LabelEx12")
        Me.LabelEx12.GradientColorOne = System.Drawing.Color.Transparent
        Me.LabelEx12.Name = "LabelEx12"
        '
        'lblTCPAddress
        '
        Me.lblTCPAddress.BorderStyle3D = System.Windows.Forms.Border3DStyle.SunkenOuter
        resources.ApplyResources(Me.lblTCPAddress, "lblTCPAddress")
        Me.lblTCPAddress.GradientColorOne = System.Drawing.Color.White
        Me.lblTCPAddress.GradientColorTwo = System.Drawing.Color.White
        Me.lblTCPAddress.Name = "lblTCPAddress"
        '
        'lblTCPPort
        '
        Me.lblTCPPort.BorderStyle3D = System.Windows.Forms.Border3DStyle.SunkenOuter
        resources.ApplyResources(Me.lblTCPPort, "lblTCPPort")
        Me.lblTCPPort.GradientColorOne = System.Drawing.Color.White
        Me.lblTCPPort.GradientColorTwo = System.Drawing.Color.White
        Me.lblTCPPort.Name = "lblTCPPort"
        '
        'txtRetry
        '
        resources.ApplyResources(Me.txtRetry, "txtRetry")
        Me.txtRetry.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.txtRetry.Name = "txtRetry"
        Me.txtRetry.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'txtTimeout
        '
        resources.ApplyResources(Me.txtTimeout, "txtTimeout")
        Me.txtTimeout.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.txtTimeout.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'LabelEx7
        '
        resources.ApplyResources(Me.LabelEx7, "LabelEx7")
        Me.LabelEx7.GradientColorOne = System.Drawing.Color.Transparent
        Me.LabelEx7.Name = "LabelEx7"
        '
        'LabelEx8
        '
        resources.ApplyResources(Me.LabelEx8, "LabelEx8")
        Me.LabelEx8.GradientColorOne = System.Drawing.Color.Transparent
        Me.LabelEx8.Name = "LabelEx8"
        '
        'SFB
        '
        Me.SFB.BrowseFlags = CType(1, Landador.Controlli.BrowseFlags)
        Me.SFB.Title = Nothing
        '
        'ctlGenerale
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.bp)
        Me.Name = "ctlGenerale"
        Me.Tag = "Guida/menu/Impostazioni generali.htm"
        Me.bp.ResumeLayout(False)
        Me.bp.PerformLayout()
        Me.grbCartellaDownload.ResumeLayout(False)
        Me.grbCartellaDownload.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.grbSerial.ResumeLayout(False)
        CType(Me.txtRetry2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTimeout2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbTCP.ResumeLayout(False)
        CType(Me.txtRetry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents bp As Landador.Controlli.BlendPanel
    Friend WithEvents grbTCP As System.Windows.Forms.GroupBox
    Friend WithEvents LabelEx13 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx12 As Landador.Controlli.LabelEx
    Friend WithEvents lblTCPAddress As Landador.Controlli.LabelEx
    Friend WithEvents lblTCPPort As Landador.Controlli.LabelEx
    Friend WithEvents btnCartellaDownload As System.Windows.Forms.Button
    Friend WithEvents lblCartellaDownload As System.Windows.Forms.Label
    Friend WithEvents txtRetry As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelEx7 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx8 As Landador.Controlli.LabelEx
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelEx9 As Landador.Controlli.LabelEx
    Friend WithEvents cmbSavingTime As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSampligTime As System.Windows.Forms.ComboBox
    Friend WithEvents LabelEx1 As Landador.Controlli.LabelEx
    Friend WithEvents grbSerial As System.Windows.Forms.GroupBox
    Friend WithEvents LabelEx5 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx6 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx3 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx4 As Landador.Controlli.LabelEx
    Friend WithEvents cmbPortaCOM As System.Windows.Forms.ComboBox
    Friend WithEvents LabelEx2 As Landador.Controlli.LabelEx
    Friend WithEvents txtRetry2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtTimeout2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelEx10 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx11 As Landador.Controlli.LabelEx
    Friend WithEvents grbCartellaDownload As System.Windows.Forms.GroupBox
    Friend WithEvents chkDemoMode As System.Windows.Forms.CheckBox
    Friend WithEvents LabelEx15 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx14 As Landador.Controlli.LabelEx
    Friend WithEvents txtNomeFileRec As Landador.Controlli.RegExTextBox2
    Friend WithEvents cmbDataBits As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents cmbParity As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBaudrate As System.Windows.Forms.ComboBox
    Friend WithEvents SFB As Landador.Controlli.ShellFolderBrowser
End Class
End Namespace
