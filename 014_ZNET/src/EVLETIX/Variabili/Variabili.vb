' Keeps an ordered list of Variabile items and sets each item's mParent to this collection when it
' is added or inserted, clearing it on removal through these Remove methods.
Imports ZNET
Imports ZNET.Variabili
Namespace Global.EVLETIX.Variabili
Public Class Variabili
    Inherits System.Collections.CollectionBase

    Public Function Insert(ByVal Index As Integer, ByVal v As Variabile) As Variabile
        ' Out-of-range positions are clamped: with 4 items, -3 inserts first and 10 appends at
        ' position 4.
        If Index < 0 Then Index = 0
        If Index > Me.InnerList.Count Then Index = Me.InnerList.Count
        Me.InnerList.Insert(Index, v)
        v.mParent = Me
        Return v
    End Function
    Public Function Add(ByVal v As Variabile) As Variabile
        Me.InnerList.Add(v)
        v.mParent = Me
        Return v
    End Function
    Default Public ReadOnly Property Item(ByVal Index As Integer) As Variabile
        Get
            Return Me.InnerList(Index)
        End Get
    End Property
    Default Public ReadOnly Property Item(ByVal v As Variabile) As Variabile
        Get
            Dim i As Integer
            i = Me.InnerList.IndexOf(v)
            ' When v is absent, IndexOf gives -1 and the indexer throws
            ' ArgumentOutOfRangeException.
            Return DirectCast(Me.InnerList.Item(i), Variabile)
        End Get
    End Property
    Public Function IndexOf(ByVal v As Variabile) As Integer
        Return Me.InnerList.IndexOf(v)
    End Function
    Public Sub Remove(ByVal v As Variabile)
        v.mParent = Nothing
        Me.InnerList.Remove(v)
    End Sub
    Public Sub Remove(ByVal Index As Integer)
        Dim v As Variabile
        v = Me.InnerList.Item(Index)
        If v Is Nothing = False Then
            v.mParent = Nothing
            ' Removes the first equal element, which is the one at Index unless an equal item sits
            ' earlier.
            Me.InnerList.Remove(v)
        End If
    End Sub
End Class
End Namespace
