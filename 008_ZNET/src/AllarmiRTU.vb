Imports Landador.Configurazione

''' <summary>
''' Alarm sending of an RTU project (TWS.AllarmiRTU): the SMS sent to the eight alarm groups (numbers,
''' group on/off, description), the SMS timings and format, and the call to the server on alarm
''' (ctlSMSAlarm, ctlChiamataSuAllarme). Saved in its own INI section.
''' </summary>
Public Class AllarmiRTU

#Region "Costanti"
    Public Const NUM_GRUPPI As Integer = 8

    Private Const sezAllarmiRTU As String = "AllarmiRTU"
    Private Const chNomeImpianto As String = "NomeImpianto"
    Private Const chCentroServiziSMS As String = "CentroServiziSMS"
    Private Const chTimeoutSMS As String = "TimeoutSMS"
    Private Const chTimeoutSMSMax As String = "TimeoutSMSMax"
    Private Const chRetrySMS As String = "RetrySMS"
    Private Const chTimeSeparazione As String = "TimeSeparazione"
    Private Const chFormatoSMS As String = "FormatoSMS"
    Private Const chDebugON As String = "DebugON"
    Private Const chNumeriSMS As String = "NumeriSMS"
    Private Const chSMS As String = "SMS"
    Private Const chDescGruppo As String = "DescGruppo"
    Private Const chChiamataSuAllarme As String = "ChiamataSuAllarme"
    Private Const chNumTelServer As String = "NumTelServer"
    Private Const chUtenteCSA As String = "UtenteCSA"
    Private Const chPasswordCSA As String = "PasswordCSA"
    Private Const chStringaModemCSA As String = "StringaModemCSA"
    Private Const chIndirizzoTCPChiamante As String = "IndirizzoTCPChiamante"
    Private Const chTimeoutCSA As String = "TimeoutCSA"
#End Region

#Region "Membri"
    Private mNumeriSMS(NUM_GRUPPI - 1) As String
    Private mSMS(NUM_GRUPPI - 1) As Boolean
    Private mDescGruppo(NUM_GRUPPI - 1) As String
#End Region

    Public Sub New()
        For i As Integer = 0 To NUM_GRUPPI - 1
            mNumeriSMS(i) = String.Empty
            mDescGruppo(i) = String.Empty
        Next
    End Sub

#Region "Proprieta'"
    Public Property NomeImpianto As String = String.Empty
    Public Property CentroServiziSMS As String = String.Empty
    ''' <summary>Seconds.</summary>
    Public Property TimeoutSMS As Integer = 60
    ''' <summary>Seconds.</summary>
    Public Property TimeoutSMSMax As Integer = 240
    ''' <summary>Seconds.</summary>
    Public Property RetrySMS As Integer = 30
    ''' <summary>Seconds (the panel shows minutes).</summary>
    Public Property TimeSeparazione As Integer = 600
    ''' <summary>ID of a row of TabelleLinguaDS.FormatiSMS.</summary>
    Public Property FormatoSMS As Integer
    Public Property DebugON As Boolean

    ''' <summary>Phone numbers of each alarm group; the array is the internal one.</summary>
    Public ReadOnly Property NumeriSMS As String()
        Get
            Return mNumeriSMS
        End Get
    End Property

    ''' <summary>Whether each alarm group gets its SMS.</summary>
    Public ReadOnly Property SMS As Boolean()
        Get
            Return mSMS
        End Get
    End Property

    Public ReadOnly Property DescGruppo As String()
        Get
            Return mDescGruppo
        End Get
    End Property

    ''' <summary>The RTU calls the server when an alarm comes.</summary>
    Public Property ChiamataSuAllarme As Boolean
    Public Property NumTelServer As String = String.Empty
    Public Property UtenteCSA As String = String.Empty
    Public Property PasswordCSA As String = String.Empty
    Public Property StringaModemCSA As String = String.Empty
    Public Property IndirizzoTCPChiamante As String = String.Empty
    ''' <summary>Seconds, 30 to 360.</summary>
    Public Property TimeoutCSA As Integer = 60
#End Region

#Region "INI"
    ''' <summary>Writes the AllarmiRTU section and gives the caller's section back.</summary>
    Public Sub WriteToIni(ByVal ini As INI)
        If ini Is Nothing Then Exit Sub
        Dim sez As String = ini.Sezione
        ini.Sezione = sezAllarmiRTU
        ini.ScriviChiave(chNomeImpianto, NomeImpianto)
        ini.ScriviChiave(chCentroServiziSMS, CentroServiziSMS)
        ini.ScriviChiave(chTimeoutSMS, TimeoutSMS)
        ini.ScriviChiave(chTimeoutSMSMax, TimeoutSMSMax)
        ini.ScriviChiave(chRetrySMS, RetrySMS)
        ini.ScriviChiave(chTimeSeparazione, TimeSeparazione)
        ini.ScriviChiave(chFormatoSMS, FormatoSMS)
        ini.ScriviChiave(chDebugON, DebugON)
        For i As Integer = 0 To NUM_GRUPPI - 1
            ini.ScriviChiave(chNumeriSMS & i, mNumeriSMS(i))
            ini.ScriviChiave(chSMS & i, mSMS(i))
            ini.ScriviChiave(chDescGruppo & i, mDescGruppo(i))
        Next
        ini.ScriviChiave(chChiamataSuAllarme, ChiamataSuAllarme)
        ini.ScriviChiave(chNumTelServer, NumTelServer)
        ini.ScriviChiave(chUtenteCSA, UtenteCSA)
        ini.ScriviChiave(chPasswordCSA, PasswordCSA)
        ini.ScriviChiave(chStringaModemCSA, StringaModemCSA)
        ini.ScriviChiave(chIndirizzoTCPChiamante, IndirizzoTCPChiamante)
        ini.ScriviChiave(chTimeoutCSA, TimeoutCSA)
        ini.Sezione = sez
    End Sub

    ''' <summary>
    ''' Label and value pairs of the alarm settings for the printed project report (the older main
    ''' window's Stampa), under the names of their keys; then each group's SMS, numbers and description.
    ''' </summary>
    Public Function ParametriStampa() As ArrayList
        Dim a As New ArrayList
        a.Add(New EVLETIX.Parametro(chNomeImpianto, NomeImpianto))
        a.Add(New EVLETIX.Parametro(chCentroServiziSMS, CentroServiziSMS))
        a.Add(New EVLETIX.Parametro(chTimeoutSMS, TimeoutSMS.ToString))
        a.Add(New EVLETIX.Parametro(chTimeoutSMSMax, TimeoutSMSMax.ToString))
        a.Add(New EVLETIX.Parametro(chRetrySMS, RetrySMS.ToString))
        a.Add(New EVLETIX.Parametro(chTimeSeparazione, TimeSeparazione.ToString))
        a.Add(New EVLETIX.Parametro(chDebugON, DebugON.ToString))
        a.Add(New EVLETIX.Parametro(chChiamataSuAllarme, ChiamataSuAllarme.ToString))
        a.Add(New EVLETIX.Parametro(chNumTelServer, NumTelServer))
        For i As Integer = 0 To NUM_GRUPPI - 1
            a.Add(New EVLETIX.Parametro(chSMS & (i + 1), mSMS(i).ToString & " " & mNumeriSMS(i) & " " & mDescGruppo(i)))
        Next
        Return a
    End Function

    ''' <summary>Reads the AllarmiRTU section; a missing key keeps its default.</summary>
    Public Sub ReadFromIni(ByVal ini As INI)
        If ini Is Nothing Then Exit Sub
        Dim sez As String = ini.Sezione
        ini.Sezione = sezAllarmiRTU
        NomeImpianto = ini.LeggiChiave(chNomeImpianto, String.Empty)
        CentroServiziSMS = ini.LeggiChiave(chCentroServiziSMS, String.Empty)
        TimeoutSMS = ini.LeggiChiave(chTimeoutSMS, 60)
        TimeoutSMSMax = ini.LeggiChiave(chTimeoutSMSMax, 240)
        RetrySMS = ini.LeggiChiave(chRetrySMS, 30)
        TimeSeparazione = ini.LeggiChiave(chTimeSeparazione, 600)
        FormatoSMS = ini.LeggiChiave(chFormatoSMS, 0)
        DebugON = ini.LeggiChiave(chDebugON, False)
        For i As Integer = 0 To NUM_GRUPPI - 1
            mNumeriSMS(i) = ini.LeggiChiave(chNumeriSMS & i, String.Empty)
            mSMS(i) = ini.LeggiChiave(chSMS & i, False)
            mDescGruppo(i) = ini.LeggiChiave(chDescGruppo & i, String.Empty)
        Next
        ChiamataSuAllarme = ini.LeggiChiave(chChiamataSuAllarme, False)
        NumTelServer = ini.LeggiChiave(chNumTelServer, String.Empty)
        UtenteCSA = ini.LeggiChiave(chUtenteCSA, String.Empty)
        PasswordCSA = ini.LeggiChiave(chPasswordCSA, String.Empty)
        StringaModemCSA = ini.LeggiChiave(chStringaModemCSA, String.Empty)
        IndirizzoTCPChiamante = ini.LeggiChiave(chIndirizzoTCPChiamante, String.Empty)
        TimeoutCSA = ini.LeggiChiave(chTimeoutCSA, 60)
        ini.Sezione = sez
    End Sub
#End Region

End Class
