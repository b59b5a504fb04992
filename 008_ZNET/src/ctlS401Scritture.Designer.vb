<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlS401Scritture
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents grd As C1.Win.C1TrueDBGrid.C1TrueDBGrid

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
 Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlS401Scritture))
        Me.grd = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grd
        '
        Me.grd.AllowColSelect = False
        Me.grd.AllowDelete = True
        Me.grd.AllowFilter = False
        Me.grd.AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None
        Me.grd.AllowSort = False
        Me.grd.AllowUpdate = False
        Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grd.CaptionHeight = 17
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.GroupByCaption = "Drag a column header here to group by that column"
        Me.grd.Images.Add(CType(resources.GetObject("grd.Images"), System.Drawing.Image))
        Me.grd.Location = New System.Drawing.Point(0, 0)
        Me.grd.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.Simple
        Me.grd.Name = "grd"
        Me.grd.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.grd.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.grd.PreviewInfo.ZoomFactor = 75
        Me.grd.PrintInfo.PageFooter = Nothing
        Me.grd.PrintInfo.PageHeader = Nothing
        Me.grd.PrintInfo.PageSettings = CType(resources.GetObject("grd.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.grd.PrintInfo.ProgressCaption = Nothing
        Me.grd.RecordSelectors = False
        Me.grd.RowHeight = 15
        Me.grd.Size = New System.Drawing.Size(539, 124)
        Me.grd.TabAcrossSplits = True
        Me.grd.TabIndex = 10
        Me.grd.Text = "C1TrueDBGrid1"
        Me.grd.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.System
        Me.grd.PropBag = resources.GetString("grd.PropBag")
        '
        'ctlS401Scritture
        '
        Me.Controls.Add(Me.grd)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "ctlS401Scritture"
        Me.Size = New System.Drawing.Size(539, 124)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
