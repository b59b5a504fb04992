' Defines two register maps for ten-input counting modules, both built on Modulo's Registri
' collection. Z10DIN packs address and baud code into BAUDR and configuration bits into EPRFLG. It
' exposes totalizers 9 and 10 as 32-bit values, each split over a low and a high register.
' Z10DIN_HW2 starts with a similar layout but puts the high word of each 32-bit pair first, adds
' per-channel counters, periods, frequencies and on/off times, and reads counters by zero-based
' channel. Both keep a ten-entry TotToWrite list that XML serialization skips.
Imports Landador.Utils.Converter
Imports System.Xml.Serialization

Namespace Moduli
Public Class Z10DIN
    Inherits Modulo

    Public Const NUM_INPUT As Integer = 10
    Public Const CMD_OVERFLOW_RESET As UInt16 = &H0

    ''' <summary>
    ''' Positions run from 0 in declaration order. Totalizers 1-8 sit at 2-9, totalizers 9 and 10 at
    ''' 10-13 with the low word first, and STATUS at 21.
    ''' </summary>
    Public Enum NReg
        MTYPEVERS
        INPUT
        TOTAL1
        TOTAL2
        TOTAL3
        TOTAL4
        TOTAL5
        TOTAL6
        TOTAL7
        TOTAL8
        TOTAL9L
        TOTAL9H
        TOTAL10L
        TOTAL10H
        OVERFLOW
        MEASURE1
        MEASURE2
        MEASURETYPE
        FILTER
        EPRFLG
        BAUDR
        STATUS
        FIRMWARE_VERSION
    End Enum

    ''' <summary>
    ''' These are bit numbers inside the EPRFLG register. Bits 0-5 are options, bits 8-12 select the
    ''' counting mode of totalizers 9 and 10, and bits 6 and 7 have no name here.
    ''' </summary>
    Enum EPRFLG
        IngressiInvertiti
        ConteggioIndietro
        RitardoRisposta
        ParityAttiva
        ParityDispari
        AutoAzzeramento
        Tot9_10_1 = 8
        Tot9_10_2
        Tot9_10_3
        Tot9_10_4
        Tot9_10_5
    End Enum

    Default Public Property Flag(ByVal f As EPRFLG) As Boolean
        Get
            ' Returns bit f of the EPRFLG register through the register's Boolean indexer.
            Return Registri(NReg.EPRFLG)(f)
        End Get
        Set(value As Boolean)
            Registri(NReg.EPRFLG)(f) = value
        End Set
    End Property

    'Dove memorizzare se si devono scrivere i totalizzatori?
    <XmlIgnore()>
    Public ReadOnly Property TotToWrite() As List(Of Boolean)
        Get
            ' Every call returns the same list instance, so callers change its entries in place.
            ' The constructor fills it with ten False entries.
            Return mTotToWrite
        End Get
    End Property

    Public Sub New()
        mTotToWrite = New List(Of Boolean)
        For i As Integer = 0 To 9
            mTotToWrite.Add(False)
        Next
    End Sub
    Private mTotToWrite As List(Of Boolean)



    Public Overrides ReadOnly Property StatusRegister() As Integer
        Get
            ' Returns the position of the status register (21), not its contents.
            Return NReg.STATUS
        End Get
    End Property

    Public Overrides Property IndirizzoReg() As Integer
        Get
            ' The address is the low byte of BAUDR and the baud code is the high byte.
            Return Registri(NReg.BAUDR).LoByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.BAUDR).LoByte = value
        End Set
    End Property

    Public Overrides Property BaudRate() As Integer
        Get
            Return Registri(NReg.BAUDR).HiByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.BAUDR).HiByte = value
        End Set
    End Property

    Public Property Totalizzatore9() As UInt32
        Get
            ' The low word TOTAL9L is passed first and the high word TOTAL9H second. This matches
            ' the setter, which writes LoUShort into TOTAL9L and HiUShort into TOTAL9H.
            Return Landador.Utils.Converter.UShorts_To_UInteger(Registri(NReg.TOTAL9L).ValoreUnsigned, Registri(NReg.TOTAL9H).ValoreUnsigned)
        End Get
        Set(ByVal value As UInt32)
            Registri(NReg.TOTAL9L).ValoreUnsigned = LoUShort(value)
            Registri(NReg.TOTAL9H).ValoreUnsigned = HiUShort(value)
        End Set
    End Property

    Public Property Totalizzatore10() As UInt32
        Get
            Return Landador.Utils.Converter.UShorts_To_UInteger(Registri(NReg.TOTAL10L).ValoreUnsigned, Registri(NReg.TOTAL10H).ValoreUnsigned)
        End Get
        Set(ByVal value As UInt32)
            Registri(NReg.TOTAL10L).ValoreUnsigned = LoUShort(value)
            Registri(NReg.TOTAL10H).ValoreUnsigned = HiUShort(value)
        End Set
    End Property

End Class

