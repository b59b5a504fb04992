Namespace Moduli
''' <summary>
''' Classe per gestire gli attributi del modulo ZDIN
''' </summary>
''' <remarks></remarks>
Public Class ZDIN
    Inherits Modulo

    ''' <summary>
    ''' One per totaliser register, TOTAL1 to TOTAL5, and one entry in mTotToWrite.
    ''' </summary>
    Public Const NUM_INPUT As Integer = 5

    ''' <summary>
    ''' Filled with NUM_INPUT entries in the constructor. The list object is never replaced; only
    ''' its entries change.
    ''' </summary>
    Private mTotToWrite As New Generic.List(Of Boolean)

    'Overflow Reset Command
    Public Const CMD_OVERFLOW_RESET As UShort = 0


    ''' <summary>
    ''' Enumeration delle flag settabile in eeprom
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum EPRFLG
        IngressiInvertiti   '0
        ConteggioIndietro   '1            
        RitardoRisposta     '2
        ParityActive       '3
        ParityOdd          '4
        AutoAzzeramento    '5
        ''' <summary>
        ''' Bit 7; bit 6 has no member.
        ''' </summary>
        LetturaVeloce = 7
    End Enum

    ''' <summary>
    ''' Enumeration dei nomi dei registri
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum NReg
        MTYPEVERS                   '0
        OVERFLOWINPUT               '1
        TOTAL1                      '2
        TOTAL2                      '3
        TOTAL3                      '4
        TOTAL4                      '5
        TOTAL5                      '6
        FILTER                      '7
        EPRFLG                      '8
        ''' <summary>
        ''' Address in the low byte, baud code in the high byte.
        ''' </summary>
        BAUDR                       '9
        STATUS                      '10
    End Enum

    Public Sub New()
        For i As Integer = 0 To NUM_INPUT - 1
            mTotToWrite.Add(False)
        Next
    End Sub

#Region "Metodi e Proprieta'"

    ''' <summary>
    ''' [GET] - [SET] Flag in EEprom
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Default Public Property Flag(ByVal f As EPRFLG) As Boolean
        Get
            ' The enum value is the bit index within the EPRFLG register.
            Return Registri(NReg.EPRFLG)(f)
        End Get
        Set(ByVal value As Boolean)
            Registri(NReg.EPRFLG)(f) = value
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Lista totalizzatori da scrivere
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Xml.Serialization.XmlIgnore()> _
    Public ReadOnly Property TotToWrite() As Generic.List(Of Boolean)
        Get
            ' Returns the live list, so callers change flags in place. XmlIgnore keeps it out of
            ' XML, so a deserialized object has only the constructor's five False entries.
            Return mTotToWrite
        End Get
    End Property

    ''' <summary>
    ''' [GET] - [SET] Stato del registro
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property StatusRegister() As Integer
        Get
            Return NReg.STATUS
        End Get
    End Property

    ''' <summary>
    ''' [GET] [SET] Indirizzo di rete
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Property IndirizzoReg() As Integer
        Get
            Return Registri(NReg.BAUDR).LoByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.BAUDR).LoByte = value
        End Set
    End Property

    ''' <summary>
    ''' [GET] Velocit&agrave; di trasmissione della linea seriale.<br></br>
    ''' 0 : 1200bps<br></br>
    ''' 1 : 2400bps<br></br>
    ''' 2 : 4800bps(default)<br></br>
    ''' 3 : 9600bps<br></br>
    ''' 4 : 19200bps<br></br>
    ''' 5 : 38400bps<br></br>
    ''' 6 : 57600bps<br></br>
    ''' 7 : 115200bps<br></br>
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Property BaudRate() As Integer
        Get
            Return Registri(NReg.BAUDR).HiByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.BAUDR).HiByte = value
        End Set
    End Property

#End Region
End Class
End Namespace
