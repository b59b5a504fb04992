Imports GEN = ZNET.TestiNs.TestiLoc.Common
Imports MAR = Landador.Controlli
Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCambioIndirizzo5
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCambioIndirizzo5))
        Me.lblIndirizzoProgetto = New System.Windows.Forms.Label()
        Me.gbSet = New System.Windows.Forms.GroupBox()
        Me.txtServer = New Landador.Controlli.RegExTextBox2()
        Me.txtGateway = New Landador.Controlli.RegExTextBox2()
        Me.txtBroadcast = New Landador.Controlli.RegExTextBox2()
        Me.txtNetmask = New Landador.Controlli.RegExTextBox2()
        Me.lblServer2 = New System.Windows.Forms.Label()
        Me.lblGateway2 = New System.Windows.Forms.Label()
        Me.lblBroadcast2 = New System.Windows.Forms.Label()
        Me.lblNetmask2 = New System.Windows.Forms.Label()
        Me.lblIndirizzoIP2 = New System.Windows.Forms.Label()
        Me.txtIndirizzo = New Landador.Controlli.RegExTextBox2()
        Me.btnSetIP = New System.Windows.Forms.Button()
        Me.gbGet = New System.Windows.Forms.GroupBox()
        Me.lblGateway = New System.Windows.Forms.Label()
        Me.lblServer = New System.Windows.Forms.Label()
        Me.lblServer1 = New System.Windows.Forms.Label()
        Me.lblGateway1 = New System.Windows.Forms.Label()
        Me.lblBroadcast = New System.Windows.Forms.Label()
        Me.lblBroadcast1 = New System.Windows.Forms.Label()
        Me.lblNetmask = New System.Windows.Forms.Label()
        Me.lblNetmask1 = New System.Windows.Forms.Label()
        Me.lblIndirizzoIP = New System.Windows.Forms.Label()
        Me.lblIndirizzoIP1 = New System.Windows.Forms.Label()
        Me.btnGetIP = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.lblIndirizzoProgettoLbl = New System.Windows.Forms.Label()
        Me.gbSet.SuspendLayout()
        Me.gbGet.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblIndirizzoProgetto
        '
        Me.lblIndirizzoProgetto.BackColor = System.Drawing.SystemColors.Window
        Me.lblIndirizzoProgetto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblIndirizzoProgetto, "lblIndirizzoProgetto")
        Me.lblIndirizzoProgetto.Name = "lblIndirizzoProgetto"
        '
        'gbSet
        '
        Me.gbSet.Controls.Add(Me.txtServer)
        Me.gbSet.Controls.Add(Me.txtGateway)
        Me.gbSet.Controls.Add(Me.txtBroadcast)
        Me.gbSet.Controls.Add(Me.txtNetmask)
        Me.gbSet.Controls.Add(Me.lblServer2)
        Me.gbSet.Controls.Add(Me.lblGateway2)
        Me.gbSet.Controls.Add(Me.lblBroadcast2)
        Me.gbSet.Controls.Add(Me.lblNetmask2)
        Me.gbSet.Controls.Add(Me.lblIndirizzoIP2)
        Me.gbSet.Controls.Add(Me.txtIndirizzo)
        resources.ApplyResources(Me.gbSet, "gbSet")
        Me.gbSet.Name = "gbSet"
        Me.gbSet.TabStop = False
        '
        'txtServer
        '
        resources.ApplyResources(Me.txtServer, "txtServer")
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1[0-" & _
    "9][0-9]|[1-9][0-9]|[0-9])))?$"
        Me.txtServer.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Ipv4Address
        Me.txtServer.RegExType = Landador.RegularExpressions.RegExp.Patterns.Ipv4Address
        Me.txtServer.ZeroOrOne = True
        '
        'txtGateway
        '
        resources.ApplyResources(Me.txtGateway, "txtGateway")
        Me.txtGateway.Name = "txtGateway"
        Me.txtGateway.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1[0-" & _
    "9][0-9]|[1-9][0-9]|[0-9])))?$"
        Me.txtGateway.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Ipv4Address
        Me.txtGateway.RegExType = Landador.RegularExpressions.RegExp.Patterns.Ipv4Address
        Me.txtGateway.ZeroOrOne = True
        '
        'txtBroadcast
        '
        resources.ApplyResources(Me.txtBroadcast, "txtBroadcast")
        Me.txtBroadcast.Name = "txtBroadcast"
        Me.txtBroadcast.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1[0-" & _
    "9][0-9]|[1-9][0-9]|[0-9])))?$"
        Me.txtBroadcast.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Ipv4Address
        Me.txtBroadcast.RegExType = Landador.RegularExpressions.RegExp.Patterns.Ipv4Address
        Me.txtBroadcast.ZeroOrOne = True
        '
        'txtNetmask
        '
        resources.ApplyResources(Me.txtNetmask, "txtNetmask")
        Me.txtNetmask.Name = "txtNetmask"
        Me.txtNetmask.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1[0-" & _
    "9][0-9]|[1-9][0-9]|[0-9])))?$"
        Me.txtNetmask.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Ipv4Address
        Me.txtNetmask.RegExType = Landador.RegularExpressions.RegExp.Patterns.Ipv4Address
        Me.txtNetmask.ZeroOrOne = True
        '
        'lblServer2
        '
        resources.ApplyResources(Me.lblServer2, "lblServer2")
        Me.lblServer2.Name = "lblServer2"
        '
        'lblGateway2
        '
        resources.ApplyResources(Me.lblGateway2, "lblGateway2")
        Me.lblGateway2.Name = "lblGateway2"
        '
        'lblBroadcast2
        '
        resources.ApplyResources(Me.lblBroadcast2, "lblBroadcast2")
        Me.lblBroadcast2.Name = "lblBroadcast2"
        '
        'lblNetmask2
        '
        resources.ApplyResources(Me.lblNetmask2, "lblNetmask2")
        Me.lblNetmask2.Name = "lblNetmask2"
        '
        'lblIndirizzoIP2
        '
        resources.ApplyResources(Me.lblIndirizzoIP2, "lblIndirizzoIP2")
        Me.lblIndirizzoIP2.Name = "lblIndirizzoIP2"
        '
        'txtIndirizzo
        '
        Me.txtIndirizzo.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtIndirizzo, "txtIndirizzo")
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1[0-" & _
    "9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtIndirizzo.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Ipv4Address
        Me.txtIndirizzo.RegExType = Landador.RegularExpressions.RegExp.Patterns.Ipv4Address
        '
        'btnSetIP
        '
        resources.ApplyResources(Me.btnSetIP, "btnSetIP")
        Me.btnSetIP.Name = "btnSetIP"
        '
        'gbGet
        '
        Me.gbGet.Controls.Add(Me.lblGateway)
        Me.gbGet.Controls.Add(Me.lblServer)
        Me.gbGet.Controls.Add(Me.lblServer1)
        Me.gbGet.Controls.Add(Me.lblGateway1)
        Me.gbGet.Controls.Add(Me.lblBroadcast)
        Me.gbGet.Controls.Add(Me.lblBroadcast1)
        Me.gbGet.Controls.Add(Me.lblNetmask)
        Me.gbGet.Controls.Add(Me.lblNetmask1)
        Me.gbGet.Controls.Add(Me.lblIndirizzoIP)
        Me.gbGet.Controls.Add(Me.lblIndirizzoIP1)
        resources.ApplyResources(Me.gbGet, "gbGet")
        Me.gbGet.Name = "gbGet"
        Me.gbGet.TabStop = False
        '
        'lblGateway
        '
        Me.lblGateway.BackColor = System.Drawing.SystemColors.Window
        Me.lblGateway.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblGateway, "lblGateway")
        Me.lblGateway.Name = "lblGateway"
        '
        'lblServer
        '
        Me.lblServer.BackColor = System.Drawing.SystemColors.Window
        Me.lblServer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblServer, "lblServer")
        Me.lblServer.Name = "lblServer"
        '
        'lblServer1
        '
        resources.ApplyResources(Me.lblServer1, "lblServer1")
        Me.lblServer1.Name = "lblServer1"
        '
        'lblGateway1
        '
        resources.ApplyResources(Me.lblGateway1, "lblGateway1")
        Me.lblGateway1.Name = "lblGateway1"
        '
        'lblBroadcast
        '
        Me.lblBroadcast.BackColor = System.Drawing.SystemColors.Window
        Me.lblBroadcast.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblBroadcast, "lblBroadcast")
        Me.lblBroadcast.Name = "lblBroadcast"
        '
        'lblBroadcast1
        '
        resources.ApplyResources(Me.lblBroadcast1, "lblBroadcast1")
        Me.lblBroadcast1.Name = "lblBroadcast1"
        '
        'lblNetmask
        '
        Me.lblNetmask.BackColor = System.Drawing.SystemColors.Window
        Me.lblNetmask.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblNetmask, "lblNetmask")
        Me.lblNetmask.Name = "lblNetmask"
        '
        'lblNetmask1
        '
        resources.ApplyResources(Me.lblNetmask1, "lblNetmask1")
        Me.lblNetmask1.Name = "lblNetmask1"
        '
        'lblIndirizzoIP
        '
        Me.lblIndirizzoIP.BackColor = System.Drawing.SystemColors.Window
        Me.lblIndirizzoIP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblIndirizzoIP, "lblIndirizzoIP")
        Me.lblIndirizzoIP.Name = "lblIndirizzoIP"
        '
        'lblIndirizzoIP1
        '
        resources.ApplyResources(Me.lblIndirizzoIP1, "lblIndirizzoIP1")
        Me.lblIndirizzoIP1.Name = "lblIndirizzoIP1"
        '
        'btnGetIP
        '
        resources.ApplyResources(Me.btnGetIP, "btnGetIP")
        Me.btnGetIP.Name = "btnGetIP"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'lblIndirizzoProgettoLbl
        '
        resources.ApplyResources(Me.lblIndirizzoProgettoLbl, "lblIndirizzoProgettoLbl")
        Me.lblIndirizzoProgettoLbl.Name = "lblIndirizzoProgettoLbl"
        '
        'frmCambioIndirizzo5
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblIndirizzoProgetto)
        Me.Controls.Add(Me.gbSet)
        Me.Controls.Add(Me.btnSetIP)
        Me.Controls.Add(Me.gbGet)
        Me.Controls.Add(Me.btnGetIP)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.lblIndirizzoProgettoLbl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCambioIndirizzo5"
        Me.ShowInTaskbar = False
        Me.gbSet.ResumeLayout(False)
        Me.gbSet.PerformLayout()
        Me.gbGet.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblIndirizzoProgetto As System.Windows.Forms.Label
    Friend WithEvents gbSet As System.Windows.Forms.GroupBox
    Friend WithEvents txtServer As MAR.RegExTextBox2
    Friend WithEvents txtGateway As MAR.RegExTextBox2
    Friend WithEvents txtBroadcast As MAR.RegExTextBox2
    Friend WithEvents txtNetmask As MAR.RegExTextBox2
    Friend WithEvents lblServer2 As System.Windows.Forms.Label
    Friend WithEvents lblGateway2 As System.Windows.Forms.Label
    Friend WithEvents lblBroadcast2 As System.Windows.Forms.Label
    Friend WithEvents lblNetmask2 As System.Windows.Forms.Label
    Friend WithEvents lblIndirizzoIP2 As System.Windows.Forms.Label
    Friend WithEvents txtIndirizzo As MAR.RegExTextBox2
    Protected WithEvents btnSetIP As System.Windows.Forms.Button
    Friend WithEvents gbGet As System.Windows.Forms.GroupBox
    Friend WithEvents lblGateway As System.Windows.Forms.Label
    Friend WithEvents lblServer As System.Windows.Forms.Label
    Friend WithEvents lblServer1 As System.Windows.Forms.Label
    Friend WithEvents lblGateway1 As System.Windows.Forms.Label
    Friend WithEvents lblBroadcast As System.Windows.Forms.Label
    Friend WithEvents lblBroadcast1 As System.Windows.Forms.Label
    Friend WithEvents lblNetmask As System.Windows.Forms.Label
    Friend WithEvents lblNetmask1 As System.Windows.Forms.Label
    Friend WithEvents lblIndirizzoIP As System.Windows.Forms.Label
    Friend WithEvents lblIndirizzoIP1 As System.Windows.Forms.Label
    Protected WithEvents btnGetIP As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents lblIndirizzoProgettoLbl As System.Windows.Forms.Label
End Class
End Namespace
