Namespace ZNET.HTML
Partial Class ctlLog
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

    'Richiesto da Progettazione non a oggetti
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lvErrori As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmLog As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuCMCancella As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCMSep1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCMAutoscroll As System.Windows.Forms.MenuItem
    'NOTA: la procedura che segue è richiesta da Progettazione non a oggetti
    'Può essere modificata in Progettazione non a oggetti.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlLog))
        Me.lvErrori = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.cmLog = New System.Windows.Forms.ContextMenu
        Me.mnuCMCancella = New System.Windows.Forms.MenuItem
        Me.mnuCMSep1 = New System.Windows.Forms.MenuItem
        Me.mnuCMAutoscroll = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'lvErrori
        '
        Me.lvErrori.AccessibleDescription = Nothing
        Me.lvErrori.AccessibleName = Nothing
        resources.ApplyResources(Me.lvErrori, "lvErrori")
        Me.lvErrori.BackgroundImage = Nothing
        Me.lvErrori.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvErrori.ContextMenu = Me.cmLog
        Me.lvErrori.Font = Nothing
        Me.lvErrori.FullRowSelect = True
        Me.lvErrori.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvErrori.HideSelection = False
        Me.lvErrori.Name = "lvErrori"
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
        'cmLog
        '
        Me.cmLog.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCMCancella, Me.mnuCMSep1, Me.mnuCMAutoscroll})
        resources.ApplyResources(Me.cmLog, "cmLog")
        '
        'mnuCMCancella
        '
        resources.ApplyResources(Me.mnuCMCancella, "mnuCMCancella")
        Me.mnuCMCancella.Index = 0
        '
        'mnuCMSep1
        '
        resources.ApplyResources(Me.mnuCMSep1, "mnuCMSep1")
        Me.mnuCMSep1.Index = 1
        '
        'mnuCMAutoscroll
        '
        resources.ApplyResources(Me.mnuCMAutoscroll, "mnuCMAutoscroll")
        Me.mnuCMAutoscroll.Index = 2
        '
        'ctlLog
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.lvErrori)
        Me.Font = Nothing
        Me.Name = "ctlLog"
        Me.ResumeLayout(False)

    End Sub


End Class
End Namespace
