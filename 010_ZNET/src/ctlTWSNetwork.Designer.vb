<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlTWSNetwork
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlTWSNetwork))
        Me.gbDNS = New System.Windows.Forms.GroupBox
        Me.chkDNS2 = New System.Windows.Forms.CheckBox
        Me.chkDNS1 = New System.Windows.Forms.CheckBox
        Me.txtDNS2 = New Landador.Controlli.RegExTextBox2
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtDNS1 = New Landador.Controlli.RegExTextBox2
        Me.Label35 = New System.Windows.Forms.Label
        Me.gbTunnel = New System.Windows.Forms.GroupBox
        Me.txtTimeoutWaitingPing = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.gbProtocols = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkTunnelEnable = New System.Windows.Forms.CheckBox
        Me.txtTunnelPort = New System.Windows.Forms.NumericUpDown
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtTunnelAddress = New Landador.Controlli.RegExTextBox2
        Me.txtTunnelName = New Landador.Controlli.RegExTextBox2
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.lblPortaIsaGrafCodesys = New System.Windows.Forms.Label
        Me.txtPortIsaGraf = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtPortFTP = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtPortHTTP = New System.Windows.Forms.NumericUpDown
        Me.txtTimeoutTCP = New Landador.Controlli.RegExTextBox2
        Me.txtIndirizzoTCP = New Landador.Controlli.RegExTextBox2
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.CtlTunnelProtocol9 = New ZNET.ctlTunnelProtocol
        Me.CtlTunnelProtocol8 = New ZNET.ctlTunnelProtocol
        Me.CtlTunnelProtocol7 = New ZNET.ctlTunnelProtocol
        Me.CtlTunnelProtocol6 = New ZNET.ctlTunnelProtocol
        Me.CtlTunnelProtocol5 = New ZNET.ctlTunnelProtocol
        Me.CtlTunnelProtocol4 = New ZNET.ctlTunnelProtocol
        Me.CtlTunnelProtocol3 = New ZNET.ctlTunnelProtocol
        Me.CtlTunnelProtocol2 = New ZNET.ctlTunnelProtocol
        Me.CtlTunnelProtocol1 = New ZNET.ctlTunnelProtocol
        Me.CtlTunnelProtocol0 = New ZNET.ctlTunnelProtocol
        Me.gbDNS.SuspendLayout()
        Me.gbTunnel.SuspendLayout()
        CType(Me.txtTimeoutWaitingPing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbProtocols.SuspendLayout()
        CType(Me.txtTunnelPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        CType(Me.txtPortIsaGraf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPortFTP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPortHTTP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbDNS
        '
        Me.gbDNS.Controls.Add(Me.chkDNS2)
        Me.gbDNS.Controls.Add(Me.chkDNS1)
        Me.gbDNS.Controls.Add(Me.txtDNS2)
        Me.gbDNS.Controls.Add(Me.Label34)
        Me.gbDNS.Controls.Add(Me.txtDNS1)
        Me.gbDNS.Controls.Add(Me.Label35)
        resources.ApplyResources(Me.gbDNS, "gbDNS")
        Me.gbDNS.Name = "gbDNS"
        Me.gbDNS.TabStop = False
        '
        'chkDNS2
        '
        resources.ApplyResources(Me.chkDNS2, "chkDNS2")
        Me.chkDNS2.Name = "chkDNS2"
        Me.chkDNS2.UseVisualStyleBackColor = True
        '
        'chkDNS1
        '
        resources.ApplyResources(Me.chkDNS1, "chkDNS1")
        Me.chkDNS1.Name = "chkDNS1"
        Me.chkDNS1.UseVisualStyleBackColor = True
        '
        'txtDNS2
        '
        resources.ApplyResources(Me.txtDNS2, "txtDNS2")
        Me.txtDNS2.Name = "txtDNS2"
        Me.txtDNS2.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-" & _
            "9]|1[0-9][0-9]|[1-9][0-9]|[0-9])))?$"
        Me.txtDNS2.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IP
        Me.txtDNS2.RegExType = Landador.RegularExpressions.RegExp.Patterns.IP
        Me.txtDNS2.ZeroOrOne = True
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        '
        'txtDNS1
        '
        resources.ApplyResources(Me.txtDNS1, "txtDNS1")
        Me.txtDNS1.Name = "txtDNS1"
        Me.txtDNS1.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-" & _
            "9]|1[0-9][0-9]|[1-9][0-9]|[0-9])))?$"
        Me.txtDNS1.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IP
        Me.txtDNS1.RegExType = Landador.RegularExpressions.RegExp.Patterns.IP
        Me.txtDNS1.ZeroOrOne = True
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        '
        'gbTunnel
        '
        Me.gbTunnel.Controls.Add(Me.txtTimeoutWaitingPing)
        Me.gbTunnel.Controls.Add(Me.Label4)
        Me.gbTunnel.Controls.Add(Me.gbProtocols)
        Me.gbTunnel.Controls.Add(Me.chkTunnelEnable)
        Me.gbTunnel.Controls.Add(Me.txtTunnelPort)
        Me.gbTunnel.Controls.Add(Me.Label33)
        Me.gbTunnel.Controls.Add(Me.txtTunnelAddress)
        Me.gbTunnel.Controls.Add(Me.txtTunnelName)
        Me.gbTunnel.Controls.Add(Me.Label5)
        Me.gbTunnel.Controls.Add(Me.Label6)
        resources.ApplyResources(Me.gbTunnel, "gbTunnel")
        Me.gbTunnel.Name = "gbTunnel"
        Me.gbTunnel.TabStop = False
        '
        'txtTimeoutWaitingPing
        '
        resources.ApplyResources(Me.txtTimeoutWaitingPing, "txtTimeoutWaitingPing")
        Me.txtTimeoutWaitingPing.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtTimeoutWaitingPing.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.txtTimeoutWaitingPing.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtTimeoutWaitingPing.Name = "txtTimeoutWaitingPing"
        Me.txtTimeoutWaitingPing.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'gbProtocols
        '
        Me.gbProtocols.Controls.Add(Me.Label1)
        Me.gbProtocols.Controls.Add(Me.Label2)
        Me.gbProtocols.Controls.Add(Me.Label3)
        Me.gbProtocols.Controls.Add(Me.CtlTunnelProtocol9)
        Me.gbProtocols.Controls.Add(Me.CtlTunnelProtocol8)
        Me.gbProtocols.Controls.Add(Me.CtlTunnelProtocol7)
        Me.gbProtocols.Controls.Add(Me.CtlTunnelProtocol6)
        Me.gbProtocols.Controls.Add(Me.CtlTunnelProtocol5)
        Me.gbProtocols.Controls.Add(Me.CtlTunnelProtocol4)
        Me.gbProtocols.Controls.Add(Me.CtlTunnelProtocol3)
        Me.gbProtocols.Controls.Add(Me.CtlTunnelProtocol2)
        Me.gbProtocols.Controls.Add(Me.CtlTunnelProtocol1)
        Me.gbProtocols.Controls.Add(Me.CtlTunnelProtocol0)
        resources.ApplyResources(Me.gbProtocols, "gbProtocols")
        Me.gbProtocols.Name = "gbProtocols"
        Me.gbProtocols.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'chkTunnelEnable
        '
        resources.ApplyResources(Me.chkTunnelEnable, "chkTunnelEnable")
        Me.chkTunnelEnable.Name = "chkTunnelEnable"
        Me.chkTunnelEnable.UseVisualStyleBackColor = True
        '
        'txtTunnelPort
        '
        resources.ApplyResources(Me.txtTunnelPort, "txtTunnelPort")
        Me.txtTunnelPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtTunnelPort.Name = "txtTunnelPort"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        '
        'txtTunnelAddress
        '
        resources.ApplyResources(Me.txtTunnelAddress, "txtTunnelAddress")
        Me.txtTunnelAddress.Name = "txtTunnelAddress"
        Me.txtTunnelAddress.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-" & _
            "9]|1[0-9][0-9]|[1-9][0-9]|[0-9])))?$"
        Me.txtTunnelAddress.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IP
        Me.txtTunnelAddress.RegExType = Landador.RegularExpressions.RegExp.Patterns.IP
        Me.txtTunnelAddress.ZeroOrOne = True
        '
        'txtTunnelName
        '
        resources.ApplyResources(Me.txtTunnelName, "txtTunnelName")
        Me.txtTunnelName.Name = "txtTunnelName"
        Me.txtTunnelName.Pattern = "^(\w{0,64})$"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.lblPortaIsaGrafCodesys)
        Me.GroupBox11.Controls.Add(Me.txtPortIsaGraf)
        Me.GroupBox11.Controls.Add(Me.Label9)
        Me.GroupBox11.Controls.Add(Me.txtPortFTP)
        Me.GroupBox11.Controls.Add(Me.Label8)
        Me.GroupBox11.Controls.Add(Me.Label7)
        Me.GroupBox11.Controls.Add(Me.txtPortHTTP)
        Me.GroupBox11.Controls.Add(Me.txtTimeoutTCP)
        Me.GroupBox11.Controls.Add(Me.txtIndirizzoTCP)
        Me.GroupBox11.Controls.Add(Me.Label31)
        Me.GroupBox11.Controls.Add(Me.Label32)
        resources.ApplyResources(Me.GroupBox11, "GroupBox11")
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.TabStop = False
        '
        'lblPortaIsaGrafCodesys
        '
        resources.ApplyResources(Me.lblPortaIsaGrafCodesys, "lblPortaIsaGrafCodesys")
        Me.lblPortaIsaGrafCodesys.Name = "lblPortaIsaGrafCodesys"
        '
        'txtPortIsaGraf
        '
        resources.ApplyResources(Me.txtPortIsaGraf, "txtPortIsaGraf")
        Me.txtPortIsaGraf.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtPortIsaGraf.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPortIsaGraf.Name = "txtPortIsaGraf"
        Me.txtPortIsaGraf.Value = New Decimal(New Integer() {1100, 0, 0, 0})
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'txtPortFTP
        '
        resources.ApplyResources(Me.txtPortFTP, "txtPortFTP")
        Me.txtPortFTP.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtPortFTP.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPortFTP.Name = "txtPortFTP"
        Me.txtPortFTP.Value = New Decimal(New Integer() {21, 0, 0, 0})
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'txtPortHTTP
        '
        resources.ApplyResources(Me.txtPortHTTP, "txtPortHTTP")
        Me.txtPortHTTP.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtPortHTTP.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPortHTTP.Name = "txtPortHTTP"
        Me.txtPortHTTP.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'txtTimeoutTCP
        '
        resources.ApplyResources(Me.txtTimeoutTCP, "txtTimeoutTCP")
        Me.txtTimeoutTCP.MaxValue = "60000"
        Me.txtTimeoutTCP.MinValue = "100"
        Me.txtTimeoutTCP.Name = "txtTimeoutTCP"
        Me.txtTimeoutTCP.Pattern = "^((-?[0-9]+))$"
        Me.txtTimeoutTCP.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Numeric
        Me.txtTimeoutTCP.RegExType = Landador.RegularExpressions.RegExp.Patterns.Numeric
        '
        'txtIndirizzoTCP
        '
        resources.ApplyResources(Me.txtIndirizzoTCP, "txtIndirizzoTCP")
        Me.txtIndirizzoTCP.Name = "txtIndirizzoTCP"
        Me.txtIndirizzoTCP.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-" & _
            "9]|1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtIndirizzoTCP.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IP
        Me.txtIndirizzoTCP.RegExType = Landador.RegularExpressions.RegExp.Patterns.IP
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
        'CtlTunnelProtocol9
        '
        resources.ApplyResources(Me.CtlTunnelProtocol9, "CtlTunnelProtocol9")
        Me.CtlTunnelProtocol9.Name = "CtlTunnelProtocol9"
        '
        'CtlTunnelProtocol8
        '
        resources.ApplyResources(Me.CtlTunnelProtocol8, "CtlTunnelProtocol8")
        Me.CtlTunnelProtocol8.Name = "CtlTunnelProtocol8"
        '
        'CtlTunnelProtocol7
        '
        resources.ApplyResources(Me.CtlTunnelProtocol7, "CtlTunnelProtocol7")
        Me.CtlTunnelProtocol7.Name = "CtlTunnelProtocol7"
        '
        'CtlTunnelProtocol6
        '
        resources.ApplyResources(Me.CtlTunnelProtocol6, "CtlTunnelProtocol6")
        Me.CtlTunnelProtocol6.Name = "CtlTunnelProtocol6"
        '
        'CtlTunnelProtocol5
        '
        resources.ApplyResources(Me.CtlTunnelProtocol5, "CtlTunnelProtocol5")
        Me.CtlTunnelProtocol5.Name = "CtlTunnelProtocol5"
        '
        'CtlTunnelProtocol4
        '
        resources.ApplyResources(Me.CtlTunnelProtocol4, "CtlTunnelProtocol4")
        Me.CtlTunnelProtocol4.Name = "CtlTunnelProtocol4"
        '
        'CtlTunnelProtocol3
        '
        resources.ApplyResources(Me.CtlTunnelProtocol3, "CtlTunnelProtocol3")
        Me.CtlTunnelProtocol3.Name = "CtlTunnelProtocol3"
        '
        'CtlTunnelProtocol2
        '
        resources.ApplyResources(Me.CtlTunnelProtocol2, "CtlTunnelProtocol2")
        Me.CtlTunnelProtocol2.Name = "CtlTunnelProtocol2"
        '
        'CtlTunnelProtocol1
        '
        resources.ApplyResources(Me.CtlTunnelProtocol1, "CtlTunnelProtocol1")
        Me.CtlTunnelProtocol1.Name = "CtlTunnelProtocol1"
        '
        'CtlTunnelProtocol0
        '
        resources.ApplyResources(Me.CtlTunnelProtocol0, "CtlTunnelProtocol0")
        Me.CtlTunnelProtocol0.Name = "CtlTunnelProtocol0"
        '
        'ctlTWSNetwork
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbDNS)
        Me.Controls.Add(Me.gbTunnel)
        Me.Controls.Add(Me.GroupBox11)
        Me.Name = "ctlTWSNetwork"
        Me.gbDNS.ResumeLayout(False)
        Me.gbDNS.PerformLayout()
        Me.gbTunnel.ResumeLayout(False)
        Me.gbTunnel.PerformLayout()
        CType(Me.txtTimeoutWaitingPing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbProtocols.ResumeLayout(False)
        CType(Me.txtTunnelPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.txtPortIsaGraf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPortFTP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPortHTTP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbDNS As System.Windows.Forms.GroupBox
    Friend WithEvents chkDNS2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDNS1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtDNS2 As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtDNS1 As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents gbTunnel As System.Windows.Forms.GroupBox
    Friend WithEvents chkTunnelEnable As System.Windows.Forms.CheckBox
    Friend WithEvents txtTunnelPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtTunnelAddress As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtTunnelName As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTimeoutTCP As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtIndirizzoTCP As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents CtlTunnelProtocol1 As ZNET.ctlTunnelProtocol
    Friend WithEvents gbProtocols As System.Windows.Forms.GroupBox
    Friend WithEvents CtlTunnelProtocol2 As ZNET.ctlTunnelProtocol
    Friend WithEvents CtlTunnelProtocol9 As ZNET.ctlTunnelProtocol
    Friend WithEvents CtlTunnelProtocol8 As ZNET.ctlTunnelProtocol
    Friend WithEvents CtlTunnelProtocol7 As ZNET.ctlTunnelProtocol
    Friend WithEvents CtlTunnelProtocol6 As ZNET.ctlTunnelProtocol
    Friend WithEvents CtlTunnelProtocol5 As ZNET.ctlTunnelProtocol
    Friend WithEvents CtlTunnelProtocol4 As ZNET.ctlTunnelProtocol
    Friend WithEvents CtlTunnelProtocol3 As ZNET.ctlTunnelProtocol
    Friend WithEvents CtlTunnelProtocol0 As ZNET.ctlTunnelProtocol
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTimeoutWaitingPing As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPortHTTP As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPortaIsaGrafCodesys As System.Windows.Forms.Label
    Friend WithEvents txtPortIsaGraf As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPortFTP As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label

End Class
