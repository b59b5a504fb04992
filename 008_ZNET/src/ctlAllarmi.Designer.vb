<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlAllarmi
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents tc As TD.SandDock.TabControl
    Friend WithEvents tpAllarmi As TD.SandDock.TabPage
    Friend WithEvents lv As System.Windows.Forms.ListView
    Friend WithEvents tpAllarmiAna As TD.SandDock.TabPage
    Friend WithEvents lvAna As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmAna As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuCancellaAna As System.Windows.Forms.MenuItem
    Friend WithEvents cm As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuCancella As System.Windows.Forms.MenuItem

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlAllarmi))
        Me.tc = New TD.SandDock.TabControl()
        Me.tpAllarmi = New TD.SandDock.TabPage()
        Me.lv = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cm = New System.Windows.Forms.ContextMenu()
        Me.mnuCancella = New System.Windows.Forms.MenuItem()
        Me.tpAllarmiAna = New TD.SandDock.TabPage()
        Me.lvAna = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmAna = New System.Windows.Forms.ContextMenu()
        Me.mnuCancellaAna = New System.Windows.Forms.MenuItem()
        Me.tc.SuspendLayout()
        Me.tpAllarmi.SuspendLayout()
        Me.tpAllarmiAna.SuspendLayout()
        Me.SuspendLayout()
        '
        'tc
        '
        Me.tc.AccessibleDescription = Nothing
        Me.tc.AccessibleName = Nothing
        resources.ApplyResources(Me.tc, "tc")
        Me.tc.BackgroundImage = Nothing
        Me.tc.Controls.Add(Me.tpAllarmi)
        Me.tc.Controls.Add(Me.tpAllarmiAna)
        Me.tc.Font = Nothing
        Me.tc.Name = "tc"
        Me.tc.Renderer = New TD.SandDock.Rendering.WhidbeyRenderer()
        '
        'tpAllarmi
        '
        Me.tpAllarmi.AccessibleDescription = Nothing
        Me.tpAllarmi.AccessibleName = Nothing
        resources.ApplyResources(Me.tpAllarmi, "tpAllarmi")
        Me.tpAllarmi.BackgroundImage = Nothing
        Me.tpAllarmi.Controls.Add(Me.lv)
        Me.tpAllarmi.Font = Nothing
        Me.tpAllarmi.Name = "tpAllarmi"
        '
        'lv
        '
        Me.lv.AccessibleDescription = Nothing
        Me.lv.AccessibleName = Nothing
        resources.ApplyResources(Me.lv, "lv")
        Me.lv.BackgroundImage = Nothing
        Me.lv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lv.CheckBoxes = True
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader6, Me.ColumnHeader16, Me.ColumnHeader14, Me.ColumnHeader17})
        Me.lv.ContextMenu = Me.cm
        Me.lv.Font = Nothing
        Me.lv.FullRowSelect = True
        Me.lv.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv.HideSelection = False
        Me.lv.MultiSelect = False
        Me.lv.Name = "lv"
        Me.lv.UseCompatibleStateImageBehavior = False
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'ColumnHeader6
        '
        resources.ApplyResources(Me.ColumnHeader6, "ColumnHeader6")
        '
        'ColumnHeader16
        '
        resources.ApplyResources(Me.ColumnHeader16, "ColumnHeader16")
        '
        'ColumnHeader14
        '
        resources.ApplyResources(Me.ColumnHeader14, "ColumnHeader14")
        '
        'ColumnHeader17
        '
        resources.ApplyResources(Me.ColumnHeader17, "ColumnHeader17")
        '
        'cm
        '
        Me.cm.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCancella})
        resources.ApplyResources(Me.cm, "cm")
        '
        'mnuCancella
        '
        resources.ApplyResources(Me.mnuCancella, "mnuCancella")
        Me.mnuCancella.Index = 0
        '
        'tpAllarmiAna
        '
        Me.tpAllarmiAna.AccessibleDescription = Nothing
        Me.tpAllarmiAna.AccessibleName = Nothing
        resources.ApplyResources(Me.tpAllarmiAna, "tpAllarmiAna")
        Me.tpAllarmiAna.BackgroundImage = Nothing
        Me.tpAllarmiAna.Controls.Add(Me.lvAna)
        Me.tpAllarmiAna.Font = Nothing
        Me.tpAllarmiAna.Name = "tpAllarmiAna"
        '
        'lvAna
        '
        Me.lvAna.AccessibleDescription = Nothing
        Me.lvAna.AccessibleName = Nothing
        resources.ApplyResources(Me.lvAna, "lvAna")
        Me.lvAna.BackgroundImage = Nothing
        Me.lvAna.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvAna.CheckBoxes = True
        Me.lvAna.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader7, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader15})
        Me.lvAna.ContextMenu = Me.cmAna
        Me.lvAna.Font = Nothing
        Me.lvAna.FullRowSelect = True
        Me.lvAna.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvAna.HideSelection = False
        Me.lvAna.MultiSelect = False
        Me.lvAna.Name = "lvAna"
        Me.lvAna.UseCompatibleStateImageBehavior = False
        Me.lvAna.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
        '
        'ColumnHeader5
        '
        resources.ApplyResources(Me.ColumnHeader5, "ColumnHeader5")
        '
        'ColumnHeader7
        '
        resources.ApplyResources(Me.ColumnHeader7, "ColumnHeader7")
        '
        'ColumnHeader12
        '
        resources.ApplyResources(Me.ColumnHeader12, "ColumnHeader12")
        '
        'ColumnHeader13
        '
        resources.ApplyResources(Me.ColumnHeader13, "ColumnHeader13")
        '
        'ColumnHeader15
        '
        resources.ApplyResources(Me.ColumnHeader15, "ColumnHeader15")
        '
        'cmAna
        '
        Me.cmAna.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCancellaAna})
        resources.ApplyResources(Me.cmAna, "cmAna")
        '
        'mnuCancellaAna
        '
        resources.ApplyResources(Me.mnuCancellaAna, "mnuCancellaAna")
        Me.mnuCancellaAna.Index = 0
        '
        'ctlAllarmi
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.tc)
        Me.Name = "ctlAllarmi"
        Me.tc.ResumeLayout(False)
        Me.tpAllarmi.ResumeLayout(False)
        Me.tpAllarmiAna.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
