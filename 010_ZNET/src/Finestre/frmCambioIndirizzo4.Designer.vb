Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCambioIndirizzo4
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCambioIndirizzo4))
        Me.lblIndirizzoProgetto = New System.Windows.Forms.Label()
        Me.lblGateway = New System.Windows.Forms.Label()
        Me.lblGatewayLbl = New System.Windows.Forms.Label()
        Me.lblNetmask = New System.Windows.Forms.Label()
        Me.lblNetmasklbl = New System.Windows.Forms.Label()
        Me.lblIndirizzoIP = New System.Windows.Forms.Label()
        Me.lblIndirizzoIPlbl = New System.Windows.Forms.Label()
        Me.btnGetIP = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.lblIndirizzoProgettoLbl = New System.Windows.Forms.Label()
        Me.lblDNS1 = New System.Windows.Forms.Label()
        Me.lblDNS1Lbl = New System.Windows.Forms.Label()
        Me.lblNetmask2 = New System.Windows.Forms.Label()
        Me.lblNetmask2Lbl = New System.Windows.Forms.Label()
        Me.lblDhcpLan = New System.Windows.Forms.Label()
        Me.lblDhcpLanLbl = New System.Windows.Forms.Label()
        Me.lblDhcpWan = New System.Windows.Forms.Label()
        Me.lblDhcpWanLbl = New System.Windows.Forms.Label()
        Me.lblIndirizzoIP2 = New System.Windows.Forms.Label()
        Me.lblIndirizzoIP2lbl = New System.Windows.Forms.Label()
        Me.lblDNS2 = New System.Windows.Forms.Label()
        Me.lblDNS2Lbl = New System.Windows.Forms.Label()
        Me.lblVPN = New System.Windows.Forms.Label()
        Me.lblVPNlbl = New System.Windows.Forms.Label()
        Me.lblMobile = New System.Windows.Forms.Label()
        Me.lblMobileLbl = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblIndirizzoProgetto
        '
        resources.ApplyResources(Me.lblIndirizzoProgetto, "lblIndirizzoProgetto")
        Me.lblIndirizzoProgetto.BackColor = System.Drawing.SystemColors.Window
        Me.lblIndirizzoProgetto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIndirizzoProgetto.Name = "lblIndirizzoProgetto"
        '
        'lblGateway
        '
        resources.ApplyResources(Me.lblGateway, "lblGateway")
        Me.lblGateway.BackColor = System.Drawing.SystemColors.Window
        Me.lblGateway.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGateway.Name = "lblGateway"
        '
        'lblGatewayLbl
        '
        resources.ApplyResources(Me.lblGatewayLbl, "lblGatewayLbl")
        Me.lblGatewayLbl.Name = "lblGatewayLbl"
        '
        'lblNetmask
        '
        resources.ApplyResources(Me.lblNetmask, "lblNetmask")
        Me.lblNetmask.BackColor = System.Drawing.SystemColors.Window
        Me.lblNetmask.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNetmask.Name = "lblNetmask"
        '
        'lblNetmasklbl
        '
        resources.ApplyResources(Me.lblNetmasklbl, "lblNetmasklbl")
        Me.lblNetmasklbl.Name = "lblNetmasklbl"
        '
        'lblIndirizzoIP
        '
        resources.ApplyResources(Me.lblIndirizzoIP, "lblIndirizzoIP")
        Me.lblIndirizzoIP.BackColor = System.Drawing.SystemColors.Window
        Me.lblIndirizzoIP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIndirizzoIP.Name = "lblIndirizzoIP"
        '
        'lblIndirizzoIPlbl
        '
        resources.ApplyResources(Me.lblIndirizzoIPlbl, "lblIndirizzoIPlbl")
        Me.lblIndirizzoIPlbl.Name = "lblIndirizzoIPlbl"
        '
        'btnGetIP
        '
        resources.ApplyResources(Me.btnGetIP, "btnGetIP")
        Me.btnGetIP.Name = "btnGetIP"
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'lblIndirizzoProgettoLbl
        '
        resources.ApplyResources(Me.lblIndirizzoProgettoLbl, "lblIndirizzoProgettoLbl")
        Me.lblIndirizzoProgettoLbl.Name = "lblIndirizzoProgettoLbl"
        '
        'lblDNS1
        '
        resources.ApplyResources(Me.lblDNS1, "lblDNS1")
        Me.lblDNS1.BackColor = System.Drawing.SystemColors.Window
        Me.lblDNS1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDNS1.Name = "lblDNS1"
        '
        'lblDNS1Lbl
        '
        resources.ApplyResources(Me.lblDNS1Lbl, "lblDNS1Lbl")
        Me.lblDNS1Lbl.Name = "lblDNS1Lbl"
        '
        'lblNetmask2
        '
        resources.ApplyResources(Me.lblNetmask2, "lblNetmask2")
        Me.lblNetmask2.BackColor = System.Drawing.SystemColors.Window
        Me.lblNetmask2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNetmask2.Name = "lblNetmask2"
        '
        'lblNetmask2Lbl
        '
        resources.ApplyResources(Me.lblNetmask2Lbl, "lblNetmask2Lbl")
        Me.lblNetmask2Lbl.Name = "lblNetmask2Lbl"
        '
        'lblDhcpLan
        '
        resources.ApplyResources(Me.lblDhcpLan, "lblDhcpLan")
        Me.lblDhcpLan.BackColor = System.Drawing.SystemColors.Window
        Me.lblDhcpLan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDhcpLan.Name = "lblDhcpLan"
        '
        'lblDhcpLanLbl
        '
        resources.ApplyResources(Me.lblDhcpLanLbl, "lblDhcpLanLbl")
        Me.lblDhcpLanLbl.Name = "lblDhcpLanLbl"
        '
        'lblDhcpWan
        '
        resources.ApplyResources(Me.lblDhcpWan, "lblDhcpWan")
        Me.lblDhcpWan.BackColor = System.Drawing.SystemColors.Window
        Me.lblDhcpWan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDhcpWan.Name = "lblDhcpWan"
        '
        'lblDhcpWanLbl
        '
        resources.ApplyResources(Me.lblDhcpWanLbl, "lblDhcpWanLbl")
        Me.lblDhcpWanLbl.Name = "lblDhcpWanLbl"
        '
        'lblIndirizzoIP2
        '
        resources.ApplyResources(Me.lblIndirizzoIP2, "lblIndirizzoIP2")
        Me.lblIndirizzoIP2.BackColor = System.Drawing.SystemColors.Window
        Me.lblIndirizzoIP2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIndirizzoIP2.Name = "lblIndirizzoIP2"
        '
        'lblIndirizzoIP2lbl
        '
        resources.ApplyResources(Me.lblIndirizzoIP2lbl, "lblIndirizzoIP2lbl")
        Me.lblIndirizzoIP2lbl.Name = "lblIndirizzoIP2lbl"
        '
        'lblDNS2
        '
        resources.ApplyResources(Me.lblDNS2, "lblDNS2")
        Me.lblDNS2.BackColor = System.Drawing.SystemColors.Window
        Me.lblDNS2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDNS2.Name = "lblDNS2"
        '
        'lblDNS2Lbl
        '
        resources.ApplyResources(Me.lblDNS2Lbl, "lblDNS2Lbl")
        Me.lblDNS2Lbl.Name = "lblDNS2Lbl"
        '
        'lblVPN
        '
        resources.ApplyResources(Me.lblVPN, "lblVPN")
        Me.lblVPN.BackColor = System.Drawing.SystemColors.Window
        Me.lblVPN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVPN.Name = "lblVPN"
        '
        'lblVPNlbl
        '
        resources.ApplyResources(Me.lblVPNlbl, "lblVPNlbl")
        Me.lblVPNlbl.Name = "lblVPNlbl"
        '
        'lblMobile
        '
        resources.ApplyResources(Me.lblMobile, "lblMobile")
        Me.lblMobile.BackColor = System.Drawing.SystemColors.Window
        Me.lblMobile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMobile.Name = "lblMobile"
        '
        'lblMobileLbl
        '
        resources.ApplyResources(Me.lblMobileLbl, "lblMobileLbl")
        Me.lblMobileLbl.Name = "lblMobileLbl"
        '
        'frmCambioIndirizzo4
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.lblVPN)
        Me.Controls.Add(Me.lblVPNlbl)
        Me.Controls.Add(Me.lblMobile)
        Me.Controls.Add(Me.lblMobileLbl)
        Me.Controls.Add(Me.lblDNS2)
        Me.Controls.Add(Me.lblDNS2Lbl)
        Me.Controls.Add(Me.lblIndirizzoIP2)
        Me.Controls.Add(Me.lblIndirizzoIP2lbl)
        Me.Controls.Add(Me.lblDhcpWan)
        Me.Controls.Add(Me.lblDhcpWanLbl)
        Me.Controls.Add(Me.lblDNS1)
        Me.Controls.Add(Me.lblDNS1Lbl)
        Me.Controls.Add(Me.lblNetmask2)
        Me.Controls.Add(Me.lblNetmask2Lbl)
        Me.Controls.Add(Me.lblDhcpLan)
        Me.Controls.Add(Me.lblDhcpLanLbl)
        Me.Controls.Add(Me.lblGateway)
        Me.Controls.Add(Me.lblIndirizzoProgetto)
        Me.Controls.Add(Me.lblGatewayLbl)
        Me.Controls.Add(Me.lblNetmask)
        Me.Controls.Add(Me.btnGetIP)
        Me.Controls.Add(Me.lblNetmasklbl)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.lblIndirizzoIP)
        Me.Controls.Add(Me.lblIndirizzoIPlbl)
        Me.Controls.Add(Me.lblIndirizzoProgettoLbl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCambioIndirizzo4"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblIndirizzoProgetto As System.Windows.Forms.Label
    Friend WithEvents lblGateway As System.Windows.Forms.Label
    Friend WithEvents lblGatewayLbl As System.Windows.Forms.Label
    Friend WithEvents lblNetmask As System.Windows.Forms.Label
    Friend WithEvents lblNetmasklbl As System.Windows.Forms.Label
    Friend WithEvents lblIndirizzoIP As System.Windows.Forms.Label
    Friend WithEvents lblIndirizzoIPlbl As System.Windows.Forms.Label
    Protected WithEvents btnGetIP As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents lblIndirizzoProgettoLbl As System.Windows.Forms.Label
    Friend WithEvents lblDNS1 As System.Windows.Forms.Label
    Friend WithEvents lblDNS1Lbl As System.Windows.Forms.Label
    Friend WithEvents lblNetmask2 As System.Windows.Forms.Label
    Friend WithEvents lblNetmask2Lbl As System.Windows.Forms.Label
    Friend WithEvents lblDhcpLan As System.Windows.Forms.Label
    Friend WithEvents lblDhcpLanLbl As System.Windows.Forms.Label
    Friend WithEvents lblDhcpWan As System.Windows.Forms.Label
    Friend WithEvents lblDhcpWanLbl As System.Windows.Forms.Label
    Friend WithEvents lblIndirizzoIP2 As System.Windows.Forms.Label
    Friend WithEvents lblIndirizzoIP2lbl As System.Windows.Forms.Label
    Friend WithEvents lblDNS2 As System.Windows.Forms.Label
    Friend WithEvents lblDNS2Lbl As System.Windows.Forms.Label
    Friend WithEvents lblVPN As System.Windows.Forms.Label
    Friend WithEvents lblVPNlbl As System.Windows.Forms.Label
    Friend WithEvents lblMobile As System.Windows.Forms.Label
    Friend WithEvents lblMobileLbl As System.Windows.Forms.Label
End Class
End Namespace
