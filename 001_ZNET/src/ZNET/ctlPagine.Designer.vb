Namespace ZNET
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPagine
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlPagine))
        Me.btnAddPagina = New System.Windows.Forms.Button()
        Me.btnDeletePagina = New System.Windows.Forms.Button()
        Me.grdPagine = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.btnSX = New System.Windows.Forms.Button()
        Me.lvCanaliSelezionati = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.lvCanaliNonSelezionati = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.btnDX = New System.Windows.Forms.Button()
        Me.btnGiu = New System.Windows.Forms.Button()
        Me.btnSU = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.bp = New Landador.Controlli.BlendPanel()
        Me.btnChiudi = New System.Windows.Forms.Button()
        CType(Me.grdPagine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bp.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAddPagina
        '
        resources.ApplyResources(Me.btnAddPagina, "btnAddPagina")
        Me.btnAddPagina.BackColor = System.Drawing.Color.Lavender
        Me.btnAddPagina.Name = "btnAddPagina"
        Me.btnAddPagina.UseVisualStyleBackColor = False
        '
        'btnDeletePagina
        '
        resources.ApplyResources(Me.btnDeletePagina, "btnDeletePagina")
        Me.btnDeletePagina.BackColor = System.Drawing.Color.Lavender
        Me.btnDeletePagina.Name = "btnDeletePagina"
        Me.btnDeletePagina.UseVisualStyleBackColor = False
        '
        'grdPagine
        '
        resources.ApplyResources(Me.grdPagine, "grdPagine")
        Me.grdPagine.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.grdPagine.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.grdPagine.AutoGenerateColumns = False
        Me.grdPagine.ExtendLastCol = True
        Me.grdPagine.Name = "grdPagine"
        Me.grdPagine.Rows.Count = 1
        Me.grdPagine.Rows.DefaultSize = 16
        Me.grdPagine.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdPagine.StyleInfo = resources.GetString("grdPagine.StyleInfo")
        '
        'btnSX
        '
        resources.ApplyResources(Me.btnSX, "btnSX")
        Me.btnSX.BackColor = System.Drawing.Color.Lavender
        Me.btnSX.Name = "btnSX"
        Me.btnSX.UseVisualStyleBackColor = True
        '
        'lvCanaliSelezionati
        '
        resources.ApplyResources(Me.lvCanaliSelezionati, "lvCanaliSelezionati")
        Me.lvCanaliSelezionati.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvCanaliSelezionati.FullRowSelect = True
        Me.lvCanaliSelezionati.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvCanaliSelezionati.HideSelection = False
        Me.lvCanaliSelezionati.Name = "lvCanaliSelezionati"
        Me.lvCanaliSelezionati.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvCanaliSelezionati.UseCompatibleStateImageBehavior = False
        Me.lvCanaliSelezionati.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'lvCanaliNonSelezionati
        '
        resources.ApplyResources(Me.lvCanaliNonSelezionati, "lvCanaliNonSelezionati")
        Me.lvCanaliNonSelezionati.BackColor = System.Drawing.SystemColors.Window
        Me.lvCanaliNonSelezionati.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4})
        Me.lvCanaliNonSelezionati.FullRowSelect = True
        Me.lvCanaliNonSelezionati.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvCanaliNonSelezionati.HideSelection = False
        Me.lvCanaliNonSelezionati.Name = "lvCanaliNonSelezionati"
        Me.lvCanaliNonSelezionati.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvCanaliNonSelezionati.UseCompatibleStateImageBehavior = False
        Me.lvCanaliNonSelezionati.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
        '
        'btnDX
        '
        resources.ApplyResources(Me.btnDX, "btnDX")
        Me.btnDX.BackColor = System.Drawing.Color.Lavender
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
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.SystemColors.Window
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.Window
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.SystemColors.Window
        Me.Label3.Name = "Label3"
        '
        'bp
        '
        resources.ApplyResources(Me.bp, "bp")
        Me.bp.Controls.Add(Me.btnChiudi)
        Me.bp.Controls.Add(Me.btnDX)
        Me.bp.Controls.Add(Me.btnGiu)
        Me.bp.Controls.Add(Me.btnSU)
        Me.bp.Controls.Add(Me.Label1)
        Me.bp.Controls.Add(Me.Label2)
        Me.bp.Controls.Add(Me.Label3)
        Me.bp.Controls.Add(Me.btnSX)
        Me.bp.Controls.Add(Me.btnDeletePagina)
        Me.bp.Controls.Add(Me.grdPagine)
        Me.bp.Controls.Add(Me.btnAddPagina)
        Me.bp.Controls.Add(Me.lvCanaliSelezionati)
        Me.bp.Controls.Add(Me.lvCanaliNonSelezionati)
        Me.bp.Name = "bp"
        '
        'btnChiudi
        '
        resources.ApplyResources(Me.btnChiudi, "btnChiudi")
        Me.btnChiudi.BackColor = System.Drawing.Color.Transparent
        Me.btnChiudi.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.UseVisualStyleBackColor = False
        '
        'ctlPagine
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.bp)
        Me.Name = "ctlPagine"
        Me.Tag = "Guida/Menu/Gruppi di Canali.htm"
        CType(Me.grdPagine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bp.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnAddPagina As System.Windows.Forms.Button
    Friend WithEvents grdPagine As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnDeletePagina As System.Windows.Forms.Button
    Friend WithEvents btnSX As System.Windows.Forms.Button
    Friend WithEvents lvCanaliSelezionati As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvCanaliNonSelezionati As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnDX As System.Windows.Forms.Button
    Friend WithEvents btnGiu As System.Windows.Forms.Button
    Friend WithEvents btnSU As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents bp As Landador.Controlli.BlendPanel
End Class
End Namespace
