Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.IO

Namespace Controlli

#Region " ExpListColumn, ExpListItem "

    ''' <summary>
    ''' Colonna di un ExpList: ColumnType dice quale dato mostra. Una colonna con Visible = False
    ''' resta nell'elenco Columns ma non viene mostrata.
    ''' </summary>
    Public Class ExpListColumn
        Inherits ColumnHeader

        ''' <summary>
        ''' The default type is Name, so a column made in the designer with no type shows the item's
        ''' display name.
        ''' </summary>
        Private mColumnType As ExpListColumnType = ExpListColumnType.Name
        Private mVisible As Boolean = True
        ''' <summary>
        ''' Set and cleared only by ExpListColumnCollection, so it is Nothing while the column
        ''' belongs to no ExpList; the property setters use it to reach the list and rebuild it.
        ''' </summary>
        Friend Owner As ExpList

        ''' <summary>
        ''' The caption check on the next lines compares against the title of the current type, so
        ''' the new type is stored only after the caption has been decided.
        ''' </summary>
        <DefaultValue(GetType(ExpListColumnType), "Name")>
        Public Property ColumnType() As ExpListColumnType
            Get
                Return mColumnType
            End Get
            Set(ByVal value As ExpListColumnType)
                ' A caption still equal to the old default follows the new type.
                If String.IsNullOrEmpty(Text) OrElse Text = "ColumnHeader" OrElse Text = ExpList.TitoloColonna(mColumnType) Then Text = ExpList.TitoloColonna(value)
                ' This must stay after the caption check: swapping the two lines would compare the
                ' caption with the new type's title, and a default caption such as "Nome" would no
                ' longer follow a switch to Size.
                mColumnType = value
                ' A Size column is right-aligned so the "KB" figures line up; switching the column
                ' to another type later leaves this alignment as it is.
                If value = ExpListColumnType.Size Then TextAlign = HorizontalAlignment.Right
                ' A reload is needed because each cell's text is computed from ColumnType when the
                ' row is built in creaRiga; a column not yet in any list only stores the value.
                If Owner IsNot Nothing Then Owner.RefreshList()
            End Set
        End Property

        ''' <summary>
        ''' Hiding a column removes it from the ListView's columns but keeps it in ExpList.Columns
        ''' and in the check-box menu, so it can be shown again.
        ''' </summary>
        <DefaultValue(True)>
        Public Property Visible() As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                ' The early return skips a full rebuild of columns, menu and rows when the value
                ' does not change, for example when a menu item's check state is set to what it
                ' already is.
                If value = mVisible Then Return
                mVisible = value
                ' AggiornaColonne re-adds only the visible columns to the base ListView and
                ' reloads the rows, so the cell count of each row matches the shown columns.
                If Owner IsNot Nothing Then Owner.AggiornaColonne()
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Riga di un ExpList: un file o una cartella (CShItem).
    ''' </summary>
    Public Class ExpListItem
        Inherits ListViewItem

        ''' <summary>
        ''' Fixed at construction; every action on the row (open, rename, group, icon) reads the
        ''' file or folder through this reference, never through the row text.
        ''' </summary>
        Private ReadOnly mCShItem As CShItem

        Public Sub New(ByVal item As CShItem)
            mCShItem = item
        End Sub

        Public ReadOnly Property CShItem() As CShItem
            Get
                Return mCShItem
            End Get
        End Property
    End Class

#End Region

    ''' <summary>
    ''' Elenco dei file e delle cartelle della cartella selezionata nell'ExpCombo collegato
    ''' (ExplorerCombo). Un doppio clic su una cartella la apre, su un file lo apre con il programma
    ''' associato; un clic su un'intestazione ordina; si possono rinominare voci e creare cartelle.
    ''' </summary>
    Public Class ExpList
        Inherits ListView

