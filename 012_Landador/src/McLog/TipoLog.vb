Namespace McLog

    ''' <summary>
    ''' Livello di un messaggio di log. I nomi dopo i sei livelli sono sinonimi usati dai
    ''' programmi e valgono quanto il livello indicato.
    ''' </summary>
    Public Enum TipoLog
        Errore = 0
        Avviso = 1
        Info = 2
        ''' <summary>Dati scambiati con i dispositivi (trame).</summary>
        Dati = 3
        Trace = 4
        Exception = 5

        LOG_ERRORI = Errore
        ErroreGenerico = Errore
        ErroreCritico = Exception
        LOG_AVVISI = Avviso
        Attenzione = Avviso
        Informazione = Info
        Messaggio = Info
        SottoMessaggioInfo = Info
        Connessione = Info
        LOG_LOG = Info
        Ricezione = Dati
        Comunicazione = Dati
        DatiDimensore = Dati
        Diagnostico = Trace
    End Enum

    ''' <summary>
    ''' Quali livelli di messaggio sono registrati (nel file o nella lista).
    ''' </summary>
    <Serializable()>
    Public Class OpzioniLog
        Public Property Errore As Boolean = True
        Public Property Avviso As Boolean = True
        Public Property Info As Boolean = True
        Public Property Exception As Boolean = True
        Public Property Dati As Boolean = False
        Public Property Trace As Boolean = False

        ''' <summary>Indica se un messaggio del livello dato va registrato.</summary>
        Public Function Abilitato(ByVal tipo As TipoLog) As Boolean
            Select Case tipo
                Case TipoLog.Errore : Return Errore
                Case TipoLog.Avviso : Return Avviso
                Case TipoLog.Info : Return Info
                Case TipoLog.Dati : Return Dati
                Case TipoLog.Trace : Return Trace
                Case Else : Return Exception
            End Select
        End Function

        Public Function Clone() As OpzioniLog
            Return DirectCast(Me.MemberwiseClone(), OpzioniLog)
        End Function
    End Class

    ''' <summary>
    ''' Impostazioni di un Log salvabili con le impostazioni del programma (XML).
    ''' </summary>
    <Serializable()>
    Public Class ImpostazioniLog
        Public Property OpzioniLogFile As New OpzioniLog
        Public Property OpzioniLogLV As New OpzioniLog
        Public Property Autoscroll As Boolean = True
        Public Property OrdineLVInvertito As Boolean
    End Class

End Namespace
