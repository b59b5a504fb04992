Partial Public Class frmFileINI

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents tc As TD.SandDock.TabControl
    Friend WithEvents txtTWS As System.Windows.Forms.TextBox
    Friend WithEvents tpTWS As TD.SandDock.TabPage
    Friend WithEvents tpPLC As TD.SandDock.TabPage
    Friend WithEvents txtPLC As System.Windows.Forms.TextBox
    Friend WithEvents tpVARS As TD.SandDock.TabPage
    Friend WithEvents tpPASS As TD.SandDock.TabPage
    Friend WithEvents txtVARS As System.Windows.Forms.TextBox
    Friend WithEvents txtPASS As System.Windows.Forms.TextBox
    Friend WithEvents tpoptions As TD.SandDock.TabPage
    Friend WithEvents tpchapSecrets As TD.SandDock.TabPage
    Friend WithEvents txtoptions As System.Windows.Forms.TextBox
    Friend WithEvents tpIEC870 As TD.SandDock.TabPage
    Friend WithEvents txtIEC870 As System.Windows.Forms.TextBox
    Friend WithEvents txtchapSecrets As System.Windows.Forms.TextBox

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.txtTWS = New System.Windows.Forms.TextBox
		Me.tc = New TD.SandDock.TabControl
		Me.tpTWS = New TD.SandDock.TabPage
		Me.tpPLC = New TD.SandDock.TabPage
		Me.txtPLC = New System.Windows.Forms.TextBox
		Me.tpVARS = New TD.SandDock.TabPage
		Me.txtVARS = New System.Windows.Forms.TextBox
		Me.tpPASS = New TD.SandDock.TabPage
		Me.txtPASS = New System.Windows.Forms.TextBox
		Me.tpoptions = New TD.SandDock.TabPage
		Me.txtoptions = New System.Windows.Forms.TextBox
		Me.tpchapSecrets = New TD.SandDock.TabPage
		Me.txtchapSecrets = New System.Windows.Forms.TextBox
		Me.tpIEC870 = New TD.SandDock.TabPage
		Me.txtIEC870 = New System.Windows.Forms.TextBox
		Me.tc.SuspendLayout()
		Me.tpTWS.SuspendLayout()
		Me.tpPLC.SuspendLayout()
		Me.tpVARS.SuspendLayout()
		Me.tpPASS.SuspendLayout()
		Me.tpoptions.SuspendLayout()
		Me.tpchapSecrets.SuspendLayout()
		Me.tpIEC870.SuspendLayout()
		Me.SuspendLayout()
		'
		'txtTWS
		'
		Me.txtTWS.Cursor = System.Windows.Forms.Cursors.Default
		Me.txtTWS.Dock = System.Windows.Forms.DockStyle.Fill
		Me.txtTWS.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTWS.Location = New System.Drawing.Point(0, 0)
		Me.txtTWS.Multiline = True
		Me.txtTWS.Name = "txtTWS"
		Me.txtTWS.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtTWS.Size = New System.Drawing.Size(644, 400)
		Me.txtTWS.TabIndex = 0
		'
		'tc
		'
		Me.tc.Controls.Add(Me.tpTWS)
		Me.tc.Controls.Add(Me.tpPLC)
		Me.tc.Controls.Add(Me.tpVARS)
		Me.tc.Controls.Add(Me.tpPASS)
		Me.tc.Controls.Add(Me.tpoptions)
		Me.tc.Controls.Add(Me.tpchapSecrets)
		Me.tc.Controls.Add(Me.tpIEC870)
		Me.tc.Dock = System.Windows.Forms.DockStyle.Fill
		Me.tc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tc.Location = New System.Drawing.Point(0, 0)
		Me.tc.Name = "tc"
		Me.tc.Renderer = New TD.SandDock.Rendering.WhidbeyRenderer
		Me.tc.Size = New System.Drawing.Size(652, 428)
		Me.tc.TabIndex = 17
		'
		'tpTWS
		'
		Me.tpTWS.Controls.Add(Me.txtTWS)
		Me.tpTWS.Location = New System.Drawing.Point(4, 24)
		Me.tpTWS.Name = "tpTWS"
		Me.tpTWS.Size = New System.Drawing.Size(644, 400)
		Me.tpTWS.TabIndex = 3
		Me.tpTWS.Text = "TWS.INI"
		'
		'tpPLC
		'
		Me.tpPLC.Controls.Add(Me.txtPLC)
		Me.tpPLC.Location = New System.Drawing.Point(4, 24)
		Me.tpPLC.Name = "tpPLC"
		Me.tpPLC.Size = New System.Drawing.Size(644, 400)
		Me.tpPLC.TabIndex = 4
		Me.tpPLC.Text = "PLC.INI"
		Me.tpPLC.Visible = False
		'
		'txtPLC
		'
		Me.txtPLC.Cursor = System.Windows.Forms.Cursors.Default
		Me.txtPLC.Dock = System.Windows.Forms.DockStyle.Fill
		Me.txtPLC.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPLC.Location = New System.Drawing.Point(0, 0)
		Me.txtPLC.Multiline = True
		Me.txtPLC.Name = "txtPLC"
		Me.txtPLC.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtPLC.Size = New System.Drawing.Size(644, 400)
		Me.txtPLC.TabIndex = 18
		'
		'tpVARS
		'
		Me.tpVARS.Controls.Add(Me.txtVARS)
		Me.tpVARS.Location = New System.Drawing.Point(4, 24)
		Me.tpVARS.Name = "tpVARS"
		Me.tpVARS.Size = New System.Drawing.Size(644, 400)
		Me.tpVARS.TabIndex = 5
		Me.tpVARS.Text = "VARS.INI"
		'
		'txtVARS
		'
		Me.txtVARS.Cursor = System.Windows.Forms.Cursors.Default
		Me.txtVARS.Dock = System.Windows.Forms.DockStyle.Fill
		Me.txtVARS.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtVARS.Location = New System.Drawing.Point(0, 0)
		Me.txtVARS.Multiline = True
		Me.txtVARS.Name = "txtVARS"
		Me.txtVARS.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtVARS.Size = New System.Drawing.Size(644, 400)
		Me.txtVARS.TabIndex = 19
		'
		'tpPASS
		'
		Me.tpPASS.Controls.Add(Me.txtPASS)
		Me.tpPASS.Location = New System.Drawing.Point(4, 24)
		Me.tpPASS.Name = "tpPASS"
		Me.tpPASS.Size = New System.Drawing.Size(644, 400)
		Me.tpPASS.TabIndex = 7
		Me.tpPASS.Text = "PASS.INI"
		'
		'txtPASS
		'
		Me.txtPASS.Cursor = System.Windows.Forms.Cursors.Default
		Me.txtPASS.Dock = System.Windows.Forms.DockStyle.Fill
		Me.txtPASS.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPASS.Location = New System.Drawing.Point(0, 0)
		Me.txtPASS.Multiline = True
		Me.txtPASS.Name = "txtPASS"
		Me.txtPASS.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtPASS.Size = New System.Drawing.Size(644, 400)
		Me.txtPASS.TabIndex = 20
		'
		'tpoptions
		'
		Me.tpoptions.Controls.Add(Me.txtoptions)
		Me.tpoptions.Location = New System.Drawing.Point(4, 24)
		Me.tpoptions.Name = "tpoptions"
		Me.tpoptions.Size = New System.Drawing.Size(644, 400)
		Me.tpoptions.TabIndex = 6
		Me.tpoptions.Text = "options"
		'
		'txtoptions
		'
		Me.txtoptions.Cursor = System.Windows.Forms.Cursors.Default
		Me.txtoptions.Dock = System.Windows.Forms.DockStyle.Fill
		Me.txtoptions.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtoptions.Location = New System.Drawing.Point(0, 0)
		Me.txtoptions.Multiline = True
		Me.txtoptions.Name = "txtoptions"
		Me.txtoptions.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtoptions.Size = New System.Drawing.Size(644, 400)
		Me.txtoptions.TabIndex = 21
		'
		'tpchapSecrets
		'
		Me.tpchapSecrets.Controls.Add(Me.txtchapSecrets)
		Me.tpchapSecrets.Location = New System.Drawing.Point(4, 24)
		Me.tpchapSecrets.Name = "tpchapSecrets"
		Me.tpchapSecrets.Size = New System.Drawing.Size(644, 400)
		Me.tpchapSecrets.TabIndex = 8
		Me.tpchapSecrets.Text = "chap-secrets"
		'
		'txtchapSecrets
		'
		Me.txtchapSecrets.Cursor = System.Windows.Forms.Cursors.Default
		Me.txtchapSecrets.Dock = System.Windows.Forms.DockStyle.Fill
		Me.txtchapSecrets.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtchapSecrets.Location = New System.Drawing.Point(0, 0)
		Me.txtchapSecrets.Multiline = True
		Me.txtchapSecrets.Name = "txtchapSecrets"
		Me.txtchapSecrets.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtchapSecrets.Size = New System.Drawing.Size(644, 400)
		Me.txtchapSecrets.TabIndex = 22
		'
		'tpIEC870
		'
		Me.tpIEC870.Controls.Add(Me.txtIEC870)
		Me.tpIEC870.Location = New System.Drawing.Point(4, 24)
		Me.tpIEC870.Name = "tpIEC870"
		Me.tpIEC870.Size = New System.Drawing.Size(644, 400)
		Me.tpIEC870.TabIndex = 9
		Me.tpIEC870.Text = "IEC870.INI"
		'
		'txtIEC870
		'
		Me.txtIEC870.Cursor = System.Windows.Forms.Cursors.Default
		Me.txtIEC870.Dock = System.Windows.Forms.DockStyle.Fill
		Me.txtIEC870.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtIEC870.Location = New System.Drawing.Point(0, 0)
		Me.txtIEC870.Multiline = True
		Me.txtIEC870.Name = "txtIEC870"
		Me.txtIEC870.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtIEC870.Size = New System.Drawing.Size(644, 400)
		Me.txtIEC870.TabIndex = 1
		'
		'frmFileINI
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
		Me.ClientSize = New System.Drawing.Size(652, 428)
		Me.Controls.Add(Me.tc)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.Name = "frmFileINI"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = " File INI"
		Me.tc.ResumeLayout(False)
		Me.tpTWS.ResumeLayout(False)
		Me.tpTWS.PerformLayout()
		Me.tpPLC.ResumeLayout(False)
		Me.tpPLC.PerformLayout()
		Me.tpVARS.ResumeLayout(False)
		Me.tpVARS.PerformLayout()
		Me.tpPASS.ResumeLayout(False)
		Me.tpPASS.PerformLayout()
		Me.tpoptions.ResumeLayout(False)
		Me.tpoptions.PerformLayout()
		Me.tpchapSecrets.ResumeLayout(False)
		Me.tpchapSecrets.PerformLayout()
		Me.tpIEC870.ResumeLayout(False)
		Me.tpIEC870.PerformLayout()
		Me.ResumeLayout(False)

	End Sub

End Class
