Imports System.ComponentModel
Imports C1.Win.C1FlexGrid

Namespace ZNET.HTML
''' <summary>
''' Classe usata per contenere i parametri necessari alla gestione dell'dispositivo ZNet
''' </summary>
Public Class DatiZNET
    Inherits Landador.Configurazione.UserSettingsBase

    ''' <summary>
    ''' The device connection settings. Instances are created and loaded only through the typed
    ''' Restore overloads below, which call the generic Restore of UserSettingsBase.
    ''' </summary>
    Private mIndirizzoTWS As String
    Private mNomeUtente As String
    Private mPassword As String
    Private mModelloOS As ModelloSO
    ''' <summary>
    ''' Starts as an empty collection, so Moduli is not Nothing on a new instance. The setter still
    ''' accepts any value, Nothing included.
    ''' </summary>
    Private mModuli As New ModuliZNETCollection

    ''' <summary>
    ''' These overloads wrap the generic base Restore so callers get a DatiZNET without a cast.
    ''' </summary>
    Public Overloads Shared Function Restore(ByVal file As String) As DatiZNET
        Return Landador.Configurazione.UserSettingsBase.Restore(Of DatiZNET)(file)
    End Function

    Public Overloads Shared Function Restore(ByVal stream As System.IO.Stream) As DatiZNET
        Return Landador.Configurazione.UserSettingsBase.Restore(Of DatiZNET)(stream)
    End Function

    Public Overloads Shared Function Restore() As DatiZNET
        Return Landador.Configurazione.UserSettingsBase.Restore(Of DatiZNET)()
    End Function

    ''' <summary>
    ''' Password per la connessione al dispositivo
    ''' </summary>
    Public Property Password() As String
        Get
            Return mPassword
        End Get
        Set(ByVal Value As String)
            mPassword = Value
        End Set
    End Property

    ''' <summary>
    ''' Nome utente per la connessione al dispositivo
    ''' </summary>
    Public Property NomeUtente() As String
        Get
            Return mNomeUtente
        End Get
        Set(ByVal Value As String)
            mNomeUtente = Value
        End Set
    End Property

    ''' <summary>
    ''' Indirizzo della macchina virtuale Java che espone i dati ricevuti dal dispositivo
    ''' </summary>
    Public Property IndirizzoTWS() As String
        Get
            Return mIndirizzoTWS
        End Get
        Set(ByVal Value As String)
            mIndirizzoTWS = Value
        End Set
    End Property

    Public Property ModelloOS() As ModelloSO
        Get
            Return mModelloOS
        End Get
        Set(ByVal value As ModelloSO)
            mModelloOS = value
        End Set
    End Property

    Public Property Moduli() As ModuliZNETCollection
        Get
            Return mModuli
        End Get
        Set(ByVal value As ModuliZNETCollection)
            mModuli = value
        End Set
    End Property
End Class

''' <summary>
''' A typed list over CollectionBase. Duplicates are allowed. Adding or setting Nothing throws
''' ArgumentNullException from the base validation.
''' </summary>
<Serializable()> _
Public Class VariabiliZNETCollection
    Inherits System.Collections.CollectionBase

    ' Initializes a new empty instance of the VariabiliZNETCollection class.
    Public Sub New()
        MyBase.New()
    End Sub

    ' Initializes a new instance of the VariabiliZNETCollection class, containing elements
    ' copied from another collection.
    Public Sub New(ByVal value As VariabiliZNETCollection)
        MyBase.New()
        ' This is a shallow copy: both collections hold the same VariabileZNET instances. Passing
        ' Nothing throws NullReferenceException inside AddRange.
        Me.AddRange(value)
    End Sub

    ' Initializes a new instance of the VariabiliZNETCollection class, containing elements
    ' copied from an array.
    Public Sub New(ByVal value As VariabileZNET())
        MyBase.New()
        Me.AddRange(value)
    End Sub

    ' Represents the entry at the specified index of the collection.
    Public Default Property Item(ByVal index As Integer) As VariabileZNET
        Get
            ' The appropriate item is retrieved from the List object and
            ' explicitly cast to the VariabileZNET type, then returned to the
            ' caller.
            Return CType(List.Item(index), VariabileZNET)
        End Get
        Set(ByVal value As VariabileZNET)
            ' An index outside 0 to Count - 1 throws ArgumentOutOfRangeException, because
            ' CollectionBase does not grow the list on assignment.
            List.Item(index) = value
        End Set
    End Property

    ' Adds an instance of type VariabileZNET to the end of this collection.
    Public Function Add(ByVal value As VariabileZNET) As Integer
        ' The Add method of the List object is called to add the object to the
        ' end of the collection.
        Return (List.Add(value))
    End Function

    ' Adds the elements of an array to the end of this collection.
    Public Sub AddRange(ByVal value() As VariabileZNET)
        ' This time, rather than calling the List object's AddRange method,
        ' we'll loop through the incoming array of VariabileZNET objects, and
        ' add them to our collection one by one.
        Dim i As Integer
        ' Items are added one at a time, so each one passes the same validation as Add. A Nothing
        ' element stops the loop, and the earlier items stay added.
        For i = 0 To value.Length - 1
            Add(value(i))
        Next i
    End Sub

    ' Adds the contents of another VariabiliZNETCollection to the end of this one.
    Public Sub AddRange(ByVal value As VariabiliZNETCollection)
        Dim i As Integer
        ' The For bound is read once, so passing this same collection doubles it instead of
        ' looping forever. For example, 3 items become 6.
        For i = 0 To value.Count - 1
            Add(value.Item(i))
        Next i
    End Sub

    ' Gets a value indicating whether this collection contains the specified
    ' VariabileZNET object.
    Public Function Contains(ByVal value As VariabileZNET) As Boolean
        ' VariabileZNET does not override Equals, so Contains, IndexOf and Remove match by
        ' reference, not by field values. Remove drops only the first occurrence.
        Return (List.Contains(value))
    End Function

    ' Copies the collection or a portion of it to an array.
    Public Sub CopyTo(ByVal array() As VariabileZNET, ByVal index As Integer)
        List.CopyTo(array, index)
    End Sub

    ' Returns the index of a specified VariabileZNET object in the collection.
    Public Function IndexOf(ByVal value As VariabileZNET) As Integer
        ' If value is not in the collection, this will return -1.
        Return (List.IndexOf(value))
    End Function

    ' Inserts an instance of type VariabileZNET into this collection at
    ' the specified index.
    Public Sub Insert(ByVal index As Integer, ByVal value As VariabileZNET)
        List.Insert(index, value)
    End Sub

    ' Returns an enumerator that can iterate through the collection.
    Public Overloads Function GetEnumerator() As VariableEnumerator
        ' For Each picks this typed enumerator, so the loop variable is a VariabileZNET without a
        ' cast.
        Return New VariableEnumerator(Me)
    End Function

    ' Removes a specific instance of type VariabileZNET from this collection.
    Public Sub Remove(ByVal value As VariabileZNET)
        ' The Remove method of the List object is called to remove the object
        ' from the collection.
        List.Remove(value)
    End Sub

    ' Special class to iterate items in the list.
    Public Class VariableEnumerator
        Implements System.Collections.IEnumerator
        Private baseEnumerator As System.Collections.IEnumerator
        Private temp As System.Collections.IEnumerable

        Public Sub New(ByVal mappings As VariabiliZNETCollection)
            Me.temp = mappings
            ' This wraps the CollectionBase enumerator. Adding or removing items during
            ' enumeration makes the next MoveNext throw InvalidOperationException.
            baseEnumerator = temp.GetEnumerator
        End Sub

        Public ReadOnly Property Current() As VariabileZNET
            Get
                Return CType(baseEnumerator.Current, VariabileZNET)
            End Get
        End Property

        Private ReadOnly Property IEnumerator_Current() As Object Implements IEnumerator.Current
            Get
                Return baseEnumerator.Current
            End Get
        End Property

        Public Function MoveNext() As Boolean
            Return baseEnumerator.MoveNext
        End Function

        Public Function IEnumerator_MoveNext() As Boolean Implements IEnumerator.MoveNext
            Return baseEnumerator.MoveNext()
        End Function

        Public Sub Reset()
            baseEnumerator.Reset()
        End Sub

        Public Sub IEnumerator_Reset() Implements IEnumerator.Reset
            baseEnumerator.Reset()
        End Sub
    End Class
End Class

Public Class VariabileZNET
    ''' <summary>
    ''' The text fields start as "" rather than Nothing, so reading them on a new instance never
    ''' yields Nothing.
    ''' </summary>
    Private mVarName As String = ""
    Private mVarAddress As String = ""
    Private mDescrizione As String = ""
    Private mVarType As String = ""
    ''' <summary>
    ''' Bit is -1 until a value is assigned.
    ''' </summary>
    Private mBit As Integer = -1
    Private mIsTrend As Boolean = False


    Public Property IsTrend() As Boolean
        Get
            Return mIsTrend
        End Get
        Set(ByVal value As Boolean)
            mIsTrend = value
        End Set
    End Property

    Public Property Bit() As Integer
        Get
            Return mBit
        End Get
        Set(ByVal Value As Integer)
            mBit = Value
        End Set
    End Property

    Public Property VarType() As String
        Get
            Return mVarType
        End Get
        Set(ByVal value As String)
            mVarType = value
        End Set
    End Property

    Public Property VarAddress() As String
        Get
            Return mVarAddress
        End Get
        Set(ByVal Value As String)
            mVarAddress = Value
        End Set
    End Property

    Public Property Descrizione() As String
        Get
            Return mDescrizione
        End Get
        Set(ByVal Value As String)
            mDescrizione = Value
        End Set
    End Property

    Public Property VarName() As String
        Get
            Return mVarName
        End Get
        Set(ByVal Value As String)
            mVarName = Value
        End Set
    End Property

