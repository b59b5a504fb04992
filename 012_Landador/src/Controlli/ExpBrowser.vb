' Combines a folder drop-down (expCB) with a file list (expLV) into one browsing control, exposing
' most of their settings as pass-through properties and re-raising the list's events with this
' control as sender. Selecting a folder in the combo drives the toolbar:
' expCB_SelectedIndexChanged records each new folder on a back stack, clears the forward stack and
' enables the Up and New buttons. Back and Foward move entries between the two stacks and set a
' flag so that handler does not record their moves again. SaveState and LoadState write and
' restore the current folder, view style, column layout, control size, sort column, sort order and
' grouping, either as a DataSet (optionally an XML file) or as registry values. The two-argument
' BuildCombo and the RootDirectory setter discard both history stacks, since their entries are
' combo items.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Xml
Imports Microsoft.Win32
Imports Landador.Utility

Namespace Controlli
    <DefaultProperty("SelectedItems"), DefaultEvent("SelectedFolderChanged"), ClassInterface(ClassInterfaceType.None)> _
    Partial Public Class ExpBrowser

        Public Event SelectedListIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Public Event SelectedFolderChanged(ByVal sender As Object, ByVal e As EventArgs)

        ''' <summary>
        ''' Each of these re-raises the matching expLV event through an overridable On method, so
        ''' handlers see this control as sender while the event arguments pass through unchanged.
        ''' </summary>
        Public Event FileActivate As ExpList.FileActivateEventHandler
        Public Event FolderActivate As ExpList.FolderActivateEventHandler
        Public Event BeforeSort As ExpList.BeforeSortEventHandler
        Public Event AfterSort As ExpList.AfterSortEventHandler
        Public Event Group As ExpList.GroupEventHandler
        Public Event NewFolder As ExpList.NewFolderEventHandler
        Public Event ItemsAdded As ExpList.ItemsAddedEventHandler

        ''' <summary>
        ''' History of visited combo items: the last entry of _backStack is the folder most recently
        ''' recorded as current, and the last entry of _fowardStack is the folder Foward would move
        ''' to.
        ''' </summary>
        Private _backStack, _fowardStack As ArrayList
        ''' <summary>
        ''' True only while Back or Foward change the combo selection themselves, telling
        ''' expCB_SelectedIndexChanged not to record that move in the history.
        ''' </summary>
        Private _fowardBackFire As Boolean

        ''' <summary>
        ''' The stacks are created before InitializeComponent, so a combo selection event raised
        ''' while the designer code runs finds them ready. Images and tooltips are applied
        ''' afterwards, once the buttons and menu items exist.
        ''' </summary>
        Public Sub New()
            '// init the stacks
            _backStack = New ArrayList
            _fowardStack = New ArrayList
            _fowardBackFire = False

            InitializeComponent()

            btnBack.Image = ImageResources.LocalizedImage01
            btnFoward.Image = ImageResources.LocalizedImage04
            btnNew.Image = ImageResources.LocalizedImage07
            btnUpOne.Image = ImageResources.LocalizedImage12
            btnView.Image = ImageResources.LocalizedImage14
            mnuIcons.Image = ImageResources.LocalizedImage05
            mnuTiles.Image = ImageResources.LocalizedImage11
            mnuThumbnails.Image = ImageResources.LocalizedImage10
            mnuDetails.Image = ImageResources.LocalizedImage03
            mnuList.Image = ImageResources.LocalizedImage06
            SetupToolTips()
        End Sub

#Region "ComboBox Members"


        ''' <summary>
        ''' The ExpCombo properties read and write expCB directly; Browsable(False) keeps the
        ''' runtime-only ones out of the designer's property grid.
        ''' </summary>
        <Browsable(False)> Public ReadOnly Property ExpComboItems() As ComboBox.ObjectCollection
            Get
                Return expCB.Items
            End Get
        End Property

        ''' <summary>
        ''' Setting an item goes through the combo's own selection, so its SelectedIndexChanged
        ''' handler records it in the back history like a user choice.
        ''' </summary>
        <Browsable(False), DefaultValue(CType(Nothing, ExpComboItem))> Public Property SelectedComboItem() As ExpComboItem
            Get
                Return expCB.SelectedItem
            End Get
            Set(ByVal Value As ExpComboItem)
                expCB.SelectedItem = Value
            End Set
        End Property

        ''' <summary>
        ''' Setting -1 clears the selection; the selection handler ignores negative indices, so the
        ''' history is left untouched.
        ''' </summary>
        <Browsable(False), DefaultValue(-1)> Public Property SelectedComboIndex() As Integer
            Get
                Return expCB.SelectedIndex
            End Get
            Set(ByVal Value As Integer)
                expCB.SelectedIndex = Value
            End Set
        End Property

        <DefaultValue(GetType(ExpTree.StartDir), "None"), Description("Root Directory for the ExpCombo."), Category("ExpCombo")> _
        Public Property RootDirectory() As ExpTree.StartDir
            Get
                Return expCB.RootDirectory
            End Get
            Set(ByVal Value As ExpTree.StartDir)
                expCB.RootDirectory = Value
                ' Old history entries are items of the previous combo contents, so both stacks are
                ' replaced and the buttons updated. The list is emptied only after the combo has
                ' its new root.
                _backStack = New ArrayList
                _fowardStack = New ArrayList
                FowardBackEnable()
                expLV.Items.Clear() 'set the RootDirectory first!
            End Set
        End Property

        <DefaultValue(GetType(ExpTree.StartDir), "None"), Description("Startup Directory for the ExpCombo."), Category("ExpCombo")> _
        Public Property StartUpDirectory() As ExpTree.StartDir
            Get
                Return expCB.StartUpDirectory
            End Get
            Set(ByVal Value As ExpTree.StartDir)
                expCB.StartUpDirectory = Value
            End Set
        End Property

        <DefaultValue(14), Description("Maximum number of drop-down items shown in the ExpCombo."), Category("ExpCombo")> _
        Public Property MaxComboDropDownItems() As Integer
            Get
                Return expCB.MaxDropDownItems
            End Get
            Set(ByVal Value As Integer)
                expCB.MaxDropDownItems = Value
            End Set
        End Property

        <DefaultValue(18), Description("ExpCombo Item Height."), Category("ExpCombo")> _
        Public Property ComboItemHeight() As Integer
            Get
                Return expCB.ItemHeight
            End Get
            Set(ByVal Value As Integer)
                expCB.ItemHeight = Value
            End Set
        End Property

        <DefaultValue(False), Description("Whether to show the full path in the ExpCombo edit area."), Category("ExpCombo")> _
         Public Property DisplayPath() As Boolean
            Get
                Return expCB.DisplayPath
            End Get
            Set(ByVal value As Boolean)
                expCB.DisplayPath = value
            End Set
        End Property

        <DefaultValue(GetType(ExpComboStyle), "CurrentFolder"), Description("The Style of the ExpCombo."), Category("Behavior")> _
        Public Property Style() As ExpComboStyle
            Get
                Return expCB.Style
            End Get
            Set(ByVal Value As ExpComboStyle)
                expCB.Style = Value
            End Set
        End Property

        <DefaultValue(10), Description("The Offset size for the folder hierarchy."), Category("Appearance")> _
        Public Property Offset() As Integer
            Get
                Return expCB.Offset
            End Get
            Set(ByVal Value As Integer)
                expCB.Offset = Value
            End Set
        End Property

