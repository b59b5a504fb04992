Imports System.Globalization
Imports System.Resources

''' <summary>
''' Accesso per numero alla tabella delle stringhe della libreria. La tabella
''' (risorsa Landador.ResourceStrings) non è distribuita: una stringa che manca vale "".
''' </summary>
Partial Friend NotInheritable Class ResourceStrings

    ''' <summary>Il ResourceManager della tabella delle stringhe.</summary>
    Friend Shared Function GetResourceManager() As ResourceManager
        If resourceMan Is Nothing Then
            resourceMan = New ResourceManager("Landador.ResourceStrings", GetType(ResourceStrings).Assembly)
        End If
        Return resourceMan
    End Function

    ''' <summary>La stringa con il numero dato; "" se la tabella non la contiene.</summary>
    Friend Shared Function GetString(ByVal id As Integer) As String
        Try
            Dim s As String = GetResourceManager().GetString(id.ToString(CultureInfo.InvariantCulture), resourceCulture)
            If s Is Nothing Then Return String.Empty
            Return s
        Catch ex As MissingManifestResourceException
            Return String.Empty
        End Try
    End Function

    ''' <summary>Come GetString.</summary>
    Friend Shared Function sf(ByVal id As Integer) As String
        Return GetString(id)
    End Function

End Class

''' <summary>
''' Accesso per numero alla stessa tabella delle stringhe, come ResourceStrings.
''' </summary>
Friend NotInheritable Class StringLookup

    Private Sub New()
    End Sub

    Friend Shared Function sf(ByVal id As Integer) As String
        Return ResourceStrings.GetString(id)
    End Function

End Class