Public Class Z10DIN_HW2
    Inherits Modulo

    Public Const NUM_INPUT As Integer = 10
    Public Const CMD_OVERFLOW_RESET As UInt16 = &H0

    ''' <summary>
    ''' Positions run from 0. Each 32-bit pair (TOTAL9, TOTAL10 and COUNTER01-10) has its high word
    ''' first, and the counters sit at 23-42. After them come ten-register blocks for period (43),
    ''' frequency (53), on time (63) and off time (73).
    ''' </summary>
    Public Enum NReg
        MACHINE_ID
        INPUTS
        TOTAL1
        TOTAL2
        TOTAL3
        TOTAL4
        TOTAL5
        TOTAL6
        TOTAL7
        TOTAL8
        TOTAL9H
        TOTAL9L
        TOTAL10H
        TOTAL10L
        OVERFLOW_FLAGS
        MEASURE_B
        MEASURE_A
        MEASURETYPE
        FILTER
        COUNTMODE_9_10_PARITY
        ADDR_BAUDR
        COMMAND
        FIRMWARE_VERSION
        COUNTER01H
        COUNTER01L
        COUNTER02H
        COUNTER02L
        COUNTER03H
        COUNTER03L
        COUNTER04H
        COUNTER04L
        COUNTER05H
        COUNTER05L
        COUNTER06H
        COUNTER06L
        COUNTER07H
        COUNTER07L
        COUNTER08H
        COUNTER08L
        COUNTER09H
        COUNTER09L
        COUNTER10H
        COUNTER10L
        PERIOD1
        PERIOD2
        PERIOD3
        PERIOD4
        PERIOD5
        PERIOD6
        PERIOD7
        PERIOD8
        PERIOD9
        PERIOD10
        FREQUENCY1
        FREQUENCY2
        FREQUENCY3
        FREQUENCY4
        FREQUENCY5
        FREQUENCY6
        FREQUENCY7
        FREQUENCY8
        FREQUENCY9
        FREQUENCY10
        TON1
        TON2
        TON3
        TON4
        TON5
        TON6
        TON7
        TON8
        TON9
        TON10
        TOFF1
        TOFF2
        TOFF3
        TOFF4
        TOFF5
        TOFF6
        TOFF7
        TOFF8
        TOFF9
        TOFF10
    End Enum

    ''' <summary>
    ''' These are bit numbers in COUNTMODE_9_10_PARITY. Bits 0-4 cover logic, direction, delay and
    ''' parity, and bits 8-12 set the count mode of inputs 9 and 10.
    ''' </summary>
    Enum EPRFLG_HW2
        NormalLogic
        UpDown1_8
        AnswerDelay
        IsParityActive
        ParityMode
        FlagUpDown9Up10 = 8
        FlagUp9Down10
        FlagDown9Down10
        FlagUpOnly9
        FlagUpDown9By10
    End Enum

    Default Public Property Flag(ByVal f As EPRFLG_HW2) As Boolean
        Get
            Return Registri(NReg.COUNTMODE_9_10_PARITY)(f)
        End Get
        Set(value As Boolean)
            Registri(NReg.COUNTMODE_9_10_PARITY)(f) = value
        End Set
    End Property

    'Dove memorizzare se si devono scrivere i totalizzatori?
    <XmlIgnore()>
    Public ReadOnly Property TotToWrite() As List(Of Boolean)
        Get
            Return mTotToWrite
        End Get
    End Property

    Public Sub New()
        mTotToWrite = New List(Of Boolean)
        For i As Integer = 0 To 9
            mTotToWrite.Add(False)
        Next
    End Sub

    Private mTotToWrite As List(Of Boolean)

    Private Sub checkChannelNumber(i As Integer)
        ' Channels are zero-based (0-9), unlike the 1-based reading numbers in S401s.
        If i < 0 OrElse i > 9 Then
            Throw New Exception("Canale sbagliato!")
        End If
    End Sub

    Public Overrides ReadOnly Property StatusRegister() As Integer
        Get
            ' Returns the position of COMMAND (21), the same position STATUS has in Z10DIN.
            Return NReg.COMMAND
        End Get
    End Property

    Public Overrides Property IndirizzoReg() As Integer
        Get
            ' The address is the low byte of ADDR_BAUDR and the baud code is the high byte.
            Return Registri(NReg.ADDR_BAUDR).LoByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.ADDR_BAUDR).LoByte = value
        End Set
    End Property

    Public Overrides Property BaudRate() As Integer
        Get
            Return Registri(NReg.ADDR_BAUDR).HiByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.ADDR_BAUDR).HiByte = value
        End Set
    End Property


    Public Property Counter(i As Integer) As UInt32
        Get
            checkChannelNumber(i)
            ' Channel i uses COUNTER01L + 2i for the low word and COUNTER01H + 2i for the high
            ' word; e.g. i = 2 reads registers 28 and 27 (COUNTER03L and COUNTER03H).
            Return UShorts_To_UInteger(Registri(NReg.COUNTER01L + i * 2).ValoreUnsigned, Registri(NReg.COUNTER01H + i * 2).ValoreUnsigned)
        End Get
        Set(value As UInt32)
            ' The low half goes into the L register and the high half into the H register of the
            ' same pair.
            Registri(NReg.COUNTER01L + i * 2).ValoreUnsigned = LoUShort(value)
            Registri(NReg.COUNTER01H + i * 2).ValoreUnsigned = HiUShort(value)
        End Set
    End Property

End Class
End Namespace
