' Keeps an ordered list of Modulo objects that share the TWS given to the constructor. Insert and
' Add link each Modulo to this list and that TWS, then call AddVariableNames(False) on it. Both
' Remove overloads clear that link before taking the Modulo out.
Namespace Moduli
	Public Class Moduli
		Inherits CollectionBase

		Private mTWS As TWS
        Public ReadOnly Property TWS As TWS
            Get
                Return Me.mTWS
            End Get
        End Property

        Public Sub New(ByVal t As TWS)
			Me.mTWS = t
		End Sub

		Public Function Insert(ByVal Index As Integer, ByVal m As Modulo) As Modulo
			' Out-of-range positions are clamped instead of rejected: with 3 items, Index -2
			' inserts at 0 and Index 9 appends at 3.
			If Index < 0 Then Index = 0
			If Index > Me.InnerList.Count Then Index = Me.InnerList.Count
			Me.InnerList.Insert(Index, m)
			m.mParent = Me
			m.TWS = Me.TWS
			m.AddVariableNames(False)

			Return m
		End Function

		Public Function Add(ByVal m As Modulo) As Modulo
			Me.InnerList.Add(m)
			m.mParent = Me
			m.TWS = Me.TWS
			m.AddVariableNames(False)

			Return m
		End Function

		Default Public ReadOnly Property Item(ByVal Index As Integer) As Modulo
			Get
				Return CType(Me.InnerList.Item(Index), Modulo)
			End Get
		End Property

		Default Public ReadOnly Property Item(ByVal m As Modulo) As Modulo
			Get
				' If m is not in the list, IndexOf gives -1 and the lookup below throws.
				Dim Index As Integer = Me.InnerList.IndexOf(m)
				Return CType(Me.InnerList.Item(Index), Modulo)
			End Get
		End Property

		Public Function IndexOf(ByVal m As Modulo) As Integer
			Return Me.InnerList.IndexOf(m)
		End Function

		Public Sub Remove(ByVal m As Modulo)
			m.mParent = Nothing
			m.TWS = Nothing
			Me.InnerList.Remove(m)
		End Sub

        Public Sub Remove(ByVal Index As Integer)
            ' Index must lie within the list, or this lookup throws before anything is unlinked.
            Dim m As Modulo = CType(Me.InnerList.Item(Index), Modulo)
            If m IsNot Nothing Then
                m.mParent = Nothing
                m.TWS = Nothing
                Me.InnerList.Remove(m)
            End If
        End Sub


    End Class

End Namespace
