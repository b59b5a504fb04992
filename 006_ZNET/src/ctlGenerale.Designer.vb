<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlGenerale
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlGenerale))
        Me.bp = New Landador.Controlli.PanelEx
        Me.gbCommunication = New System.Windows.Forms.GroupBox
        Me.lblTipoComunicazione = New Landador.Controlli.LabelEx
        Me.cmbProtocol = New System.Windows.Forms.ComboBox
        Me.grbSerial = New System.Windows.Forms.GroupBox
        Me.cmbDataBits = New System.Windows.Forms.ComboBox
        Me.cmbStopBits = New System.Windows.Forms.ComboBox
        Me.cmbParity = New System.Windows.Forms.ComboBox
        Me.cmbBaudrate = New System.Windows.Forms.ComboBox
        Me.lblDataBits = New Landador.Controlli.LabelEx
        Me.lblStopBits = New Landador.Controlli.LabelEx
        Me.lblParity = New Landador.Controlli.LabelEx
        Me.lblBaudrate = New Landador.Controlli.LabelEx
        Me.cmbPortaCOM = New System.Windows.Forms.ComboBox
        Me.lblPortaCOM = New Landador.Controlli.LabelEx
        Me.grbTCP = New System.Windows.Forms.GroupBox
        Me.txtTCPPort = New System.Windows.Forms.NumericUpDown
        Me.txtTCPAddress = New Landador.Controlli.RegExTextBox2
        Me.lblIndirizzoTCP = New Landador.Controlli.LabelEx
        Me.lblPortaTCP = New Landador.Controlli.LabelEx
        Me.txtRetry = New System.Windows.Forms.NumericUpDown
        Me.txtTimeout = New System.Windows.Forms.NumericUpDown
        Me.lblRetry = New Landador.Controlli.LabelEx
        Me.lblTimeout = New Landador.Controlli.LabelEx
        Me.grbCartellaDownload = New System.Windows.Forms.GroupBox
        Me.txtCartellaDownload = New Landador.Controlli.RegExTextBox2
        Me.lblRegFileName = New Landador.Controlli.LabelEx
        Me.lblDownloadFolder = New Landador.Controlli.LabelEx
        Me.txtNomeFileRec = New Landador.Controlli.RegExTextBox2
        Me.btnCartellaDownload = New System.Windows.Forms.Button
        Me.gbParFunz = New System.Windows.Forms.GroupBox
        Me.lblDemoMode = New Landador.Controlli.LabelEx
        Me.chkDemoMode = New System.Windows.Forms.CheckBox
        Me.lblSamplingTime = New Landador.Controlli.LabelEx
        Me.cmbSavingTime = New System.Windows.Forms.ComboBox
        Me.btnChiudi = New System.Windows.Forms.Button
        Me.bp.SuspendLayout()
        Me.gbCommunication.SuspendLayout()
        Me.grbSerial.SuspendLayout()
        Me.grbTCP.SuspendLayout()
        CType(Me.txtTCPPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRetry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbCartellaDownload.SuspendLayout()
        Me.gbParFunz.SuspendLayout()
        Me.SuspendLayout()
        '
        'bp
        '
        resources.ApplyResources(Me.bp, "bp")
        Me.bp.Controls.Add(Me.gbCommunication)
        Me.bp.Controls.Add(Me.grbCartellaDownload)
        Me.bp.Controls.Add(Me.gbParFunz)
        Me.bp.Controls.Add(Me.btnChiudi)
        Me.bp.Name = "bp"
        Me.bp.Style.Blend.Enabled = True
        '
        'gbCommunication
        '
        Me.gbCommunication.BackColor = System.Drawing.Color.Transparent
        Me.gbCommunication.Controls.Add(Me.lblTipoComunicazione)
        Me.gbCommunication.Controls.Add(Me.cmbProtocol)
        Me.gbCommunication.Controls.Add(Me.grbSerial)
        Me.gbCommunication.Controls.Add(Me.grbTCP)
        Me.gbCommunication.Controls.Add(Me.txtRetry)
        Me.gbCommunication.Controls.Add(Me.txtTimeout)
        Me.gbCommunication.Controls.Add(Me.lblRetry)
        Me.gbCommunication.Controls.Add(Me.lblTimeout)
        resources.ApplyResources(Me.gbCommunication, "gbCommunication")
        Me.gbCommunication.Name = "gbCommunication"
        Me.gbCommunication.TabStop = False
        '
        'lblTipoComunicazione
        '
        resources.ApplyResources(Me.lblTipoComunicazione, "lblTipoComunicazione")
        Me.lblTipoComunicazione.Name = "lblTipoComunicazione"
        '
        'cmbProtocol
        '
        Me.cmbProtocol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbProtocol, "cmbProtocol")
        Me.cmbProtocol.Name = "cmbProtocol"
        '
        'grbSerial
        '
        Me.grbSerial.BackColor = System.Drawing.Color.Transparent
        Me.grbSerial.Controls.Add(Me.cmbDataBits)
        Me.grbSerial.Controls.Add(Me.cmbStopBits)
        Me.grbSerial.Controls.Add(Me.cmbParity)
        Me.grbSerial.Controls.Add(Me.cmbBaudrate)
        Me.grbSerial.Controls.Add(Me.lblDataBits)
        Me.grbSerial.Controls.Add(Me.lblStopBits)
        Me.grbSerial.Controls.Add(Me.lblParity)
        Me.grbSerial.Controls.Add(Me.lblBaudrate)
        Me.grbSerial.Controls.Add(Me.cmbPortaCOM)
        Me.grbSerial.Controls.Add(Me.lblPortaCOM)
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
        'cmbBaudrate
        '
        Me.cmbBaudrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbBaudrate, "cmbBaudrate")
        Me.cmbBaudrate.Name = "cmbBaudrate"
        '
        'lblDataBits
        '
        resources.ApplyResources(Me.lblDataBits, "lblDataBits")
        Me.lblDataBits.Name = "lblDataBits"
        '
        'lblStopBits
        '
        resources.ApplyResources(Me.lblStopBits, "lblStopBits")
        Me.lblStopBits.Name = "lblStopBits"
        '
        'lblParity
        '
        resources.ApplyResources(Me.lblParity, "lblParity")
        Me.lblParity.Name = "lblParity"
        '
        'lblBaudrate
        '
        resources.ApplyResources(Me.lblBaudrate, "lblBaudrate")
        Me.lblBaudrate.Name = "lblBaudrate"
        '
        'cmbPortaCOM
        '
        resources.ApplyResources(Me.cmbPortaCOM, "cmbPortaCOM")
        Me.cmbPortaCOM.Name = "cmbPortaCOM"
        '
        'lblPortaCOM
        '
        resources.ApplyResources(Me.lblPortaCOM, "lblPortaCOM")
        Me.lblPortaCOM.Name = "lblPortaCOM"
        '
        'grbTCP
        '
        Me.grbTCP.BackColor = System.Drawing.Color.Transparent
        Me.grbTCP.Controls.Add(Me.txtTCPPort)
        Me.grbTCP.Controls.Add(Me.txtTCPAddress)
        Me.grbTCP.Controls.Add(Me.lblIndirizzoTCP)
        Me.grbTCP.Controls.Add(Me.lblPortaTCP)
        resources.ApplyResources(Me.grbTCP, "grbTCP")
        Me.grbTCP.Name = "grbTCP"
        Me.grbTCP.TabStop = False
        '
        'txtTCPPort
        '
        resources.ApplyResources(Me.txtTCPPort, "txtTCPPort")
        Me.txtTCPPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtTCPPort.Name = "txtTCPPort"
        Me.txtTCPPort.Value = New Decimal(New Integer() {502, 0, 0, 0})
        '
        'txtTCPAddress
        '
        resources.ApplyResources(Me.txtTCPAddress, "txtTCPAddress")
        Me.txtTCPAddress.Name = "txtTCPAddress"
        Me.txtTCPAddress.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-" & _
            "9]|1[0-9][0-9]|[1-9][0-9]|[0-9]))|(\\\\[a-zA-Z]\w*\\[a-zA-Z]\w*|[a-zA-Z]\w*))$"
        Me.txtTCPAddress.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
        Me.txtTCPAddress.RegExType = Landador.RegularExpressions.RegExp.Patterns.IPAddress
        '
        'lblIndirizzoTCP
        '
        resources.ApplyResources(Me.lblIndirizzoTCP, "lblIndirizzoTCP")
        Me.lblIndirizzoTCP.Name = "lblIndirizzoTCP"
        '
        'lblPortaTCP
        '
        resources.ApplyResources(Me.lblPortaTCP, "lblPortaTCP")
        Me.lblPortaTCP.Name = "lblPortaTCP"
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
        'lblRetry
        '
        resources.ApplyResources(Me.lblRetry, "lblRetry")
        Me.lblRetry.Name = "lblRetry"
        '
        'lblTimeout
        '
        resources.ApplyResources(Me.lblTimeout, "lblTimeout")
        Me.lblTimeout.Name = "lblTimeout"
        '
        'grbCartellaDownload
        '
        Me.grbCartellaDownload.BackColor = System.Drawing.Color.Transparent
        Me.grbCartellaDownload.Controls.Add(Me.txtCartellaDownload)
        Me.grbCartellaDownload.Controls.Add(Me.lblRegFileName)
        Me.grbCartellaDownload.Controls.Add(Me.lblDownloadFolder)
        Me.grbCartellaDownload.Controls.Add(Me.txtNomeFileRec)
        Me.grbCartellaDownload.Controls.Add(Me.btnCartellaDownload)
        resources.ApplyResources(Me.grbCartellaDownload, "grbCartellaDownload")
        Me.grbCartellaDownload.Name = "grbCartellaDownload"
        Me.grbCartellaDownload.TabStop = False
        '
        'txtCartellaDownload
        '
        resources.ApplyResources(Me.txtCartellaDownload, "txtCartellaDownload")
        Me.txtCartellaDownload.Name = "txtCartellaDownload"
        Me.txtCartellaDownload.Pattern = "^(.{1,256})$"
        '
        'lblRegFileName
        '
        resources.ApplyResources(Me.lblRegFileName, "lblRegFileName")
        Me.lblRegFileName.Name = "lblRegFileName"
        '
        'lblDownloadFolder
        '
        resources.ApplyResources(Me.lblDownloadFolder, "lblDownloadFolder")
        Me.lblDownloadFolder.Name = "lblDownloadFolder"
        '
        'txtNomeFileRec
        '
        resources.ApplyResources(Me.txtNomeFileRec, "txtNomeFileRec")
        Me.txtNomeFileRec.Name = "txtNomeFileRec"
        Me.txtNomeFileRec.Pattern = "^(.{1,32})$"
        Me.txtNomeFileRec.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.File
        '
        'btnCartellaDownload
        '
        resources.ApplyResources(Me.btnCartellaDownload, "btnCartellaDownload")
        Me.btnCartellaDownload.Name = "btnCartellaDownload"
        '
        'gbParFunz
        '
        Me.gbParFunz.BackColor = System.Drawing.Color.Transparent
        Me.gbParFunz.Controls.Add(Me.lblDemoMode)
        Me.gbParFunz.Controls.Add(Me.chkDemoMode)
        Me.gbParFunz.Controls.Add(Me.lblSamplingTime)
        Me.gbParFunz.Controls.Add(Me.cmbSavingTime)
        resources.ApplyResources(Me.gbParFunz, "gbParFunz")
        Me.gbParFunz.Name = "gbParFunz"
        Me.gbParFunz.TabStop = False
        '
        'lblDemoMode
        '
        resources.ApplyResources(Me.lblDemoMode, "lblDemoMode")
        Me.lblDemoMode.Name = "lblDemoMode"
        '
        'chkDemoMode
        '
        Me.chkDemoMode.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkDemoMode, "chkDemoMode")
        Me.chkDemoMode.Name = "chkDemoMode"
        Me.chkDemoMode.UseVisualStyleBackColor = False
        '
        'lblSamplingTime
        '
        resources.ApplyResources(Me.lblSamplingTime, "lblSamplingTime")
        Me.lblSamplingTime.Name = "lblSamplingTime"
        '
        'cmbSavingTime
        '
        Me.cmbSavingTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbSavingTime, "cmbSavingTime")
        Me.cmbSavingTime.Name = "cmbSavingTime"
        '
        'btnChiudi
        '
        resources.ApplyResources(Me.btnChiudi, "btnChiudi")
        Me.btnChiudi.BackColor = System.Drawing.Color.Transparent
        Me.btnChiudi.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.UseVisualStyleBackColor = False
        '
        'ctlGenerale
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.bp)
        Me.Name = "ctlGenerale"
        Me.Tag = "Guida/menu/Impostazioni generali.htm"
        Me.bp.ResumeLayout(False)
        Me.gbCommunication.ResumeLayout(False)
        Me.grbSerial.ResumeLayout(False)
        Me.grbTCP.ResumeLayout(False)
        Me.grbTCP.PerformLayout()
        CType(Me.txtTCPPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRetry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbCartellaDownload.ResumeLayout(False)
        Me.grbCartellaDownload.PerformLayout()
        Me.gbParFunz.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents bp As Landador.Controlli.PanelEx
    Friend WithEvents grbTCP As System.Windows.Forms.GroupBox
    Friend WithEvents lblIndirizzoTCP As Landador.Controlli.LabelEx
    Friend WithEvents lblPortaTCP As Landador.Controlli.LabelEx
    Friend WithEvents btnCartellaDownload As System.Windows.Forms.Button
    Friend WithEvents txtRetry As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRetry As Landador.Controlli.LabelEx
    Friend WithEvents lblTimeout As Landador.Controlli.LabelEx
    Friend WithEvents gbParFunz As System.Windows.Forms.GroupBox
    Friend WithEvents lblSamplingTime As Landador.Controlli.LabelEx
    Friend WithEvents cmbSavingTime As System.Windows.Forms.ComboBox
    Friend WithEvents grbSerial As System.Windows.Forms.GroupBox
    Friend WithEvents lblDataBits As Landador.Controlli.LabelEx
    Friend WithEvents lblStopBits As Landador.Controlli.LabelEx
    Friend WithEvents lblParity As Landador.Controlli.LabelEx
    Friend WithEvents lblBaudrate As Landador.Controlli.LabelEx
    Friend WithEvents cmbPortaCOM As System.Windows.Forms.ComboBox
    Friend WithEvents lblPortaCOM As Landador.Controlli.LabelEx
    Friend WithEvents grbCartellaDownload As System.Windows.Forms.GroupBox
    Friend WithEvents chkDemoMode As System.Windows.Forms.CheckBox
    Friend WithEvents lblRegFileName As Landador.Controlli.LabelEx
    Friend WithEvents lblDownloadFolder As Landador.Controlli.LabelEx
    Friend WithEvents txtNomeFileRec As Landador.Controlli.RegExTextBox2
    Friend WithEvents cmbDataBits As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents cmbParity As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBaudrate As System.Windows.Forms.ComboBox
    Friend WithEvents lblDemoMode As Landador.Controlli.LabelEx
    Friend WithEvents gbCommunication As System.Windows.Forms.GroupBox
    Friend WithEvents lblTipoComunicazione As Landador.Controlli.LabelEx
    Friend WithEvents cmbProtocol As System.Windows.Forms.ComboBox
    Friend WithEvents txtTCPAddress As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtTCPPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtCartellaDownload As Landador.Controlli.RegExTextBox2

End Class