End Class

''' <summary>
''' This works the same as VariabiliZNETCollection, but holds Modulo items. Nothing is rejected,
''' duplicates are kept, and equality is by reference.
''' </summary>
<Serializable()> _
Public Class ModuliZNETCollection
    Inherits System.Collections.CollectionBase

    ' Initializes a new empty instance of the ModuliZNETCollection class.
    Public Sub New()
        MyBase.New()
    End Sub

    ' Initializes a new instance of the ModuliZNETCollection class, containing elements
    ' copied from another collection.
    Public Sub New(ByVal value As ModuliZNETCollection)
        MyBase.New()
        ' This is a shallow copy: both collections share the same Modulo instances, and so the
        ' same Variabili lists.
        Me.AddRange(value)
    End Sub

    ' Initializes a new instance of the ModuliZNETCollection class, containing elements
    ' copied from an array.
    Public Sub New(ByVal value As Modulo())
        MyBase.New()
        Me.AddRange(value)
    End Sub

    ' Represents the entry at the specified index of the collection.
    Public Default Property Item(ByVal index As Integer) As Modulo
        Get
            ' The appropriate item is retrieved from the List object and
            ' explicitly cast to the Modulo type, then returned to the
            ' caller.
            Return CType(List.Item(index), Modulo)
        End Get
        Set(ByVal value As Modulo)
            List.Item(index) = value
        End Set
    End Property

    ' Adds an instance of type Modulo to the end of this collection.
    Public Function Add(ByVal value As Modulo) As Integer
        ' The Add method of the List object is called to add the object to the
        ' end of the collection.
        Return (List.Add(value))
    End Function

    ' Adds the elements of an array to the end of this collection.
    Public Sub AddRange(ByVal value() As Modulo)
        ' This time, rather than calling the List object's AddRange method,
        ' we'll loop through the incoming array of Modulo objects, and
        ' add them to our collection one by one.
        Dim i As Integer
        For i = 0 To value.Length - 1
            Add(value(i))
        Next i
    End Sub

    ' Adds the contents of another ModuliZNETCollection to the end of this one.
    Public Sub AddRange(ByVal value As ModuliZNETCollection)
        Dim i As Integer
        ' The bound is read once, so AddRange(Me) doubles the list. For example, 2 modules become
        ' 4.
        For i = 0 To value.Count - 1
            Add(value.Item(i))
        Next i
    End Sub

    ' Gets a value indicating whether this collection contains the specified
    ' Modulo object.
    Public Function Contains(ByVal value As Modulo) As Boolean
        Return (List.Contains(value))
    End Function

    ' Copies the collection or a portion of it to an array.
    Public Sub CopyTo(ByVal array() As Modulo, ByVal index As Integer)
        List.CopyTo(array, index)
    End Sub

    ' Returns the index of a specified Modulo object in the collection.
    Public Function IndexOf(ByVal value As Modulo) As Integer
        ' If value is not in the collection, this will return -1.
        Return (List.IndexOf(value))
    End Function

    ' Inserts an instance of type Modulo into this collection at
    ' the specified index.
    Public Sub Insert(ByVal index As Integer, ByVal value As Modulo)
        List.Insert(index, value)
    End Sub

    ' Returns an enumerator that can iterate through the collection.
    Public Overloads Function GetEnumerator() As VariableEnumerator
        Return New VariableEnumerator(Me)
    End Function

    ' Removes a specific instance of type Modulo from this collection.
    Public Sub Remove(ByVal value As Modulo)
        ' The Remove method of the List object is called to remove the object
        ' from the collection.
        List.Remove(value)
    End Sub

    ' Special class to iterate items in the list.
    Public Class VariableEnumerator
        Implements System.Collections.IEnumerator
        Private baseEnumerator As System.Collections.IEnumerator
        Private temp As System.Collections.IEnumerable

        Public Sub New(ByVal mappings As ModuliZNETCollection)
            Me.temp = mappings
            baseEnumerator = temp.GetEnumerator
        End Sub

        Public ReadOnly Property Current() As Modulo
            Get
                Return CType(baseEnumerator.Current, Modulo)
            End Get
        End Property

        Private ReadOnly Property IEnumerator_Current() As Object Implements IEnumerator.Current
            Get
                Return baseEnumerator.Current
            End Get
        End Property

        Public Function MoveNext() As Boolean
            Return baseEnumerator.MoveNext
        End Function

        Public Function IEnumerator_MoveNext() As Boolean Implements IEnumerator.MoveNext
            Return baseEnumerator.MoveNext()
        End Function

        Public Sub Reset()
            baseEnumerator.Reset()
        End Sub

        Public Sub IEnumerator_Reset() Implements IEnumerator.Reset
            baseEnumerator.Reset()
        End Sub
    End Class
