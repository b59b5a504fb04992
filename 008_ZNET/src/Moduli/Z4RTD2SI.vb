' Exposes a four-channel RTD module through the register list it inherits. It covers status flags,
' integer and floating-point readings per channel, and per-channel configuration bits, and each
' property picks a register by its NReg position plus a channel offset. Channel indexes run from 0
' to 3, and checkChannelNumber throws before a register is touched when the index is out of range.
' Several settings share a register, so setters change single bits or one byte and leave the rest
' intact.
Imports Landador
Imports Landador.Extensions
Imports System.Xml.Serialization
Namespace Moduli
Public Class Z4RTD2SI
    Inherits Modulo
    ''' <summary>
    ''' Reg. CMD
    ''' </summary>
    Public Const CMD_REBOOT As UShort = &HCCCC
    ''' <summary>
    ''' Reg. CMD
    ''' </summary>
    Public Const CMD_SAVE_CONFIG As UShort = &HCA50
    ''' <summary>
    ''' Reg. CMD
    ''' </summary>
    Public Const CMD_SAVE_REBOOT As UShort = &HC1A0
    ''' <summary>
    ''' Lista dei registri
    ''' </summary>
    Public Enum NReg
        ''' <summary>
        ''' Positions start at 0 and are register indexes: CHAN1_DEC is 2, CHAN1_FLOAT_M is 6,
        ''' CONFIG_CH1 is 18, AUX_SETTINGS is 22 and VAL_FAULT_1 is 23. Per-channel properties add
        ''' the channel number to these, or twice the channel number for the float pairs, so each
        ''' group must stay contiguous and in order.
        ''' </summary>
        MACHINE_ID
        STATUS_INP
        CHAN1_DEC
        CHAN2_DEC
        CHAN3_DEC
        CHAN4_DEC
        CHAN1_FLOAT_M
        CHAN1_FLOAT_L
        CHAN2_FLOAT_M
        CHAN2_FLOAT_L
        CHAN3_FLOAT_M
        CHAN3_FLOAT_L
        CHAN4_FLOAT_M
        CHAN4_FLOAT_L
        FIRMWARE_VERSION
        RESET
        ADDR
        BAUDR
        CONFIG_CH1
        CONFIG_CH2
        CONFIG_CH3
        CONFIG_CH4
        AUX_SETTINGS
        VAL_FAULT_1
        VAL_FAULT_2
        VAL_FAULT_3
        VAL_FAULT_4
        COMMAND
        CH1_OFFSET
        CH2_OFFSET
        CH3_OFFSET
        CH4_OFFSET
    End Enum
