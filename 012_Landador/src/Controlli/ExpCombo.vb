Imports System.ComponentModel

Namespace Controlli

    ''' <summary>
    ''' Voce di un ExpCombo: una cartella, il suo livello di rientro e la voce della cartella padre.
    ''' </summary>
    Public Class ExpComboItem

        Private mCShItem As CShItem
        Private mParent As ExpComboItem
        Private mLevel As Integer

        Public Sub New()
        End Sub

        Public Sub New(ByVal item As CShItem, ByVal parent As ExpComboItem, ByVal level As Integer)
            mCShItem = item
            mParent = parent
            mLevel = level
        End Sub

        Public ReadOnly Property CShItem() As CShItem
            Get
                Return mCShItem
            End Get
        End Property

        ''' <summary>
        ''' Voce della cartella che contiene questa (Nothing per la radice).
        ''' </summary>
        Public ReadOnly Property Parent() As ExpComboItem
            Get
                Return mParent
            End Get
        End Property

        Public ReadOnly Property Level() As Integer
            Get
                Return mLevel
            End Get
        End Property

        Public Overrides Function ToString() As String
            If mCShItem Is Nothing Then Return String.Empty
            Return mCShItem.DisplayName
        End Function
    End Class

    ''' <summary>
    ''' Combo delle cartelle in stile barra degli indirizzi: la radice (RootDirectory), le sue
    ''' sottocartelle e il ramo fino alla cartella selezionata, rientrati di Offset pixel per livello.
    ''' Con lo stile CurrentFolder mostra solo il ramo.
    ''' </summary>
    Public Class ExpCombo
        Inherits ComboBox

#Region " Campi "

        Private mRootDirectory As ExpTree.StartDir = ExpTree.StartDir.Desktop
        Private mStartUpDirectory As ExpTree.StartDir = ExpTree.StartDir.Desktop
        Private mDisplayPath As Boolean
        Private mStyle As ExpComboStyle = ExpComboStyle.CurrentFolder
        Private mOffset As Integer = 10
        Private mShowHiddenFolders As Boolean = True
        Private mRadice As ExpComboItem
        Private mOrdina As Boolean = True
        ''' <summary>
        ''' Una sola ExpComboItem per cartella, così la cronologia di ExpBrowser resta valida
        ''' quando l'elenco viene ricostruito.
        ''' </summary>
        Private ReadOnly mVoci As New Dictionary(Of CShItem, ExpComboItem)
        Private ReadOnly mIcone As ImageList = ExpList.CreaIcone(New Size(16, 16))

#End Region

#Region " Costruttore "

        Public Sub New()
            DrawMode = DrawMode.OwnerDrawFixed
            DropDownStyle = ComboBoxStyle.DropDownList
            ItemHeight = 18
            MaxDropDownItems = 14
        End Sub

#End Region

#Region " Proprietà "

        <DefaultValue(GetType(ExpTree.StartDir), "Desktop")>
        Public Property RootDirectory() As ExpTree.StartDir
            Get
                Return mRootDirectory
            End Get
            Set(ByVal value As ExpTree.StartDir)
                mRootDirectory = value
                BuildCombo(ExpTree.Voce(value), mOrdina)
            End Set
        End Property

        ''' <summary>
        ''' Cartella selezionata all'avvio.
        ''' </summary>
        <DefaultValue(GetType(ExpTree.StartDir), "Desktop")>
        Public Property StartUpDirectory() As ExpTree.StartDir
            Get
                Return mStartUpDirectory
            End Get
            Set(ByVal value As ExpTree.StartDir)
                mStartUpDirectory = value
                SelectFolder(value)
            End Set
        End Property

        ''' <summary>
        ''' Mostra il percorso completo nella casella invece del nome.
        ''' </summary>
        <DefaultValue(False)>
        Public Property DisplayPath() As Boolean
            Get
                Return mDisplayPath
            End Get
            Set(ByVal value As Boolean)
                mDisplayPath = value
                Invalidate()
            End Set
        End Property

        <DefaultValue(GetType(ExpComboStyle), "CurrentFolder")>
        Public Property Style() As ExpComboStyle
            Get
                Return mStyle
            End Get
            Set(ByVal value As ExpComboStyle)
                mStyle = value
                If SelectedItem IsNot Nothing Then SelectFolder(SelectedItem.CShItem)
            End Set
        End Property

        ''' <summary>
        ''' Rientro in pixel per livello.
        ''' </summary>
        <DefaultValue(10)>
        Public Property Offset() As Integer
            Get
                Return mOffset
            End Get
            Set(ByVal value As Integer)
                mOffset = Math.Max(0, value)
                Invalidate()
            End Set
        End Property

        <DefaultValue(True)>
        Public Property ShowHiddenFolders() As Boolean
            Get
                Return mShowHiddenFolders
            End Get
            Set(ByVal value As Boolean)
                mShowHiddenFolders = value
                If SelectedItem IsNot Nothing Then SelectFolder(SelectedItem.CShItem)
            End Set
        End Property

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Shadows Property SelectedItem() As ExpComboItem
            Get
                Return TryCast(MyBase.SelectedItem, ExpComboItem)
            End Get
            Set(ByVal value As ExpComboItem)
                If value IsNot Nothing AndAlso Items.Contains(value) Then MyBase.SelectedItem = value
            End Set
        End Property

#End Region