#Region " Tipi annidati "

        ''' <summary>
        ''' Carries the row involved in FileActivate, FolderActivate and NewFolder.
        ''' </summary>
        Public Class ExpListItemEventArgs
            Inherits EventArgs

            Private ReadOnly mItem As ExpListItem

            Public Sub New(ByVal item As ExpListItem)
                mItem = item
            End Sub

            Public ReadOnly Property Item() As ExpListItem
                Get
                    Return mItem
                End Get
            End Property
        End Class

        ''' <summary>
        ''' Carries the column and order passed to SortByColumn, raised both before and after the
        ''' sort.
        ''' </summary>
        Public Class ExpListSortEventArgs
            Inherits EventArgs

            Private ReadOnly mColumn As ExpListColumn
            Private ReadOnly mSortOrder As SortOrder

            Public Sub New(ByVal column As ExpListColumn, ByVal sortOrder As SortOrder)
                mColumn = column
                mSortOrder = sortOrder
            End Sub

            Public ReadOnly Property Column() As ExpListColumn
                Get
                    Return mColumn
                End Get
            End Property

            Public ReadOnly Property SortOrder() As SortOrder
                Get
                    Return mSortOrder
                End Get
            End Property
        End Class

        ''' <summary>
        ''' Carries the new value of Grouped after the groups have been rebuilt.
        ''' </summary>
        Public Class ExpListGroupEventArgs
            Inherits EventArgs

            Private ReadOnly mGrouped As Boolean

            Public Sub New(ByVal grouped As Boolean)
                mGrouped = grouped
            End Sub

            Public ReadOnly Property Grouped() As Boolean
                Get
                    Return mGrouped
                End Get
            End Property
        End Class

        ''' <summary>
        ''' Raised at the end of each completed RefreshList, including reloads caused by column,
        ''' filter or hidden-file changes.
        ''' </summary>
        Public Class ExpListItemsAddedEventArgs
            Inherits EventArgs

            Private ReadOnly mCount As Integer

            Public Sub New(ByVal count As Integer)
                mCount = count
            End Sub

            ''' <summary>
            ''' Numero di voci caricate.
            ''' </summary>
            Public ReadOnly Property Count() As Integer
                Get
                    Return mCount
                End Get
            End Property
        End Class

        ''' <summary>
        ''' Each event has its own delegate type, although the two activate delegates and the
        ''' new-folder delegate share the same signature.
        ''' </summary>
        Public Delegate Sub FileActivateEventHandler(ByVal sender As Object, ByVal e As ExpListItemEventArgs)
        Public Delegate Sub FolderActivateEventHandler(ByVal sender As Object, ByVal e As ExpListItemEventArgs)
        Public Delegate Sub BeforeSortEventHandler(ByVal sender As Object, ByVal e As ExpListSortEventArgs)
        Public Delegate Sub AfterSortEventHandler(ByVal sender As Object, ByVal e As ExpListSortEventArgs)
        Public Delegate Sub GroupEventHandler(ByVal sender As Object, ByVal e As ExpListGroupEventArgs)
        Public Delegate Sub NewFolderEventHandler(ByVal sender As Object, ByVal e As ExpListItemEventArgs)
        Public Delegate Sub ItemsAddedEventHandler(ByVal sender As Object, ByVal e As ExpListItemsAddedEventArgs)

        ''' <summary>
        ''' Vista sulle righe del ListView, come ExpListItem.
        ''' </summary>
        Public Class ExpListItemCollection
            Implements IEnumerable

            ''' <summary>
            ''' Holds no rows of its own: every member reads the base ListView collection through
            ''' the owner's private righe property.
            ''' </summary>
            Private ReadOnly mOwner As ExpList

            Public Sub New(ByVal owner As ExpList)
                mOwner = owner
            End Sub

            Public ReadOnly Property Count() As Integer
                Get
                    Return mOwner.righe.Count
                End Get
            End Property

            Default Public ReadOnly Property Item(ByVal index As Integer) As ExpListItem
                Get
                    ' The cast relies on each row being an ExpListItem, which holds for rows added
                    ' by RefreshList through creaRiga.
                    Return CType(mOwner.righe(index), ExpListItem)
                End Get
            End Property

            ''' <summary>
            ''' Clears only the rows; mCartella is kept, so the next RefreshList fills the list
            ''' again.
            ''' </summary>
            Public Sub Clear()
                mOwner.righe.Clear()
            End Sub

            Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
                ' The enumerator is the base collection's, so items come out typed as Object and
                ' need a cast to ExpListItem.
                Return mOwner.righe.GetEnumerator()
            End Function
        End Class

        ''' <summary>
        ''' Vista sulle righe selezionate, come ExpListItem.
        ''' </summary>
        Public Class SelectedExpListItemCollection
            Implements IEnumerable

            ''' <summary>
            ''' Same pattern as ExpListItemCollection, over the base collection of selected rows.
            ''' </summary>
            Private ReadOnly mOwner As ExpList

            Public Sub New(ByVal owner As ExpList)
                mOwner = owner
            End Sub

            Public ReadOnly Property Count() As Integer
                Get
                    Return mOwner.righeSelezionate.Count
                End Get
            End Property

            Default Public ReadOnly Property Item(ByVal index As Integer) As ExpListItem
                Get
                    Return CType(mOwner.righeSelezionate(index), ExpListItem)
                End Get
            End Property

            Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
                Return mOwner.righeSelezionate.GetEnumerator()
            End Function
        End Class

        ''' <summary>
        ''' Tutte le colonne, anche quelle nascoste; il ListView mostra quelle con Visible = True.
        ''' </summary>
        Public Class ExpListColumnCollection
            Inherits Collection(Of ExpListColumn)

            ''' <summary>
            ''' Each change to the collection sets or clears the column's Owner and then rebuilds
            ''' the ListView columns, the check-box menu and the rows.
            ''' </summary>
            Private ReadOnly mOwner As ExpList

            Public Sub New(ByVal owner As ExpList)
                mOwner = owner
            End Sub

            ''' <summary>
            ''' Columns go straight into Items, bypassing InsertItem, so the costly rebuild runs
            ''' once for the whole batch instead of once per column.
            ''' </summary>
            Public Sub AddRange(ByVal columns As ExpListColumn())
                For Each c As ExpListColumn In columns
                    Items.Add(c)
                    c.Owner = mOwner
                Next
                mOwner.AggiornaColonne()
            End Sub

            ''' <summary>
            ''' Covers both Add and Insert; the order of this collection is the order in which
            ''' visible columns appear in the ListView.
            ''' </summary>
            Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As ExpListColumn)
                MyBase.InsertItem(index, item)
                item.Owner = mOwner
                mOwner.AggiornaColonne()
            End Sub

            Protected Overrides Sub RemoveItem(ByVal index As Integer)
                ' Owner is cleared before removal so later changes to the removed column no longer
                ' refresh this list.
                Items(index).Owner = Nothing
                MyBase.RemoveItem(index)
                mOwner.AggiornaColonne()
            End Sub

            ''' <summary>
            ''' Every column is detached before the base clear, since after it the items can no
            ''' longer be reached.
            ''' </summary>
            Protected Overrides Sub ClearItems()
                For Each c As ExpListColumn In Items
                    c.Owner = Nothing
                Next
                MyBase.ClearItems()
                mOwner.AggiornaColonne()
            End Sub
        End Class

#End Region

#Region " Campi "

        ''' <summary>
        ''' WithEvents lets the Handles clause on mExplorerCombo_SelectedIndexChanged follow the
        ''' combo when the property is reassigned.
        ''' </summary>
        Private WithEvents mExplorerCombo As ExpCombo
        Private ReadOnly mColumns As ExpListColumnCollection
        Private ReadOnly mItems As ExpListItemCollection
        Private ReadOnly mSelectedItems As SelectedExpListItemCollection
        Private ReadOnly mCheckBoxMenu As New ContextMenuStrip
        Private ReadOnly mDefaultContextMenu As New ContextMenuStrip
        ''' <summary>
        ''' The folder being listed; Nothing until a combo selection or apri sets it, and while it
        ''' is Nothing RefreshList leaves the list empty.
        ''' </summary>
        Private mCartella As CShItem
        Private mViewStyle As ExpListView = ExpListView.LargeIcon
        ''' <summary>
        ''' Nothing means no sort has been chosen, so rows keep the load order: folders first, then
        ''' files.
        ''' </summary>
        Private mSortColumn As ExpListColumn
        Private mSortOrder As SortOrder = SortOrder.Ascending
        Private mGrouped As Boolean
        Private mFileOpenOnActivate As Boolean = True
        Private mFolderOpenOnActivate As Boolean = True
        ''' <summary>
        ''' Nothing or an empty array means no file is filtered out; folders are never filtered.
        ''' </summary>
        Private mFilter As String()
        Private mAllowColumnChanges As Boolean = True
        Private mBackgroundImage As String = String.Empty
        Private mBackgroundImagePosition As ContentAlignment = ContentAlignment.MiddleCenter
        Private mAllowRename As Boolean = True
        Private mAllowNewFolders As Boolean = True
        Private mShowHiddenFiles As Boolean = True
        ''' <summary>
        ''' True only while RefreshList is loading, so a nested call made during the load returns at
        ''' once instead of clearing rows halfway.
        ''' </summary>
        Private mCaricamento As Boolean

