Partial Class frmVariabiliIEC
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Protected WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tc As TD.SandDock.TabControl
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents tpIEC As TD.SandDock.TabPage
    Friend WithEvents grd As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents DsVar As ZNET.DS.DsVariabili
    Friend WithEvents btnAddVariable As System.Windows.Forms.Button
    Friend WithEvents CM As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuCancella As System.Windows.Forms.MenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVariabiliIEC))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnApplica = New System.Windows.Forms.Button
        Me.lblNomeModulo = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnAddVariable = New System.Windows.Forms.Button
        Me.tc = New TD.SandDock.TabControl
        Me.tpIEC = New TD.SandDock.TabPage
        Me.grd = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.CM = New System.Windows.Forms.ContextMenu
        Me.mnuCancella = New System.Windows.Forms.MenuItem
        Me.DsVar = New ZNET.DS.DsVariabili
        Me.Panel1.SuspendLayout()
        Me.tc.SuspendLayout()
        Me.tpIEC.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsVar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.AccessibleDescription = Nothing
        Me.btnOK.AccessibleName = Nothing
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.BackgroundImage = Nothing
        Me.btnOK.Name = "btnOK"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.AccessibleDescription = Nothing
        Me.btnAnnulla.AccessibleName = Nothing
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.BackgroundImage = Nothing
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'btnApplica
        '
        Me.btnApplica.AccessibleDescription = Nothing
        Me.btnApplica.AccessibleName = Nothing
        resources.ApplyResources(Me.btnApplica, "btnApplica")
        Me.btnApplica.BackgroundImage = Nothing
        Me.btnApplica.Name = "btnApplica"
        '
        'lblNomeModulo
        '
        Me.lblNomeModulo.AccessibleDescription = Nothing
        Me.lblNomeModulo.AccessibleName = Nothing
        resources.ApplyResources(Me.lblNomeModulo, "lblNomeModulo")
        Me.lblNomeModulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblNomeModulo.Name = "lblNomeModulo"
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = Nothing
        Me.Panel1.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackgroundImage = Nothing
        Me.Panel1.Controls.Add(Me.btnHelp)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Controls.Add(Me.btnApplica)
        Me.Panel1.Controls.Add(Me.lblNomeModulo)
        Me.Panel1.Controls.Add(Me.btnAddVariable)
        Me.Panel1.Font = Nothing
        Me.Panel1.Name = "Panel1"
        '
        'btnHelp
        '
        Me.btnHelp.AccessibleDescription = Nothing
        Me.btnHelp.AccessibleName = Nothing
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.BackgroundImage = Nothing
        Me.btnHelp.Name = "btnHelp"
        '
        'btnAddVariable
        '
        Me.btnAddVariable.AccessibleDescription = Nothing
        Me.btnAddVariable.AccessibleName = Nothing
        resources.ApplyResources(Me.btnAddVariable, "btnAddVariable")
        Me.btnAddVariable.BackgroundImage = Nothing
        Me.btnAddVariable.Font = Nothing
        Me.btnAddVariable.Name = "btnAddVariable"
        '
        'tc
        '
        Me.tc.AccessibleDescription = Nothing
        Me.tc.AccessibleName = Nothing
        resources.ApplyResources(Me.tc, "tc")
        Me.tc.BackgroundImage = Nothing
        Me.tc.Controls.Add(Me.tpIEC)
        Me.tc.Font = Nothing
        Me.tc.Name = "tc"
        Me.tc.Renderer = New TD.SandDock.Rendering.WhidbeyRenderer
        Me.tc.TabLayout = TD.SandDock.TabLayout.SingleLineFixed
        '
        'tpIEC
        '
        Me.tpIEC.AccessibleDescription = Nothing
        Me.tpIEC.AccessibleName = Nothing
        resources.ApplyResources(Me.tpIEC, "tpIEC")
        Me.tpIEC.BackgroundImage = Nothing
        Me.tpIEC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpIEC.Controls.Add(Me.grd)
        Me.tpIEC.Font = Nothing
        Me.tpIEC.Name = "tpIEC"
        Me.tpIEC.Tag = "Guida/Configuratore/VariabiliIEC.htm"
        '
        'grd
        '
        Me.grd.AccessibleDescription = Nothing
        Me.grd.AccessibleName = Nothing
        resources.ApplyResources(Me.grd, "grd")
        Me.grd.BackgroundImage = Nothing
        Me.grd.ChildGrid = Nothing
        Me.grd.ContextMenu = Me.CM
        Me.grd.DataMember = "VarIEC"
        Me.grd.DataSource = Me.DsVar
        Me.grd.Font = Nothing
        Me.grd.Images.Add(CType(resources.GetObject("grd.Images"), System.Drawing.Image))
        Me.grd.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.Simple
        Me.grd.Name = "grd"
        Me.grd.PictureAddnewRow = Nothing
        Me.grd.PictureCurrentRow = Nothing
        Me.grd.PictureFilterBar = Nothing
        Me.grd.PictureFooterRow = Nothing
        Me.grd.PictureHeaderRow = Nothing
        Me.grd.PictureModifiedRow = Nothing
        Me.grd.PictureStandardRow = Nothing
        Me.grd.PreviewInfo.AllowSizing = CType(resources.GetObject("grd.PreviewInfo.AllowSizing"), Boolean)
        Me.grd.PreviewInfo.Caption = resources.GetString("grd.PreviewInfo.Caption")
        Me.grd.PreviewInfo.Location = CType(resources.GetObject("grd.PreviewInfo.Location"), System.Drawing.Point)
        Me.grd.PreviewInfo.Size = CType(resources.GetObject("grd.PreviewInfo.Size"), System.Drawing.Size)
        Me.grd.PreviewInfo.ToolBars = CType(resources.GetObject("grd.PreviewInfo.ToolBars"), Boolean)
        Me.grd.PreviewInfo.UIStrings.Content = CType(resources.GetObject("grd.PreviewInfo.UIStrings.Content"), String())
        Me.grd.PreviewInfo.ZoomFactor = CType(resources.GetObject("grd.PreviewInfo.ZoomFactor"), Double)
        Me.grd.PrintInfo.MaxRowHeight = CType(resources.GetObject("grd.PrintInfo.MaxRowHeight"), Integer)
        Me.grd.PrintInfo.OneFormPerPage = CType(resources.GetObject("grd.PrintInfo.OneFormPerPage"), Boolean)
        Me.grd.PrintInfo.OwnerDrawPageFooter = CType(resources.GetObject("grd.PrintInfo.OwnerDrawPageFooter"), Boolean)
        Me.grd.PrintInfo.OwnerDrawPageHeader = CType(resources.GetObject("grd.PrintInfo.OwnerDrawPageHeader"), Boolean)
        Me.grd.PrintInfo.PageFooter = resources.GetString("grd.PrintInfo.PageFooter")
        Me.grd.PrintInfo.PageFooterHeight = CType(resources.GetObject("grd.PrintInfo.PageFooterHeight"), Integer)
        Me.grd.PrintInfo.PageHeader = resources.GetString("grd.PrintInfo.PageHeader")
        Me.grd.PrintInfo.PageHeaderHeight = CType(resources.GetObject("grd.PrintInfo.PageHeaderHeight"), Integer)
        Me.grd.PrintInfo.PageSettings = CType(resources.GetObject("grd.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.grd.PrintInfo.PrintHorizontalSplits = CType(resources.GetObject("grd.PrintInfo.PrintHorizontalSplits"), Boolean)
        Me.grd.PrintInfo.ProgressCaption = resources.GetString("grd.PrintInfo.ProgressCaption")
        Me.grd.PrintInfo.RepeatColumnFooters = CType(resources.GetObject("grd.PrintInfo.RepeatColumnFooters"), Boolean)
        Me.grd.PrintInfo.RepeatColumnHeaders = CType(resources.GetObject("grd.PrintInfo.RepeatColumnHeaders"), Boolean)
        Me.grd.PrintInfo.RepeatGridHeader = CType(resources.GetObject("grd.PrintInfo.RepeatGridHeader"), Boolean)
        Me.grd.PrintInfo.RepeatSplitHeaders = CType(resources.GetObject("grd.PrintInfo.RepeatSplitHeaders"), Boolean)
        Me.grd.PrintInfo.ShowOptionsDialog = CType(resources.GetObject("grd.PrintInfo.ShowOptionsDialog"), Boolean)
        Me.grd.PrintInfo.ShowProgressForm = CType(resources.GetObject("grd.PrintInfo.ShowProgressForm"), Boolean)
        Me.grd.PrintInfo.ShowSelection = CType(resources.GetObject("grd.PrintInfo.ShowSelection"), Boolean)
        Me.grd.PrintInfo.UseGridColors = CType(resources.GetObject("grd.PrintInfo.UseGridColors"), Boolean)
        Me.grd.RowDivider.Color = CType(resources.GetObject("resource.Color"), System.Drawing.Color)
        Me.grd.RowDivider.Style = CType(resources.GetObject("resource.Style"), C1.Win.C1TrueDBGrid.LineStyleEnum)
        Me.grd.PropBag = resources.GetString("grd.PropBag")
        '
        'CM
        '
        Me.CM.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCancella})
        resources.ApplyResources(Me.CM, "CM")
        '
        'mnuCancella
        '
        resources.ApplyResources(Me.mnuCancella, "mnuCancella")
        Me.mnuCancella.Index = 0
        '
        'DsVar
        '
        Me.DsVar.DataSetName = "DsVariabili"
        Me.DsVar.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsVar.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'frmVariabiliIEC
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = Nothing
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVariabiliIEC"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida/Variables.htm"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tc.ResumeLayout(False)
        Me.tpIEC.ResumeLayout(False)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsVar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