#Region " Stato "
    ''' <summary>
    ''' Deve essere 0...3
    ''' </summary>
    Private Sub checkChannelNumber(ByVal i As Integer)
        ' Accepts only 0 to 3, which means channel 1 to channel 4; any other value throws a plain
        ' Exception.
        If i < 0 OrElse i > 3 Then Throw New Exception("Canale sbagliato!")
    End Sub
    ''' <summary>
    ''' Errore un canale (guasto tra RTD ed MCU)
    ''' </summary>
    Default Public ReadOnly Property ErroreCanaleGuasto(ByVal i As Integer) As Boolean
        Get
            ' Bits run in reverse order of channels, using bit 11 - i: channel 1 is bit 11 and
            ' channel 4 is bit 8. The range check guarantees that one Case matches.
            checkChannelNumber(i)
            Select Case i
                Case 0 ' Canale 1
                    Return Registri(NReg.STATUS_INP)(11)
                Case 1 ' Canale 2
                    Return Registri(NReg.STATUS_INP)(10)
                Case 2 ' Canale 3
                    Return Registri(NReg.STATUS_INP)(9)
                Case 3 ' Canale 4
                    Return Registri(NReg.STATUS_INP)(8)
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Errore misura fuori scala
    ''' </summary>
    Public ReadOnly Property ErroreMisuraFuoriScala(ByVal i As Integer) As Boolean
        Get
            ' Same reversed layout in the top four bits, using bit 15 - i: channel 1 is bit 15 and
            ' channel 4 is bit 12.
            checkChannelNumber(i)
            Select Case i
                Case 0 ' Canale 1
                    Return Registri(NReg.STATUS_INP)(15)
                Case 1 ' Canale 2
                    Return Registri(NReg.STATUS_INP)(14)
                Case 2 ' Canale 3
                    Return Registri(NReg.STATUS_INP)(13)
                Case 3 ' Canale 4
                    Return Registri(NReg.STATUS_INP)(12)
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Canale 1 (in ottavi di grado)
    ''' </summary>
    Public ReadOnly Property MisuraCanaleI(ByVal i As Integer) As Short
        Get
            checkChannelNumber(i)
            ' Registers 2 to 5 hold the four integer readings one after another.
            Return Registri(NReg.CHAN1_DEC + i).Valore
        End Get
    End Property
    ''' <summary>
    ''' Canale 1 (in gradi, °C o °F o Ohm)
    ''' </summary>
    Public ReadOnly Property MisuraCanaleF(ByVal i As Integer) As Single
        Get
            checkChannelNumber(i)
            ' Each reading spans two registers, with the _M word first in the list, and the _L
            ' word is passed as the first argument. For i = 2 (channel 3) that means CHAN3_FLOAT_L
            ' (11) and CHAN3_FLOAT_M (10).
            Return Utils.Converter.Shorts_To_Single(Registri(NReg.CHAN1_FLOAT_L + 2 * i).Valore, Registri(NReg.CHAN1_FLOAT_M + 2 * i).Valore)
        End Get
    End Property
#End Region
#Region " Configurazione "
    ''' <summary>
    ''' Indirizzo sulla rete Modbus e Baudrate
    ''' </summary>
    Public Overrides Property IndirizzoReg() As Integer
        Get
            ' The address is the high byte of ADDR; Parity below uses the low byte of the same
            ' register.
            Return Registri(NReg.ADDR).HiByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.ADDR).HiByte = value
        End Set
    End Property
    Public Property Parity() As Integer
        Get
            ' Parity is the low two bits of ADDR's low byte. The setter keeps the bits above by
            ' adding back (LoByte \ 4) * 4, so the value must be 0 to 3.
            Return Registri(NReg.ADDR).LoByte Mod 4
        End Get
        Set(ByVal value As Integer)
            Dim stop1 As Integer = Registri(NReg.ADDR).LoByte \ 4
            Registri(NReg.ADDR).LoByte = value + stop1 * 4
        End Set
    End Property
    Public Overrides Property BaudRate() As Integer
        Get
            ' The high byte of BAUDR is read and written as is, with no scaling applied here.
            Return Registri(NReg.BAUDR).HiByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.BAUDR).HiByte = value
        End Set
    End Property
    Public Overrides ReadOnly Property StatusRegister() As Integer
        Get
            ' Returns RESET, register 15, for this override.
            Return NReg.RESET
        End Get
    End Property
    Public Property FiltroAttivo(ByVal i As Integer) As Boolean
        Get
            checkChannelNumber(i)
            ' Bit 9 of the channel's own configuration register, CONFIG_CH1 + i, which covers
            ' registers 18 to 21.
            Return Registri(NReg.CONFIG_CH1 + i)(9)
        End Get
        Set(ByVal value As Boolean)
            checkChannelNumber(i)
            Registri(NReg.CONFIG_CH1 + i)(9) = value
        End Set
    End Property
    ''' <summary>
    ''' Velocità di acquisizione canali (3 bit)
    ''' </summary>
    Public Property ChannelSpeed(ByVal i As Integer) As Integer
        Get
            checkChannelNumber(i)
            ' Speed is bits 0 to 2, read as LoByte Mod 8. The setter writes the three bits one by
            ' one, so the other bits of the register stay as they are.
            Return Registri(NReg.CONFIG_CH1 + i).LoByte Mod 8
        End Get
        Set(ByVal value As Integer)
            checkChannelNumber(i)
            ' Trim the number
            If value < 0 Then value = 0
            ' Values are clamped to 0 to 5, so 9 becomes 5 (binary 101): bits 0 and 2 are set and
            ' bit 1 is cleared. Values 6 and 7 fit three bits but are never written.
            If value > 5 Then value = 5
            Registri(NReg.CONFIG_CH1 + i)(0) = Utils.Converter.GetBit(value, 0)
            Registri(NReg.CONFIG_CH1 + i)(1) = Utils.Converter.GetBit(value, 1)
            Registri(NReg.CONFIG_CH1 + i)(2) = Utils.Converter.GetBit(value, 2)
        End Set
    End Property
    ''' <summary>
    ''' Compensazione 3 fili (3/4 fili se disabilitato)
    ''' </summary>
    Public Property Compensazione3fili(ByVal i As Integer) As Boolean
        Get
            checkChannelNumber(i)
            Return Registri(NReg.CONFIG_CH1 + i)(3)
        End Get
        Set(ByVal value As Boolean)
            checkChannelNumber(i)
            Registri(NReg.CONFIG_CH1 + i)(3) = value
        End Set
    End Property
    ''' <summary>
    ''' TRUE: Ohm, FALSE > °C, °F
    ''' </summary>
    Public Property MisuraInOhm(ByVal i As Integer) As Boolean
        Get
            checkChannelNumber(i)
            Return Registri(NReg.CONFIG_CH1 + i)(5)
        End Get
        Set(ByVal value As Boolean)
            checkChannelNumber(i)
            Registri(NReg.CONFIG_CH1 + i)(5) = value
        End Set
    End Property
    ''' <summary>
    ''' Tipo di termistore usato nella temperatura (3 bit)
    ''' </summary>
    Public Property TipoSensoreRTD(ByVal i As Integer) As Integer
        Get
            checkChannelNumber(i)
            ' Sensor type is bits 6 to 8 read as a 3-bit number. CInt(True) is -1 in Visual Basic,
            ' so Math.Abs is applied before weighting: with bits 6 and 8 set, the result is 1 + 0
            ' + 4 = 5.
            Return Math.Abs(CInt(Registri(NReg.CONFIG_CH1 + i).Valore.Bit(6))) + Math.Abs(CInt(Registri(NReg.CONFIG_CH1 + i).Valore.Bit(7))) * 2 + Math.Abs(CInt(Registri(NReg.CONFIG_CH1 + i).Valore.Bit(8))) * 4
        End Get
        Set(ByVal value As Integer)
            checkChannelNumber(i)
            ' Trim the number
            If value < 0 Then value = 0
            ' Values are clamped to 0 to 7, the full 3-bit range, then written bit by bit into
            ' bits 6 to 8.
            If value > 7 Then value = 7
            Registri(NReg.CONFIG_CH1 + i)(6) = Utils.Converter.GetBit(value, 0)
            Registri(NReg.CONFIG_CH1 + i)(7) = Utils.Converter.GetBit(value, 1)
            Registri(NReg.CONFIG_CH1 + i)(8) = Utils.Converter.GetBit(value, 2)
        End Set
    End Property
    ''' <summary>
    ''' Se True, si scatena l'azione al FAULT, se False si esclude l'azione al FAULT
    ''' </summary>
    Public Property AzioneFault(ByVal i As Integer) As Boolean
        Get
            checkChannelNumber(i)
            ' Fault actions are bits 0 to 3 of AUX_SETTINGS in reverse order, using bit 3 - i:
            ' channel 1 is bit 3 and channel 4 is bit 0.
            Return Registri(NReg.AUX_SETTINGS)(3 - i)
        End Get
        Set(ByVal value As Boolean)
            checkChannelNumber(i)
            Registri(NReg.AUX_SETTINGS)(3 - i) = value
        End Set
    End Property
    Public Property SwappedFP() As Boolean
        Get
            ' Bit 15 of the same AUX_SETTINGS register that holds the fault action bits.
            Return Registri(NReg.AUX_SETTINGS)(15)
        End Get
        Set(ByVal value As Boolean)
            Registri(NReg.AUX_SETTINGS)(15) = value
        End Set
    End Property
    ''' <summary>
    ''' Se io leggo 666, devo vedere chiaramente che l'errore è di "fuori scala"...non StopBits<>0
    ''' </summary>
    Public Property FaultValue(ByVal i As Integer) As Short
        Get
            checkChannelNumber(i)
            ' One signed register per channel, VAL_FAULT_1 + i, covering registers 23 to 26.
            Return Registri(NReg.VAL_FAULT_1 + i).Valore
        End Get
        Set(ByVal value As Short)
            Registri(NReg.VAL_FAULT_1 + i).Valore = value
        End Set
    End Property
#End Region
End Class
End Namespace
