' Holds the download state of a project: its name, author, dates and version, plus for each file a
' hash of a string given for it and the time that hash last changed. DownloadState derives from
' UserSettingsBase and creates the file collection in both constructors. FileStateCollection keys
' the entries by file name in a one-based VB Collection and exposes them zero-based.
' FileState.Update marks a file as changed only when the hash of the given string differs from the
' stored one.
Imports System.IO
Imports Landador.Configurazione

Public Class DownloadState
    Inherits UserSettingsBase
    Private mStatoFiles As FileStateCollection
    Private mNomeProgetto As String = String.Empty
    Private mAutoreProgetto As String = String.Empty
    Private mDataCreazione As DateTime
    Private mDataUltimaModifica As DateTime
    Private mVersione As String = String.Empty

    Public Property NomeProgetto() As String
        Get
            Return mNomeProgetto
        End Get
        Set(ByVal value As String)
            mNomeProgetto = value
        End Set
    End Property
    Public Property AutoreProgetto() As String
        Get
            Return mAutoreProgetto
        End Get
        Set(ByVal value As String)
            mAutoreProgetto = value
        End Set
    End Property
    Public Property DataCreazione() As DateTime
        Get
            Return mDataCreazione
        End Get
        Set(ByVal value As DateTime)
            mDataCreazione = value
        End Set
    End Property
    Public Property DataUltimaModifica() As DateTime
        Get
            Return mDataUltimaModifica
        End Get
        Set(ByVal value As DateTime)
            mDataUltimaModifica = value
        End Set
    End Property
    Public Property Versione() As String
        Get
            Return mVersione
        End Get
        Set(ByVal value As String)
            mVersione = value
        End Set
    End Property


    Public ReadOnly Property StatoFiles() As FileStateCollection
        Get
            Return mStatoFiles
        End Get
    End Property

    Public Sub New()
        ' Both constructors call Init, so StatoFiles is never Nothing after construction.
        Init()
    End Sub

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
    Private mCode As Integer
    Private mData As DateTime

    Public Property NomeFile() As String
        Get
            Return mNomeFile
        End Get
        Set(ByVal value As String)
            mNomeFile = value
        End Set
    End Property
    Public Property Code() As Integer
        Get
            Return mCode
        End Get
        Set(ByVal value As Integer)
            mCode = value
        End Set
    End Property
    Public Property Data() As DateTime
        Get
            Return mData
        End Get
        Set(ByVal value As DateTime)
            mData = value
        End Set
    End Property

    Public Sub New()
    End Sub

    Public Sub New(ByVal nomeFile As String, ByVal code As Integer, ByVal data As Date)
        Me.NomeFile = nomeFile
        Me.Code = code
        Me.Data = data
    End Sub

    Public Sub Update(ByVal file As String)
        ' Compares the hash of the given string with the stored Code. Equal hashes leave Data
        ' untouched, so Data records the last time the hash changed. An entry created by the
        ' collection's indexer starts with Code -1, so its first Update normally stores the hash
        ' and the current time.
        If file.GetHashCode = Me.Code Then Return
        Me.Code = file.GetHashCode
        Me.Data = Now
    End Sub

End Class

Public Class FileStateCollection
    Implements System.Collections.ICollection
    Public coll As Collection = New Collection

    Public Sub Clear()
        ' The upper bound is evaluated only once, so removing item 1 Count times empties the
        ' collection.
        For i As Integer = 0 To Me.coll.Count - 1
            Me.coll.Remove(1)
        Next
    End Sub

    Public Sub Add(ByVal value As FileState)
        ' The file name is the Collection key, so adding a second entry with the same name throws
        ' an ArgumentException. VB Collection keys also ignore case.
        Me.coll.Add(value, value.NomeFile)
    End Sub

    Public Sub Remove(ByVal key As String)
        Me.coll.Remove(key)
    End Sub

    Public Sub Remove(ByVal index As Integer)
        ' The VB Collection is one-based, so index 0 here refers to item 1.
        Me.coll.Remove(index + 1)
    End Sub

    Default Public ReadOnly Property Item(ByVal key As String) As FileState
        Get
            ' A name that is not in the collection makes the lookup throw. The Catch then adds a
            ' new entry with Code -1 and the current time, so reading an unknown name adds it.
            Try
                Return DirectCast(coll(key), FileState)
            Catch ex As Exception
                Dim fs As New FileState(key, -1, Now)
                Me.Add(fs)
                Return fs
            End Try
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal index As Integer) As FileState
        Get
            Return DirectCast(coll(index + 1), FileState)
        End Get
    End Property

    Public Sub CopyTo(ByVal array As System.Array, ByVal index As Integer) Implements System.Collections.ICollection.CopyTo
    End Sub

    Public ReadOnly Property Count() As Integer Implements System.Collections.ICollection.Count
        Get
            Return Me.coll.Count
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
        Return coll.GetEnumerator()
    End Function

End Class
