Namespace ZNET
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlLog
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
    Friend WithEvents lvErrori As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlLog))
        Me.lvErrori = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.sbm = New TD.SandBar.SandBarManager(Me.components)
        Me.topSandBarDock = New TD.SandBar.ToolBarContainer
        Me.mb = New TD.SandBar.MenuBar
        Me.cmLog = New TD.SandBar.ContextMenuBarItem
        Me.mnuCMCancella = New TD.SandBar.MenuButtonItem
        Me.mnuCMAutoscroll = New TD.SandBar.MenuButtonItem
        Me.topSandBarDock.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvErrori
        '
        Me.lvErrori.AccessibleDescription = Nothing
        Me.lvErrori.AccessibleName = Nothing
        resources.ApplyResources(Me.lvErrori, "lvErrori")
        Me.lvErrori.BackgroundImage = Nothing
        Me.lvErrori.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvErrori.Font = Nothing
        Me.lvErrori.FullRowSelect = True
        Me.lvErrori.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvErrori.HideSelection = False
        Me.lvErrori.Name = "lvErrori"
        Me.mb.SetSandBarMenu(Me.lvErrori, Me.cmLog)
        Me.lvErrori.UseCompatibleStateImageBehavior = False
        Me.lvErrori.View = System.Windows.Forms.View.Details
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
        'sbm
        '
        Me.sbm.OwnerForm = Nothing
        '
        'topSandBarDock
        '
        Me.topSandBarDock.AccessibleDescription = Nothing
        Me.topSandBarDock.AccessibleName = Nothing
        resources.ApplyResources(Me.topSandBarDock, "topSandBarDock")
        Me.topSandBarDock.BackgroundImage = Nothing
        Me.topSandBarDock.Controls.Add(Me.mb)
        Me.topSandBarDock.Font = Nothing
        Me.topSandBarDock.Guid = New System.Guid("0e22bcaa-d05c-4ec9-8a80-bd4f5bd6d151")
        Me.topSandBarDock.Manager = Me.sbm
        Me.topSandBarDock.Name = "topSandBarDock"
        '
        'mb
        '
        Me.mb.AccessibleDescription = Nothing
        Me.mb.AccessibleName = Nothing
        resources.ApplyResources(Me.mb, "mb")
        Me.mb.BackgroundImage = Nothing
        Me.mb.Font = Nothing
        Me.mb.Guid = New System.Guid("d5a36dfe-2c56-4c04-835e-bcff26122177")
        Me.mb.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.cmLog})
        Me.mb.Name = "mb"
        Me.mb.OwnerForm = Nothing
        '
        'cmLog
        '
        Me.cmLog.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuCMCancella, Me.mnuCMAutoscroll})
        resources.ApplyResources(Me.cmLog, "cmLog")
        '
        'mnuCMCancella
        '
        resources.ApplyResources(Me.mnuCMCancella, "mnuCMCancella")
        '
        'mnuCMAutoscroll
        '
        Me.mnuCMAutoscroll.BeginGroup = True
        resources.ApplyResources(Me.mnuCMAutoscroll, "mnuCMAutoscroll")
        '
        'ctlLog
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.lvErrori)
        Me.Controls.Add(Me.topSandBarDock)
        Me.Font = Nothing
        Me.Name = "ctlLog"
        Me.topSandBarDock.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sbm As TD.SandBar.SandBarManager
    Friend WithEvents topSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents mb As TD.SandBar.MenuBar
    Friend WithEvents cmLog As TD.SandBar.ContextMenuBarItem
    Friend WithEvents mnuCMCancella As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuCMAutoscroll As TD.SandBar.MenuButtonItem

End Class
End Namespace
