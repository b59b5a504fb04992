' Two IComparer implementations for sorting Variable objects, each exposed through a shared
' Default instance that Variables passes to ArrayList.Sort. One orders by a chain of keys, the
' other by TipoIndirizzo alone.
Namespace Variabili

	Public Class ComparatoreVariabile
		Implements IComparer

		Private mAscendente As Boolean = True
		Public Shared ReadOnly [Default] As New ComparatoreVariabile()

		Public Function Compare(ByVal First As Object, ByVal Second As Object) As Integer Implements IComparer.Compare
			Dim ris As Integer
			' Arguments are converted to Variable implicitly, so an object of another type throws
			' here.
			Dim Variabile1 As Variable = First
			Dim Variabile2 As Variable = Second

			' Keys are compared in the order TipoRegistro, TipoDato, IsInputIsaGraf, NumRegistro,
			' Nome, and each later key only breaks ties left by the earlier ones.
			ris = Variabile1.TipoRegistro.CompareTo(Variabile2.TipoRegistro)
			If ris = 0 Then
				ris = Variabile1.TipoDato.CompareTo(Variabile2.TipoDato)
				If ris = 0 Then
					ris = Variabile1.IsInputIsaGraf.CompareTo(Variabile2.IsInputIsaGraf)
					If ris = 0 Then
						ris = Variabile1.NumRegistro.CompareTo(Variabile2.NumRegistro)
						If ris = 0 Then
							ris = Variabile1.Nome.CompareTo(Variabile2.Nome)
						End If
					End If
				End If
			End If
			Compare = ris
		End Function
	End Class






	Public Class ComparatoreVariabileStd
		Implements IComparer

		Private mAscendente As Boolean = True
		Public Shared ReadOnly [Default] As New ComparatoreVariabileStd()

		Public Function Compare(ByVal first As Object, ByVal second As Object) As Integer Implements IComparer.Compare
			' Only TipoIndirizzo is compared, and ArrayList.Sort is not stable, so variables with
			' equal addresses have no defined relative order after sorting.
			Dim A As Variable = first
			Dim B As Variable = second

			'SOLO UNA PROPRIETA' DI TIPO INTEGER DEVE ESSERE COMPARATA...

			Compare = A.TipoIndirizzo.CompareTo(B.TipoIndirizzo)
		End Function
	End Class

End Namespace