#End Region

#Region "ExpList members"

        <Browsable(False)> Public ReadOnly Property ExpListItems() As ExpList.ExpListItemCollection
            Get
                Return expLV.Items
            End Get
        End Property

        <Browsable(False)> Public ReadOnly Property SelectedListItems() As ExpList.SelectedExpListItemCollection
            Get
                Return expLV.SelectedItems
            End Get
        End Property

        <Browsable(False)> Public ReadOnly Property SelectedListIndicies() As ListView.SelectedIndexCollection
            Get
                Return expLV.SelectedIndices
            End Get
        End Property

        ''' <summary>
        ''' DesignerSerializationVisibility.Content makes the designer serialize the column objects
        ''' inside the collection, which are edited through the standard CollectionEditor.
        ''' </summary>
        <Category("Behavior"), DesignerSerializationVisibility(DesignerSerializationVisibility.Content), Editor(GetType(System.ComponentModel.Design.CollectionEditor), GetType(System.Drawing.Design.UITypeEditor))> _
         Public ReadOnly Property Columns() As ExpList.ExpListColumnCollection
            Get
                Return expLV.Columns
            End Get
        End Property

        <Browsable(False)> Public ReadOnly Property ExpListGroups() As ListViewGroupCollection
            Get
                Return expLV.Groups
            End Get
        End Property

        <Browsable(False)> Public ReadOnly Property SortOrder() As SortOrder
            Get
                Return expLV.SortOrder
            End Get
        End Property

        ''' <summary>
        ''' Nothing when the list is unsorted; SaveState then writes -1 in its place.
        ''' </summary>
        <Browsable(False)> Public ReadOnly Property SortColumn() As ExpListColumn
            Get
                Return expLV.SortColumn
            End Get
        End Property

        <DefaultValue(False), Browsable(False)> Public Property Grouped() As Boolean
            Get
                Return expLV.Grouped
            End Get
            Set(ByVal Value As Boolean)
                expLV.Grouped = Value
            End Set
        End Property

        <DefaultValue(True), Description("Open files in ExpList when activated."), Category("ExpList")> _
          Public Property FileOpenOnActivate() As Boolean
            Get
                Return expLV.FileOpenOnActivate
            End Get
            Set(ByVal value As Boolean)
                expLV.FileOpenOnActivate = value
            End Set
        End Property

        <DefaultValue(True), Description("Open folders in ExpList when activated."), Category("ExpList")> _
          Public Property FolderOpenOnActivate() As Boolean
            Get
                Return expLV.FolderOpenOnActivate
            End Get
            Set(ByVal value As Boolean)
                expLV.FolderOpenOnActivate = value
            End Set
        End Property

        <DefaultValue(CType(Nothing, String())), Description("Filter sting for file types to be shown in the ExpList."), Category("ExpList")> _
         Public Property Filter() As String()
            Get
                Return expLV.Filter
            End Get
            Set(ByVal Value As String())
                expLV.Filter = Value
            End Set
        End Property

        <DefaultValue(True), Description("ExpList Multiselect."), Category("ExpList")> _
         Public Property Multiselect() As Boolean
            Get
                Return expLV.MultiSelect
            End Get
            Set(ByVal Value As Boolean)
                expLV.MultiSelect = Value
            End Set
        End Property

        <Description("ContextMenu for the ExpList."), Category("ExpList")> _
         Public Property ContextMenu() As ContextMenu
            Get
                Return expLV.ContextMenu
            End Get
            Set(ByVal Value As ContextMenu)
                expLV.ContextMenu = Value
            End Set
        End Property

        <Description("Default ExpList ContextMenuStrip."), Category("ExpList")> _
         Public ReadOnly Property DefaultContextMenu() As ContextMenuStrip
            Get
                Return expLV.DefaultContextMenu
            End Get
        End Property

        ''' <summary>
        ''' EnableViews reads its menu items through this property, so replacing the strip changes
        ''' which items EnableViews toggles.
        ''' </summary>
        <Description("ContextMenuStrip for the ExpList."), Category("ExpList")> _
         Public Property ContextMenuStrip() As ContextMenuStrip
            Get
                Return expLV.ContextMenuStrip
            End Get
            Set(ByVal Value As ContextMenuStrip)
                expLV.ContextMenuStrip = Value
            End Set
        End Property

        <DefaultValue(True), Description("Determines whether ExpList columns can be reordered by the user."), Category("ExpList")> _
         Public Property AllowColumnReorder() As Boolean
            Get
                Return expLV.AllowColumnReorder
            End Get
            Set(ByVal Value As Boolean)
                expLV.AllowColumnReorder = Value
            End Set
        End Property

        <DefaultValue(True), Description("Allow the user to change the available columns by activating the ColumnHeaderContextMenu."), Category("ExpList")> _
     Public Property AllowColumnChanges() As Boolean
            Get
                Return expLV.AllowColumnChanges
            End Get
            Set(ByVal Value As Boolean)
                expLV.AllowColumnChanges = Value
            End Set
        End Property

        <DefaultValue(""), Description("Determines ExpList Background Image."), Category("ExpList")> _
         Public Property BackgroundImage() As String
            Get
                Return expLV.BackgroundImage
            End Get
            Set(ByVal value As String)
                expLV.BackgroundImage = value
            End Set
        End Property

        <DefaultValue(GetType(ContentAlignment), "MiddleCenter"), Description("Determines ExpList Background Image Position."), Category("ExpList")> _
         Public Property BackgroundImagePosition() As ContentAlignment
            Get
                Return expLV.BackgroundImagePosition
            End Get
            Set(ByVal value As ContentAlignment)
                expLV.BackgroundImagePosition = value
            End Set
        End Property

        ''' <summary>
        ''' Sets the list's ViewStyle directly; the view menu handlers make the same change inside
        ''' BeginUpdate and EndUpdate.
        ''' </summary>
        <Description("Determines ExpList View Style."), Category("ExpList"), DefaultValue(GetType(ExpListView), "LargeIcon")> _
         Public Property View() As ExpListView
            Get
                Return expLV.ViewStyle
            End Get
            Set(ByVal Value As ExpListView)
                expLV.ViewStyle = Value
            End Set
        End Property

        ''' <summary>
        ''' Turns the view toolbar button and the items at positions 3 and 4 of the list's current
        ''' ContextMenuStrip on or off together. The strip must hold at least five items or the
        ''' indexer throws.
        ''' </summary>
        Public Sub EnableViews(ByVal val As Boolean)
            btnView.Enabled = val
            ContextMenuStrip.Items(3).Visible = val
            ContextMenuStrip.Items(4).Visible = val
        End Sub

        <DefaultValue(GetType(Size), "0,0"), Description("Determines the size of the list items in tile view."), Category("ExpList")> _
             Public Property TileSize() As Size
            Get
                Return expLV.TileSize
            End Get
            Set(ByVal Value As Size)
                expLV.TileSize = Value
            End Set
        End Property

        <DefaultValue(True), Category("Behavior"), Description("Allow the user to rename files and folders in the control.")> _
         Public Property AllowRename() As Boolean
            Get
                Return expLV.AllowRename
            End Get
            Set(ByVal Value As Boolean)
                expLV.AllowRename = Value
            End Set
        End Property

        <Description("Allow the user to create new folders in the control."), Category("Behavior"), DefaultValue(True)> _
        Public Property AllowNewFolders() As Boolean
            Get
                Return expLV.AllowNewFolders
            End Get
            Set(ByVal Value As Boolean)
                expLV.AllowNewFolders = Value
                ' The New button follows this setting. expCB_SelectedIndexChanged disables it
                ' again for folders where new folders are refused, and re-reads AllowNewFolders
                ' from the list for every other folder.
                btnNew.Enabled = Value
            End Set
        End Property

        <Category("Behavior"), Description("Determines if hidden files or folders should be shown."), DefaultValue(True)> _
         Public Property ShowHiddenFiles() As Boolean
            Get
                Return expLV.ShowHiddenFiles
            End Get
            Set(ByVal Value As Boolean)
                ' Hidden items are shown or hidden in both the file list and the folder drop-down,
                ' so the two views agree.
                expLV.ShowHiddenFiles = Value
                expCB.ShowHiddenFolders = Value
            End Set
        End Property
