<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSceltaVar
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbModuli As System.Windows.Forms.ListBox
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents mDsVar As ZNET.DsVariabili
    Friend WithEvents grd As C1.Win.C1TrueDBGrid.C1TrueDBGrid

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSceltaVar))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.grd = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.mDsVar = New ZNET.DsVariabili()
        Me.lbModuli = New System.Windows.Forms.ListBox()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mDsVar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Controls.Add(Me.btnOK)
        Me.Panel3.Controls.Add(Me.btnAnnulla)
        Me.Panel3.Name = "Panel3"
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
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.grd)
        Me.Panel2.Controls.Add(Me.lbModuli)
        Me.Panel2.Name = "Panel2"
        '
        'grd
        '
        resources.ApplyResources(Me.grd, "grd")
        Me.grd.DataMember = "SceltaVar"
        Me.grd.DataSource = Me.mDsVar
        Me.grd.Images.Add(CType(resources.GetObject("grd.Images"), System.Drawing.Image))
        Me.grd.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.None
        Me.grd.Name = "grd"
        Me.grd.PreviewInfo.AllowSizing = CType(resources.GetObject("grd.PreviewInfo.AllowSizing"), Boolean)
        Me.grd.PreviewInfo.Caption = resources.GetString("grd.PreviewInfo.Caption")
        Me.grd.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.grd.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.grd.PreviewInfo.ToolBars = CType(resources.GetObject("grd.PreviewInfo.ToolBars"), Boolean)
        Me.grd.PreviewInfo.UIStrings.Content = CType(resources.GetObject("grd.PreviewInfo.UIStrings.Content"), String())
        Me.grd.PreviewInfo.ZoomFactor = 75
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
        Me.grd.RowDivider.Color = CType(resources.GetObject("grd.RowDivider.Color"), System.Drawing.Color)
        Me.grd.RowDivider.Style = CType(resources.GetObject("grd.RowDivider.Style"), C1.Win.C1TrueDBGrid.LineStyleEnum)
        Me.grd.PropBag = resources.GetString("grd.PropBag")
        '
        'mDsVar
        '
        Me.mDsVar.DataSetName = "DsVariabili"
        Me.mDsVar.Locale = New System.Globalization.CultureInfo("en-US")
        Me.mDsVar.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lbModuli
        '
        resources.ApplyResources(Me.lbModuli, "lbModuli")
        Me.lbModuli.Name = "lbModuli"
        '
        'frmSceltaVar
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSceltaVar"
        Me.ShowInTaskbar = False
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mDsVar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
