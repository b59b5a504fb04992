' Two small holders: an EventArgs that carries a pair of native handles, and a record of a tree
' node with a target check state. Both take their values only in the constructor.
Imports Landador.Controlli

<DebuggerNonUserCode()>
Friend NotInheritable Class HandlePairEventArgs
    Inherits System.EventArgs

    Private mhNode As IntPtr
    Private mlParam As IntPtr

    Public Sub New(ByVal hNode As IntPtr, ByVal lParam As IntPtr)
        Me.mhNode = hNode
        Me.mlParam = lParam
    End Sub

    ''' <summary>
    ''' Returns the value passed as lParam; FirstHandle returns hNode.
    ''' </summary>
    Public Function SecondHandle() As IntPtr
        Return mlParam
    End Function

    Public Function FirstHandle() As IntPtr
        Return mhNode
    End Function

End Class

Friend NotInheritable Class TreeNodeCheckState
    Private SelectedNode As System.Windows.Forms.TreeNode = Nothing
    Private NewValue As CheckedState = CheckedState.Indeterminate

    Public Sub New(node As System.Windows.Forms.TreeNode, state As CheckedState)
        Me.SelectedNode = node
        Me.NewValue = state
    End Sub
End Class
