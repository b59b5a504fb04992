' Holds a list of Windows Forms controls in the CollectionBase inner list and raises
' CollectionChanged when controls are added, the list is cleared or the list is sorted. Clone
' builds a new collection that holds the same control references in the same order. Changing what
' the copy contains therefore leaves the original list as it was.
Imports System.ComponentModel

Namespace Controlli
Public Class ControlCollection
    Inherits CollectionBase
    Implements ICloneable

    Public Delegate Sub CollectionChangedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
    Public Event CollectionChanged As CollectionChangedEventHandler

    Public Enum SortTypes As Byte
        ByName = 0
        ByType = 1
    End Enum

    ''' <summary>
    ''' Writes straight to InnerList, so duplicates and Nothing are accepted, and each call raises
    ''' one Add event.
    ''' </summary>
    Public Function Add(ByVal Control As System.Windows.Forms.Control) As System.Windows.Forms.Control
        MyBase.InnerList.Add(Control)
        RaiseEvent CollectionChanged(Me, New System.ComponentModel.CollectionChangeEventArgs(CollectionChangeAction.Add, Control))
        Return Control
    End Function

    ''' <summary>
    ''' A Nothing array is ignored; otherwise each element goes through Add and raises its own
    ''' event.
    ''' </summary>
    Public Sub AddRange(ByVal Controls() As System.Windows.Forms.Control)
        If Controls IsNot Nothing Then
            For i As Integer = 0 To Controls.Length - 1
                Me.Add(Controls(i))
            Next i
        End If
    End Sub

    Public Shadows Sub Clear()
        MyBase.InnerList.Clear()
        ' Reports Refresh with no element, because every item is removed at once.
        RaiseEvent CollectionChanged(Me, New CollectionChangeEventArgs(CollectionChangeAction.Refresh, Nothing))
    End Sub

    Public Function Clone() As ControlCollection
        Return CType(CType(Me, ICloneable).Clone(), ControlCollection)
    End Function



    Default Public ReadOnly Property Item(ByVal Index As Integer) As System.Windows.Forms.Control
        Get
            Return CType(MyBase.InnerList.Item(Index), System.Windows.Forms.Control)
        End Get
    End Property

    ''' <summary>
    ''' Searches in order by Name and returns the first match, or Nothing when no control matches.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Name As String) As System.Windows.Forms.Control
        Get
            For Each Control As System.Windows.Forms.Control In MyBase.InnerList
                If Control.Name = Name Then Return Control
            Next
            Return Nothing
        End Get
    End Property

    Public Function IndexOf(ByVal Control As System.Windows.Forms.Control) As Integer
        Return MyBase.InnerList.IndexOf(Control)
    End Function

    ''' <summary>
    ''' Unlike Add, this raises no CollectionChanged; removing a control that is not in the list
    ''' leaves the list unchanged.
    ''' </summary>
    Public Sub Remove(ByVal Control As System.Windows.Forms.Control)
        MyBase.InnerList.Remove(Control)
    End Sub

    Public Sub Sort(ByVal SortType As SortTypes)
        Dim sorter As IComparer
        If SortType = SortTypes.ByName Then
            sorter = New Landador.Controlli.ControlCollectionNameSort
        Else
            sorter = New Landador.Controlli.ControlCollectionTypeSort
        End If


        MyBase.InnerList.Sort(sorter)
        RaiseEvent CollectionChanged(Me, New CollectionChangeEventArgs(CollectionChangeAction.Refresh, Nothing))
    End Sub


    ''' <summary>
    ''' Copies through Add, which keeps the order and raises events only on the new collection.
    ''' </summary>
    Private Function ICloneable_Clone() As Object Implements System.ICloneable.Clone
        Dim copy As New ControlCollection
        For i As Integer = 0 To Me.Count - 1
            copy.Add(Me.Item(i))
        Next
        Return copy
    End Function
End Class
End Namespace