#Region " Costruzione e selezione "

        Public Function BuildCombo(ByVal rootItem As CShItem) As Boolean
            Return BuildCombo(rootItem, True)
        End Function

        ''' <summary>
        ''' Ricostruisce l'elenco a partire da rootItem e seleziona la radice.
        ''' </summary>
        Public Function BuildCombo(ByVal rootItem As CShItem, ByVal sort As Boolean) As Boolean
            If rootItem Is Nothing Then Return False
            mOrdina = sort
            mVoci.Clear()
            mRadice = voce(rootItem, Nothing, 0)
            riempi(mRadice)
            MyBase.SelectedItem = mRadice
            Return True
        End Function

        Public Function SelectFolder(ByVal startDir As ExpTree.StartDir) As Boolean
            Return SelectFolder(ExpTree.Voce(startDir))
        End Function

        Public Function SelectFolder(ByVal path As String) As Boolean
            Return SelectFolder(CShItem.FromPath(path))
        End Function

        ''' <summary>
        ''' Seleziona la cartella, aprendo nell'elenco il ramo che la contiene. False se non è una
        ''' cartella sotto la radice.
        ''' </summary>
        Public Function SelectFolder(ByVal item As CShItem) As Boolean
            If item Is Nothing OrElse Not item.IsFolder Then Return False
            If mRadice Is Nothing Then BuildCombo(ExpTree.Voce(mRootDirectory), mOrdina)
            ' Branch from the folder up to the root.
            Dim ramo As New List(Of CShItem)
            Dim c As CShItem = item
            Do While c IsNot Nothing AndAlso Not c.Equals(mRadice.CShItem)
                ramo.Insert(0, c)
                c = c.Parent
            Loop
            If c Is Nothing Then Return False
            Dim padre As ExpComboItem = mRadice
            Dim catena As New List(Of ExpComboItem)
            For i As Integer = 0 To ramo.Count - 1
                padre = voce(ramo(i), padre, i + 1)
                catena.Add(padre)
            Next
            riempi(padre, catena)
            MyBase.SelectedItem = padre
            Return True
        End Function

        Private Function voce(ByVal item As CShItem, ByVal padre As ExpComboItem, ByVal livello As Integer) As ExpComboItem
            Dim v As ExpComboItem = Nothing
            If Not mVoci.TryGetValue(item, v) Then
                v = New ExpComboItem(item, padre, livello)
                mVoci.Add(item, v)
            End If
            Return v
        End Function

        ''' <summary>
        ''' Riempie l'elenco: radice, sue sottocartelle e, sotto quella del ramo, il resto del ramo.
        ''' </summary>
        Private Sub riempi(ByVal selezionata As ExpComboItem, Optional ByVal catena As List(Of ExpComboItem) = Nothing)
            If catena Is Nothing Then catena = New List(Of ExpComboItem)
            BeginUpdate()
            Try
                Items.Clear()
                Items.Add(mRadice)
                If mStyle = ExpComboStyle.CurrentFolder Then
                    For Each v As ExpComboItem In catena
                        Items.Add(v)
                    Next
                Else
                    Dim figli As List(Of CShItem) = mRadice.CShItem.GetDirectories(mShowHiddenFolders)
                    If mOrdina Then figli.Sort(AddressOf CShItem.Compare)
                    For Each f As CShItem In figli
                        Dim v As ExpComboItem = voce(f, mRadice, 1)
                        Items.Add(v)
                        If catena.Count > 0 AndAlso catena(0) Is v Then
                            For i As Integer = 1 To catena.Count - 1
                                Items.Add(catena(i))
                            Next
                        End If
                    Next
                    ' A branch whose first folder is hidden by the filter is still shown.
                    If catena.Count > 0 AndAlso Not Items.Contains(catena(0)) Then
                        For Each v As ExpComboItem In catena
                            Items.Add(v)
                        Next
                    End If
                End If
            Finally
                EndUpdate()
            End Try
        End Sub

        Protected Overrides Sub OnSelectionChangeCommitted(ByVal e As EventArgs)
            ' Picking another folder from the list collapses the old branch.
            Dim v As ExpComboItem = SelectedItem
            If v IsNot Nothing AndAlso v IsNot mRadice Then SelectFolder(v.CShItem)
            MyBase.OnSelectionChangeCommitted(e)
        End Sub

#End Region

#Region " Disegno "

        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index < 0 OrElse e.Index >= Items.Count Then Return
            Dim v As ExpComboItem = TryCast(Items(e.Index), ExpComboItem)
            If v Is Nothing OrElse v.CShItem Is Nothing Then Return
            ' The edit area shows the item without indentation.
            Dim rientro As Integer = If((e.State And DrawItemState.ComboBoxEdit) = DrawItemState.ComboBoxEdit, 0, v.Level * mOffset)
            Dim img As Image = mIcone.Images(ExpList.IndiceIcona(v.CShItem))
            e.Graphics.DrawImage(img, e.Bounds.X + rientro + 1, e.Bounds.Y + (e.Bounds.Height - 16) \ 2, 16, 16)
            Dim testo As String = If(mDisplayPath AndAlso (e.State And DrawItemState.ComboBoxEdit) = DrawItemState.ComboBoxEdit AndAlso v.CShItem.IsFileSystem, v.CShItem.Path, v.CShItem.DisplayName)
            Dim r As New Rectangle(e.Bounds.X + rientro + 20, e.Bounds.Y, Math.Max(0, e.Bounds.Width - rientro - 20), e.Bounds.Height)
            TextRenderer.DrawText(e.Graphics, testo, Font, r, e.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix)
            e.DrawFocusRectangle()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then mIcone.Dispose()
            MyBase.Dispose(disposing)
        End Sub

#End Region

    End Class

End Namespace
