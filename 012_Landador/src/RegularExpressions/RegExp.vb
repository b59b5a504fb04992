Namespace RegularExpressions

    ''' <summary>
    ''' Espressioni regolari predefinite per la validazione dei campi di input (RegExTextBox2).
    ''' Molti nomi di Patterns sono sinonimi della stessa regola; GetPattern restituisce
    ''' l'espressione completa e Descrizione il testo che spiega cosa il campo accetta.
    ''' </summary>
    Public NotInheritable Class RegExp

        Private Sub New()
        End Sub

#Region "Patterns"
        ''' <summary>Tipi di espressione predefiniti.</summary>
        Public Enum Patterns
            ''' <summary>Nessun tipo: qualsiasi testo.</summary>
            null = 0
            ''' <summary>Lunghezza massima (MaxLength del campo).</summary>
            maxlenght

            ' Numeri con decimali
            money
            Real

            ' Parole (\w): 4, il valore che i designer dei nomi danno a RegExType
            Word

            ' Nomi di file
            File
            FileSystemName
            NomeFile255
            NomeFileTWS
            NomeProgetto
            NOME_PROGETTO

            ' Nomi di host o indirizzi IP: 11, il valore che i designer dei nomi di host danno a RegExType
            HostOrIPAddress
            HostName
            Dominio
            DomainName

            ' Numeri interi con segno
            [Integer]
            Interi
            Inter
            Intero
            Number_Integer
            IntegerNumber
            NumeroInteroSign
            Positivo_Zero_o_Negativo
            RE_NUMERIC_RANGE
            IntRange
            INTERO_INFSUP
            InputNoMin

            ' Numeri interi senza segno
            numeric
            Numero
            Numerico
            Numerici
            Numeri
            UnsignedInt
            OnlyNumbers
            INTERO_POSITIVO

            ' Indirizzi IPv4
            IPAddress
            IP
            ip_address
            Ipv4Address
            IPv4
            Ip_v4
            Indirizzo_IP
            Indirizzamento_IP
            IndirizzoIP
            RE_IP
            IPv4WithZero

            ' Identificatori (nomi di variabile)
            nome_variabile
            Variabile
            VariabileST
            VariableNameStrict
            VariableNetData
            VariableIDUSER
            RE_LETTERA_SEGUITO_DA_LETTERE_NUMERI_O_SIMBOLI
            IdentHTMN
            NomeOggetto
            ''' <summary>Identificatore o campo vuoto.</summary>
            IdentificativoOpzionale
            ''' <summary>Nome di variabile che può contenere spazi.</summary>
            TagNameWithBlanks

            ' Percorsi di file
            Nome_file_completa_di_percorso

            ' Parole di lettere e numeri
            Alfanumerico

            ' Testo libero
            Text
            Testo
            Stringa
            Libero
            Generico
            GENERAL
            Custom
            UserSpecified
            PRIVATE_PATTERN
            Parametri_utente
            Nome
            ''' <summary>Indirizzo IPv4 (l'indirizzo di connessione di frmParametriConn).</summary>
            Indirizzo
            ''' <summary>Qualsiasi testo non vuoto.</summary>
            NotNull
        End Enum
#End Region

