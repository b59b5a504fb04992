Imports ZNET.DS

Partial Public Class frmVariablesPLC
    Inherits System.Windows.Forms.Form

#Region " Codice generato da Progettazione Windows Form "

    Friend WithEvents DsVar As DsVariabili
    Friend WithEvents grdD As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents DsVarD As DsVariabili
    Friend WithEvents CM As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuCancella As System.Windows.Forms.MenuItem
    Friend WithEvents CMD As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuCancellaD As System.Windows.Forms.MenuItem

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
    'Non modificarla mediante l'editor del codice.
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Protected WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tc As TD.SandDock.TabControl
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents tpAna As TD.SandDock.TabPage
    Friend WithEvents tpDig As TD.SandDock.TabPage
    Friend WithEvents grd As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnAddVariable As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVariablesPLC))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnApplica = New System.Windows.Forms.Button
        Me.lblNomeModulo = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnAddVariable = New System.Windows.Forms.Button
        Me.tc = New TD.SandDock.TabControl
        Me.tpAna = New TD.SandDock.TabPage
        Me.grd = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.CM = New System.Windows.Forms.ContextMenu
        Me.mnuCancella = New System.Windows.Forms.MenuItem
        Me.DsVar = New DsVariabili
        Me.tpDig = New TD.SandDock.TabPage
        Me.grdD = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.CMD = New System.Windows.Forms.ContextMenu
        Me.mnuCancellaD = New System.Windows.Forms.MenuItem
        Me.DsVarD = New DsVariabili
        Me.Panel1.SuspendLayout()
        Me.tc.SuspendLayout()
        Me.tpAna.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsVar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpDig.SuspendLayout()
        CType(Me.grdD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsVarD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'btnApplica
        '
        resources.ApplyResources(Me.btnApplica, "btnApplica")
        Me.btnApplica.Name = "btnApplica"
        '
        'lblNomeModulo
        '
        resources.ApplyResources(Me.lblNomeModulo, "lblNomeModulo")
        Me.lblNomeModulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblNomeModulo.Name = "lblNomeModulo"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnHelp)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Controls.Add(Me.btnApplica)
        Me.Panel1.Controls.Add(Me.lblNomeModulo)
        Me.Panel1.Controls.Add(Me.btnAddVariable)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'btnAddVariable
        '
        resources.ApplyResources(Me.btnAddVariable, "btnAddVariable")
        Me.btnAddVariable.Name = "btnAddVariable"
        '
        'tc
        '
        Me.tc.Controls.Add(Me.tpAna)
        Me.tc.Controls.Add(Me.tpDig)
        resources.ApplyResources(Me.tc, "tc")
        Me.tc.Name = "tc"
        Me.tc.Renderer = New TD.SandDock.Rendering.WhidbeyRenderer
        Me.tc.TabLayout = TD.SandDock.TabLayout.ScrollingTabs
        '
        'tpAna
        '
        resources.ApplyResources(Me.tpAna, "tpAna")
        CType(Me.tpAna, System.Windows.Forms.Panel).BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpAna.Controls.Add(Me.grd)
        Me.tpAna.Name = "tpAna"
        Me.tpAna.Tag = "Guida/Configuratore/Variabili.htm"
        '
        'grd
        '
        resources.ApplyResources(Me.grd, "grd")
        Me.grd.ContextMenu = Me.CM
        Me.grd.DataMember = "VarTable"
        Me.grd.DataSource = Me.DsVar
        Me.grd.Images.Add(CType(resources.GetObject("grd.Images"), System.Drawing.Image))
        Me.grd.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.Simple
        Me.grd.Name = "grd"
        Me.grd.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.grd.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.grd.PreviewInfo.ZoomFactor = 75
        Me.grd.PrintInfo.PageSettings = CType(resources.GetObject("grd.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.grd.PropBag = resources.GetString("grd.PropBag")
        '
        'CM
        '
        Me.CM.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCancella})
        '
        'mnuCancella
        '
        Me.mnuCancella.Index = 0
        resources.ApplyResources(Me.mnuCancella, "mnuCancella")
        '
        'DsVar
        '
        Me.DsVar.DataSetName = "DsVariabili"
        Me.DsVar.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsVar.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'tpDig
        '
        resources.ApplyResources(Me.tpDig, "tpDig")
        CType(Me.tpDig, System.Windows.Forms.Panel).BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpDig.Controls.Add(Me.grdD)
        Me.tpDig.Name = "tpDig"
        Me.tpDig.Tag = "Guida/Configuratore/Variabili.htm"
        '
        'grdD
        '
        resources.ApplyResources(Me.grdD, "grdD")
        Me.grdD.ContextMenu = Me.CMD
        Me.grdD.DataMember = "VarTable"
        Me.grdD.DataSource = Me.DsVarD
        Me.grdD.Images.Add(CType(resources.GetObject("grdD.Images"), System.Drawing.Image))
        Me.grdD.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.Simple
        Me.grdD.Name = "grdD"
        Me.grdD.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.grdD.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.grdD.PreviewInfo.ZoomFactor = 75
        Me.grdD.PrintInfo.PageSettings = CType(resources.GetObject("grdD.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.grdD.PropBag = resources.GetString("grdD.PropBag")
        '
        'CMD
        '
        Me.CMD.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCancellaD})
        '
        'mnuCancellaD
        '
        Me.mnuCancellaD.Index = 0
        resources.ApplyResources(Me.mnuCancellaD, "mnuCancellaD")
        '
        'DsVarD
        '
        Me.DsVarD.DataSetName = "DsVariabili"
        Me.DsVarD.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsVarD.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'frmVariablesPLC
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVariablesPLC"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida/Variables.htm"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tc.ResumeLayout(False)
        Me.tpAna.ResumeLayout(False)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsVar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpDig.ResumeLayout(False)
        CType(Me.grdD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsVarD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
