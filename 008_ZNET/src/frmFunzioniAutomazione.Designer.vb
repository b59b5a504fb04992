Partial Class frmFunzioniAutomazione
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFunzioniAutomazione))
    Me.btnOK = New System.Windows.Forms.Button
    Me.btnAnnulla = New System.Windows.Forms.Button
    Me.btnApplica = New System.Windows.Forms.Button
    Me.lblNomeModulo = New System.Windows.Forms.Label
    Me.Panel1 = New System.Windows.Forms.Panel
    Me.btnHelp = New System.Windows.Forms.Button
    Me.btnAdd = New System.Windows.Forms.Button
    Me.tc = New TD.SandDock.TabControl
    Me.tpContatori = New TD.SandDock.TabPage
    Me.grdContatori = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Me.CM = New System.Windows.Forms.ContextMenu
    Me.mnuCancella = New System.Windows.Forms.MenuItem
    Me.DsTab = New ZNET.DS.DsVariabili
    Me.tpContascatti = New TD.SandDock.TabPage
    Me.grdContascatti = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Me.CMD = New System.Windows.Forms.ContextMenu
    Me.mnuCancellaD = New System.Windows.Forms.MenuItem
    Me.Panel1.SuspendLayout()
    Me.tc.SuspendLayout()
    Me.tpContatori.SuspendLayout()
    CType(Me.grdContatori, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DsTab, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.tpContascatti.SuspendLayout()
    CType(Me.grdContascatti, System.ComponentModel.ISupportInitialize).BeginInit()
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
    Me.Panel1.Controls.Add(Me.btnAdd)
    resources.ApplyResources(Me.Panel1, "Panel1")
    Me.Panel1.Name = "Panel1"
    '
    'btnHelp
    '
    resources.ApplyResources(Me.btnHelp, "btnHelp")
    Me.btnHelp.Name = "btnHelp"
    '
    'btnAdd
    '
    resources.ApplyResources(Me.btnAdd, "btnAdd")
    Me.btnAdd.Name = "btnAdd"
    '
    'tc
    '
    Me.tc.Controls.Add(Me.tpContatori)
    Me.tc.Controls.Add(Me.tpContascatti)
    resources.ApplyResources(Me.tc, "tc")
    Me.tc.Name = "tc"
    Me.tc.Renderer = New TD.SandDock.Rendering.WhidbeyRenderer
    Me.tc.TabLayout = CType(1, TD.SandDock.TabLayout)
    '
    'tpContatori
    '
    resources.ApplyResources(Me.tpContatori, "tpContatori")
    Me.tpContatori.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.tpContatori.Controls.Add(Me.grdContatori)
    Me.tpContatori.Name = "tpContatori"
    Me.tpContatori.Tag = "Guida/index.htm"
    '
    'grdContatori
    '
    resources.ApplyResources(Me.grdContatori, "grdContatori")
    Me.grdContatori.ContextMenu = Me.CM
    Me.grdContatori.DataMember = "Contatori"
    Me.grdContatori.DataSource = Me.DsTab
    Me.grdContatori.Images.Add(CType(resources.GetObject("grdContatori.Images"), System.Drawing.Image))
    Me.grdContatori.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.Simple
    Me.grdContatori.Name = "grdContatori"
    Me.grdContatori.PreviewInfo.Location = New System.Drawing.Point(0, 0)
    Me.grdContatori.PreviewInfo.Size = New System.Drawing.Size(0, 0)
    Me.grdContatori.PreviewInfo.ZoomFactor = 75
    Me.grdContatori.PrintInfo.PageSettings = CType(resources.GetObject("grdContatori.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
    Me.grdContatori.PropBag = resources.GetString("grdContatori.PropBag")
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
    'DsTab
    '
    Me.DsTab.DataSetName = "DsVariabili"
    Me.DsTab.Locale = New System.Globalization.CultureInfo("en-US")
    Me.DsTab.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
    '
    'tpContascatti
    '
    resources.ApplyResources(Me.tpContascatti, "tpContascatti")
    Me.tpContascatti.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.tpContascatti.Controls.Add(Me.grdContascatti)
    Me.tpContascatti.Name = "tpContascatti"
    Me.tpContascatti.Tag = "Guida/index.htm"
    '
    'grdContascatti
    '
    resources.ApplyResources(Me.grdContascatti, "grdContascatti")
    Me.grdContascatti.ContextMenu = Me.CMD
    Me.grdContascatti.DataMember = "Contascatti"
    Me.grdContascatti.DataSource = Me.DsTab
    Me.grdContascatti.Images.Add(CType(resources.GetObject("grdContascatti.Images"), System.Drawing.Image))
    Me.grdContascatti.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.Simple
    Me.grdContascatti.Name = "grdContascatti"
    Me.grdContascatti.PreviewInfo.Location = New System.Drawing.Point(0, 0)
    Me.grdContascatti.PreviewInfo.Size = New System.Drawing.Size(0, 0)
    Me.grdContascatti.PreviewInfo.ZoomFactor = 75
    Me.grdContascatti.PrintInfo.PageSettings = CType(resources.GetObject("grdContascatti.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
    Me.grdContascatti.PropBag = resources.GetString("grdContascatti.PropBag")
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
    'frmFunzioniAutomazione
    '
    resources.ApplyResources(Me, "$this")
    Me.Controls.Add(Me.tc)
    Me.Controls.Add(Me.Panel1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.KeyPreview = True
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmFunzioniAutomazione"
    Me.ShowInTaskbar = False
    Me.Tag = "Guida/Variables.htm"
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.tc.ResumeLayout(False)
    Me.tpContatori.ResumeLayout(False)
    CType(Me.grdContatori, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DsTab, System.ComponentModel.ISupportInitialize).EndInit()
    Me.tpContascatti.ResumeLayout(False)
    CType(Me.grdContascatti, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Protected WithEvents btnOK As System.Windows.Forms.Button
  Protected WithEvents btnAnnulla As System.Windows.Forms.Button
  Protected WithEvents btnApplica As System.Windows.Forms.Button
  Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents tc As TD.SandDock.TabControl
  Friend WithEvents btnHelp As System.Windows.Forms.Button
  Friend WithEvents CM As System.Windows.Forms.ContextMenu
  Friend WithEvents mnuCancella As System.Windows.Forms.MenuItem
  Friend WithEvents CMD As System.Windows.Forms.ContextMenu
  Friend WithEvents mnuCancellaD As System.Windows.Forms.MenuItem
  Friend WithEvents tpContatori As TD.SandDock.TabPage
  Friend WithEvents tpContascatti As TD.SandDock.TabPage
  Friend WithEvents grdContatori As C1.Win.C1TrueDBGrid.C1TrueDBGrid
  Friend WithEvents grdContascatti As C1.Win.C1TrueDBGrid.C1TrueDBGrid
  Friend WithEvents DsTab As ZNET.DS.DsVariabili
  Friend WithEvents btnAdd As System.Windows.Forms.Button

End Class
