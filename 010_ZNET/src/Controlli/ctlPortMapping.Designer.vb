Namespace Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPortMapping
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
    'Si può modificare usando Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlPortMapping))
        Me.gbMain = New System.Windows.Forms.GroupBox()
        Me.txtInternalPort = New Landador.Controlli.RegExTextBox2()
        Me.lblInternalPort = New System.Windows.Forms.Label()
        Me.txtIndirizzoIpServer = New Landador.Controlli.RegExTextBox2()
        Me.lblIndirizzoIpServer = New System.Windows.Forms.Label()
        Me.txtExternalPort = New Landador.Controlli.RegExTextBox2()
        Me.lblPortaEsterna = New System.Windows.Forms.Label()
        Me.cmbProtocol = New System.Windows.Forms.ComboBox()
        Me.lblProtocol = New System.Windows.Forms.Label()
        Me.gbMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbMain
        '
        Me.gbMain.Controls.Add(Me.txtInternalPort)
        Me.gbMain.Controls.Add(Me.lblInternalPort)
        Me.gbMain.Controls.Add(Me.txtIndirizzoIpServer)
        Me.gbMain.Controls.Add(Me.lblIndirizzoIpServer)
        Me.gbMain.Controls.Add(Me.txtExternalPort)
        Me.gbMain.Controls.Add(Me.lblPortaEsterna)
        Me.gbMain.Controls.Add(Me.cmbProtocol)
        Me.gbMain.Controls.Add(Me.lblProtocol)
        resources.ApplyResources(Me.gbMain, "gbMain")
        Me.gbMain.Name = "gbMain"
        Me.gbMain.TabStop = False
        '
        'txtInternalPort
        '
        resources.ApplyResources(Me.txtInternalPort, "txtInternalPort")
        Me.txtInternalPort.MaxValue = "65535"
        Me.txtInternalPort.MinValue = "1"
        Me.txtInternalPort.Name = "txtInternalPort"
        Me.txtInternalPort.Pattern = "^((-?[0-9]+))?$"
        Me.txtInternalPort.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Integer
        Me.txtInternalPort.RegExType = Landador.RegularExpressions.RegExp.Patterns.Integer
        Me.txtInternalPort.ZeroOrOne = True
        '
        'lblInternalPort
        '
        resources.ApplyResources(Me.lblInternalPort, "lblInternalPort")
        Me.lblInternalPort.Name = "lblInternalPort"
        '
        'txtIndirizzoIpServer
        '
        resources.ApplyResources(Me.txtIndirizzoIpServer, "txtIndirizzoIpServer")
        Me.txtIndirizzoIpServer.Name = "txtIndirizzoIpServer"
        Me.txtIndirizzoIpServer.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\." & _
            "){3}(25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])))?$"
        Me.txtIndirizzoIpServer.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IpAddress
        Me.txtIndirizzoIpServer.RegExType = Landador.RegularExpressions.RegExp.Patterns.IpAddress
        Me.txtIndirizzoIpServer.ZeroOrOne = True
        '
        'lblIndirizzoIpServer
        '
        resources.ApplyResources(Me.lblIndirizzoIpServer, "lblIndirizzoIpServer")
        Me.lblIndirizzoIpServer.Name = "lblIndirizzoIpServer"
        '
        'txtExternalPort
        '
        resources.ApplyResources(Me.txtExternalPort, "txtExternalPort")
        Me.txtExternalPort.MaxValue = "65535"
        Me.txtExternalPort.MinValue = "1"
        Me.txtExternalPort.Name = "txtExternalPort"
        Me.txtExternalPort.Pattern = "^((-?[0-9]+))?$"
        Me.txtExternalPort.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Integer
        Me.txtExternalPort.RegExType = Landador.RegularExpressions.RegExp.Patterns.Integer
        Me.txtExternalPort.ZeroOrOne = True
        '
        'lblPortaEsterna
        '
        resources.ApplyResources(Me.lblPortaEsterna, "lblPortaEsterna")
        Me.lblPortaEsterna.Name = "lblPortaEsterna"
        '
        'cmbProtocol
        '
        Me.cmbProtocol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbProtocol, "cmbProtocol")
        Me.cmbProtocol.Name = "cmbProtocol"
        '
        'lblProtocol
        '
        resources.ApplyResources(Me.lblProtocol, "lblProtocol")
        Me.lblProtocol.Name = "lblProtocol"
        '
        'ctlPortMapping
        '
        Me.Controls.Add(Me.gbMain)
        Me.Name = "ctlPortMapping"
        resources.ApplyResources(Me, "$this")
        Me.gbMain.ResumeLayout(False)
        Me.gbMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbMain As System.Windows.Forms.GroupBox
    Friend WithEvents cmbProtocol As System.Windows.Forms.ComboBox
    Friend WithEvents lblProtocol As System.Windows.Forms.Label
    Friend WithEvents txtExternalPort As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblPortaEsterna As System.Windows.Forms.Label
    Friend WithEvents txtInternalPort As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblInternalPort As System.Windows.Forms.Label
    Friend WithEvents txtIndirizzoIpServer As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblIndirizzoIpServer As System.Windows.Forms.Label

End Class
End Namespace