#End Region

#Region " Eventi "

        Public Event SelectedFolderChanged As EventHandler
        Public Event FileActivate As FileActivateEventHandler
        Public Event FolderActivate As FolderActivateEventHandler
        Public Event BeforeSort As BeforeSortEventHandler
        Public Event AfterSort As AfterSortEventHandler
        Public Event Group As GroupEventHandler
        Public Event NewFolder As NewFolderEventHandler
        Public Event ItemsAdded As ItemsAddedEventHandler

#End Region

#Region " Costruttore "

        ''' <summary>
        ''' The three collection wrappers need the instance, so they are built here rather than in
        ''' the field declarations.
        ''' </summary>
        Public Sub New()
            mColumns = New ExpListColumnCollection(Me)
            mItems = New ExpListItemCollection(Me)
            mSelectedItems = New SelectedExpListItemCollection(Me)
            ' Both image lists come from CreaIcone with the same index order, so one ImageIndex
            ' per row works in every view.
            SmallImageList = CreaIcone(New Size(16, 16))
            LargeImageList = CreaIcone(New Size(32, 32))
            View = View.LargeIcon
            ' LabelEdit starts True to match the default of AllowRename.
            LabelEdit = True
            creaMenu()
            ContextMenuStrip = mDefaultContextMenu
        End Sub

#End Region

