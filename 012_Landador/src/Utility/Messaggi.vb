Imports System.Globalization
Imports System.Resources

Namespace Utility

    ''' <summary>
    ''' Messaggi di errore della validazione dei campi di input.
    ''' </summary>
    Public Module Messaggi

        Private mMessaggi As MessaggiValidazione

        ''' <summary>
        ''' I messaggi per tipo di espressione: GetString(nome del tipo di RegExp.Patterns).
        ''' </summary>
        Public Function GetMessage() As ResourceManager
            If mMessaggi Is Nothing Then mMessaggi = New MessaggiValidazione()
            Return mMessaggi
        End Function

        ''' <summary>Messaggio per un testo più lungo della lunghezza massima.</summary>
        Public Function GetMessage(ByVal maxLength As Integer) As String
            Return String.Format(CultureInfo.CurrentCulture, "Il testo può contenere al massimo {0} caratteri.", maxLength)
        End Function

        ''' <summary>
        ''' Messaggi ricavati dal tipo di espressione (RegularExpressions.RegExp.Descrizione).
        ''' </summary>
        Private NotInheritable Class MessaggiValidazione
            Inherits ResourceManager

            Public Overrides Function GetString(ByVal name As String) As String
                Return GetString(name, Nothing)
            End Function

            Public Overrides Function GetString(ByVal name As String, ByVal culture As CultureInfo) As String
                Dim p As RegularExpressions.RegExp.Patterns
                If [Enum].TryParse(name, True, p) Then Return RegularExpressions.RegExp.Descrizione(p)
                Return RegularExpressions.RegExp.Descrizione(RegularExpressions.RegExp.Patterns.null)
            End Function
        End Class

    End Module

End Namespace
