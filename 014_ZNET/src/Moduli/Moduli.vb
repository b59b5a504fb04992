' Keeps an ordered list of Modulo objects that all belong to one TWS. Adding or inserting a module
' links it back to this collection and to the collection's TWS, then calls AddVariableNames on it;
' removing clears both links. Lookups by index and by module work on the same underlying list.
Namespace Moduli
    Public Class Moduli
        Inherits CollectionBase
        Private mTWS As TWS
        Public ReadOnly Property TWS() As TWS
            Get
                Return mTWS
            End Get
        End Property

        Public Sub New(ByVal t As TWS)
            mTWS = t
        End Sub


        ''' <summary>
        ''' Out-of-range positions are clamped instead of rejected: with 3 modules, Index 7 becomes
        ''' 3 (an append) and Index -2 becomes 0. AddVariableNames runs only after mParent and TWS
        ''' are assigned.
        ''' </summary>
        Public Function Insert(ByVal Index As Integer, ByVal m As Modulo) As Modulo
            If Index < 0 Then Index = 0
            If Index > InnerList.Count Then Index = InnerList.Count
            InnerList.Insert(Index, m)
            m.mParent = Me
            m.TWS = Me.TWS
            m.AddVariableNames()
            Return m
        End Function

        Public Function Add(ByVal m As Modulo) As Modulo
            InnerList.Add(m)
            m.mParent = Me
            m.TWS = Me.TWS
            m.AddVariableNames()
            Return m
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Integer) As Modulo
            Get
                Return DirectCast(InnerList.Item(Index), Modulo)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal m As Modulo) As Modulo
            Get
                ' The module is found through IndexOf, which compares with Equals. A module not in
                ' the list gives -1, and ArrayList.Item then throws ArgumentOutOfRangeException.
                Dim i As Integer = InnerList.IndexOf(m)
                Return DirectCast(InnerList.Item(i), Modulo)
            End Get
        End Property

        Public Function IndexOf(ByVal m As Modulo) As Integer
            Return InnerList.IndexOf(m)
        End Function
        Public Shadows Sub Remove(ByVal m As Modulo)
            m.mParent = Nothing
            m.TWS = Nothing
            InnerList.Remove(m)
        End Sub

        Public Shadows Sub Remove(ByVal Index As Integer)
            Dim m As Modulo = DirectCast(InnerList.Item(Index), Modulo)
            ' A Nothing entry at Index is skipped, leaving the list unchanged.
            If Not m Is Nothing Then
                m.mParent = Nothing
                m.TWS = Nothing
                InnerList.Remove(m)
            End If
        End Sub

    End Class

End Namespace
