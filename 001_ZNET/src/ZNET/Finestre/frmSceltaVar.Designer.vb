Namespace ZNET.Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSceltaVar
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmSceltaVar))
        Me.pnlDown = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.pnlSx = New System.Windows.Forms.Panel()
        Me.gridVar = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.DsVar = New ZNET.DS.DsVariabili()
        Me.lbModuli = New System.Windows.Forms.ListBox()
        Me.pnlDown.SuspendLayout()
        Me.pnlSx.SuspendLayout()
        CType(Me.gridVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsVar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlDown
        '
        Me.pnlDown.Controls.Add(Me.btnOK)
        Me.pnlDown.Controls.Add(Me.btnAnnulla)
        resources.ApplyResources(Me.pnlDown, "pnlDown")
        Me.pnlDown.Name = "pnlDown"
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'pnlSx
        '
        Me.pnlSx.Controls.Add(Me.gridVar)
        Me.pnlSx.Controls.Add(Me.lbModuli)
        resources.ApplyResources(Me.pnlSx, "pnlSx")
        Me.pnlSx.Name = "pnlSx"
        '
        'gridVar
        '
        Me.gridVar.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridVar.AllowEditing = False
        Me.gridVar.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridVar.AutoGenerateColumns = False
        resources.ApplyResources(Me.gridVar, "gridVar")
        Me.gridVar.DataMember = "SceltaVar"
        Me.gridVar.DataSource = Me.DsVar
        Me.gridVar.ExtendLastCol = True
        Me.gridVar.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridVar.Name = "gridVar"
        Me.gridVar.Rows.Count = 1
        Me.gridVar.Rows.DefaultSize = 16
        Me.gridVar.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.gridVar.StyleInfo = resources.GetString("gridVar.StyleInfo")
        Me.gridVar.UseCompatibleTextRendering = True
        '
        'DsVar
        '
        Me.DsVar.DataSetName = "DsVariabili"
        Me.DsVar.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsVar.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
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
        Me.Controls.Add(Me.pnlSx)
        Me.Controls.Add(Me.pnlDown)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSceltaVar"
        Me.ShowInTaskbar = False
        Me.pnlDown.ResumeLayout(False)
        Me.pnlSx.ResumeLayout(False)
        CType(Me.gridVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsVar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlDown As System.Windows.Forms.Panel
    Friend WithEvents pnlSx As System.Windows.Forms.Panel
    Friend WithEvents lbModuli As System.Windows.Forms.ListBox
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents DsVar As ZNET.DS.DsVariabili
    Friend WithEvents gridVar As C1.Win.C1FlexGrid.C1FlexGrid
End Class
End Namespace
