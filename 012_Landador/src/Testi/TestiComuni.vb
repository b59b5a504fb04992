Imports System.Globalization

Namespace Testi

    ''' <summary>
    ''' Testi comuni dell'interfaccia, in italiano o in inglese secondo Culture (per default la
    ''' cultura dell'interfaccia del thread corrente).
    ''' </summary>
    Public NotInheritable Class TestiComuni

        ''' <summary>
        ''' Shared across all threads of the process rather than held per thread. While it is
        ''' Nothing, no language is fixed and the getter falls back to the calling thread's UI
        ''' culture.
        ''' </summary>
        Private Shared mCulture As CultureInfo

        ''' <summary>
        ''' The private constructor prevents instances, since every member is shared.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>Cultura dei testi; Nothing usa quella dell'interfaccia del thread corrente.</summary>
        Public Shared Property Culture() As CultureInfo
            Get
                ' The fallback is evaluated on every read and never stored. Two threads with
                ' different UI cultures can therefore get different languages from the same
                ' property.
                If mCulture Is Nothing Then Return CultureInfo.CurrentUICulture
                Return mCulture
            End Get
            Set(ByVal value As CultureInfo)
                ' Assigning Nothing restores the fallback to the thread's UI culture.
                mCulture = value
            End Set
        End Property

        ''' <summary>Il testo italiano, o quello inglese se la cultura non è italiana.</summary>
        Private Shared Function testo(ByVal italiano As String, ByVal inglese As String) As String
            ' The invariant culture reports "iv" as its two-letter name, so it would otherwise
            ' fall to English; it is tested separately to get Italian. For example, "it-CH" gives
            ' "it" and returns Italian, while "de-DE" gives "de" and returns English.
            If Culture.TwoLetterISOLanguageName = "it" OrElse Culture.Equals(CultureInfo.InvariantCulture) Then Return italiano
            ' Every non-Italian language gets the English text, not only English itself.
            Return inglese
        End Function

        ''' <summary>
        ''' Each property calls testo on every get with nothing cached, so a change to Culture
        ''' affects the very next read.
        ''' </summary>
        Public Shared ReadOnly Property Modulo() As String
            Get
                Return testo("Modulo", "Module")
            End Get
        End Property

        Public Shared ReadOnly Property AttenderePrego() As String
            Get
                Return testo("Attendere prego...", "Please wait...")
            End Get
        End Property

        Public Shared ReadOnly Property Indirizzo() As String
            Get
                Return testo("Indirizzo", "Address")
            End Get
        End Property

        Public Shared ReadOnly Property Descrizione() As String
            Get
                Return testo("Descrizione", "Description")
            End Get
        End Property

        Public Shared ReadOnly Property Nome() As String
            Get
                Return testo("Nome", "Name")
            End Get
        End Property

        Public Shared ReadOnly Property Si() As String
            Get
                Return testo("Sì", "Yes")
            End Get
        End Property

        Public Shared ReadOnly Property No() As String
            Get
                ' Both languages use the same word, so the result is "No" whatever the culture.
                Return testo("No", "No")
            End Get
        End Property

        Public Shared ReadOnly Property Variabili() As String
            Get
                Return testo("Variabili", "Variables")
            End Get
        End Property

        Public Shared ReadOnly Property Tipo() As String
            Get
                Return testo("Tipo", "Type")
            End Get
        End Property

        Public Shared ReadOnly Property ProgettoModificato() As String
            Get
                ' The full sentence is a single entry with no placeholders, so callers show it as
                ' it is.
                Return testo("Il progetto è stato modificato. Salvare le modifiche?", "The project has been modified. Save the changes?")
            End Get
        End Property

        Public Shared ReadOnly Property Progetto() As String
            Get
                Return testo("Progetto", "Project")
            End Get
        End Property

        Public Shared ReadOnly Property Errore() As String
            Get
                Return testo("Errore", "Error")
            End Get
        End Property

        Public Shared ReadOnly Property Utente() As String
            Get
                Return testo("Utente", "User")
            End Get
        End Property

        Public Shared ReadOnly Property Password() As String
            Get
                ' Identical in both languages, so the culture never changes the result.
                Return testo("Password", "Password")
            End Get
        End Property

        Public Shared ReadOnly Property Valore() As String
            Get
                Return testo("Valore", "Value")
            End Get
        End Property

        Public Shared ReadOnly Property Canale() As String
            Get
                Return testo("Canale", "Channel")
            End Get
        End Property

        Public Shared ReadOnly Property Variabile() As String
            Get
                Return testo("Variabile", "Variable")
            End Get
        End Property

        Public Shared ReadOnly Property IndirizzoIP() As String
            Get
                ' This is a separate string, not built from Indirizzo, so changing that text
                ' leaves this one as it is.
                Return testo("Indirizzo IP", "IP address")
            End Get
        End Property

        Public Shared ReadOnly Property Versione() As String
            Get
                Return testo("Versione", "Version")
            End Get
        End Property

        Public Shared ReadOnly Property Gruppo() As String
            Get
                Return testo("Gruppo", "Group")
            End Get
        End Property

        ''' <summary>
        ''' The Italian word for date is returned here, and "Date" when the culture is not Italian.
        ''' </summary>
        Public Shared ReadOnly Property Data() As String
            Get
                Return testo("Data", "Date")
            End Get
        End Property

        Public Shared ReadOnly Property Ora() As String
            Get
                Return testo("Ora", "Time")
            End Get
        End Property

        ''' <summary>
        ''' The plural is kept as its own entry rather than derived from Modulo.
        ''' </summary>
        Public Shared ReadOnly Property Moduli() As String
            Get
                Return testo("Moduli", "Modules")
            End Get
        End Property

    End Class

End Namespace
