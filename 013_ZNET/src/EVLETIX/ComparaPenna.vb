' Sorts pens for a grid by one selectable column, and the comparer itself holds the column and the
' direction. OrdinaPer sets the column or flips the direction, and Compare reads both fields on
' every call, so a sort has to be run again after OrdinaPer for the change to show.
Namespace EVLETIX
Friend Class ComparaPenna : Implements IComparer(Of Penna)
    ''' <summary>
    ''' Shared instance, so its sort column and direction are seen by every caller that uses
    ''' Default.
    ''' </summary>
    Public Shared ReadOnly [Default] As New ComparaPenna

    Sub New()

    End Sub


    Public Sub OrdinaPer(ByVal tipoOrd As GridPenneColumns)
        ' Choosing the current column again toggles the direction, while choosing a new column
        ' keeps the existing direction.
        If mTipoOrdinamento = tipoOrd Then
            mAscendente = Not mAscendente
        Else
            mTipoOrdinamento = tipoOrd
        End If
    End Sub

    Public Function Compare(ByVal first As Penna, ByVal second As Penna) As Integer Implements System.Collections.Generic.IComparer(Of Penna).Compare
        Dim ret As Integer = 0

        Select Case mTipoOrdinamento
            Case GridPenneColumns.Canale
                ret = first.Canale.CompareTo(second.Canale)
            Case GridPenneColumns.Checked
                ret = first.Checked.CompareTo(second.Checked)
            Case GridPenneColumns.UdM
                ret = first.UdM.CompareTo(second.UdM)
            Case GridPenneColumns.Descrizione
                ret = first.Description.CompareTo(second.Description)
            Case GridPenneColumns.CursorValue
                ret = first.CursorValue.CompareTo(second.CursorValue)
            Case GridPenneColumns.Average
                ret = first.Average.CompareTo(second.Average)
            Case GridPenneColumns.Max
                ret = first.Max.CompareTo(second.Max)
            Case GridPenneColumns.Min
                ret = first.Min.CompareTo(second.Min)
        End Select

        If mAscendente Then
            Return ret
        Else
            ' Equals -ret, so a result of 1 becomes -1 and the order is reversed.
            Return ret - 2 * ret
        End If
    End Function


    Private mAscendente As Boolean = True
    Private mTipoOrdinamento As GridPenneColumns = GridPenneColumns.Canale

End Class
End Namespace