#Region " Proprietà "

        ''' <summary>
        ''' The shadowed Items and SelectedItems hide the base collections; these private properties
        ''' let the nested wrapper classes still reach them.
        ''' </summary>
        Private ReadOnly Property righe() As ListViewItemCollection
            Get
                Return MyBase.Items
            End Get
        End Property

        Private ReadOnly Property righeSelezionate() As SelectedListViewItemCollection
            Get
                Return MyBase.SelectedItems
            End Get
        End Property

        ''' <summary>
        ''' Combo delle cartelle: l'elenco mostra la cartella che vi è selezionata.
        ''' </summary>
        <DefaultValue(CType(Nothing, ExpCombo))>
        Public Property ExplorerCombo() As ExpCombo
            Get
                ' Assigning a combo does not load anything by itself: the list fills on the
                ' combo's next SelectedIndexChanged.
                Return mExplorerCombo
            End Get
            Set(ByVal value As ExpCombo)
                mExplorerCombo = value
            End Set
        End Property

        ''' <summary>
        ''' Shadows the base Columns so the designer serializes ExpListColumn objects, hidden ones
        ''' included, not just the visible headers.
        ''' </summary>
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public Shadows ReadOnly Property Columns() As ExpListColumnCollection
            Get
                Return mColumns
            End Get
        End Property

        ''' <summary>
        ''' Hidden from the designer because rows are loaded from the folder at run time, not stored
        ''' in the form.
        ''' </summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Shadows ReadOnly Property Items() As ExpListItemCollection
            Get
                Return mItems
            End Get
        End Property

        ''' <summary>
        ''' Same as Items: a run-time view only, never serialized.
        ''' </summary>
        <Browsable(False)>
        Public Shadows ReadOnly Property SelectedItems() As SelectedExpListItemCollection
            Get
                Return mSelectedItems
            End Get
        End Property

        ''' <summary>
        ''' Menu con una voce spuntabile per colonna (Tag = la colonna) per mostrarle o nasconderle.
        ''' </summary>
        <Browsable(False)>
        Public ReadOnly Property CheckBoxMenu() As ContextMenuStrip
            Get
                Return mCheckBoxMenu
            End Get
        End Property

        ''' <summary>
        ''' Menu contestuale predefinito: Apri, Aggiorna, Nuova cartella, separatore, Visualizza.
        ''' </summary>
        <Browsable(False)>
        Public ReadOnly Property DefaultContextMenu() As ContextMenuStrip
            Get
                Return mDefaultContextMenu
            End Get
        End Property

        ''' <summary>
        ''' Maps the value onto the base View; a value outside the listed cases shows LargeIcon
        ''' while ViewStyle keeps returning the value that was given.
        ''' </summary>
        <DefaultValue(GetType(ExpListView), "LargeIcon")>
        Public Property ViewStyle() As ExpListView
            Get
                Return mViewStyle
            End Get
            Set(ByVal value As ExpListView)
                mViewStyle = value
                Select Case value
                    Case ExpListView.Details
                        View = View.Details
                    Case ExpListView.SmallIcon
                        View = View.SmallIcon
                    Case ExpListView.List
                        View = View.List
                    Case ExpListView.Tile
                        View = View.Tile
                    Case Else
                        View = View.LargeIcon
                End Select
            End Set
        End Property

        ''' <summary>
        ''' Read-only: changed only through SortByColumn, which also raises the sort events.
        ''' </summary>
        <Browsable(False)>
        Public ReadOnly Property SortColumn() As ExpListColumn
            Get
                Return mSortColumn
            End Get
        End Property

        ''' <summary>
        ''' Read-only for the same reason as SortColumn; it starts at Ascending.
        ''' </summary>
        <Browsable(False)>
        Public ReadOnly Property SortOrder() As SortOrder
            Get
                Return mSortOrder
            End Get
        End Property

        ''' <summary>
        ''' Raggruppa le righe in cartelle e file.
        ''' </summary>
        <DefaultValue(False)>
        Public Property Grouped() As Boolean
            Get
                ' Rows are split by CShItem.IsFolder into the "Cartelle" and "File" groups.
                Return mGrouped
            End Get
            Set(ByVal value As Boolean)
                ' raggruppa rebuilds the groups for the rows already loaded, so no reload is
                ' needed; the Group event is raised only on a real change.
                If value = mGrouped Then Return
                mGrouped = value
                raggruppa()
                RaiseEvent Group(Me, New ExpListGroupEventArgs(value))
            End Set
        End Property

        ''' <summary>
        ''' When False, FileActivate is still raised but the file is not opened, so a handler can
        ''' take over.
        ''' </summary>
        <DefaultValue(True)>
        Public Property FileOpenOnActivate() As Boolean
            Get
                Return mFileOpenOnActivate
            End Get
            Set(ByVal value As Boolean)
                mFileOpenOnActivate = value
            End Set
        End Property

        ''' <summary>
        ''' When False, FolderActivate is still raised but the list does not move into the folder.
        ''' </summary>
        <DefaultValue(True)>
        Public Property FolderOpenOnActivate() As Boolean
            Get
                Return mFolderOpenOnActivate
            End Get
            Set(ByVal value As Boolean)
                mFolderOpenOnActivate = value
            End Set
        End Property

        ''' <summary>
        ''' Modelli dei file mostrati (ad esempio {"*.txt", "*.ini"}); Nothing = tutti.
        ''' </summary>
        <DefaultValue(CType(Nothing, String()))>
        Public Property Filter() As String()
            Get
                ' Patterns use the VB Like syntax and are matched on the display name, not the
                ' full path.
                Return mFilter
            End Get
            Set(ByVal value As String())
                ' Reloads at once, so assigning an array and then changing its elements afterwards
                ' has no effect until the next reload.
                mFilter = value
                RefreshList()
            End Set
        End Property

        ''' <summary>
        ''' Read only in OnMouseUp, where it decides whether a right click on the header shows the
        ''' column chooser.
        ''' </summary>
        <DefaultValue(True)>
        Public Property AllowColumnChanges() As Boolean
            Get
                Return mAllowColumnChanges
            End Get
            Set(ByVal value As Boolean)
                mAllowColumnChanges = value
            End Set
        End Property

        ''' <summary>
        ''' File dell'immagine di sfondo (vuoto = nessuna).
        ''' </summary>
        <DefaultValue("")>
        Public Shadows Property BackgroundImage() As String
            Get
                ' Shadows the base Image property with a file path; the image is loaded from disk
                ' in the setter.
                Return mBackgroundImage
            End Get
            Set(ByVal value As String)
                ' Nothing is stored as an empty string, and an empty or missing path clears the
                ' image without raising an error.
                mBackgroundImage = If(value, String.Empty)
                If mBackgroundImage.Length > 0 AndAlso File.Exists(mBackgroundImage) Then
                    MyBase.BackgroundImage = Image.FromFile(mBackgroundImage)
                Else
                    MyBase.BackgroundImage = Nothing
                End If
            End Set
        End Property

        ''' <summary>
        ''' Only stored and returned by this class.
        ''' </summary>
        <DefaultValue(GetType(ContentAlignment), "MiddleCenter")>
        Public Property BackgroundImagePosition() As ContentAlignment
            Get
                Return mBackgroundImagePosition
            End Get
            Set(ByVal value As ContentAlignment)
                mBackgroundImagePosition = value
            End Set
        End Property

        ''' <summary>
        ''' Keeps the base LabelEdit in step, so editing cannot start; OnBeforeLabelEdit checks the
        ''' flag again as well.
        ''' </summary>
        <DefaultValue(True)>
        Public Property AllowRename() As Boolean
            Get
                Return mAllowRename
            End Get
            Set(ByVal value As Boolean)
                mAllowRename = value
                LabelEdit = value
            End Set
        End Property

        ''' <summary>
        ''' Checked by CreateNewFolder and by the Opening handler that enables the "Nuova cartella"
        ''' menu item.
        ''' </summary>
        <DefaultValue(True)>
        Public Property AllowNewFolders() As Boolean
            Get
                Return mAllowNewFolders
            End Get
            Set(ByVal value As Boolean)
                mAllowNewFolders = value
            End Set
        End Property

        ''' <summary>
        ''' Passed to GetDirectories and GetFiles, so changing it reloads the current folder.
        ''' </summary>
        <DefaultValue(True)>
        Public Property ShowHiddenFiles() As Boolean
            Get
                Return mShowHiddenFiles
            End Get
            Set(ByVal value As Boolean)
                mShowHiddenFiles = value
                RefreshList()
            End Set
        End Property

