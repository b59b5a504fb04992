Namespace Configurazione

    ''' <summary>
    ''' Apre la guida in linea dell'applicazione (file .chm o .htm) a un argomento.
    ''' </summary>
    Public Class HTMLHelp

        Private ReadOnly mFile As String

        Public Sub New(ByVal file As String)
            mFile = file
        End Sub

        ''' <summary>
        ''' Mostra l'argomento indicato. Se il file della guida non esiste non fa nulla; se il
        ''' visualizzatore di guida non è disponibile apre il file con il programma associato,
        ''' se ce n'è uno.
        ''' </summary>
        Public Sub VisualizzaTopic(ByVal topic As String, ByVal parent As Control)
            If String.IsNullOrEmpty(mFile) OrElse Not IO.File.Exists(mFile) Then Return
            Try
                If String.IsNullOrEmpty(topic) Then
                    Help.ShowHelp(parent, mFile)
                Else
                    Help.ShowHelp(parent, mFile, HelpNavigator.Topic, topic)
                End If
            Catch ex As Exception
                Try
                    Process.Start(mFile)
                Catch ex2 As ComponentModel.Win32Exception
                    ' Nessun programma associato ai file della guida: F1 non fa nulla.
                End Try
            End Try
        End Sub

    End Class

End Namespace
