Imports Landador.Controlli

Partial Friend NotInheritable Class ExpListItemComparer

    ''' <summary>
    ''' Confronto fra voci nell'ordine di Esplora risorse (cartelle, poi tipo e nome).
    ''' </summary>
    Private Shared Function CShItemCmp(ByVal x As CShItem, ByVal y As CShItem) As Integer
        Return CShItem.Compare(x, y)
    End Function

End Class
