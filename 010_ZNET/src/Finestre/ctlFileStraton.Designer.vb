Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlFileStraton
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

    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents txtSetupTxt As System.Windows.Forms.TextBox
    Friend WithEvents tpSetupTxt As System.Windows.Forms.TabPage
    Friend WithEvents tpSetupUserTxt As System.Windows.Forms.TabPage
    Friend WithEvents txtSetupUserTxt As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtSetupTxt = New System.Windows.Forms.TextBox()
        Me.tc = New System.Windows.Forms.TabControl()
        Me.tpSetupTxt = New System.Windows.Forms.TabPage()
        Me.tpSetupUserTxt = New System.Windows.Forms.TabPage()
        Me.txtSetupUserTxt = New System.Windows.Forms.TextBox()
        Me.tpMbConf = New System.Windows.Forms.TabPage()
        Me.txtMbConf = New System.Windows.Forms.TextBox()
        Me.tpMobile_RouterTxt = New System.Windows.Forms.TabPage()
        Me.txtMobile_Routertxt = New System.Windows.Forms.TextBox()
        Me.tpDigio_confTxt = New System.Windows.Forms.TabPage()
        Me.txtDigio_confTxt = New System.Windows.Forms.TextBox()
        Me.tpDdns_confTxt = New System.Windows.Forms.TabPage()
        Me.txtDdns_confTxt = New System.Windows.Forms.TextBox()
        Me.tc.SuspendLayout()
        Me.tpSetupTxt.SuspendLayout()
        Me.tpSetupUserTxt.SuspendLayout()
        Me.tpMbConf.SuspendLayout()
        Me.tpMobile_RouterTxt.SuspendLayout()
        Me.tpDigio_confTxt.SuspendLayout()
        Me.tpDdns_confTxt.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSetupTxt
        '
        Me.txtSetupTxt.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtSetupTxt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSetupTxt.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSetupTxt.Location = New System.Drawing.Point(0, 0)
        Me.txtSetupTxt.Multiline = True
        Me.txtSetupTxt.Name = "txtSetupTxt"
        Me.txtSetupTxt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSetupTxt.Size = New System.Drawing.Size(719, 401)
        Me.txtSetupTxt.TabIndex = 0
        '
        'tc
        '
        Me.tc.Controls.Add(Me.tpSetupTxt)
        Me.tc.Controls.Add(Me.tpSetupUserTxt)
        Me.tc.Controls.Add(Me.tpMbConf)
        Me.tc.Controls.Add(Me.tpMobile_RouterTxt)
        Me.tc.Controls.Add(Me.tpDigio_confTxt)
        Me.tc.Controls.Add(Me.tpDdns_confTxt)
        Me.tc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tc.ItemSize = New System.Drawing.Size(57, 21)
        Me.tc.Location = New System.Drawing.Point(0, 0)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(727, 430)
        Me.tc.TabIndex = 17
        '
        'tpSetupTxt
        '
        Me.tpSetupTxt.Controls.Add(Me.txtSetupTxt)
        Me.tpSetupTxt.Location = New System.Drawing.Point(4, 25)
        Me.tpSetupTxt.Name = "tpSetupTxt"
        Me.tpSetupTxt.Size = New System.Drawing.Size(719, 401)
        Me.tpSetupTxt.TabIndex = 3
        Me.tpSetupTxt.Text = "setup.txt"
        '
        'tpSetupUserTxt
        '
        Me.tpSetupUserTxt.Controls.Add(Me.txtSetupUserTxt)
        Me.tpSetupUserTxt.Location = New System.Drawing.Point(4, 25)
        Me.tpSetupUserTxt.Name = "tpSetupUserTxt"
        Me.tpSetupUserTxt.Size = New System.Drawing.Size(719, 401)
        Me.tpSetupUserTxt.TabIndex = 4
        Me.tpSetupUserTxt.Text = "setupUser.txt"
        Me.tpSetupUserTxt.Visible = False
        '
        'txtSetupUserTxt
        '
        Me.txtSetupUserTxt.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtSetupUserTxt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSetupUserTxt.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSetupUserTxt.Location = New System.Drawing.Point(0, 0)
        Me.txtSetupUserTxt.Multiline = True
        Me.txtSetupUserTxt.Name = "txtSetupUserTxt"
        Me.txtSetupUserTxt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSetupUserTxt.Size = New System.Drawing.Size(719, 401)
        Me.txtSetupUserTxt.TabIndex = 18
        '
        'tpMbConf
        '
        Me.tpMbConf.Controls.Add(Me.txtMbConf)
        Me.tpMbConf.Location = New System.Drawing.Point(4, 25)
        Me.tpMbConf.Name = "tpMbConf"
        Me.tpMbConf.Size = New System.Drawing.Size(719, 401)
        Me.tpMbConf.TabIndex = 5
        Me.tpMbConf.Text = "mb.conf"
        '
        'txtMbConf
        '
        Me.txtMbConf.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtMbConf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMbConf.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMbConf.Location = New System.Drawing.Point(0, 0)
        Me.txtMbConf.Multiline = True
        Me.txtMbConf.Name = "txtMbConf"
        Me.txtMbConf.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMbConf.Size = New System.Drawing.Size(719, 401)
        Me.txtMbConf.TabIndex = 1
        '
        'tpMobile_RouterTxt
        '
        Me.tpMobile_RouterTxt.Controls.Add(Me.txtMobile_Routertxt)
        Me.tpMobile_RouterTxt.Location = New System.Drawing.Point(4, 25)
        Me.tpMobile_RouterTxt.Name = "tpMobile_RouterTxt"
        Me.tpMobile_RouterTxt.Size = New System.Drawing.Size(719, 401)
        Me.tpMobile_RouterTxt.TabIndex = 6
        Me.tpMobile_RouterTxt.Text = "mobile_router.txt"
        '
        'txtMobile_Routertxt
        '
        Me.txtMobile_Routertxt.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtMobile_Routertxt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMobile_Routertxt.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobile_Routertxt.Location = New System.Drawing.Point(0, 0)
        Me.txtMobile_Routertxt.Multiline = True
        Me.txtMobile_Routertxt.Name = "txtMobile_Routertxt"
        Me.txtMobile_Routertxt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMobile_Routertxt.Size = New System.Drawing.Size(719, 401)
        Me.txtMobile_Routertxt.TabIndex = 1
        '
        'tpDigio_confTxt
        '
        Me.tpDigio_confTxt.BackColor = System.Drawing.SystemColors.Control
        Me.tpDigio_confTxt.Controls.Add(Me.txtDigio_confTxt)
        Me.tpDigio_confTxt.Location = New System.Drawing.Point(4, 25)
        Me.tpDigio_confTxt.Name = "tpDigio_confTxt"
        Me.tpDigio_confTxt.Size = New System.Drawing.Size(719, 401)
        Me.tpDigio_confTxt.TabIndex = 7
        Me.tpDigio_confTxt.Text = "digio_conf.txt"
        '
        'txtDigio_confTxt
        '
        Me.txtDigio_confTxt.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtDigio_confTxt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDigio_confTxt.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDigio_confTxt.Location = New System.Drawing.Point(0, 0)
        Me.txtDigio_confTxt.Multiline = True
        Me.txtDigio_confTxt.Name = "txtDigio_confTxt"
        Me.txtDigio_confTxt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDigio_confTxt.Size = New System.Drawing.Size(719, 401)
        Me.txtDigio_confTxt.TabIndex = 2
        '
        'tpDdns_confTxt
        '
        Me.tpDdns_confTxt.Controls.Add(Me.txtDdns_confTxt)
        Me.tpDdns_confTxt.Location = New System.Drawing.Point(4, 25)
        Me.tpDdns_confTxt.Name = "tpDdns_confTxt"
        Me.tpDdns_confTxt.Size = New System.Drawing.Size(719, 401)
        Me.tpDdns_confTxt.TabIndex = 8
        Me.tpDdns_confTxt.Text = "ddns_conf.txt"
        '
        'txtDdns_confTxt
        '
        Me.txtDdns_confTxt.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtDdns_confTxt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDdns_confTxt.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDdns_confTxt.Location = New System.Drawing.Point(0, 0)
        Me.txtDdns_confTxt.Multiline = True
        Me.txtDdns_confTxt.Name = "txtDdns_confTxt"
        Me.txtDdns_confTxt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDdns_confTxt.Size = New System.Drawing.Size(719, 401)
        Me.txtDdns_confTxt.TabIndex = 3
        '
        'ctlFileStraton
        '
        Me.Controls.Add(Me.tc)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlFileStraton"
        Me.Size = New System.Drawing.Size(727, 430)
        Me.tc.ResumeLayout(False)
        Me.tpSetupTxt.ResumeLayout(False)
        Me.tpSetupTxt.PerformLayout()
        Me.tpSetupUserTxt.ResumeLayout(False)
        Me.tpSetupUserTxt.PerformLayout()
        Me.tpMbConf.ResumeLayout(False)
        Me.tpMbConf.PerformLayout()
        Me.tpMobile_RouterTxt.ResumeLayout(False)
        Me.tpMobile_RouterTxt.PerformLayout()
        Me.tpDigio_confTxt.ResumeLayout(False)
        Me.tpDigio_confTxt.PerformLayout()
        Me.tpDdns_confTxt.ResumeLayout(False)
        Me.tpDdns_confTxt.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tpMbConf As System.Windows.Forms.TabPage
    Friend WithEvents txtMbConf As System.Windows.Forms.TextBox
    Friend WithEvents tpMobile_RouterTxt As System.Windows.Forms.TabPage
    Friend WithEvents txtMobile_Routertxt As System.Windows.Forms.TextBox
    Friend WithEvents tpDigio_confTxt As System.Windows.Forms.TabPage
    Friend WithEvents txtDigio_confTxt As System.Windows.Forms.TextBox
    Friend WithEvents tpDdns_confTxt As System.Windows.Forms.TabPage
    Friend WithEvents txtDdns_confTxt As System.Windows.Forms.TextBox

End Class
End Namespace
