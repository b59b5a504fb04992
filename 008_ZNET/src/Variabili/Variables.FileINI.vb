' Sort orders for the variable lists. Each Sort call passes a shared Default comparer to the
' collection's Sort. Each comparer compares one key at a time and moves to the next key only when
' the previous keys are tied.
Imports System.Collections.Generic

Namespace Variabili

''' <summary>
''' The older orders (014) in which the PLC.INI blocks of the older configurator's file viewer group the variables.
''' </summary>
Partial Public Class Variables

    ''' <summary>
    ''' Groups by register type, then data type, then register number, then name.
    ''' </summary>
    Public Sub SortPLCINI()
        Me.Sort(ComparatoreVariabilePLCINI.Default)
    End Sub

    ''' <summary>
    ''' Orders by network address, then data type, then name, ignoring register type and number.
    ''' </summary>
    Public Sub SortPLCINI2()
        Me.Sort(ComparatoreVariabilePLCINI2.Default)
    End Sub

End Class

Partial Public Class VariablesBit

    ''' <summary>
    ''' Bits have only two keys, network address and then name.
    ''' </summary>
    Public Sub SortPLCINI()
        Me.Sort(ComparatoreBitPLCINI.Default)
    End Sub

End Class

    Public Class ComparatoreVariabilePLCINI
        Implements IComparer(Of Variable)

        Private mAscendente As Boolean = True
        Public Shared ReadOnly [Default] As New ComparatoreVariabilePLCINI()

        Public Function Compare(ByVal First As Variable, ByVal Second As Variable) As Integer Implements IComparer(Of Variable).Compare
            Dim ris As Integer
            Dim Variabile1 As Variable = First
            Dim Variabile2 As Variable = Second

            ' Each key uses its own CompareTo. With equal TipoRegistro and TipoDato, NumRegistro 5
            ' and 12 give a negative result, so 5 sorts first whatever the names.
            ris = Variabile1.TipoRegistro.CompareTo(Variabile2.TipoRegistro)
            If ris = 0 Then
                ris = Variabile1.TipoDato.CompareTo(Variabile2.TipoDato)
                If ris = 0 Then
                    ris = Variabile1.NumRegistro.CompareTo(Variabile2.NumRegistro)
                    If ris = 0 Then
                        ' String.CompareTo follows the current culture's ordering, so ties on name
                        ' break culture-sensitively rather than ordinally.
                        ris = Variabile1.Nome.CompareTo(Variabile2.Nome)
                    End If
                End If
            End If
            Compare = ris
        End Function
    End Class

    Public Class ComparatoreVariabilePLCINI2
        Implements IComparer(Of Variable)

        Private mAscendente As Boolean = True
        Public Shared ReadOnly [Default] As New ComparatoreVariabilePLCINI2()

        Public Function Compare(ByVal First As Variable, ByVal Second As Variable) As Integer Implements IComparer(Of Variable).Compare
            Dim ris As Integer
            Dim Variabile1 As Variable = First
            Dim Variabile2 As Variable = Second

            ris = Variabile1.NetworkAddress.CompareTo(Variabile2.NetworkAddress)
            If ris = 0 Then
                ris = Variabile1.TipoDato.CompareTo(Variabile2.TipoDato)
                If ris = 0 Then
                    ris = Variabile1.Nome.CompareTo(Variabile2.Nome)
                End If
            End If
            Compare = ris
        End Function
    End Class

    Public Class ComparatoreBitPLCINI
        Implements IComparer(Of VariableBit)

        Private mAscendente As Boolean = True
        Public Shared ReadOnly [Default] As New ComparatoreBitPLCINI()

        Public Function Compare(ByVal First As VariableBit, ByVal Second As VariableBit) As Integer Implements IComparer(Of VariableBit).Compare
            Dim ris As Integer
            Dim Variabile1 As VariableBit = First
            Dim Variabile2 As VariableBit = Second

            ' Addresses compare as integers, so address 2 sorts before 10. Only bits on the same
            ' address fall through to the name comparison.
            ris = Variabile1.NetworkAddress.CompareTo(Variabile2.NetworkAddress)
            If ris = 0 Then
                ris = Variabile1.Nome.CompareTo(Variabile2.Nome)
            End If
            Compare = ris
        End Function
    End Class

End Namespace