End Class

Public Class Modulo
    ''' <summary>
    ''' Each module owns its own variable list from construction. Tipo, by contrast, starts as
    ''' Nothing.
    ''' </summary>
    Private mVariabili As New VariabiliZNETCollection
    Private mTipo As String
    Private mIndice As Integer
    Private mInverted As Boolean

    Public Property Inverted() As Boolean
        Get
            Return mInverted
        End Get
        Set(ByVal Value As Boolean)
            mInverted = Value
        End Set
    End Property

    Public Property Indice() As Integer
        Get
            Return mIndice
        End Get
        Set(ByVal Value As Integer)
            mIndice = Value
        End Set
    End Property

    Public Property Tipo() As String
        Get
            Return mTipo
        End Get
        Set(ByVal Value As String)
            mTipo = Value
        End Set
    End Property

    Public Property Variabili() As VariabiliZNETCollection
        Get
            Return mVariabili
        End Get
        Set(ByVal Value As VariabiliZNETCollection)
            mVariabili = Value
        End Set
    End Property
End Class

''' <summary>
''' Wraps another PropertyDescriptor and replaces only DisplayName and Description with strings from
''' resources. Value access and the other members pass straight through to the wrapped descriptor.
''' </summary>
Public Class GlobalizedPropertyDescriptor
    Inherits PropertyDescriptor

    ' Private member variables.
    Private basePropertyDescriptor As PropertyDescriptor
    ''' <summary>
    ''' These are filled on the first DisplayName or Description read. After that, the lookup is
    ''' skipped once both of its keys are non-empty.
    ''' </summary>
    Private localizedName As String = ""
    Private localizedDescription As String = ""

    Private _tableName As String = ""
    Private _displayName As String = ""
    Private _descTableName As String = ""
    Private _descName As String = ""

    Public Sub New(ByVal basePropertyDescriptor As PropertyDescriptor)
        MyBase.New(basePropertyDescriptor)
        Me.basePropertyDescriptor = basePropertyDescriptor
    End Sub

    Public Overrides Function CanResetValue(ByVal component As Object) As Boolean
        Return Me.basePropertyDescriptor.CanResetValue(component)
    End Function

    Public Overrides ReadOnly Property ComponentType() As System.Type
        Get
            Return Me.basePropertyDescriptor.ComponentType
        End Get
    End Property

    ' Redefine DisplayName.
    Public Overrides ReadOnly Property DisplayName() As String
        Get
            ' If this is the first call, look up the localized
            ' display name in the satellite resource dll.
            If _tableName = "" Or _displayName = "" Then
                ' For each attribute that the base description has...
                Dim attr As Attribute
                ' The match is on the exact type, so subclasses of GlobalizedPropertyAttribute are
                ' ignored. If several match, the last one wins.
                For Each attr In Me.basePropertyDescriptor.Attributes
                    ' If the attribute is a GlobalizedPropertyAttribute then extract the information.

                    If attr.GetType.Equals(GetType(GlobalizedPropertyAttribute)) Then
                        _displayName = DirectCast(attr, GlobalizedPropertyAttribute).Name
                        _tableName = DirectCast(attr, GlobalizedPropertyAttribute).Table
                    End If
                Next

                ' If perhaps the GlobalizedPropertyAttribute doesn't exist in the Attributes, then set the table and display attributes
                ' using conventions on the property and type.

                If _tableName.Length = 0 Then
                    ' The default table is the full type name. For example, a type Modulo in
                    ' namespace N gives the table "N.Modulo".
                    _tableName = basePropertyDescriptor.ComponentType.Namespace & "." & basePropertyDescriptor.ComponentType.Name
                End If

                ' Without an attribute, the resource key is the property's own display name.
                If _displayName.Length = 0 Then _displayName = basePropertyDescriptor.DisplayName

                ' If no resource set with this base name exists in the component's assembly,
                ' GetString throws MissingManifestResourceException rather than returning Nothing.
                Dim manager As New System.Resources.ResourceManager(_tableName, basePropertyDescriptor.ComponentType.Assembly)
                Dim nm As String = manager.GetString(_displayName)
                ' A missing key leaves the unlocalized display name, so DisplayName never returns
                ' Nothing because of a missing translation.
                If Not nm Is Nothing Then
                    Me.localizedName = nm
                Else
                    Me.localizedName = basePropertyDescriptor.DisplayName
                End If
            End If
            Return Me.localizedName
        End Get
    End Property

    ' Redefine Description.
    Public Overrides ReadOnly Property Description() As String
        Get
            ' If this is the first call, look up the localized
            ' description in the satellite resource dll.
            If _descTableName = "" Or _descName = "" Then
                ' For each attribute that the base description has...
                Dim attr As Attribute
                For Each attr In Me.basePropertyDescriptor.Attributes
                    ' If the attribute is a GlobalizedPropertyAttribute then extract the information.

                    If attr.GetType.Equals(GetType(GlobalizedPropertyAttribute)) Then
                        _descName = DirectCast(attr, GlobalizedPropertyAttribute).Description
                        _descTableName = DirectCast(attr, GlobalizedPropertyAttribute).Table
                    End If
                Next

                ' If perhaps the GlobalizedPropertyAttribute doesn't exist in the Attributes, then set the table and display attributes
                ' using conventions on the property and type.

                If _descTableName.Length = 0 Then
                    ' The same fallback table is used as for DisplayName, so both lookups share
                    ' one resource set when no attribute is present.
                    _descTableName = basePropertyDescriptor.ComponentType.Namespace & "." & basePropertyDescriptor.ComponentType.Name
                End If

                ' The default key is the display name plus "Description". For example, "Password"
                ' gives "PasswordDescription".
                If _descName.Length = 0 Then _descName = basePropertyDescriptor.DisplayName & "Description"

                Dim manager As New System.Resources.ResourceManager(_descTableName, basePropertyDescriptor.ComponentType.Assembly)
                Dim nm As String = manager.GetString(_descName)
                If Not nm Is Nothing Then
                    Me.localizedDescription = nm
                Else
                    ' A missing description resolves to "" rather than falling back to the
                    ' unlocalized description.
                    Me.localizedDescription = ""
                End If
            End If
            Return Me.localizedDescription
        End Get
    End Property

    ''' <summary>
    ''' Reads and writes go to the wrapped descriptor, so localization never changes stored values.
    ''' </summary>
    Public Overrides Function GetValue(ByVal component As Object) As Object
        Return Me.basePropertyDescriptor.GetValue(component)
    End Function

    Public Overrides ReadOnly Property IsReadOnly() As Boolean
        Get
            Return Me.basePropertyDescriptor.IsReadOnly
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return Me.basePropertyDescriptor.Name
        End Get
    End Property

    Public Overrides ReadOnly Property PropertyType() As System.Type
        Get
            Return Me.basePropertyDescriptor.PropertyType
        End Get
    End Property

    Public Overrides Sub ResetValue(ByVal component As Object)
        Me.basePropertyDescriptor.ResetValue(component)
    End Sub

    Public Overrides Function ShouldSerializeValue(ByVal component As Object) As Boolean
        Return Me.basePropertyDescriptor.ShouldSerializeValue(component)
    End Function

    Public Overrides Sub SetValue(ByVal component As Object, ByVal value As Object)
        Me.basePropertyDescriptor.SetValue(component, value)
    End Sub
End Class

Public Class DownloadState
    Inherits Landador.Configurazione.UserSettingsBase

    ''' <summary>
    ''' There is no setter. The collection is always the one created in Init.
    ''' </summary>
    Private mStatoFiles As FileStateCollection
    Public ReadOnly Property StatoFiles() As FileStateCollection
        Get
            Return mStatoFiles
        End Get
    End Property

    '####################################################################################
    ' Tag da analizzare per determinare lo stato di aggiornamento del file
    '####################################################################################

    Private mNomeProgetto As String
    Public Property NomeProgetto() As String
        Get
            Return mNomeProgetto
        End Get
        Set(ByVal Value As String)
            mNomeProgetto = Value
        End Set
    End Property

    Private mDataCreazione As Date
    Public Property DataCreazione() As Date
        Get
            Return mDataCreazione
        End Get
        Set(ByVal Value As Date)
            mDataCreazione = Value
        End Set
    End Property

    Public Sub New()
        Init()
    End Sub

    ''' <summary>
    ''' Init runs after the base constructor, so StatoFiles is always a new, empty collection when
    ''' construction ends.
    ''' </summary>
    Public Sub New(ByVal file As String)
        MyBase.New(file)
        Init()
    End Sub

    Private Sub Init()
        mStatoFiles = New FileStateCollection
    End Sub
