Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSceltaVarLog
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSceltaVarLog))
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.pnlUp = New System.Windows.Forms.Panel()
        Me.pnlCentro = New System.Windows.Forms.Panel()
        Me.grdLog = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.pnlButton = New System.Windows.Forms.Panel()
        Me.btnDX = New System.Windows.Forms.Button()
        Me.btnGiu = New System.Windows.Forms.Button()
        Me.btnSU = New System.Windows.Forms.Button()
        Me.btnSX = New System.Windows.Forms.Button()
        Me.grdVar = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.mDsVar = New ZNET.DS.DsVariabili()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.lblVariabiliLog = New System.Windows.Forms.Label()
        Me.lblVariabili = New System.Windows.Forms.Label()
        Me.bsVarLog = New System.Windows.Forms.BindingSource(Me.components)
        Me.pnlBottom.SuspendLayout()
        Me.pnlUp.SuspendLayout()
        Me.pnlCentro.SuspendLayout()
        CType(Me.grdLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlButton.SuspendLayout()
        CType(Me.grdVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mDsVar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        CType(Me.bsVarLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.btnOK)
        Me.pnlBottom.Controls.Add(Me.btnAnnulla)
        resources.ApplyResources(Me.pnlBottom, "pnlBottom")
        Me.pnlBottom.Name = "pnlBottom"
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Name = "btnOK"
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'pnlUp
        '
        Me.pnlUp.Controls.Add(Me.pnlCentro)
        Me.pnlUp.Controls.Add(Me.pnlTop)
        resources.ApplyResources(Me.pnlUp, "pnlUp")
        Me.pnlUp.Name = "pnlUp"
        '
        'pnlCentro
        '
        Me.pnlCentro.Controls.Add(Me.grdLog)
        Me.pnlCentro.Controls.Add(Me.pnlButton)
        Me.pnlCentro.Controls.Add(Me.grdVar)
        resources.ApplyResources(Me.pnlCentro, "pnlCentro")
        Me.pnlCentro.Name = "pnlCentro"
        '
        'grdLog
        '
        resources.ApplyResources(Me.grdLog, "grdLog")
        Me.grdLog.DataSource = Me.bsVarLog
        Me.grdLog.Images.Add(CType(resources.GetObject("grdLog.Images"), System.Drawing.Image))
        Me.grdLog.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.Simple
        Me.grdLog.Name = "grdLog"
        Me.grdLog.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.grdLog.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.grdLog.PreviewInfo.ZoomFactor = 75.0R
        Me.grdLog.PrintInfo.PageSettings = CType(resources.GetObject("grdLog.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.grdLog.UseCompatibleTextRendering = False
        Me.grdLog.PropBag = resources.GetString("grdLog.PropBag")
        '
        'pnlButton
        '
        Me.pnlButton.Controls.Add(Me.btnDX)
        Me.pnlButton.Controls.Add(Me.btnGiu)
        Me.pnlButton.Controls.Add(Me.btnSU)
        Me.pnlButton.Controls.Add(Me.btnSX)
        resources.ApplyResources(Me.pnlButton, "pnlButton")
        Me.pnlButton.Name = "pnlButton"
        '
        'btnDX
        '
        Me.btnDX.BackColor = System.Drawing.Color.Lavender
        resources.ApplyResources(Me.btnDX, "btnDX")
        Me.btnDX.Name = "btnDX"
        Me.btnDX.UseVisualStyleBackColor = False
        '
        'btnGiu
        '
        resources.ApplyResources(Me.btnGiu, "btnGiu")
        Me.btnGiu.BackColor = System.Drawing.Color.Lavender
        Me.btnGiu.Name = "btnGiu"
        Me.btnGiu.UseVisualStyleBackColor = False
        '
        'btnSU
        '
        resources.ApplyResources(Me.btnSU, "btnSU")
        Me.btnSU.BackColor = System.Drawing.Color.Lavender
        Me.btnSU.Name = "btnSU"
        Me.btnSU.UseVisualStyleBackColor = False
        '
        'btnSX
        '
        Me.btnSX.BackColor = System.Drawing.Color.Lavender
        resources.ApplyResources(Me.btnSX, "btnSX")
        Me.btnSX.Name = "btnSX"
        Me.btnSX.UseVisualStyleBackColor = True
        '
        'grdVar
        '
        resources.ApplyResources(Me.grdVar, "grdVar")
        Me.grdVar.DataMember = "SceltaVarLog"
        Me.grdVar.DataSource = Me.mDsVar
        Me.grdVar.Images.Add(CType(resources.GetObject("grdVar.Images"), System.Drawing.Image))
        Me.grdVar.Name = "grdVar"
        Me.grdVar.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.grdVar.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.grdVar.PreviewInfo.ZoomFactor = 75.0R
        Me.grdVar.PrintInfo.PageSettings = CType(resources.GetObject("grdVar.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.grdVar.UseCompatibleTextRendering = False
        Me.grdVar.PropBag = resources.GetString("grdVar.PropBag")
        '
        'mDsVar
        '
        Me.mDsVar.DataSetName = "DsVariabili"
        Me.mDsVar.Locale = New System.Globalization.CultureInfo("en-US")
        Me.mDsVar.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.lblVariabiliLog)
        Me.pnlTop.Controls.Add(Me.lblVariabili)
        resources.ApplyResources(Me.pnlTop, "pnlTop")
        Me.pnlTop.Name = "pnlTop"
        '
        'lblVariabiliLog
        '
        resources.ApplyResources(Me.lblVariabiliLog, "lblVariabiliLog")
        Me.lblVariabiliLog.Name = "lblVariabiliLog"
        '
        'lblVariabili
        '
        resources.ApplyResources(Me.lblVariabili, "lblVariabili")
        Me.lblVariabili.Name = "lblVariabili"
        '
        'bsVarLog
        '
        Me.bsVarLog.DataSource = GetType(VarLog)
        '
        'frmSceltaVarLog
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.pnlUp)
        Me.Controls.Add(Me.pnlBottom)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSceltaVarLog"
        Me.ShowInTaskbar = False
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlUp.ResumeLayout(False)
        Me.pnlCentro.ResumeLayout(False)
        CType(Me.grdLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlButton.ResumeLayout(False)
        CType(Me.grdVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mDsVar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        CType(Me.bsVarLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents pnlUp As System.Windows.Forms.Panel
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents mDsVar As ZNET.DS.DsVariabili
    Friend WithEvents grdVar As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents pnlCentro As System.Windows.Forms.Panel
    Friend WithEvents pnlButton As System.Windows.Forms.Panel
    Friend WithEvents grdLog As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents lblVariabili As System.Windows.Forms.Label
    Friend WithEvents lblVariabiliLog As System.Windows.Forms.Label
    Friend WithEvents btnDX As System.Windows.Forms.Button
    Friend WithEvents btnGiu As System.Windows.Forms.Button
    Friend WithEvents btnSU As System.Windows.Forms.Button
    Friend WithEvents btnSX As System.Windows.Forms.Button
    Friend WithEvents bsVarLog As System.Windows.Forms.BindingSource
End Class
End Namespace
