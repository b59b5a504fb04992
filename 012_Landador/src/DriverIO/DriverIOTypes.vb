Namespace DriverIO

#Region " Enumerazioni "

    ''' <summary>
    ''' Numero di bit di stop della porta seriale. stop1/stop2 sono i nomi usati dalle finestre più
    ''' vecchie per gli stessi valori.
    ''' </summary>
    Public Enum StopBitEnum
        One = 1
        Two = 2
        OnePointFive = 3
        stop1 = One
        stop2 = Two
    End Enum

    ''' <summary>
    ''' Tipo di collegamento di una connessione.
    ''' </summary>
    Public Enum ConnectionType
        COMPort = 0
        TCP = 1
        Modem = 2
    End Enum

#End Region

#Region " EventArgs ed eccezioni "

    ''' <summary>
    ''' Messaggio (di solito un errore) inviato da una connessione.
    ''' </summary>
    Public Class MsgEventArgs
        Inherits EventArgs

        Private mMessage As String

        Public Sub New(ByVal message As String)
            mMessage = message
        End Sub

        Public ReadOnly Property Message() As String
            Get
                Return mMessage
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Byte ricevuti da una connessione. Message li restituisce come testo ASCII.
    ''' </summary>
    Public Class DataEventArgs
        Inherits EventArgs

        Private mBytes As Byte()

        Public Sub New(ByVal bytes As Byte())
            mBytes = bytes
        End Sub

        Public ReadOnly Property Bytes() As Byte()
            Get
                Return mBytes
            End Get
        End Property

        Public ReadOnly Property Message() As String
            Get
                Return System.Text.Encoding.ASCII.GetString(mBytes)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Nessun byte è arrivato entro il timeout di lettura.
    ''' </summary>
    Public Class IOTimeoutException
        Inherits System.IO.IOException

        Public Sub New()
            MyBase.New("Timeout")
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

#End Region

End Namespace