End Class

Public Class FileState
    Private mNomeFile As String
    Public Property NomeFile() As String
        Get
            Return mNomeFile
        End Get
        Set(ByVal Value As String)
            mNomeFile = Value
        End Set
    End Property

    Private mData As Date
    Public Property Data() As Date
        Get
            Return mData
        End Get
        Set(ByVal Value As Date)
            mData = Value
        End Set
    End Property

    Private mCodice As Integer
    Public Property Codice() As Integer
        Get
            Return mCodice
        End Get
        Set(ByVal Value As Integer)
            mCodice = Value
        End Set
    End Property

    Public Sub New()
    End Sub

    Public Sub New(ByVal nomeFile As String, ByVal data As Date)
        mNomeFile = nomeFile
        mData = data
    End Sub

    Public Sub New(ByVal nomeFile As String, ByVal data As Date, ByVal codice As Integer)
        mNomeFile = nomeFile
        mData = data
        mCodice = codice
    End Sub

    ''' <summary>
    ''' This hashes the string passed in, not the contents of a file at that path. UpdateFromFile
    ''' reads the file.
    ''' </summary>
    Public Sub Update(ByVal file As String)
        mData = Now
        mCodice = file.GetHashCode
    End Sub

    Public Sub Update(ByVal b() As Byte)
        mData = Now
        ' The ASCII decoding turns every byte above 127 into '?', so contents that differ only in
        ' such bytes give the same code.
        mCodice = System.Text.ASCIIEncoding.ASCII.GetString(b, 0, b.Length).GetHashCode()
    End Sub

    Public Sub UpdateFromFile(ByVal file As String)
        mData = Now
        ' The whole file is read into memory. Data is set before the read, so it changes even if
        ' the read fails.
        Dim b() As Byte = My.Computer.FileSystem.ReadAllBytes(file)
        mCodice = System.Text.ASCIIEncoding.ASCII.GetString(b, 0, b.Length).GetHashCode()
    End Sub
