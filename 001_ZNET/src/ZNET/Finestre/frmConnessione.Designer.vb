Namespace ZNET.Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConnessione
    Inherits System.Windows.Forms.Form

    'Form override dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents txtProgettoZNET As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblNomeCanale As System.Windows.Forms.Label

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConnessione))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.txtProgettoZNET = New Landador.Controlli.RegExTextBox2()
        Me.lblNomeCanale = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.gbCommunication = New System.Windows.Forms.GroupBox()
        Me.lblTipoComunicazione = New Landador.Controlli.LabelEx()
        Me.cmbProtocol = New System.Windows.Forms.ComboBox()
        Me.grbSerial = New System.Windows.Forms.GroupBox()
        Me.cmbDataBits = New System.Windows.Forms.ComboBox()
        Me.cmbStopBits = New System.Windows.Forms.ComboBox()
        Me.cmbParity = New System.Windows.Forms.ComboBox()
        Me.cmbBaudrate = New System.Windows.Forms.ComboBox()
        Me.lblDataBits = New Landador.Controlli.LabelEx()
        Me.lblStopBits = New Landador.Controlli.LabelEx()
        Me.lblParity = New Landador.Controlli.LabelEx()
        Me.lblBaudrate = New Landador.Controlli.LabelEx()
        Me.cmbPortaCOM = New System.Windows.Forms.ComboBox()
        Me.lblPortaCOM = New Landador.Controlli.LabelEx()
        Me.grbTCP = New System.Windows.Forms.GroupBox()
        Me.txtTCPPort = New System.Windows.Forms.NumericUpDown()
        Me.txtTCPAddress = New Landador.Controlli.RegExTextBox2()
        Me.lblIndirizzoTCP = New Landador.Controlli.LabelEx()
        Me.lblPortaTCP = New Landador.Controlli.LabelEx()
        Me.txtRetry = New System.Windows.Forms.NumericUpDown()
        Me.txtTimeout = New System.Windows.Forms.NumericUpDown()
        Me.lblRetry = New Landador.Controlli.LabelEx()
        Me.lblTimeout = New Landador.Controlli.LabelEx()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnProgettoZNET = New System.Windows.Forms.Button()
        Me.ZnetImageList = New Dratefen.Controlli.ZnetImageList()
        Me.gbCommunication.SuspendLayout
        Me.grbSerial.SuspendLayout
        Me.grbTCP.SuspendLayout
        CType(Me.txtTCPPort,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRetry,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtTimeout,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Name = "btnOK"
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'txtProgettoZNET
        '
        resources.ApplyResources(Me.txtProgettoZNET, "txtProgettoZNET")
        Me.txtProgettoZNET.Name = "txtProgettoZNET"
        Me.txtProgettoZNET.Pattern = "^(.*)$"
        '
        'lblNomeCanale
        '
        resources.ApplyResources(Me.lblNomeCanale, "lblNomeCanale")
        Me.lblNomeCanale.Name = "lblNomeCanale"
        '
        'lblID
        '
        resources.ApplyResources(Me.lblID, "lblID")
        Me.lblID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblID.Name = "lblID"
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
        Me.gbCommunication.TabStop = false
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
        Me.grbSerial.TabStop = false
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
        Me.grbTCP.TabStop = false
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
        Me.txtTCPAddress.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1"& _ 
    "[0-9][0-9]|[1-9][0-9]|[0-9]))|(\\\\[a-zA-Z]\w*\\[a-zA-Z]\w*|[a-zA-Z]\w*))$"
        Me.txtTCPAddress.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IPv4
        Me.txtTCPAddress.RegExType = Landador.RegularExpressions.RegExp.Patterns.IPv4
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
        Me.txtTimeout.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtTimeout.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Value = New Decimal(New Integer() {1000, 0, 0, 0})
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
        'btnApply
        '
        resources.ApplyResources(Me.btnApply, "btnApply")
        Me.btnApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnApply.Name = "btnApply"
        '
        'btnProgettoZNET
        '
        resources.ApplyResources(Me.btnProgettoZNET, "btnProgettoZNET")
        Me.btnProgettoZNET.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ZnetImageList.SetImageList(Me.btnProgettoZNET, CType(resources.GetObject("btnProgettoZNET.ImageList"),Boolean))
        Me.btnProgettoZNET.Name = "btnProgettoZNET"
        '
        'frmConnessione
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.btnProgettoZNET)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.gbCommunication)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.txtProgettoZNET)
        Me.Controls.Add(Me.lblNomeCanale)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmConnessione"
        Me.ShowInTaskbar = false
        Me.gbCommunication.ResumeLayout(false)
        Me.grbSerial.ResumeLayout(false)
        Me.grbTCP.ResumeLayout(false)
        Me.grbTCP.PerformLayout
        CType(Me.txtTCPPort,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtRetry,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtTimeout,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents gbCommunication As System.Windows.Forms.GroupBox
    Friend WithEvents lblTipoComunicazione As Landador.Controlli.LabelEx
    Friend WithEvents cmbProtocol As System.Windows.Forms.ComboBox
    Friend WithEvents grbSerial As System.Windows.Forms.GroupBox
    Friend WithEvents cmbDataBits As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents cmbParity As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBaudrate As System.Windows.Forms.ComboBox
    Friend WithEvents lblDataBits As Landador.Controlli.LabelEx
    Friend WithEvents lblStopBits As Landador.Controlli.LabelEx
    Friend WithEvents lblParity As Landador.Controlli.LabelEx
    Friend WithEvents lblBaudrate As Landador.Controlli.LabelEx
    Friend WithEvents cmbPortaCOM As System.Windows.Forms.ComboBox
    Friend WithEvents lblPortaCOM As Landador.Controlli.LabelEx
    Friend WithEvents grbTCP As System.Windows.Forms.GroupBox
    Friend WithEvents txtTCPPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtTCPAddress As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblIndirizzoTCP As Landador.Controlli.LabelEx
    Friend WithEvents lblPortaTCP As Landador.Controlli.LabelEx
    Friend WithEvents txtRetry As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRetry As Landador.Controlli.LabelEx
    Friend WithEvents lblTimeout As Landador.Controlli.LabelEx
    Protected WithEvents btnApply As System.Windows.Forms.Button
    Protected WithEvents btnProgettoZNET As System.Windows.Forms.Button
    Friend WithEvents ZnetImageList As Dratefen.Controlli.ZnetImageList
End Class
End Namespace