#End Region 'ExpList

        ''' <summary>
        ''' Applies the localized tooltip texts to the toolbar buttons and the localized captions to
        ''' the view menu items; called once from the constructor after InitializeComponent.
        ''' </summary>
        Private Sub SetupToolTips()
            tTip.SetToolTip(btnBack, UiStrings.LocalizedString03)
            tTip.SetToolTip(btnFoward, UiStrings.LocalizedString15)
            tTip.SetToolTip(btnUpOne, UiStrings.LocalizedString57)
            tTip.SetToolTip(btnNew, UiStrings.LocalizedString01)
            tTip.SetToolTip(btnView, UiStrings.LocalizedString58)

            mnuDetails.Text = UiStrings.LocalizedString07
            mnuList.Text = UiStrings.LocalizedString23
            mnuIcons.Text = UiStrings.LocalizedString18
            mnuThumbnails.Text = UiStrings.LocalizedString47
            mnuTiles.Text = UiStrings.LocalizedString48
        End Sub

        Private Sub mnuIcons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIcons.Click
            With expLV
                ' BeginUpdate and EndUpdate hold off redrawing while the list switches layout, so
                ' the change is painted once.
                .BeginUpdate()
                .ViewStyle = ExpListView.LargeIcon
                .EndUpdate()
            End With
        End Sub

        Private Sub mnuList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuList.Click
            With expLV
                .BeginUpdate()
                .ViewStyle = ExpListView.List
                .EndUpdate()
            End With
        End Sub

        Private Sub mnuDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDetails.Click
            With expLV
                .BeginUpdate()
                .ViewStyle = ExpListView.Details
                .EndUpdate()
            End With
        End Sub

        Private Sub mnuThumbnails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuThumbnails.Click
            With expLV
                .BeginUpdate()
                .ViewStyle = ExpListView.Thumbnail
                .EndUpdate()
            End With
        End Sub

        Private Sub mnuTiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTiles.Click
            expLV.BeginUpdate()
            ' Goes through the View property, which assigns expLV.ViewStyle, so the result matches
            ' the other view handlers.
            View = ExpListView.Tile
            expLV.EndUpdate()
        End Sub

        Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
            ' The list creates the folder itself; its NewFolder event then reaches callers through
            ' expLV_NewFolder.
            expLV.CreateNewFolder()
        End Sub

        Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
            ' The point is in btnView's own coordinates, so the menu opens below the button,
            ' offset by the button's Top plus its height.
            viewMenu.Show(btnView, New Point(0, btnView.Top + btnView.Height))
        End Sub

        ''' <summary>
        ''' Runs each time the menu opens, so the check marks reflect the view at that moment, even
        ''' if code changed it through View or LoadState.
        ''' </summary>
        Private Sub viewMenu_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles viewMenu.Opening
            '// uncheck all options
            mnuDetails.Checked = False
            mnuIcons.Checked = False
            mnuList.Checked = False
            mnuThumbnails.Checked = False
            mnuTiles.Checked = False

            '// check the the current view
            Select Case expLV.ViewStyle
                ' SmallIcon has no menu item here, so in that view the menu opens with nothing
                ' checked.
                Case ExpListView.Details
                    mnuDetails.Checked = True
                Case ExpListView.LargeIcon
                    mnuIcons.Checked = True
                Case ExpListView.List
                    mnuList.Checked = True
                Case ExpListView.Thumbnail
                    mnuThumbnails.Checked = True
                Case ExpListView.Tile
                    mnuTiles.Checked = True
            End Select
        End Sub

        Private Sub expCB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles expCB.SelectedIndexChanged
            ' A negative index means the selection was cleared, for example by UpOne when the
            ' parent item is not in the combo; there is then no folder to record.
            If Not expCB.SelectedIndex >= 0 Then Exit Sub

            ' When the change did not come from Back or Foward, the new item goes on the back
            ' stack. Example: back [A, B], forward [C]; picking D gives back [A, B, D] and forward
            ' []. IsNot compares references, so the same item object selected twice in a row is
            ' recorded once.
            If Not _fowardBackFire Then
                '// we're not using the foward/back buttons, so add this new location to the history
                If _backStack.Count = 0 Then
                    '// empty stack so just add this stop 
                    _backStack.Add(expCB.SelectedItem)
                Else
                    '// add this stop unless it was the last one hit
                    If _backStack(_backStack.Count - 1) IsNot expCB.SelectedItem Then
                        _backStack.Add(expCB.SelectedItem)
                    End If
                End If
                '// a new page was clicked and added to history, so clear the foward stack to avoid hi-jinx
                _fowardStack.Clear()
            End If
            ' Runs for every recorded or replayed move, so the Back and Foward buttons match the
            ' stack counts.
            FowardBackEnable()

            ' Item 0 is the combo's root, so Up is available only for an item below it.
            If expCB.Items.IndexOf(expCB.SelectedItem) > 0 Then
                btnUpOne.Enabled = True
            Else
                btnUpOne.Enabled = False
            End If

            Dim item As CShItem = expCB.SelectedItem.CShItem
            ' New folders are refused for shortcut items, for paths starting with the fixed shell
            ' identifier prefix tested here, and for SharePoint locations. Everywhere else the
            ' button follows the list's AllowNewFolders.
            If item.IsLink OrElse item.Path.StartsWith("::{645FF040-5081-101B-9F08-00AA002F954E}") OrElse item.IsSharePoint Then
                btnNew.Enabled = False
            Else
                btnNew.Enabled = expLV.AllowNewFolders
            End If
        End Sub

        ''' <summary>
        ''' The list's events are forwarded below through the overridable On methods, so a derived
        ''' control can act before, or instead of, raising them.
        ''' </summary>
        Private Sub expLV_SelectedFolderChanged(ByVal sender As Object, ByVal e As EventArgs) Handles expLV.SelectedFolderChanged
            OnSelectedFolderChanged(e)
        End Sub

        Private Sub expLV_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles expLV.SelectedIndexChanged
            OnSelectedListIndexChanged(e)
        End Sub

        Private Sub expLV_FileActivate(ByVal sender As Object, ByVal e As ExpList.ExpListItemEventArgs) Handles expLV.FileActivate
            OnFileActivate(e)
        End Sub

        Private Sub expLV_FolderActivate(ByVal sender As Object, ByVal e As ExpList.ExpListItemEventArgs) Handles expLV.FolderActivate
            OnFolderActivate(e)
        End Sub

        Private Sub expLV_AfterSort(ByVal sender As Object, ByVal e As ExpList.ExpListSortEventArgs) Handles expLV.AfterSort
            OnAfterSort(e)
        End Sub

        Private Sub expLV_BeforeSort(ByVal sender As Object, ByVal e As ExpList.ExpListSortEventArgs) Handles expLV.BeforeSort
            OnBeforeSort(e)
        End Sub

        Private Sub ExpBrowser_FontChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FontChanged
            ' A font set on this control is copied explicitly to the combo, the list and the view
            ' menu.
            expCB.Font = Me.Font
            expLV.Font = Me.Font
            viewMenu.Font = Me.Font
        End Sub

        Private Sub expLV_Group(ByVal sender As Object, ByVal e As ExpList.ExpListGroupEventArgs) Handles expLV.Group
            OnGroup(e)
        End Sub

        Private Sub expLV_ItemsAdded(ByVal sender As Object, ByVal e As ExpList.ExpListItemsAddedEventArgs) Handles expLV.ItemsAdded
            OnItemsAdded(e)
        End Sub

        Private Sub expLV_NewFolder(ByVal sender As Object, ByVal e As ExpList.ExpListItemEventArgs) Handles expLV.NewFolder
            OnNewFolder(e)
        End Sub

        Public Sub SortByColumn(ByVal column As ExpListColumn, ByVal order As SortOrder)
            ' Delegates to the list; LoadState uses the same list call to restore a saved sort.
            expLV.SortByColumn(column, order)
        End Sub

        ''' <summary>
        ''' Save the state of the current ExpBrowser.
        ''' </summary>
        ''' <param name="xmlFile">Absolute path to XML file.</param>
        Public Overloads Overridable Sub SaveState(ByVal xmlFile As String)
            ' Builds the DataSet through the parameterless overload and writes it as XML, so the
            ' file holds the same five tables LoadState(String) reads back. An existing file at
            ' the path is overwritten.
            With SaveState()
                .WriteXml(xmlFile)
            End With
        End Sub

        ''' <summary>
        ''' Save the state of the current ExpBrowser.
        ''' </summary>
        ''' <returns><see cref="DataSet">Current ExpBrowser State</see></returns>
        ''' <remarks>The <see cref="DataSet">DataSet</see> returned from this method 
        ''' contains serialized data that can be restored with the <see cref="LoadState(DataSet)"> LoadState(DataSet)</see> method.</remarks>
        Public Overloads Overridable Function SaveState() As DataSet
            ' The DataSet holds five tables. ComboPath, ExpListViewState, Location and SortColumn
            ' each get one row, and ExpListColumns gets one row per column menu item. The table
            ' and column names are the keys the DataSet LoadState looks up, so the two methods
            ' must stay in step.
            Dim stateData As New DataSet("ExpBrowserState")

            '// the selected combo item is the current folder
            Dim dtComboPath As New DataTable("ComboPath")
            Dim dcPath As New DataColumn("Path", GetType(String))
            dtComboPath.Columns.Add(dcPath)
            stateData.Tables.Add(dtComboPath)
            Dim r As DataRow = dtComboPath.NewRow()
            ' An empty string marks that no folder is selected; the DataSet LoadState then selects
            ' the combo's root item instead.
            If Not IsNothing(SelectedComboItem) Then
                r(0) = SelectedComboItem.CShItem.Path
            Else
                r(0) = String.Empty
            End If
            dtComboPath.Rows.Add(r)

            '// next add the ExpList ViewState
            Dim dtExpListView As New DataTable("ExpListViewState")
            ' Created without a type, so the column holds the view as text; LoadState compares it
            ' with view names such as "Details" and "Tile".
            Dim dcExpListView As New DataColumn("ViewState")
            stateData.Tables.Add(dtExpListView)
            dtExpListView.Columns.Add(dcExpListView)
            r = dtExpListView.NewRow()
            r.Item(0) = expLV.ViewStyle
            dtExpListView.Rows.Add(r)

            '// next would be the column information...
            Dim dtColumns As New DataTable("ExpListColumns")
            Dim dcName As New DataColumn("Name")
            Dim dcDisplayIndex As New DataColumn("DisplayIndex")
            Dim dcType As New DataColumn("Type")
            Dim dcWidth As New DataColumn("Width")
            stateData.Tables.Add(dtColumns)
            dtColumns.Columns.Add(dcName)
            dtColumns.Columns.Add(dcDisplayIndex)
            dtColumns.Columns.Add(dcType)
            dtColumns.Columns.Add(dcWidth)
            Dim column As ExpListColumn
            ' Columns are written in the order of the list's column checkbox menu, skipping items
            ' with no column in Tag. The DataSet LoadState pairs row c with menu item c, so the
            ' rows must keep this order. LoadState leaves a column hidden when its stored
            ' DisplayIndex is below 0.
            For Each mnu As ToolStripMenuItem In expLV.CheckBoxMenu.Items
                column = CType(mnu.Tag, ExpListColumn)
                If IsNothing(column) Then Continue For
                r = dtColumns.NewRow
                r.Item(0) = column.Name
                r.Item(1) = column.DisplayIndex
                ' The column type is stored as its integer value and cast back to
                ' ExpListColumnType on load.
                r.Item(2) = CInt(column.ColumnType)
                r.Item(3) = column.Width
                dtColumns.Rows.Add(r)
            Next

            '// save the Location and Size
            Dim dtLocation As New DataTable("Location")
            Dim dcWidth1 As New DataColumn("Width")
            Dim dcHeight As New DataColumn("Height")
            stateData.Tables.Add(dtLocation)
            dtLocation.Columns.Add(dcWidth1)
            dtLocation.Columns.Add(dcHeight)
            r = dtLocation.NewRow
            ' Only the control's Width and Height are kept, despite the table name; LoadState
            ' returns them as a Size for the caller to apply.
            r.Item(0) = Me.Width
            r.Item(1) = Me.Height
            dtLocation.Rows.Add(r)

            '// save the sort column and what group the ExpList is set to
            Dim dtSort As New DataTable("SortColumn")
            Dim dcSCName As New DataColumn("SortColumn")
            Dim dcSortOrder As New DataColumn("SortOrder")
            Dim dcGrouped As New DataColumn("Grouped")
            stateData.Tables.Add(dtSort)
            dtSort.Columns.Add(dcSCName)
            dtSort.Columns.Add(dcSortOrder)
            dtSort.Columns.Add(dcGrouped)
            r = dtSort.NewRow
            ' Stores the sort column's DisplayIndex, or -1 when the list is unsorted, so that
            ' LoadState skips both sorting and grouping.
            If Not IsNothing(SortColumn) Then
                r.Item(0) = SortColumn.DisplayIndex
            Else
                r.Item(0) = -1
            End If
            ' SortOrder goes in as text and is matched case-insensitively against "descending" on
            ' load; any other value restores as Ascending.
            r.Item(1) = expLV.SortOrder
            r.Item(2) = expLV.Grouped
            dtSort.Rows.Add(r)

            Return stateData
        End Function


        ''' <summary>
        ''' Save the state of the current ExpBrowser.
        ''' </summary>
        ''' <param name="regKey"><see cref="RegistryKey">RegistryKey</see> Representing the location where the state will be saved.</param>
        Public Overloads Overridable Sub SaveState(ByVal regKey As RegistryKey)
            ' Writes the same state as the DataSet form, as values under regKey plus an
            ' ExpListColumns subkey. regKey stays open for the caller, while the subkey created
            ' here is closed before returning.
            Dim keyPath As String

            '// the selected combo item is the current folder
            If Not IsNothing(SelectedComboItem) Then
                keyPath = SelectedComboItem.CShItem.Path
            Else
                keyPath = String.Empty
            End If
            ' An empty path is stored when nothing is selected; the registry LoadState then skips
            ' selecting a folder.
            regKey.SetValue("ComboPath", keyPath)

            '// next add the ExpList ViewState
            regKey.SetValue("ExpListViewState", expLV.ViewStyle)

            '// next would be the column information...
            Dim colKey As RegistryKey = regKey.CreateSubKey("ExpListColumns")
            ' Each column becomes a multi-string value named after the column, holding display
            ' index, type number and width in that order. The loader finds columns by name, so the
            ' iteration order here does not matter.
            If expLV.Columns.Count > 0 Then
                Dim column As ExpListColumn
                For Each column In expLV.Columns
                    colKey.SetValue(column.Name, New String() {CStr(column.DisplayIndex), CStr(column.ColumnType), CStr(column.Width)})
                Next
            End If
            colKey.Close()

            '// save the Location and Size
            regKey.SetValue("Width", Width)
            regKey.SetValue("Height", Height)

            '// save the sort column
            If Not IsNothing(SortColumn) Then
                ' An Integer value is stored by SetValue as a DWORD, which CInt reads back
                ' directly.
                regKey.SetValue("SortColumn", SortColumn.DisplayIndex)
            Else
                regKey.SetValue("SortColumn", -1)
            End If
            ' SortOrder is an enum, so SetValue stores its name as a string. Grouped likewise
            ' becomes "True" or "False" text, which CBool accepts on load.
            regKey.SetValue("SortOrder", expLV.SortOrder)

            '// save the grouped value
            regKey.SetValue("Grouped", expLV.Grouped)
        End Sub

        ''' <summary>
        ''' Loads a previously saved state.
        ''' </summary>
        ''' <param name="xmlFile">Absolute path to XML file.</param>
        ''' <returns><see cref="Size">Size</see> object for setting it's parent's Width and Height.</returns>
        Public Overridable Overloads Function LoadState(ByVal xmlFile As String) As Size
            ' Reads the XML into a new DataSet with DTD processing prohibited and no resolver for
            ' external resources, then restores through LoadState(DataSet), which does not throw
            ' on bad content. Failures to open or parse the file are wrapped in an
            ' ApplicationException that carries the localized message and the original exception.
            Try
                Dim savedState As New DataSet
                Dim settings As New XmlReaderSettings()
                settings.DtdProcessing = DtdProcessing.Prohibit
                settings.XmlResolver = Nothing
                Using reader As XmlReader = XmlReader.Create(xmlFile, settings)
                    savedState.ReadXml(reader)
                End Using
                Return LoadState(savedState)
            Catch ex As Exception
                Throw New ApplicationException(UIStrings.IniFileError_EX, ex)
            End Try
        End Function

        ''' <summary>
        ''' Loads a previously saved state.
        ''' </summary>
        ''' <param name="savedState"><see cref="DataSet">DataSet</see> to be previously generated by the ExpBrowser.SaveState method.</param>
        ''' <returns><see cref="Size">Size</see> object for setting it's parent's Width and Height, or Nothing.</returns>
        ''' <remarks>The TreeView will not automatically update if the DataSet has been modified.</remarks>
        Public Overridable Overloads Function LoadState(ByVal savedState As DataSet) As Size
            ' Delegates with throwOnError False, so a bad DataSet resets the combo and yields a
            ' 100 by 100 Size rather than an exception.
            Return LoadState(savedState, False)
        End Function

        ''' <summary>
        ''' Loads a previously saved state.
        ''' </summary>
        ''' <param name="savedState"><see cref="DataSet">DataSet</see> to be previously generated by the ExpBrowser.SaveState method.</param>
        ''' <param name="throwOnError">Whether or not to throw an exception if an error occures. If False, the Browser is reset to it's original state.</param>
        ''' <returns><see cref="Size">Size</see> object for setting it's parent's Width and Height, or Nothing.</returns>
        ''' <remarks>The TreeView will not automatically update if the DataSet has been modified.</remarks>
        Public Overridable Overloads Function LoadState(ByVal savedState As DataSet, _
                                                            ByVal throwOnError As Boolean) As Size
            ' A Nothing DataSet returns the default Size, 0 by 0, without touching the control.
            If IsNothing(savedState) Then Exit Function
            Try
                '// set the ExpList's ViewState
                Dim strView As String = savedState.Tables("ExpListViewState").Rows(0).Item(0).ToString
                ' A view name that matches none of these leaves the current view unchanged.
                If strView = "Details" Then
                    expLV.ViewStyle = ExpListView.Details
                ElseIf strView = "LargeIcon" Then
                    expLV.ViewStyle = ExpListView.LargeIcon
                ElseIf strView = "List" Then
                    expLV.ViewStyle = ExpListView.List
                ElseIf strView = "SmallIcon" Then
                    expLV.ViewStyle = ExpListView.SmallIcon
                ElseIf strView = "Thumbnail" Then
                    expLV.ViewStyle = ExpListView.Thumbnail
                ElseIf strView = "Tile" Then
                    expLV.ViewStyle = ExpListView.Tile
                End If

                '// set the ExpList's Columns 
                Dim columnsTable As DataTable = savedState.Tables("ExpListColumns")

                '// create a new hashtable, the easiest way to preserve the ordering
                Dim ht As New Hashtable
                Dim col As ExpListColumn
                Dim dispIndex, c As Integer

                '// load the columns into the Hashtable
                '// set them to invisible so we can add on the ones in the dataSet later
                For c = 0 To columnsTable.Rows.Count - 1
                    Dim l As ToolStripItem = expLV.CheckBoxMenu.Items(c)
                    col = CType(l.Tag, ExpListColumn)
                    col.Visible = False
                    dispIndex = CInt(columnsTable.Rows(c).Item(1))
                    If dispIndex > -1 Then
                        col.ColumnType = CType(CInt(columnsTable.Rows(c).Item(2)), ExpListColumnType)
                        col.Width = CInt(columnsTable.Rows(c).Item(3))
                        '// add the column into the hashtable
                        ht.Add(dispIndex, col)
                    End If
                Next

                '// step through the hashtable and set the column as visible
                For c = 0 To ht.Count - 1
                    CType(ht.Item(c), ExpListColumn).Visible = True
                Next

                '// load the ComboBox using the stored path - may have to rebuild ComboBox
                If expCB.Items.Count = 0 Then
                    expCB.BuildCombo(CShItem.GetDeskTop)
                Else
                    expCB.BuildCombo(expCB.Items(0).CShItem)
                End If

                '// the last row on the table contains the last selected folder
                Dim selFolder As String = CStr(savedState.Tables("ComboPath").Rows(savedState.Tables("ComboPath").Rows.Count - 1).Item(0))
                ' An empty stored path selects the combo's root item instead. If either selection
                ' fails, the ApplicationException carries the localized message plus the path,
                ' which is empty in the second case.
                If selFolder <> String.Empty Then
                    If Not expCB.SelectFolder(selFolder) Then
                        Throw New ApplicationException(UIStrings.IniUnableCreateFolder_EX & selFolder)
                    End If
                Else
                    If Not expCB.SelectFolder(expCB.Items(0).CShItem) Then
                        Throw New ApplicationException(UIStrings.IniUnableCreateFolder_EX & selFolder)
                    End If
                End If

                '// reset the SortColumn if Grouped is true
                Dim so As System.Windows.Forms.SortOrder
                ' Only the text "descending", in any letter case, gives a descending sort;
                ' anything else, including an unrecognised value, sorts ascending.
                Select Case savedState.Tables("SortColumn").Rows(0).Item(1).ToString.ToLower
                    Case "descending"
                        so = System.Windows.Forms.SortOrder.Descending
                    Case Else
                        so = System.Windows.Forms.SortOrder.Ascending
                End Select
                dispIndex = CInt(savedState.Tables("SortColumn").Rows(0).Item(0))
                ' The stored value is used as a position in Columns. A value of -1 skips both
                ' sorting and grouping. Grouping is only switched on here, never off, so a list
                ' that is already grouped stays grouped.
                If dispIndex > -1 Then
                    expLV.SortByColumn(Me.Columns.Item(dispIndex), so)
                    If CBool(savedState.Tables("SortColumn").Rows(0).Item(2)) Then
                        expLV.Grouped = True
                    End If
                End If

                ' The saved Width and Height come back as a Size for the caller to apply to the
                ' parent; this control's own size is not changed.
                Return New Size(CInt(savedState.Tables("Location").Rows(0).Item("Width")), CInt(savedState.Tables("Location").Rows(0).Item("Height")))
            Catch ex As Exception
                '// if any error occures, set the TreeView back to it's original root
                If throwOnError Then
                    Throw ex
                Else
                    ' The combo's root is reassigned to its own value to reset it.
                    ' StartUpDirectory is captured before and applied after, so the start folder
                    ' survives. These are the combo's properties, not this control's
                    ' RootDirectory, so the history stacks and list items are left alone.
                    Dim coInitDir As ExpTree.StartDir = expCB.StartUpDirectory
                    expCB.RootDirectory = expCB.RootDirectory
                    expCB.StartUpDirectory = coInitDir
                    Return New Size(100, 100)
                End If
            End Try
        End Function

        ''' <summary>
        ''' Loads a previously saved state.
        ''' </summary>
        ''' <param name="savedState"><see cref="RegistryKey">RegistryKey</see> to be previously generated by the ExpBrowser.SaveState method.</param>
        ''' <returns><see cref="Size">Size</see> object for setting it's parent's Width and Height, or Nothing.</returns>
        ''' <remarks>The ExpBrowser will not automatically update if the RegistryKey has been modified.</remarks>
        Public Overridable Overloads Function LoadState(ByVal savedState As RegistryKey) As Size
            ' Delegates with throwOnError False, so errors reset the combo and return a 100 by 100
            ' Size.
            Return LoadState(savedState, False)
        End Function

        ''' <summary>
        ''' Loads a previously saved state.
        ''' </summary>
        ''' <param name="savedState"><see cref="RegistryKey">RegistryKey</see> to be previously generated by the ExpBrowser.SaveState method.</param>
        ''' <param name="throwOnError">Whether or not to throw an exception if an error occured. If False, the ExpBrowser is reset to it's original state.</param>
        ''' <returns><see cref="Size">Size</see> object for setting it's parent's Width and Height, or Nothing.</returns>
        ''' <remarks>The ExpBrowser will not automatically update if the RegistryKey has been modified.</remarks>
        Public Overridable Overloads Function LoadState(ByVal savedState As RegistryKey, _
                                                                ByVal throwOnError As Boolean) As Size
            ' A Nothing key returns the default 0 by 0 Size with no changes.
            If IsNothing(savedState) Then Exit Function
            Try
                '// set the ExpList's ViewState
                Const defaultView As String = "Details"
                ' A missing ExpListViewState value falls back to Details; an unrecognised name
                ' leaves the view as it is.
                Dim strView As String = savedState.GetValue("ExpListViewState", defaultView).ToString
                If strView = "Details" Then
                    expLV.ViewStyle = ExpListView.Details
                ElseIf strView = "LargeIcon" Then
                    expLV.ViewStyle = ExpListView.LargeIcon
                ElseIf strView = "List" Then
                    expLV.ViewStyle = ExpListView.List
                ElseIf strView = "SmallIcon" Then
                    expLV.ViewStyle = ExpListView.SmallIcon
                ElseIf strView = "Thumbnail" Then
                    expLV.ViewStyle = ExpListView.Thumbnail
                ElseIf strView = "Tile" Then
                    expLV.ViewStyle = ExpListView.Tile
                End If

                '// set the ExpList's Columns 
                Dim columnsKey As RegistryKey = savedState.OpenSubKey("ExpListColumns")

                '// create a new hashtable, the easiest way to preserve the ordering
                Dim ht As New Hashtable
                Dim col As ExpListColumn
                Dim dispIndex, c As Integer
                Dim strValues() As String

                '// load the columns into the Hashtable
                '// set them to invisible so we can add on the ones in the registry later
                Try
                ' Unlike the DataSet form, this walks every checkbox menu item and finds its
                ' values by column name. A column with no stored value is skipped and keeps its
                ' current visibility, type and width. One with a value is hidden, and when its
                ' display index is 0 or more its type and width are restored and it is filed in
                ' ht. A value with fewer than three strings throws on the index, and the Finally
                ' still closes the subkey.
                For c = 0 To expLV.CheckBoxMenu.Items.Count - 1
                    Dim l As ToolStripItem = expLV.CheckBoxMenu.Items(c)
                    col = CType(l.Tag, ExpListColumn)
                    strValues = CType(columnsKey.GetValue(col.Name), String())
                    If IsNothing(strValues) Then Continue For
                    If strValues.Length >= 1 Then
                        col.Visible = False
                        dispIndex = CInt((strValues(0)))
                        If dispIndex > -1 Then
                            col.ColumnType = CType(CInt((strValues(1))), ExpListColumnType)
                            col.Width = CInt((strValues(2)))
                            '// add the column into the hashtable
                            ht.Add(dispIndex, col)
                        End If
                    End If
                Next
                Finally
                    If columnsKey IsNot Nothing Then columnsKey.Close()
                End Try

                '// step through the hashtable and set the column as visible
                For c = 0 To ht.Count - 1
                    CType(ht.Item(c), ExpListColumn).Visible = True
                Next

                '// load the ComboBox using the stored path - may have to rebuild ComboBox
                If expCB.Items.Count = 0 Then
                    expCB.BuildCombo(CShItem.GetDeskTop)
                Else
                    expCB.BuildCombo(expCB.Items(0).CShItem)
                End If

                ' Here an empty path selects nothing and a failed SelectFolder is ignored, so a
                ' saved folder that no longer exists is not an error.
                Dim selFolder As String = CStr(savedState.GetValue("ComboPath", String.Empty))
                If selFolder <> String.Empty Then
                    expCB.SelectFolder(selFolder)
                End If

                '// reset the SortColumn if Grouped is true
                Dim so As System.Windows.Forms.SortOrder
                ' A missing SortOrder defaults to Ascending, and the comparison ignores letter
                ' case.
                Select Case CStr(savedState.GetValue("SortOrder", "Ascending")).ToLower
                    Case "descending"
                        so = System.Windows.Forms.SortOrder.Descending
                    Case Else
                        so = System.Windows.Forms.SortOrder.Ascending
                End Select
                ' A missing SortColumn value defaults to 0, which sorts by the first entry of
                ' Columns; only a stored -1 skips sorting and grouping.
                dispIndex = CInt(savedState.GetValue("SortColumn", 0))
                If dispIndex > -1 Then
                    expLV.SortByColumn(Me.Columns.Item(dispIndex), so)
                    If CBool(savedState.GetValue("Grouped", False)) Then
                        expLV.Grouped = True
                    End If
                End If

                ' A missing Width or Height defaults to 250. As with the DataSet loader, only the
                ' returned Size carries them.
                Return New Size(CInt(savedState.GetValue("Width", 250)), CInt(savedState.GetValue("Height", 250)))
            Catch ex As Exception
                If throwOnError Then
                    Throw ex
                Else '// if any error occures, set the ExpBrowser back to it's original root
                    ' Same recovery as the DataSet loader: the combo root is re-set with the start
                    ' directory preserved, the history stays, and a 100 by 100 Size is returned.
                    Dim coInitDir As ExpTree.StartDir = expCB.StartUpDirectory
                    expCB.RootDirectory = expCB.RootDirectory
                    expCB.StartUpDirectory = coInitDir
                    Return New Size(100, 100)
                End If
            End Try
        End Function

        ''' <summary>
        ''' Selects a Folder based on the provided Start Directory.
        ''' </summary>
        ''' <param name="startDir"><see cref="ExpTree.StartDir">StartDir</see> representing the new location of the folder to be selected.</param>
        Public Function SelectFolder(ByVal startDir As ExpTree.StartDir) As Boolean
            ' Hands the target straight to the combo and returns its Boolean result; the DataSet
            ' LoadState treats False from the same combo call as the folder not being found.
            Return expCB.SelectFolder(startDir)
        End Function

        Public Function SelectFolder(ByVal item As CShItem) As Boolean
            Return expCB.SelectFolder(item)
        End Function

        ''' <summary>
        ''' Selects a Folder based on the provided path.
        ''' </summary>
        ''' <param name="path">The new location of the folder to be selected.</param>
        Public Function SelectFolder(ByVal path As String) As Boolean
            Return expCB.SelectFolder(path)
        End Function

        Public Overridable Overloads Function BuildCombo(ByVal rootItem As CShItem) As Boolean
            ' Rebuilds the combo with sorting on but, unlike the two-argument overload, leaves
            ' both history stacks and the Back and Foward buttons as they are.
            expCB.BuildCombo(rootItem, True)
        End Function

        ''' <summary>
        ''' Builds the ComboBox to represent the specified ShItem.
        ''' <example>For example: the following code would start a ComboBox with My Computer as the root node.
        ''' <code>ExpCombo1.BuildCombo(New ShItem(ShItemEnum.MyComputer))</code></example>
        ''' </summary>
        ''' <param name="rootItem"><see cref="CShItem">ShItem</see> representing the new location for the ComboBox root Item.</param>
        ''' <param name="sort">Whether or not to sort the ComboBox items.</param>
        Public Overridable Overloads Function BuildCombo(ByVal rootItem As CShItem, _
                                                                ByVal sort As Boolean) As Boolean
            ' The combo items are replaced, so history entries would point at items no longer in
            ' it. Both stacks are discarded, and FowardBackEnable then disables both buttons.
            expCB.BuildCombo(rootItem, sort)
            _backStack = New ArrayList
            _fowardStack = New ArrayList
            FowardBackEnable()
        End Function

        Public Overridable Sub UpOne()
            ' Selects the parent of the current item by its position. If the parent is not among
            ' the combo items, IndexOf gives -1, the selection is cleared, and the selection
            ' handler returns without recording anything. A current selection is required: with
            ' none, SelectedItem is Nothing and reading Parent throws.
            Dim temp As ExpComboItem = expCB.SelectedItem.Parent
            expCB.SelectedIndex = expCB.Items.IndexOf(temp)
        End Sub

        Public Overridable Sub Foward()
            ' Takes the newest forward entry. Example: back [A, B], forward [C]; Foward selects C,
            ' giving back [A, B, C] and forward []. The flag stops expCB_SelectedIndexChanged from
            ' pushing C and from clearing the forward stack, so this method records the move
            ' itself. If C is no longer a combo item, the whole forward stack is dropped and the
            ' selection stays.
            If _fowardStack.Count > 0 Then
                Dim selItem As ExpComboItem = CType(_fowardStack(_fowardStack.Count - 1), ExpComboItem)
                _fowardBackFire = True
                If expCB.Items.Contains(selItem) Then
                    expCB.SelectedItem = selItem
                    _fowardStack.RemoveAt(_fowardStack.Count - 1)
                    _backStack.Add(selItem)
                Else
                    _fowardStack.Clear()
                End If
                FowardBackEnable()
                _fowardBackFire = False
            End If
        End Sub

        Public Overridable Sub Back()
            ' Needs two back entries because the last one is the folder being shown. Example: back
            ' [A, B, C], forward []; Back selects B, giving back [A, B] and forward [C]. If B is
            ' no longer a combo item, the back stack is emptied and the current folder stays, with
            ' Back disabled until at least two more folders are recorded.
            If expCB.SelectedIndex >= 0 AndAlso _backStack.Count > 1 Then
                Dim curItem As ExpComboItem = CType(_backStack(_backStack.Count - 1), ExpComboItem)
                Dim prevItem As ExpComboItem = CType(_backStack(_backStack.Count - 2), ExpComboItem)
                _fowardBackFire = True
                If expCB.Items.Contains(prevItem) Then
                    expCB.SelectedItem = prevItem
                    _backStack.RemoveAt(_backStack.Count - 1)
                    _fowardStack.Add(curItem)
                Else
                    _backStack.Clear()
                End If
                FowardBackEnable()
                _fowardBackFire = False
            End If
        End Sub

        Private Sub FowardBackEnable()
            ' Foward needs one entry to move to; Back needs two, since the newest back entry is
            ' the current folder.
            If _fowardStack.Count < 1 Then
                btnFoward.Enabled = False
            Else
                btnFoward.Enabled = True
            End If

            If _backStack.Count < 2 Then
                btnBack.Enabled = False
            Else
                btnBack.Enabled = True
            End If
        End Sub

        Private Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBack.Click
            ' Sounds.Click is called after the move, whether or not the stacks had anything to
            ' move to.
            Back()
            Sounds.Click()
        End Sub

        Private Sub btnFoward_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFoward.Click
            Foward()
            Sounds.Click()
        End Sub

        Private Sub btnUpOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpOne.Click
            UpOne()
            Sounds.Click()
        End Sub

        Public Overridable Sub RefreshBrowser()
            ' Only the list is asked to reload; the combo selection and the history are not
            ' touched.
            expLV.RefreshList()
        End Sub

        ''' <summary>
        ''' Each On method raises the matching public event with this control as sender; overriding
        ''' one lets a derived control run code before the event, or instead of it.
        ''' </summary>
        Protected Overridable Sub OnFileActivate(ByVal e As ExpList.ExpListItemEventArgs)
            RaiseEvent FileActivate(Me, e)
        End Sub

        Protected Overridable Sub OnFolderActivate(ByVal e As ExpList.ExpListItemEventArgs)
            RaiseEvent FolderActivate(Me, e)
        End Sub

        Protected Overridable Sub OnBeforeSort(ByVal e As ExpList.ExpListSortEventArgs)
            RaiseEvent BeforeSort(Me, e)
        End Sub

        Protected Overridable Sub OnAfterSort(ByVal e As ExpList.ExpListSortEventArgs)
            RaiseEvent AfterSort(Me, e)
        End Sub

        Protected Overridable Sub OnSelectedFolderChanged(ByVal e As EventArgs)
            RaiseEvent SelectedFolderChanged(Me, e)
        End Sub

        Protected Overridable Sub OnSelectedListIndexChanged(ByVal e As EventArgs)
            RaiseEvent SelectedListIndexChanged(Me, e)
        End Sub

        Protected Overridable Sub OnGroup(ByVal e As ExpList.ExpListGroupEventArgs)
            RaiseEvent Group(Me, e)
        End Sub

        ''' <summary>
        ''' Protected Friend, so code elsewhere in this assembly can raise ItemsAdded on the control
        ''' directly, besides the forwarding from the list.
        ''' </summary>
        Protected Friend Overridable Sub OnItemsAdded(ByVal e As ExpList.ExpListItemsAddedEventArgs)
            RaiseEvent ItemsAdded(Me, e)
        End Sub

        Protected Overridable Sub OnNewFolder(ByVal e As ExpList.ExpListItemEventArgs)
            RaiseEvent NewFolder(Me, e)
        End Sub

    End Class
End Namespace
