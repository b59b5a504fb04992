Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataOra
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDataOra))
        Me.lblDataOraLetteLbl = New System.Windows.Forms.Label()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnGetClock = New System.Windows.Forms.Button()
        Me.btnSetClock = New System.Windows.Forms.Button()
        Me.lblDataOraLette = New System.Windows.Forms.Label()
        Me.dtData = New System.Windows.Forms.DateTimePicker()
        Me.dtOra = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnOraPC = New System.Windows.Forms.Button()
        Me.btnPcToTws = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblDataOraLetteLbl
        '
        resources.ApplyResources(Me.lblDataOraLetteLbl, "lblDataOraLetteLbl")
        Me.lblDataOraLetteLbl.Name = "lblDataOraLetteLbl"
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'btnGetClock
        '
        resources.ApplyResources(Me.btnGetClock, "btnGetClock")
        Me.btnGetClock.Name = "btnGetClock"
        '
        'btnSetClock
        '
        resources.ApplyResources(Me.btnSetClock, "btnSetClock")
        Me.btnSetClock.Name = "btnSetClock"
        '
        'lblDataOraLette
        '
        Me.lblDataOraLette.BackColor = System.Drawing.Color.White
        Me.lblDataOraLette.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblDataOraLette, "lblDataOraLette")
        Me.lblDataOraLette.Name = "lblDataOraLette"
        '
        'dtData
        '
        resources.ApplyResources(Me.dtData, "dtData")
        Me.dtData.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtData.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtData.Name = "dtData"
        '
        'dtOra
        '
        resources.ApplyResources(Me.dtOra, "dtOra")
        Me.dtOra.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtOra.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtOra.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtOra.Name = "dtOra"
        Me.dtOra.ShowUpDown = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'btnOraPC
        '
        resources.ApplyResources(Me.btnOraPC, "btnOraPC")
        Me.btnOraPC.Name = "btnOraPC"
        '
        'btnPcToTws
        '
        resources.ApplyResources(Me.btnPcToTws, "btnPcToTws")
        Me.btnPcToTws.Name = "btnPcToTws"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'frmDataOra
        '
        Me.AcceptButton = Me.btnAnnulla
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnPcToTws)
        Me.Controls.Add(Me.btnOraPC)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtOra)
        Me.Controls.Add(Me.dtData)
        Me.Controls.Add(Me.lblDataOraLette)
        Me.Controls.Add(Me.btnSetClock)
        Me.Controls.Add(Me.btnGetClock)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.lblDataOraLetteLbl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDataOra"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida/Configuratore/DataOra.htm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblDataOraLetteLbl As System.Windows.Forms.Label
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents lblDataOraLette As System.Windows.Forms.Label
    Protected WithEvents btnGetClock As System.Windows.Forms.Button
    Protected WithEvents btnSetClock As System.Windows.Forms.Button
    Friend WithEvents dtData As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtOra As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Protected WithEvents btnOraPC As System.Windows.Forms.Button
    Protected WithEvents btnPcToTws As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
End Class
End Namespace