#End Region

#Region " Caricamento "

        ''' <summary>
        ''' An empty selection or one without a CShItem is ignored, and the list keeps showing its
        ''' previous folder.
        ''' </summary>
        Private Sub mExplorerCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mExplorerCombo.SelectedIndexChanged
            Dim v As ExpComboItem = mExplorerCombo.SelectedItem
            If v Is Nothing OrElse v.CShItem Is Nothing Then Return
            ' Reselecting the same folder reloads it too: ExpBrowser empties the list when the root
            ' changes and relies on the next selection to fill it.
            mCartella = v.CShItem
            RefreshList()
            RaiseEvent SelectedFolderChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' Rilegge il contenuto della cartella corrente.
        ''' </summary>
        Public Sub RefreshList()
            ' The reentrancy guard comes first, before anything is cleared.
            If mCaricamento Then Return
            ' Rows are cleared before the folder check, so with no folder the list ends up empty
            ' rather than showing stale rows.
            MyBase.Items.Clear()
            If mCartella Is Nothing Then Return
            ' With no columns defined, the default set is created so the Details view has headers.
            If mColumns.Count = 0 Then colonnePredefinite()
            mCaricamento = True
            ' BeginUpdate stops repainting while rows are added; the Finally below always pairs it
            ' with EndUpdate.
            BeginUpdate()
            Try
                ' Folders and files are sorted on their own with CShItem.Compare and then joined,
                ' so folders come before files; only files go through passaFiltro.
                Dim voci As List(Of CShItem) = mCartella.GetDirectories(mShowHiddenFiles)
                voci.Sort(AddressOf CShItem.Compare)
                Dim files As List(Of CShItem) = mCartella.GetFiles(mShowHiddenFiles)
                files.Sort(AddressOf CShItem.Compare)
                For Each f As CShItem In files
                    If passaFiltro(f) Then voci.Add(f)
                Next
                For Each c As CShItem In voci
                    MyBase.Items.Add(creaRiga(c))
                Next
                ' Groups are assigned after all rows exist, because raggruppa walks the rows
                ' already in the list.
                raggruppa()
                ' The saved sort is applied again only if its column is shown: a hidden column is
                ' out of the base Columns, so its ListView is not this control.
                If mSortColumn IsNot Nothing AndAlso mSortColumn.ListView Is Me Then
                    ListViewItemSorter = New ExpListItemComparer(mSortColumn, mSortOrder, mGrouped)
                    Sort()
                End If
            Finally
                EndUpdate()
                mCaricamento = False
            End Try
            ' The count is of rows shown: 3 folders plus 5 of 8 files passing the filter give 8.
            RaiseEvent ItemsAdded(Me, New ExpListItemsAddedEventArgs(MyBase.Items.Count))
        End Sub

        ''' <summary>
        ''' Both the name and each pattern are lowered with ToLowerInvariant, so the match ignores
        ''' case: "*.TXT" accepts "Note.txt"; the first matching pattern wins.
        ''' </summary>
        Private Function passaFiltro(ByVal f As CShItem) As Boolean
            If mFilter Is Nothing OrElse mFilter.Length = 0 Then Return True
            Dim nome As String = f.DisplayName.ToLowerInvariant()
            For Each modello As String In mFilter
                If nome Like modello.ToLowerInvariant() Then Return True
            Next
            Return False
        End Function

        ''' <summary>
        ''' The first column present in the base Columns becomes the row text and the rest become
        ''' sub-items in the same order, so the cells line up with the visible headers.
        ''' </summary>
        Private Function creaRiga(ByVal c As CShItem) As ExpListItem
            Dim riga As New ExpListItem(c)
            riga.ImageIndex = IndiceIcona(c)
            Dim prima As Boolean = True
            For Each col As ColumnHeader In MyBase.Columns
                Dim testo As String = testoColonna(c, CType(col, ExpListColumn).ColumnType)
                If prima Then
                    riga.Text = testo
                    prima = False
                Else
                    riga.SubItems.Add(testo)
                End If
            Next
            ' With every column hidden the loop adds nothing, so the display name is used as the
            ' row text.
            If prima Then riga.Text = c.DisplayName
            Return riga
        End Function

        ''' <summary>
        ''' Size is rounded up to whole KB: 1 byte gives "1 KB", 1536 bytes give "2 KB", 1,049,000
        ''' bytes give "1,025 KB"; folders get no size. Dates use the current culture's short "g"
        ''' format and stay blank for drives and for items outside the file system.
        ''' </summary>
        Private Shared Function testoColonna(ByVal c As CShItem, ByVal tipo As ExpListColumnType) As String
            Select Case tipo
                Case ExpListColumnType.Name
                    Return c.DisplayName
                Case ExpListColumnType.Size
                    If c.IsFolder Then Return String.Empty
                    Return Math.Ceiling(c.Length / 1024.0).ToString("#,##0") & " KB"
                Case ExpListColumnType.Type
                    Return c.TypeName
                Case ExpListColumnType.Modified
                    Return If(c.IsFileSystem AndAlso Not c.IsDrive, c.LastWriteTime.ToString("g"), String.Empty)
                Case ExpListColumnType.Created
                    Return If(c.IsFileSystem AndAlso Not c.IsDrive, c.CreationTime.ToString("g"), String.Empty)
                Case ExpListColumnType.Path
                    Return c.Path
                Case Else
                    Return String.Empty
            End Select
        End Function

        ''' <summary>
        ''' Groups are cleared first so repeated calls do not pile up; ShowGroups follows mGrouped,
        ''' so turning grouping off just empties the groups.
        ''' </summary>
        Private Sub raggruppa()
            Groups.Clear()
            ShowGroups = mGrouped
            If Not mGrouped Then Return
            Dim cartelle As New ListViewGroup("Cartelle", "Cartelle")
            Dim files As New ListViewGroup("File", "File")
            Groups.Add(cartelle)
            Groups.Add(files)
            For Each riga As ListViewItem In MyBase.Items
                riga.Group = If(CType(riga, ExpListItem).CShItem.IsFolder, cartelle, files)
            Next
        End Sub

