Namespace DriverIO

    ''' <summary>
    ''' Comandi AT di un modem Hayes. Ogni metodo restituisce il testo del comando (senza CR/LF) da
    ''' inviare sulla seriale e ne ricorda il timeout di risposta in CurrentTimeout.
    ''' </summary>
    Public Class Modem

#Region " Enum "

        ''' <summary>
        ''' Esito di un comando, dalle risposte testuali del modem.
        ''' </summary>
        Public Enum ModemStatus
            OK = 0
            [ERROR] = 1
            WRONG_RESPONSE = 2
            NO_CARRIER = 3
            NO_DIALTONE = 4
            BUSY = 5
            NO_ANSWER = 6
            CONNECTED = 7
        End Enum

#End Region

#Region " Costanti "

        Private Const TIMEOUT_COMANDO As Integer = 2000
        Private Const TIMEOUT_CHIAMATA As Integer = 60000

#End Region

#Region " Campi "

        Private mToneDialing As Boolean = True
        Private mLastCommand As String = String.Empty
        Private mCurrentTimeout As Integer = TIMEOUT_COMANDO

#End Region

#Region " Proprietà "

        ''' <summary>
        ''' True per la selezione a toni (ATDT), False per quella a impulsi (ATDP).
        ''' </summary>
        Public Property ToneDialing() As Boolean
            Get
                Return mToneDialing
            End Get
            Set(ByVal value As Boolean)
                mToneDialing = value
            End Set
        End Property

        ''' <summary>
        ''' Ultimo comando restituito; il modem lo ripete come eco prima della risposta.
        ''' </summary>
        Public ReadOnly Property LastCommand() As String
            Get
                Return mLastCommand
            End Get
        End Property

        ''' <summary>
        ''' Millisecondi di attesa della risposta all'ultimo comando.
        ''' </summary>
        Public ReadOnly Property CurrentTimeout() As Integer
            Get
                Return mCurrentTimeout
            End Get
        End Property

#End Region

#Region " Comandi "

        ''' <summary>
        ''' Comando di prova: il modem risponde OK.
        ''' </summary>
        Public Function AT() As String
            Return comando("AT", TIMEOUT_COMANDO)
        End Function

        ''' <summary>
        ''' Chiamata al numero dato: il modem risponde CONNECT, BUSY, NO CARRIER, NO ANSWER o NO
        ''' DIALTONE.
        ''' </summary>
        Public Function Dial(ByVal number As String) As String
            Return comando(If(mToneDialing, "ATDT", "ATDP") & number, TIMEOUT_CHIAMATA)
        End Function

        ''' <summary>
        ''' Dimentica l'ultimo comando e torna al timeout normale.
        ''' </summary>
        Public Sub ResetCommand()
            mLastCommand = String.Empty
            mCurrentTimeout = TIMEOUT_COMANDO
        End Sub

        Private Function comando(ByVal testo As String, ByVal timeout As Integer) As String
            mLastCommand = testo
            mCurrentTimeout = timeout
            Return testo
        End Function

#End Region

    End Class

End Namespace
