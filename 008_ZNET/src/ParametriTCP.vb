Imports Landador.Configurazione

' ==========================================================
'   Classe per la gestione dei parametri della connessione TCP (Modbus TCP slave)
' ==========================================================
''' <summary>
''' Address, port and timeout of a Modbus TCP connection, read and written under one INI section
''' in the way ParametriCOMSeriale keeps the serial settings.
''' </summary>
Public Class ParametriTCP

    Const chTCP_Address As String = "Address"
    Const chTCP_Port As String = "Port"
    Const chTCP_Timeout As String = "Timeout"

#Region "Membri"
    ''' <summary>An empty address means "not set": TWS.Opzioni keeps the global values then.</summary>
    Private mAddress As String = String.Empty
    Private mPort As Integer = 502
    Private mTimeout As Integer = 1000
#End Region

#Region "Proprieta'"
    Public Property Address() As String
        Get
            Return mAddress
        End Get
        Set(ByVal Value As String)
            mAddress = Value
        End Set
    End Property

    Public Property Port() As Integer
        Get
            Return mPort
        End Get
        Set(ByVal Value As Integer)
            mPort = Value
        End Set
    End Property

    ''' <summary>Timeout in milliseconds.</summary>
    Public Property Timeout() As Integer
        Get
            Return mTimeout
        End Get
        Set(ByVal Value As Integer)
            mTimeout = Value
        End Set
    End Property
#End Region

#Region "Metodi"
    ''' <summary>Reads the section; missing keys give the defaults. The caller's section is restored.</summary>
    Public Sub ReadFromIni(ByVal ini As INI, ByVal sezione As String)
        If ini Is Nothing Then Exit Sub
        Dim currSec As String = ini.Sezione
        ini.Sezione = sezione
        mAddress = ini.LeggiChiave(chTCP_Address, String.Empty)
        mPort = ini.LeggiChiave(chTCP_Port, 502)
        mTimeout = ini.LeggiChiave(chTCP_Timeout, 1000)
        ini.Sezione = currSec
    End Sub

    Public Sub WriteToIni(ByVal ini As INI, ByVal sezione As String)
        If ini Is Nothing Then Exit Sub
        Dim currSec As String = ini.Sezione
        ini.Sezione = sezione
        ini.ScriviChiave(chTCP_Address, mAddress)
        ini.ScriviChiave(chTCP_Port, mPort)
        ini.ScriviChiave(chTCP_Timeout, mTimeout)
        ini.Sezione = currSec
    End Sub
#End Region

End Class
