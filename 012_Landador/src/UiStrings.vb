''' <summary>
''' Messaggi con nome della tabella UiStrings usati dall'ExpBrowser quando lo stato salvato non si
''' può applicare. Se la tabella (Landador.Controlli.Resources) contiene il nome, vale il suo testo.
''' </summary>
Partial Friend NotInheritable Class UiStrings

    Private Shared Function testo(ByVal nome As String, ByVal predefinito As String) As String
        Try
            Dim s As String = GetResourceManager().GetString(nome, resourceCulture)
            If Not String.IsNullOrEmpty(s) Then Return s
        Catch ex As Global.System.Resources.MissingManifestResourceException
        End Try
        Return predefinito
    End Function

    ''' <summary>Il file con lo stato salvato del browser non si può leggere.</summary>
    Friend Shared ReadOnly Property IniFileError_EX() As String
        Get
            Return testo("IniFileError_EX", "Impossibile leggere il file con lo stato salvato.")
        End Get
    End Property

    ''' <summary>La cartella salvata non si può selezionare; il chiamante aggiunge il percorso.</summary>
    Friend Shared ReadOnly Property IniUnableCreateFolder_EX() As String
        Get
            Return testo("IniUnableCreateFolder_EX", "Impossibile selezionare la cartella salvata: ")
        End Get
    End Property

End Class