#Region "Regole"
        Private Const RE_INTERO As String = "[-+]?\d+"
        Private Const RE_NATURALE As String = "\d+"
        Private Const RE_REALE As String = "[-+]?\d+([.,]\d+)?"
        Private Const RE_OTTETTO As String = "(25[0-5]|2[0-4]\d|1\d\d|[1-9]?\d)"
        Private Const RE_IPV4 As String = RE_OTTETTO & "(\." & RE_OTTETTO & "){3}"
        Private Const RE_HOST As String = "[A-Za-z0-9]([A-Za-z0-9-]{0,61}[A-Za-z0-9])?(\.[A-Za-z0-9]([A-Za-z0-9-]{0,61}[A-Za-z0-9])?)*"
        Private Const RE_IDENTIFICATORE As String = "[A-Za-z_][A-Za-z0-9_]*"
        Private Const RE_NOME_FILE As String = "[^\\/:*?""<>|]+"
        Private Const RE_PERCORSO As String = "[^*?""<>|]+"

        ''' <summary>Famiglia di regole di un tipo.</summary>
        Private Shared Function regola(ByVal p As Patterns) As String
            Select Case p
                Case Patterns.Integer To Patterns.InputNoMin
                    Return RE_INTERO
                Case Patterns.numeric To Patterns.INTERO_POSITIVO
                    Return RE_NATURALE
                Case Patterns.money, Patterns.Real
                    Return RE_REALE
                Case Patterns.IPAddress To Patterns.IPv4WithZero, Patterns.Indirizzo
                    Return RE_IPV4
                Case Patterns.HostOrIPAddress To Patterns.DomainName
                    Return RE_HOST
                Case Patterns.nome_variabile To Patterns.NomeOggetto
                    Return RE_IDENTIFICATORE
                Case Patterns.IdentificativoOpzionale
                    Return "(" & RE_IDENTIFICATORE & ")?"
                Case Patterns.TagNameWithBlanks
                    Return "[A-Za-z_][A-Za-z0-9_ ]*"
                Case Patterns.File To Patterns.NOME_PROGETTO
                    Return RE_NOME_FILE
                Case Patterns.Nome_file_completa_di_percorso
                    Return RE_PERCORSO
                Case Patterns.Word
                    Return "\w+"
                Case Patterns.Alfanumerico
                    Return "[A-Za-z0-9]+"
                Case Patterns.NotNull
                    Return ".+"
                Case Else
                    ' null, maxlenght e testo libero
                    Return ".*"
            End Select
        End Function
#End Region

#Region "Funzioni pubbliche"
        ''' <summary>
        ''' L'espressione regolare del tipo indicato.
        ''' </summary>
        ''' <param name="p">Tipo di espressione.</param>
        ''' <param name="inizio">Ancora l'espressione all'inizio del testo (^).</param>
        ''' <param name="fine">Ancora l'espressione alla fine del testo ($).</param>
        ''' <param name="zeroOrOne">Accetta anche il testo vuoto.</param>
        ''' <param name="maxLength">Lunghezza massima per il testo libero (0 = nessun limite).</param>
        Public Shared Function GetPattern(ByVal p As Patterns, Optional ByVal inizio As Boolean = True, Optional ByVal fine As Boolean = True, Optional ByVal zeroOrOne As Boolean = False, Optional ByVal maxLength As Integer = 0) As String
            Dim r As String = regola(p)
            If r = ".*" AndAlso maxLength > 0 Then r = ".{0," & maxLength & "}"
            If zeroOrOne Then r = "(" & r & ")?"
            Return If(inizio, "^", String.Empty) & r & If(fine, "$", String.Empty)
        End Function

        ''' <summary>
        ''' Cosa accetta un campo del tipo indicato, per il messaggio di errore.
        ''' </summary>
        Public Shared Function Descrizione(ByVal p As Patterns) As String
            Select Case regola(p)
                Case RE_INTERO : Return "Inserire un numero intero."
                Case RE_NATURALE : Return "Inserire un numero intero positivo."
                Case RE_REALE : Return "Inserire un numero."
                Case RE_IPV4 : Return "Inserire un indirizzo IP (per esempio 192.168.0.1)."
                Case RE_HOST : Return "Inserire un nome di host o un indirizzo IP."
                Case RE_NOME_FILE : Return "Inserire un nome di file valido, senza i caratteri \ / : * ? "" < > |."
                Case RE_PERCORSO : Return "Inserire un percorso di file valido."
                Case ".+" : Return "Il campo non può essere vuoto."
                Case ".*" : Return "Valore non valido."
                Case "\w+" : Return "Inserire solo lettere, numeri e _."
                Case Else
                    If p = Patterns.Alfanumerico Then Return "Inserire solo lettere e numeri."
                    Return "Inserire un nome che inizi con una lettera e contenga solo lettere, numeri e _."
            End Select
        End Function
#End Region

    End Class

End Namespace
