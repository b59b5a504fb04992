' Maps a five-input counting module onto Modulo's Registri. One-register totalizers sit at 2-6,
' and a second block from 11 ends in a two-register TOTAL5. Option bits live in EPRFLG, and
' address and baud code share BAUDR. TotToWrite holds one flag per input for callers and is
' skipped by XML serialization.
Imports Landador.Configurazione
Imports Landador.Utils.Converter
Imports System.Xml.Serialization

Namespace Moduli
Public Class ZDIN_1
    Inherits Modulo

    Public Const NUM_INPUT As Integer = 5
    Public Const CMD_OVERFLOW_RESET As UInt16 = &H0

    Enum NReg
        MTYPEVERS
        OVERFLOWINPUT_16
        TOTAL1_16
        TOTAL2_16
        TOTAL3_16
        TOTAL4_16
        TOTAL5_16
        FILTER
        EPRFLG
        BAUDR
        STATUS
        OVERFLOWINPUT_32
        TOTAL1_32
        TOTAL2_32
        TOTAL3_32
        TOTAL4_32
        TOTAL5L_32
        TOTAL5H_32
        FIRMWARE_VERSION
    End Enum
    ''' <summary>
    ''' These are bit numbers 0-7 inside the EPRFLG register.
    ''' </summary>
    Enum EPRFLG
        IngressiInvertiti
        ConteggioIndietro
        RitardoRisposta
        ParityActive
        ParityOdd
        AutoAzzeramento
        Tot5_32Bit
        LetturaVeloce
    End Enum

    Default Public Property Flag(ByVal f As EPRFLG) As Boolean
        Get
            Return Registri(NReg.EPRFLG)(f)
        End Get
        Set(value As Boolean)
            Registri(NReg.EPRFLG)(f) = value
        End Set
    End Property

    ''' <summary>
    ''' The field initializer runs before the constructor body, so the list already exists when New
    ''' fills it with NUM_INPUT (5) False entries.
    ''' </summary>
    Private mTotToWrite As New List(Of Boolean)

    Public Sub New()
        For i As Integer = 0 To NUM_INPUT - 1
            mTotToWrite.Add(False)
        Next
    End Sub


    <XmlIgnore()>
    Public ReadOnly Property TotToWrite() As List(Of Boolean)
        Get
            Return mTotToWrite
        End Get
    End Property

    Public Overrides ReadOnly Property StatusRegister() As Integer
        Get
            ' Returns the position of STATUS (10), not its contents.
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
End Class
End Namespace