#End Region

#Region " Colonne "

        ''' <summary>
        ''' Shared so ExpListColumn can use it for default captions; a type not listed here gets an
        ''' empty title.
        ''' </summary>
        Friend Shared Function TitoloColonna(ByVal tipo As ExpListColumnType) As String
            Select Case tipo
                Case ExpListColumnType.Name
                    Return "Nome"
                Case ExpListColumnType.Size
                    Return "Dimensione"
                Case ExpListColumnType.Type
                    Return "Tipo"
                Case ExpListColumnType.Modified
                    Return "Ultima modifica"
                Case ExpListColumnType.Created
                    Return "Creato"
                Case ExpListColumnType.Path
                    Return "Percorso"
                Case Else
                    Return String.Empty
            End Select
        End Function

        ''' <summary>
        ''' Adds four columns (Name 180, Size 80, Type 100, Modified 120 pixels), pairing the two
        ''' arrays by index; Created and Path are not among them.
        ''' </summary>
        Private Sub colonnePredefinite()
            Dim tipi As ExpListColumnType() = {ExpListColumnType.Name, ExpListColumnType.Size, ExpListColumnType.Type, ExpListColumnType.Modified}
            Dim larghezze As Integer() = {180, 80, 100, 120}
            Dim nuove As New List(Of ExpListColumn)
            For i As Integer = 0 To tipi.Length - 1
                Dim c As New ExpListColumn With {.Width = larghezze(i)}
                ' The column has no Owner yet, so setting ColumnType only gives it its title and
                ' does not trigger a reload.
                c.ColumnType = tipi(i)
                nuove.Add(c)
            Next
            mColumns.AddRange(nuove.ToArray())
        End Sub

        ''' <summary>
        ''' Mostra nel ListView le colonne visibili, ricostruisce CheckBoxMenu e le righe.
        ''' </summary>
        Friend Sub AggiornaColonne()
            ' Base columns are rebuilt from scratch, in mColumns order, with only the visible
            ' ones.
            MyBase.Columns.Clear()
            mCheckBoxMenu.Items.Clear()
            For Each c As ExpListColumn In mColumns
                ' A column still without a real caption gets the title of its type before it is
                ' shown or used as a menu label.
                If String.IsNullOrEmpty(c.Text) OrElse c.Text = "ColumnHeader" Then c.Text = TitoloColonna(c.ColumnType)
                If c.Visible Then MyBase.Columns.Add(c)
                ' Checked is set in the initializer before the handler is attached, so building
                ' the menu does not fire CheckedChanged or change visibility.
                Dim voce As New ToolStripMenuItem(c.Text) With {.Tag = c, .Checked = c.Visible, .CheckOnClick = True}
                AddHandler voce.CheckedChanged, Sub(s As Object, e As EventArgs)
                                                    Dim m As ToolStripMenuItem = CType(s, ToolStripMenuItem)
                                                    ' Ticking or unticking an item sets Visible on the
                                                    ' column in Tag, which calls AggiornaColonne and
                                                    ' rebuilds this same menu.
                                                    CType(m.Tag, ExpListColumn).Visible = m.Checked
                                                End Sub
                mCheckBoxMenu.Items.Add(voce)
            Next
            ' Rows are rebuilt because their sub-items must match the new set of visible columns.
            RefreshList()
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            ' Right click above the first row in Details view: the column chooser.
            If e.Button = MouseButtons.Right AndAlso mAllowColumnChanges AndAlso View = View.Details AndAlso GetItemAt(e.X, e.Y) Is Nothing AndAlso
               (MyBase.Items.Count = 0 OrElse e.Y < MyBase.Items(0).Bounds.Top) Then
                ' The chooser opens at the click point; with no rows, any right click on empty
                ' space in Details view opens it.
                mCheckBoxMenu.Show(Me, e.Location)
            End If
        End Sub

#End Region

#Region " Ordinamento "

        ''' <summary>
        ''' Ordina le righe sulla colonna data.
        ''' </summary>
        Public Sub SortByColumn(ByVal column As ExpListColumn, ByVal order As SortOrder)
            ' A Nothing column is ignored and no event is raised.
            If column Is Nothing Then Return
            ' BeforeSort is raised before SortColumn and SortOrder change, so a handler still
            ' reads the previous values through the properties.
            RaiseEvent BeforeSort(Me, New ExpListSortEventArgs(column, order))
            mSortColumn = column
            mSortOrder = order
            ' The column and order are stored even for a hidden column; RefreshList applies them
            ' once the column is shown again.
            If column.ListView Is Me Then
                ListViewItemSorter = New ExpListItemComparer(column, order, mGrouped)
                Sort()
            End If
            RaiseEvent AfterSort(Me, New ExpListSortEventArgs(column, order))
        End Sub

        Protected Overrides Sub OnColumnClick(ByVal e As ColumnClickEventArgs)
            MyBase.OnColumnClick(e)
            ' e.Column indexes the base Columns, which hold only the visible ExpListColumn
            ' objects.
            Dim c As ExpListColumn = CType(MyBase.Columns(e.Column), ExpListColumn)
            Dim ordine As SortOrder = SortOrder.Ascending
            ' The order flips only on a second click on an ascending column: clicking Size gives
            ' ascending, again descending, again ascending; clicking another column starts at
            ' ascending.
            If c Is mSortColumn AndAlso mSortOrder = SortOrder.Ascending Then ordine = SortOrder.Descending
            SortByColumn(c, ordine)
        End Sub