End Class

Public Class FileStateCollection
    Implements ICollection

    ''' <summary>
    ''' Microsoft.VisualBasic.Collection is 1-based and compares keys case-insensitively. The public
    ''' index members below are 0-based.
    ''' </summary>
    Private coll As New Microsoft.VisualBasic.Collection

    Public Sub Clear()
        For index As Integer = 0 To coll.Count - 1
            ' The count shrinks on every removal, so item 1 is removed Count times to empty the
            ' collection.
            coll.Remove(1)
        Next
    End Sub

    Public Sub Add(ByVal value As FileState)
        ' The key is NomeFile. A second state with the same name, differing only in case, throws
        ' ArgumentException.
        coll.Add(value, value.NomeFile)
    End Sub

    Public Sub Remove(ByVal key As String)
        coll.Remove(key)
    End Sub

    Public Sub Remove(ByVal index As Integer)
        ' This converts the 0-based index to the Collection's 1-based index. For example,
        ' Remove(0) removes item 1.
        coll.Remove(index + 1)
    End Sub

    Default Public ReadOnly Property Item(ByVal key As String) As FileState
        Get
            Dim state As FileState

            Try
                ' A missing key is not an error here. A new state dated Now with code 0 is created
                ' and stored, so reading an unknown file adds it.
                state = coll.Item(key)

            Catch ex As Exception
                state = New FileState(key, Now)
                Add(state)
            End Try

            Return state
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal index As Integer) As FileState
        Get
            Return coll.Item(index + 1)
        End Get
    End Property

    Public Sub CopyTo(ByVal array As System.Array, ByVal index As Integer) Implements System.Collections.ICollection.CopyTo

    End Sub

    ''' <summary>
    ''' Use Exist to test for a file without the side effect of adding it, which the string indexer
    ''' has.
    ''' </summary>
    Public Function Exist(ByVal key As String) As Boolean
        Dim state As FileState
        Try
            state = coll.Item(key)

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public ReadOnly Property Count() As Integer Implements System.Collections.ICollection.Count
        Get
            Return coll.Count
        End Get
    End Property

    Public ReadOnly Property IsSynchronized() As Boolean Implements System.Collections.ICollection.IsSynchronized
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property SyncRoot() As Object Implements System.Collections.ICollection.SyncRoot
        Get
            Return Nothing
        End Get
    End Property

    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        ' This enumerates the FileState values in insertion order, not the keys.
        Return coll.GetEnumerator
    End Function
End Class
End Namespace
