Namespace EVLETIX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalibration
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalibration))
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdAnnulla = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.pnlRow = New System.Windows.Forms.Panel()
        Me.tmr = New System.Windows.Forms.Timer(Me.components)
        Me.txtDurataCalibrazione = New System.Windows.Forms.NumericUpDown()
        Me.lblDurataMedia = New System.Windows.Forms.Label()
        Me.ctlCalibBottom = New EVLETIX.ctlCalibBottom()
        Me.ctlCalibTop = New EVLETIX.ctlCalibTop()
        Me.ctlCalibRow0 = New EVLETIX.ctlCalibRow()
        Me.pnlRow.SuspendLayout()
        CType(Me.txtDurataCalibrazione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        resources.ApplyResources(Me.cmdOK, "cmdOK")
        Me.cmdOK.Name = "cmdOK"
        '
        'cmdAnnulla
        '
        resources.ApplyResources(Me.cmdAnnulla, "cmdAnnulla")
        Me.cmdAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnulla.Name = "cmdAnnulla"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'pnlRow
        '
        resources.ApplyResources(Me.pnlRow, "pnlRow")
        Me.pnlRow.Controls.Add(Me.ctlCalibRow0)
        Me.pnlRow.Name = "pnlRow"
        '
        'tmr
        '
        Me.tmr.Enabled = True
        Me.tmr.Interval = 1000
        '
        'txtDurataCalibrazione
        '
        resources.ApplyResources(Me.txtDurataCalibrazione, "txtDurataCalibrazione")
        Me.txtDurataCalibrazione.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.txtDurataCalibrazione.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtDurataCalibrazione.Name = "txtDurataCalibrazione"
        Me.txtDurataCalibrazione.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblDurataMedia
        '
        resources.ApplyResources(Me.lblDurataMedia, "lblDurataMedia")
        Me.lblDurataMedia.Name = "lblDurataMedia"
        '
        'ctlCalibBottom
        '
        resources.ApplyResources(Me.ctlCalibBottom, "ctlCalibBottom")
        Me.ctlCalibBottom.Name = "ctlCalibBottom"
        '
        'ctlCalibTop
        '
        resources.ApplyResources(Me.ctlCalibTop, "ctlCalibTop")
        Me.ctlCalibTop.Name = "ctlCalibTop"
        '
        'ctlCalibRow0
        '
        resources.ApplyResources(Me.ctlCalibRow0, "ctlCalibRow0")
        Me.ctlCalibRow0.Name = "ctlCalibRow0"
        '
        'frmCalibration
        '
        Me.AcceptButton = Me.cmdOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdAnnulla
        Me.Controls.Add(Me.lblDurataMedia)
        Me.Controls.Add(Me.txtDurataCalibrazione)
        Me.Controls.Add(Me.ctlCalibBottom)
        Me.Controls.Add(Me.ctlCalibTop)
        Me.Controls.Add(Me.pnlRow)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.cmdAnnulla)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCalibration"
        Me.ShowInTaskbar = False
        Me.pnlRow.ResumeLayout(False)
        CType(Me.txtDurataCalibrazione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlRow As System.Windows.Forms.Panel
    Friend WithEvents ctlCalibRow0 As EVLETIX.ctlCalibRow
    Friend WithEvents ctlCalibTop As EVLETIX.ctlCalibTop
    Friend WithEvents ctlCalibBottom As EVLETIX.ctlCalibBottom
    Friend WithEvents tmr As System.Windows.Forms.Timer
    Friend WithEvents txtDurataCalibrazione As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDurataMedia As System.Windows.Forms.Label
End Class
End Namespace