#End Region

#Region " Attivazione, rinomina, nuova cartella "

        ''' <summary>
        ''' Only the first selected row is acted on; the event is raised before the default action,
        ''' which the FileOpenOnActivate and FolderOpenOnActivate flags can turn off.
        ''' </summary>
        Protected Overrides Sub OnItemActivate(ByVal e As EventArgs)
            MyBase.OnItemActivate(e)
            If mSelectedItems.Count = 0 Then Return
            Dim riga As ExpListItem = mSelectedItems(0)
            Dim args As New ExpListItemEventArgs(riga)
            If riga.CShItem.IsFolder Then
                RaiseEvent FolderActivate(Me, args)
                If mFolderOpenOnActivate Then apri(riga.CShItem)
            Else
                RaiseEvent FileActivate(Me, args)
                If mFileOpenOnActivate Then
                    Try
                        ' UseShellExecute opens the file with its associated program; the three
                        ' exception types below are shown in a message box titled with the row
                        ' text instead of being thrown.
                        Process.Start(New ProcessStartInfo(riga.CShItem.Path) With {.UseShellExecute = True})
                    Catch ex As Exception When TypeOf ex Is Win32Exception OrElse TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is FileNotFoundException
                        MessageBox.Show(ex.Message, riga.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Try
                End If
            End If
        End Sub

        ''' <summary>
        ''' Mostra la cartella, tramite l'ExpCombo se c'è.
        ''' </summary>
        Private Sub apri(ByVal cartella As CShItem)
            ' When the combo accepts the folder, the method stops here and leaves the reload to
            ' the combo's selection; without a combo, or when it does not accept the folder, the
            ' list loads the folder itself.
            If mExplorerCombo IsNot Nothing AndAlso mExplorerCombo.SelectFolder(cartella) Then Return
            mCartella = cartella
            RefreshList()
            RaiseEvent SelectedFolderChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnBeforeLabelEdit(ByVal e As LabelEditEventArgs)
            ' Rename is refused for items outside the file system and for drives, besides when
            ' AllowRename is off.
            MyBase.OnBeforeLabelEdit(e)
            Dim riga As ExpListItem = CType(MyBase.Items(e.Item), ExpListItem)
            If Not mAllowRename OrElse Not riga.CShItem.IsFileSystem OrElse riga.CShItem.IsDrive Then e.CancelEdit = True
        End Sub

        Protected Overrides Sub OnAfterLabelEdit(ByVal e As LabelEditEventArgs)
            MyBase.OnAfterLabelEdit(e)
            ' A Nothing label means the edit was cancelled or left unchanged; an empty label is
            ' refused too.
            If e.CancelEdit OrElse String.IsNullOrEmpty(e.Label) Then Return
            Dim riga As ExpListItem = CType(MyBase.Items(e.Item), ExpListItem)
            Dim vecchio As String = riga.CShItem.Path
            ' The new name stays in the same parent folder: C:\dati\a.txt with label b.txt becomes
            ' C:\dati\b.txt.
            Dim nuovo As String = Path.Combine(Path.GetDirectoryName(vecchio), e.Label)
            Try
                If riga.CShItem.IsFolder Then
                    Directory.Move(vecchio, nuovo)
                Else
                    File.Move(vecchio, nuovo)
                End If
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is ArgumentException
                ' When the move fails, for example on a name already taken or a name with invalid
                ' characters, cancelling keeps the old label on the row.
                e.CancelEdit = True
                MessageBox.Show(ex.Message, vecchio, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End Try
            ' The row is rebuilt after the edit ends, so it carries the renamed item.
            e.CancelEdit = True
            ' The reload is posted rather than run here, so the ListView finishes ending the edit
            ' before its rows are cleared.
            BeginInvokeSeServe(AddressOf RefreshList)
        End Sub

        ''' <summary>
        ''' BeginInvoke needs a window handle, so without one the action runs at once on the calling
        ''' thread.
        ''' </summary>
        Private Sub BeginInvokeSeServe(ByVal azione As MethodInvoker)
            If IsHandleCreated Then
                BeginInvoke(azione)
            Else
                azione()
            End If
        End Sub

        ''' <summary>
        ''' Crea "Nuova cartella" (o "Nuova cartella (2)"...) nella cartella corrente e ne apre la
        ''' rinomina.
        ''' </summary>
        Public Sub CreateNewFolder()
            ' Nothing is done without a current file-system folder or when new folders are not
            ' allowed.
            If Not mAllowNewFolders OrElse mCartella Is Nothing OrElse Not mCartella.IsFileSystem Then Return
            Dim nome As String = Path.Combine(mCartella.Path, "Nuova cartella")
            Dim n As Integer = 2
            ' Existing files count as well, since a file with the same name would block the new
            ' folder; with "Nuova cartella" and "Nuova cartella (2)" taken, the name chosen is
            ' "Nuova cartella (3)".
            Do While Directory.Exists(nome) OrElse File.Exists(nome)
                nome = Path.Combine(mCartella.Path, "Nuova cartella (" & n & ")")
                n += 1
            Loop
            Try
                Directory.CreateDirectory(nome)
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                MessageBox.Show(ex.Message, mCartella.Path, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End Try
            RefreshList()
            ' After the reload the new row is found by comparing its path with the name that was
            ' created, and is then selected, scrolled into view and opened for renaming.
            For Each riga As ListViewItem In MyBase.Items
                Dim r As ExpListItem = CType(riga, ExpListItem)
                If r.CShItem.Path = nome Then
                    RaiseEvent NewFolder(Me, New ExpListItemEventArgs(r))
                    r.Selected = True
                    r.EnsureVisible()
                    ' BeginEdit needs a window handle, so on a control not yet shown the folder is
                    ' created without starting the rename.
                    If mAllowRename AndAlso IsHandleCreated Then r.BeginEdit()
                    Exit For
                End If
            Next
        End Sub

#End Region

#Region " Menu e icone "

        ''' <summary>
        ''' "Apri" calls OnItemActivate directly, so it behaves like a double click, including the
        ''' events and open flags.
        ''' </summary>
        Private Sub creaMenu()
            Dim apriVoce As New ToolStripMenuItem("Apri")
            AddHandler apriVoce.Click, Sub() OnItemActivate(EventArgs.Empty)
            Dim aggiorna As New ToolStripMenuItem("Aggiorna")
            AddHandler aggiorna.Click, Sub() RefreshList()
            Dim nuova As New ToolStripMenuItem("Nuova cartella")
            AddHandler nuova.Click, Sub() CreateNewFolder()
            Dim visualizza As New ToolStripMenuItem("Visualizza")
            For Each v As ExpListView In New ExpListView() {ExpListView.LargeIcon, ExpListView.SmallIcon, ExpListView.List, ExpListView.Details, ExpListView.Tile}
                ' Each view item's lambda keeps its own copy of the style to set when clicked.
                Dim stile As ExpListView = v
                ' Menu captions are the enum names as written in ExpListView.
                Dim voce As New ToolStripMenuItem(v.ToString())
                AddHandler voce.Click, Sub() ViewStyle = stile
                visualizza.DropDownItems.Add(voce)
            Next
            mDefaultContextMenu.Items.AddRange(New ToolStripItem() {apriVoce, aggiorna, nuova, New ToolStripSeparator(), visualizza})
            ' Enabled states are computed each time the menu opens, so they follow the current
            ' selection and folder.
            AddHandler mDefaultContextMenu.Opening, Sub()
                                                        apriVoce.Enabled = mSelectedItems.Count > 0
                                                        nuova.Enabled = mAllowNewFolders AndAlso mCartella IsNot Nothing AndAlso mCartella.IsFileSystem
                                                    End Sub
        End Sub

        ''' <summary>
        ''' Indice in CreaIcone dell'immagine di una voce.
        ''' </summary>
        Friend Shared Function IndiceIcona(ByVal c As CShItem) As Integer
            ' The desktop and My Computer are checked first, then drives before folders, so a
            ' drive gets 2 even if it also reports IsFolder.
            If c.Equals(CShItem.GetDeskTop()) OrElse c.Equals(CShItem.GetMyComputer()) Then Return 3
            If c.IsDrive Then Return 2
            If c.IsFolder Then Return 0
            Return 1
        End Function

        ''' <summary>
        ''' Icone disegnate al volo: 0 cartella, 1 file, 2 unità, 3 computer.
        ''' </summary>
        Friend Shared Function CreaIcone(ByVal dimensione As Size) As ImageList
            ' The drawing indexes must match those returned by IndiceIcona; every shape is scaled
            ' from the size, so one routine serves both the 16 and the 32 pixel lists.
            Dim il As New ImageList With {.ImageSize = dimensione, .ColorDepth = ColorDepth.Depth32Bit}
            Dim w As Integer = dimensione.Width
            Dim h As Integer = dimensione.Height
            For i As Integer = 0 To 3
                Dim bmp As New Bitmap(w, h)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(Color.Transparent)
                    Select Case i
                        Case 0
                            ' At 16×16 the folder's tab is 8×3 pixels at (1,3) and its body 14×9
                            ' at (1,5).
                            g.FillRectangle(Brushes.Goldenrod, 1, h \ 5, w \ 2, h \ 5)
                            g.FillRectangle(Brushes.Gold, 1, h \ 3, w - 2, h - h \ 3 - 2)
                            g.DrawRectangle(Pens.DarkGoldenrod, 1, h \ 3, w - 3, h - h \ 3 - 3)
                        Case 1
                            g.FillRectangle(Brushes.White, w \ 5, 1, w - 2 * (w \ 5), h - 2)
                            g.DrawRectangle(Pens.Gray, w \ 5, 1, w - 2 * (w \ 5) - 1, h - 3)
                            ' The text lines of the file icon fall at y = 4, 6, 8, 10, 12 at size
                            ' 16 and at y = 8, 13, 18, 23, 28 at size 32; the Max keeps the step
                            ' at least 2.
                            For y As Integer = h \ 4 To h - 4 Step Math.Max(2, h \ 6)
                                g.DrawLine(Pens.SteelBlue, w \ 5 + 2, y, w - w \ 5 - 3, y)
                            Next
                        Case 2
                            g.FillRectangle(Brushes.Silver, 1, h \ 3, w - 2, h \ 3)
                            g.DrawRectangle(Pens.DimGray, 1, h \ 3, w - 3, h \ 3)
                            g.FillRectangle(Brushes.LimeGreen, w - w \ 4 - 2, h \ 2 - 1, w \ 6 + 1, 2)
                        Case 3
                            g.FillRectangle(Brushes.SteelBlue, 2, 1, w - 4, h * 2 \ 3)
                            g.FillRectangle(Brushes.LightSkyBlue, 4, 3, w - 8, h * 2 \ 3 - 4)
                            g.FillRectangle(Brushes.DimGray, w \ 4, h - h \ 4, w \ 2, h \ 6)
                    End Select
                End Using
                il.Images.Add(bmp)
            Next
            Return il
        End Function

        ''' <summary>
        ''' The two menus are created by this control and not added to its Controls, so they are
        ''' disposed here, only on an explicit Dispose.
        ''' </summary>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                mCheckBoxMenu.Dispose()
                mDefaultContextMenu.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

#End Region

    End Class

End Namespace
