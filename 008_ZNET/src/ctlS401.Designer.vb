Imports Landador.Utility
Imports Landador.Controlli
Imports LandaDor.Controlli.StyleSelector
Imports ZNET.Moduli

Partial Class ctlS401Funzioni
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer


    Friend WithEvents grd As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents dpOperationCode As C1.Win.C1TrueDBGrid.C1TrueDBDropdown
    Friend WithEvents TabelleLinguaDS1 As ZNET.DS.TabelleLinguaDS

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Style1 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style2 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style3 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style4 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style5 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlS401Funzioni))
        Dim Style6 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style7 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style8 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Me.dpOperationCode = New C1.Win.C1TrueDBGrid.C1TrueDBDropdown()
        Me.TabelleLinguaDS1 = New ZNET.DS.TabelleLinguaDS()
        Me.grd = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        CType(Me.dpOperationCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabelleLinguaDS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dpOperationCode
        '
        Me.dpOperationCode.AllowColMove = False
        Me.dpOperationCode.AllowColSelect = False
        Me.dpOperationCode.AllowFilter = False
        Me.dpOperationCode.AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.AllRows
        Me.dpOperationCode.AlternatingRows = False
        Me.dpOperationCode.CaptionHeight = 17
        Me.dpOperationCode.CaptionStyle = Style1
        Me.dpOperationCode.ColumnCaptionHeight = 17
        Me.dpOperationCode.ColumnFooterHeight = 17
        Me.dpOperationCode.DataMember = "S401_Funzioni"
        Me.dpOperationCode.DataSource = Me.TabelleLinguaDS1
        Me.dpOperationCode.DisplayMember = "S401_Funzioni.Nome"
        Me.dpOperationCode.EvenRowStyle = Style2
        Me.dpOperationCode.FetchRowStyles = False
        Me.dpOperationCode.FooterStyle = Style3
        Me.dpOperationCode.HeadingStyle = Style4
        Me.dpOperationCode.HighLightRowStyle = Style5
        Me.dpOperationCode.Images.Add(CType(resources.GetObject("dpOperationCode.Images"), System.Drawing.Image))
        Me.dpOperationCode.Location = New System.Drawing.Point(48, 73)
        Me.dpOperationCode.Name = "dpOperationCode"
        Me.dpOperationCode.OddRowStyle = Style6
        Me.dpOperationCode.RecordSelectorStyle = Style7
        Me.dpOperationCode.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.dpOperationCode.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.dpOperationCode.RowHeight = 15
        Me.dpOperationCode.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.dpOperationCode.ScrollTips = False
        Me.dpOperationCode.Size = New System.Drawing.Size(217, 68)
        Me.dpOperationCode.Style = Style8
        Me.dpOperationCode.TabIndex = 11
        Me.dpOperationCode.TabStop = False
        Me.dpOperationCode.ValueMember = "S401_Funzioni.ID"
        Me.dpOperationCode.ValueTranslate = True
        Me.dpOperationCode.Visible = False
        Me.dpOperationCode.PropBag = resources.GetString("dpOperationCode.PropBag")
        '
        'TabelleLinguaDS1
        '
        Me.TabelleLinguaDS1.DataSetName = "TabelleLinguaDS"
        Me.TabelleLinguaDS1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.TabelleLinguaDS1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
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
        Me.grd.PreviewInfo.ZoomFactor = 75.0R
        Me.grd.PrintInfo.PageSettings = CType(resources.GetObject("grd.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.grd.RecordSelectors = False
        Me.grd.RowHeight = 15
        Me.grd.Size = New System.Drawing.Size(733, 164)
        Me.grd.TabAcrossSplits = True
        Me.grd.TabIndex = 10
        Me.grd.Text = "C1TrueDBGrid1"
        Me.grd.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.System
        Me.grd.PropBag = resources.GetString("grd.PropBag")
        '
        'ctlS401Funzioni
        '
        Me.Controls.Add(Me.dpOperationCode)
        Me.Controls.Add(Me.grd)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "ctlS401Funzioni"
        Me.Size = New System.Drawing.Size(733, 164)
        CType(Me.dpOperationCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabelleLinguaDS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class


Partial Class ctlS401Letture
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer


    Friend WithEvents grd As C1.Win.C1TrueDBGrid.C1TrueDBGrid

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlS401Letture))
        Me.grd = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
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
        Me.grd.PreviewInfo.ZoomFactor = 75.0R
        Me.grd.PrintInfo.PageFooter = Nothing
        Me.grd.PrintInfo.PageHeader = Nothing
        Me.grd.PrintInfo.PageSettings = CType(resources.GetObject("grd.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.grd.PrintInfo.ProgressCaption = Nothing
        Me.grd.RecordSelectors = False
        Me.grd.RowHeight = 15
        Me.grd.Size = New System.Drawing.Size(648, 97)
        Me.grd.TabAcrossSplits = True
        Me.grd.TabIndex = 10
        Me.grd.Text = "C1TrueDBGrid1"
        Me.grd.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.System
        Me.grd.PropBag = resources.GetString("grd.PropBag")
        '
        'ctlS401Letture
        '
        Me.Controls.Add(Me.grd)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "ctlS401Letture"
        Me.Size = New System.Drawing.Size(648, 97)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
