' Model of the project file: ProgettoS holds the connection settings and a PaginaSCollection of
' named PaginaS pages, and both inherit UserSettingsBase, whose Save and Restore persist them.
' PaginaSCollection wraps CollectionBase's inner list with typed add, lookup and indexing members,
' and a nested typed enumerator walks it. ProgettoS creates its collection once in its constructor
' and exposes it read-only, so pages are added to that collection rather than by replacing it.
Imports Landador.Configurazione

Namespace ZNET.HTML
    ''' <summary>
    ''' Singola Pagina del progetto
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> Public Class PaginaS
        Inherits UserSettingsBase

        ''' <summary>
        ''' Starts as an empty string, so a new page's Nome is not Nothing until something sets it.
        ''' </summary>
        Private mNome As String = ""

        Public Property Nome() As String
            Get
                Return mNome
            End Get
            Set(ByVal value As String)
                mNome = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Collezione di pagine
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> Public Class PaginaSCollection
        Inherits System.Collections.CollectionBase

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Copies the page references into a new list; the PaginaS objects themselves are shared
        ''' with value, and a Nothing value throws when its Count is read.
        ''' </summary>
        Public Sub New(ByVal value As PaginaSCollection)
            Me.New()
            Me.AddRange(value)
        End Sub

        Public Sub New(ByVal value() As PaginaS)
            Me.New()
            Me.AddRange(value)
        End Sub

        ''' <summary>
        ''' Adds through Add one item at a time in array order, so the new items take consecutive
        ''' indexes after the existing ones.
        ''' </summary>
        Public Sub AddRange(ByVal value() As PaginaS)
            Dim i As Integer
            For i = 0 To value.Length - 1
                Me.Add(value(i))
            Next
        End Sub

        Public Sub AddRange(ByVal value As PaginaSCollection)
            Dim i As Integer
            For i = 0 To value.Count - 1
                Me.Add(value.Item(i))
            Next
        End Sub

        ''' <summary>
        ''' Returns the index the page was stored at, for example 0 for the first page added to an
        ''' empty collection.
        ''' </summary>
        Public Function Add(ByVal value As PaginaS) As Integer
            Return List.Add(value)
        End Function

        Public Function Contains(ByVal value As PaginaS) As Boolean
            Return List.Contains(value)
        End Function

        Public Sub CopyTo(ByVal array() As PaginaS, ByVal index As Integer)
            List.CopyTo(array, index)
        End Sub

        Public Function IndexOf(ByVal value As PaginaS) As Integer
            Return List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As PaginaS)
            List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' An index outside 0 to Count - 1 throws from the underlying list.
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) As PaginaS
            Get
                Return CType(List.Item(index), PaginaS)
            End Get
            Set(ByVal value As PaginaS)
                List.Item(index) = value
            End Set
        End Property

        ''' <summary>
        ''' For Each over a variable typed PaginaSCollection binds to this method, so the loop
        ''' variable is a PaginaS rather than Object.
        ''' </summary>
        Public Function GetEnumerator() As PaginaSEnumerator
            Return New PaginaSEnumerator(Me)
        End Function

        Public Overloads Sub Remove(ByVal value As PaginaS)
            List.Remove(value)
        End Sub

        ' Implementare IEnumerator in modo fortemente tipizzato.
        Public Class PaginaSEnumerator

            Implements System.Collections.IEnumerator

            Private baseEnumerator As System.Collections.IEnumerator
            Private temp As System.Collections.IEnumerable

            ''' <summary>
            ''' temp is typed IEnumerable so that GetEnumerator reaches CollectionBase's own
            ''' enumerator; calling the collection's typed GetEnumerator here would create another
            ''' PaginaSEnumerator and recurse without end.
            ''' </summary>
            Public Sub New(ByVal mappings As PaginaSCollection)
                Me.temp = mappings
                Me.baseEnumerator = temp.GetEnumerator()
            End Sub

            ''' <summary>
            ''' Valid only after MoveNext has returned True.
            ''' </summary>
            Public ReadOnly Property Current() As PaginaS
                Get
                    Return CType(baseEnumerator.Current, PaginaS)
                End Get
            End Property

            Private ReadOnly Property System_IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
                Get
                    Return baseEnumerator.Current
                End Get
            End Property

            ''' <summary>
            ''' The typed and interface versions of MoveNext and Reset share one base enumerator, so
            ''' mixing them moves the same position.
            ''' </summary>
            Public Function MoveNext() As Boolean
                Return baseEnumerator.MoveNext
            End Function

            Public Function IEnumerator_MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
                Return baseEnumerator.MoveNext()
            End Function

            Public Sub Reset()
                baseEnumerator.Reset()
            End Sub

            Public Sub IEnumerator_Reset() Implements System.Collections.IEnumerator.Reset
                baseEnumerator.Reset()
            End Sub

        End Class

    End Class

    ''' <summary>
    ''' File di progetto
    ''' </summary>
    ''' <remarks></remarks>
    Public Class ProgettoS
        Inherits UserSettingsBase

        ''' <summary>
        ''' Assigned only in the constructor, so Pagine returns the same collection for the life of
        ''' an instance.
        ''' </summary>
        Private mPagine As PaginaSCollection
        ''' <summary>
        ''' These string fields start as empty strings so their getters do not return Nothing before
        ''' a value is set; setting Nothing stores it as is.
        ''' </summary>
        Private mindirizzoTWS As String = ""
        Private mMenu As Boolean = False
        Private mUser As String = ""
        Private mPssw As String = ""
        Private mHome As String = ""
        Private mLocalTWS As String = ""

        Public Sub New()
            mPagine = New PaginaSCollection
        End Sub

        Public Property Home() As String
            Get
                Return mHome
            End Get
            Set(ByVal value As String)
                mHome = value
            End Set
        End Property

        Public Property Pssw() As String
            Get
                Return mPssw
            End Get
            Set(ByVal value As String)
                mPssw = value
            End Set
        End Property

        Public Property User() As String
            Get
                Return mUser
            End Get
            Set(ByVal value As String)
                mUser = value
            End Set
        End Property

        Public Property Menu() As Boolean
            Get
                Return mMenu
            End Get
            Set(ByVal value As Boolean)
                mMenu = value
            End Set
        End Property

        Public Property IndirizzoTWS() As String
            Get
                Return mindirizzoTWS
            End Get
            Set(ByVal value As String)
                mindirizzoTWS = value
            End Set
        End Property

        Public ReadOnly Property Pagine() As PaginaSCollection
            Get
                Return mPagine
            End Get
        End Property

        ''' <summary>
        ''' While no local address is set, the main address is returned. For example, IndirizzoTWS
        ''' "a" with local "" gives "a", and after setting local to "b" it gives "b". Setting it
        ''' back to an empty string or Nothing restores the fallback.
        ''' </summary>
        Public Property IndirizzoLocaleTWS() As String
            Get
                If String.IsNullOrEmpty(mLocalTWS) Then
                    Return mindirizzoTWS
                Else
                    Return mLocalTWS
                End If
            End Get
            Set(ByVal value As String)
                mLocalTWS = value
            End Set
        End Property

        ''' <summary>
        ''' Shadows the base Restore so callers get a ProgettoS without a cast; all three overloads
        ''' call the generic base Restore with ProgettoS.
        ''' </summary>
        Public Shared Shadows Function Restore(ByVal file As String) As ProgettoS
            Return UserSettingsBase.Restore(Of ProgettoS)(file)
        End Function
        Public Shared Shadows Function Restore(ByVal stream As System.IO.Stream) As ProgettoS
            Return UserSettingsBase.Restore(Of ProgettoS)(stream)
        End Function
        Public Shared Shadows Function Restore() As ProgettoS
            Return UserSettingsBase.Restore(Of ProgettoS)()
        End Function
    End Class
End Namespace
