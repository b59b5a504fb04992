<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlS401View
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlS401View))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnSU = New System.Windows.Forms.Button
        Me.btnGiu = New System.Windows.Forms.Button
        Me.grd = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.Panel1.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnSU)
        Me.Panel1.Controls.Add(Me.btnGiu)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(283, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(46, 152)
        Me.Panel1.TabIndex = 15
        '
        'btnSU
        '
        Me.btnSU.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnSU.BackColor = System.Drawing.Color.Lavender
        Me.btnSU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSU.ImageKey = "(nessuno)"
        Me.btnSU.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSU.Location = New System.Drawing.Point(5, 37)
        Me.btnSU.Name = "btnSU"
        Me.btnSU.Size = New System.Drawing.Size(36, 35)
        Me.btnSU.TabIndex = 13
        Me.btnSU.UseVisualStyleBackColor = False
        '
        'btnGiu
        '
        Me.btnGiu.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnGiu.BackColor = System.Drawing.Color.Lavender
        Me.btnGiu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGiu.ImageKey = "(nessuno)"
        Me.btnGiu.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnGiu.Location = New System.Drawing.Point(5, 78)
        Me.btnGiu.Name = "btnGiu"
        Me.btnGiu.Size = New System.Drawing.Size(36, 34)
        Me.btnGiu.TabIndex = 14
        Me.btnGiu.UseVisualStyleBackColor = False
        '
        'grd
        '
        Me.grd.AllowColMove = False
        Me.grd.AllowColSelect = False
        Me.grd.AllowFilter = False
        Me.grd.AllowSort = False
        Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grd.CaptionHeight = 17
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.ExtendRightColumn = True
        Me.grd.GroupByCaption = "Drag a column header here to group by that column"
        Me.grd.Images.Add(CType(resources.GetObject("grd.Images"), System.Drawing.Image))
        Me.grd.Location = New System.Drawing.Point(0, 0)
        Me.grd.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.None
        Me.grd.Name = "grd"
        Me.grd.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.grd.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.grd.PreviewInfo.ZoomFactor = 75
        Me.grd.PrintInfo.PageSettings = CType(resources.GetObject("grd.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.grd.RecordSelectors = False
        Me.grd.RowHeight = 15
        Me.grd.Size = New System.Drawing.Size(283, 152)
        Me.grd.TabAcrossSplits = True
        Me.grd.TabIndex = 10
        Me.grd.Text = "C1TrueDBGrid1"
        Me.grd.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.System
        Me.grd.PropBag = resources.GetString("grd.PropBag")
        '
        'ctlS401View
        '
        Me.Controls.Add(Me.grd)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "ctlS401View"
        Me.Size = New System.Drawing.Size(329, 152)
        Me.Panel1.ResumeLayout(False)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnGiu As System.Windows.Forms.Button
    Friend WithEvents btnSU As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
