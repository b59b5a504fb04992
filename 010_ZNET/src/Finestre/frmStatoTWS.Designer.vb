Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStatoTWS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStatoTWS))
        Me.lblTwsStatus = New System.Windows.Forms.Label()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.lblTWS = New System.Windows.Forms.Label()
        Me.btnTwsStart = New System.Windows.Forms.Button()
        Me.btnTwsStop = New System.Windows.Forms.Button()
        Me.btnTwsRestart = New System.Windows.Forms.Button()
        Me.btnTwsReset = New System.Windows.Forms.Button()
        Me.btnPlcRestart = New System.Windows.Forms.Button()
        Me.btnPlcStop = New System.Windows.Forms.Button()
        Me.btnPlcStart = New System.Windows.Forms.Button()
        Me.lblPLC = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblPlcStatus = New System.Windows.Forms.Label()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.ActBar = New Landador.Controlli.ActivityBar()
        Me.lblAct = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblTwsStatus
        '
        resources.ApplyResources(Me.lblTwsStatus, "lblTwsStatus")
        Me.lblTwsStatus.BackColor = System.Drawing.SystemColors.Window
        Me.lblTwsStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTwsStatus.Name = "lblTwsStatus"
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'lblTWS
        '
        resources.ApplyResources(Me.lblTWS, "lblTWS")
        Me.lblTWS.Name = "lblTWS"
        '
        'btnTwsStart
        '
        resources.ApplyResources(Me.btnTwsStart, "btnTwsStart")
        Me.btnTwsStart.Name = "btnTwsStart"
        '
        'btnTwsStop
        '
        resources.ApplyResources(Me.btnTwsStop, "btnTwsStop")
        Me.btnTwsStop.Name = "btnTwsStop"
        '
        'btnTwsRestart
        '
        resources.ApplyResources(Me.btnTwsRestart, "btnTwsRestart")
        Me.btnTwsRestart.Name = "btnTwsRestart"
        '
        'btnTwsReset
        '
        resources.ApplyResources(Me.btnTwsReset, "btnTwsReset")
        Me.btnTwsReset.Name = "btnTwsReset"
        '
        'btnPlcRestart
        '
        resources.ApplyResources(Me.btnPlcRestart, "btnPlcRestart")
        Me.btnPlcRestart.Name = "btnPlcRestart"
        '
        'btnPlcStop
        '
        resources.ApplyResources(Me.btnPlcStop, "btnPlcStop")
        Me.btnPlcStop.Name = "btnPlcStop"
        '
        'btnPlcStart
        '
        resources.ApplyResources(Me.btnPlcStart, "btnPlcStart")
        Me.btnPlcStart.Name = "btnPlcStart"
        '
        'lblPLC
        '
        resources.ApplyResources(Me.lblPLC, "lblPLC")
        Me.lblPLC.Name = "lblPLC"
        '
        'lblStatus
        '
        resources.ApplyResources(Me.lblStatus, "lblStatus")
        Me.lblStatus.Name = "lblStatus"
        '
        'lblPlcStatus
        '
        resources.ApplyResources(Me.lblPlcStatus, "lblPlcStatus")
        Me.lblPlcStatus.BackColor = System.Drawing.SystemColors.Window
        Me.lblPlcStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPlcStatus.Name = "lblPlcStatus"
        '
        'btnRefresh
        '
        resources.ApplyResources(Me.btnRefresh, "btnRefresh")
        Me.btnRefresh.Name = "btnRefresh"
        '
        'ActBar
        '
        resources.ApplyResources(Me.ActBar, "ActBar")
        Me.ActBar.Name = "ActBar"
        Me.ActBar.NumeroPunti = 32
        '
        'lblAct
        '
        resources.ApplyResources(Me.lblAct, "lblAct")
        Me.lblAct.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAct.Name = "lblAct"
        '
        'frmStatoTWS
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.ActBar)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.lblPlcStatus)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblPLC)
        Me.Controls.Add(Me.btnPlcRestart)
        Me.Controls.Add(Me.btnPlcStop)
        Me.Controls.Add(Me.btnPlcStart)
        Me.Controls.Add(Me.btnTwsReset)
        Me.Controls.Add(Me.btnTwsRestart)
        Me.Controls.Add(Me.btnTwsStop)
        Me.Controls.Add(Me.btnTwsStart)
        Me.Controls.Add(Me.lblTwsStatus)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.lblTWS)
        Me.Controls.Add(Me.lblAct)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStatoTWS"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTwsStatus As System.Windows.Forms.Label
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents lblTWS As System.Windows.Forms.Label
    Protected WithEvents btnTwsStart As System.Windows.Forms.Button
    Protected WithEvents btnTwsStop As System.Windows.Forms.Button
    Protected WithEvents btnTwsRestart As System.Windows.Forms.Button
    Protected WithEvents btnTwsReset As System.Windows.Forms.Button
    Protected WithEvents btnPlcRestart As System.Windows.Forms.Button
    Protected WithEvents btnPlcStop As System.Windows.Forms.Button
    Protected WithEvents btnPlcStart As System.Windows.Forms.Button
    Friend WithEvents lblPLC As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblPlcStatus As System.Windows.Forms.Label
    Protected WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents ActBar As Landador.Controlli.ActivityBar
    Friend WithEvents lblAct As System.Windows.Forms.Label
End Class
End Namespace
