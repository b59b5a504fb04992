Partial Public Class frmAllarmiStd
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lv As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tc As TD.SandDock.TabControl
    Friend WithEvents tpAllarmi As TD.SandDock.TabPage
    Friend WithEvents tpAllarmiAna As TD.SandDock.TabPage
    Friend WithEvents lvAna As ListView
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents cm As ContextMenu
    Friend WithEvents mnuCancella As MenuItem
    Friend WithEvents cmAna As ContextMenu
    Friend WithEvents mnuCancellaAna As MenuItem
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Protected WithEvents btnNew As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAllarmiStd))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.lblNomeModulo = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnHelp = New System.Windows.Forms.Button
        Me.lv = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.cm = New System.Windows.Forms.ContextMenu
        Me.mnuCancella = New System.Windows.Forms.MenuItem
        Me.tc = New TD.SandDock.TabControl
        Me.tpAllarmi = New TD.SandDock.TabPage
        Me.tpAllarmiAna = New TD.SandDock.TabPage
        Me.lvAna = New System.Windows.Forms.ListView
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.cmAna = New System.Windows.Forms.ContextMenu
        Me.mnuCancellaAna = New System.Windows.Forms.MenuItem
        Me.Panel1.SuspendLayout()
        Me.tc.SuspendLayout()
        Me.tpAllarmi.SuspendLayout()
        Me.tpAllarmiAna.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'btnNew
        '
        resources.ApplyResources(Me.btnNew, "btnNew")
        Me.btnNew.Name = "btnNew"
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
        Me.Panel1.Controls.Add(Me.btnNew)
        Me.Panel1.Controls.Add(Me.lblNomeModulo)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'lv
        '
        Me.lv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lv.CheckBoxes = True
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader6, Me.ColumnHeader16})
        Me.lv.ContextMenu = Me.cm
        resources.ApplyResources(Me.lv, "lv")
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
        'cm
        '
        Me.cm.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCancella})
        '
        'mnuCancella
        '
        Me.mnuCancella.Index = 0
        resources.ApplyResources(Me.mnuCancella, "mnuCancella")
        '
        'tc
        '
        Me.tc.Controls.Add(Me.tpAllarmi)
        Me.tc.Controls.Add(Me.tpAllarmiAna)
        resources.ApplyResources(Me.tc, "tc")
        Me.tc.Name = "tc"
        Me.tc.Renderer = New TD.SandDock.Rendering.WhidbeyRenderer
        Me.tc.TabLayout = TD.SandDock.TabLayout.SingleLineFixed
        '
        'tpAllarmi
        '
        resources.ApplyResources(Me.tpAllarmi, "tpAllarmi")
        Me.tpAllarmi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpAllarmi.Controls.Add(Me.lv)
        Me.tpAllarmi.Name = "tpAllarmi"
        Me.tpAllarmi.Tag = "Guida\Telecontrollo\AllarmiEventi.htm"
        '
        'tpAllarmiAna
        '
        resources.ApplyResources(Me.tpAllarmiAna, "tpAllarmiAna")
        Me.tpAllarmiAna.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpAllarmiAna.Controls.Add(Me.lvAna)
        Me.tpAllarmiAna.Name = "tpAllarmiAna"
        Me.tpAllarmiAna.Tag = "Guida\Telecontrollo\AllarmiEventi.htm"
        '
        'lvAna
        '
        Me.lvAna.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvAna.CheckBoxes = True
        Me.lvAna.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader7, Me.ColumnHeader12, Me.ColumnHeader13})
        Me.lvAna.ContextMenu = Me.cmAna
        resources.ApplyResources(Me.lvAna, "lvAna")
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
        'cmAna
        '
        Me.cmAna.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCancellaAna})
        '
        'mnuCancellaAna
        '
        Me.mnuCancellaAna.Index = 0
        resources.ApplyResources(Me.mnuCancellaAna, "mnuCancellaAna")
        '
        'frmAllarmiStd
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAllarmiStd"
        Me.ShowInTaskbar = False
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tc.ResumeLayout(False)
        Me.tpAllarmi.ResumeLayout(False)
        Me.tpAllarmiAna.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
