' Models a digital I/O module with sixteen inputs, eight outputs and eight 32-bit counters. Each
' counter and each preset is stored as a high/low register pair and combined through Converter.
' Indexed properties validate their index with checkDI, checkDO or CheckCounter before touching a
' register, and throw a localized error when the index is out of range. Settings are packed into
' bytes: ADDRESS holds the address in its high byte and parity in the low two bits of its low
' byte, while BAUDRATE holds the baud-rate code and the response delay.
Option Strict Off
Option Explicit On
Imports Landador.Utils
Imports ZNET.TestiNs
Namespace Moduli
  Public Class ZC16DI8DO
    Inherits Modulo

    'Comandi
    Public Const CMD_RESET As UShort = &HC1A0
    Public Const CMD_SAVE_EEPROM As UShort = &HBAB0
    Public Const CMD_FORCE_COUNTER_PRESET As UShort = &H5CFF
    Public Const CMD_FORCE_COUNTER_RESET As UShort = &H5DFF
    Public Const CMD_FORCE_OVERFLOW_RESET As UShort = &H5EFF

    'Costanti
    Public Const DI_NUMBER As Integer = 16
    Public Const DO_NUMBER As Integer = 8
    Public Const COUNTER_NUMBER As Integer = 8

    'Registri
    Public Enum NReg
      MACHINE_ID   'MpB0 0
      INPUT1_8     'MpB1 1
      INPUT9_16    'MpB2 2
      OUTPUT1_8    'MpB3 3
      OUT_STATUS_1_8    'MpB4 4
      OVERFLOW     'MpB5 5
      COUNTER1_H   'MpB6 6
      COUNTER1_L   'MpB7 7
      COUNTER2_H   'MpB8 8
      COUNTER2_L   'MpB9 9
      COUNTER3_H   'MpB10 10
      COUNTER3_L   'MpB11 11
      COUNTER4_H   'MpB12 12
      COUNTER4_L   'MpB13 13
      COUNTER5_H   'MpB14 14
      COUNTER5_L   'MpB15 15
      COUNTER6_H   'MpB16 16
      COUNTER6_L   'MpB17 17
      COUNTER7_H   'MpB18 18
      COUNTER7_L   'MpB19 19
      COUNTER8_H   'MpB20 20
      COUNTER8_L   'MpB21 21
      PRESET_C1_H  'MpB22 22
      PRESET_C1_L  'MpB23 23
      PRESET_C2_H  'MpB24 24
      PRESET_C2_L  'MpB25 25
      PRESET_C3_H  'MpB26 26
      PRESET_C3_L  'MpB27 27
      PRESET_C4_H  'MpB28 28
      PRESET_C4_L  'MpB29 29
      PRESET_C5_H  'MpB30 30
      PRESET_C5_L  'MpB31 31
      PRESET_C6_H  'MpB32 32
      PRESET_C6_L  'MpB33 33
      PRESET_C7_H  'MpB34 34
      PRESET_C7_L  'MpB35 35
      PRESET_C8_H  'MpB36 36
      PRESET_C8_L  'MpB37 37
      ERROR_MODE_1_8     'MpB38 38
      ERROR_VALUE_1_8   'MpB39 39
      FILTER_MASK_1_8 '40
      FILTER_NR '41
      FILTER_HIGH  '42
      FILTER_LOW   '43
      ADDRESS      'MpB40 44
      BAUDRATE     'MpB41 45
      MODBUS_FAIL_MODE 'MpB42 46
      MODBUS_FAIL_TIMEOUT   'MpB43 47
      COMMAND      'MpB44 48
      INPUTS_1_16   'MpB18 49
      FIRMWARE_VERSION   'MpB31 50
    End Enum


    Public Property Parity() As Integer
      Get
        ' Parity is the low two bits of ADDRESS's low byte. As in Z8TC, the setter keeps the upper
        ' six bits, provided the value is 0 to 3.
        Return Registri(NReg.ADDRESS).LoByte Mod 4
      End Get
      Set(ByVal value As Integer)
        Dim AuxSettingH As Integer = Registri(NReg.ADDRESS).LoByte \ 4
        Registri(NReg.ADDRESS).LoByte = (value + (AuxSettingH * 4))
      End Set
    End Property

    Public Property RitardoComunicazione() As Integer
      Get
        Return Registri(NReg.BAUDRATE).LoByte
      End Get
      Set(ByVal value As Integer)
        Registri(NReg.BAUDRATE).LoByte = value
      End Set
    End Property

    ''' <summary>Input digitale</summary>
    ''' <param name="i">Indice - Numero di canale (0..15)</param>
    ''' <value>Valore dell'input (on-off)</value>
    ''' <returns>Stato dell'input (on-off)</returns>
    ''' <remarks>Questo metodo è di default (input di un vettore)</remarks>
    Default Public ReadOnly Property Input(ByVal i As Integer) As Boolean
      Get
        checkDI(i)
        ' Inputs span two registers of eight bits each. Input 10 reads INPUT9_16 (10 \ 8 = 1), bit
        ' 2 (10 Mod 8).
        Return Registri(NReg.INPUT1_8 + i \ 8).Bit(i Mod 8)
      End Get
    End Property


    Public ReadOnly Property Overflow(ByVal i As Integer) As Boolean
      Get
        CheckCounter(i)
        ' Overflow flags are the low byte of OVERFLOW, one bit per counter from 0 to 7.
        Return Converter.GetBit(Registri(NReg.OVERFLOW).LoByte, i)
      End Get
    End Property

    Public ReadOnly Property Counter(ByVal i As Integer) As UInteger
      Get
        CheckCounter(i)
        ' Counter i combines the low register COUNTER1_L + 2i with the high register COUNTER1_H +
        ' 2i, passing the low one first. Counter 3 combines registers 13 and 12.
        Return Converter.UShorts_To_UInteger(Registri(NReg.COUNTER1_L + i * 2).ValoreUnsigned, _
        Registri(NReg.COUNTER1_H + i * 2).ValoreUnsigned)
      End Get
    End Property


    Public Property FilteredCounter() As Boolean
      Get
        ' Any non-zero mask reads as filtered, while the setter writes either all eight bits
        ' (&HFF) or none.
        Return Registri(NReg.FILTER_MASK_1_8).LoByte <> 0
      End Get
      Set(ByVal value As Boolean)
        If value Then Registri(NReg.FILTER_MASK_1_8).LoByte = &HFF Else Registri(NReg.FILTER_MASK_1_8).LoByte = 0
      End Set
    End Property

    Public Property FilterNumber() As Integer
      Get
        ' A stored 0 is reported as 1, matching the lower bound that the setter and GetFrequency
        ' enforce.
        Dim tmp As Integer = Registri(NReg.FILTER_NR).LoByte
        If tmp < 1 Then tmp = 1
        Return tmp
      End Get
      Set(ByVal value As Integer)
        ' Clamped to 1..255 so the value fits the low byte: 0 stores 1 and 300 stores 255.
        If value < 1 Then value = 1
        If value > 255 Then value = 255
        Registri(NReg.FILTER_NR).LoByte = value
      End Set
    End Property

    ''' <summary>
    ''' Works from the filter number alone, clamped as in FilterNumber. A value of 1 returns the
    ''' fixed 2100; otherwise the result is 1 / (fn × 0.00024), so 2 gives about 2083.3 and 255
    ''' about 16.34.
    ''' </summary>
    Shared Function GetFrequency(fn As Integer) As Double
      If fn < 1 Then fn = 1
      If fn > 255 Then fn = 255
      If fn = 1 Then
        Return 2100
      Else
        Return 1 / (fn * 0.00024)
      End If
    End Function

    Public Property PresetCounter(ByVal i As Integer) As UInteger
      Get
        CheckCounter(i)
        ' Uses the same pairing as Counter: preset i is PRESET_C1_L + 2i for the low half and
        ' PRESET_C1_H + 2i for the high half.
        Return Converter.UShorts_To_UInteger(Registri(NReg.PRESET_C1_L + i * 2).ValoreUnsigned, _
        Registri(NReg.PRESET_C1_H + i * 2).ValoreUnsigned)
      End Get
      Set(ByVal value As UInteger)
        CheckCounter(i)
        ' The value is split with Converter.LoUShort and HiUShort into the two registers of the
        ' pair, low register first.
        Registri(NReg.PRESET_C1_L + i * 2).ValoreUnsigned = Converter.LoUShort(value)
        Registri(NReg.PRESET_C1_H + i * 2).ValoreUnsigned = Converter.HiUShort(value)
      End Set
    End Property


    ''' <summary>Output</summary>
    Public Property Output(ByVal i As Integer) As Boolean
      Get
        checkDO(i)
        ' With eight outputs, i \ 8 is always 0, so every output is a bit of OUTPUT1_8.
        Return Registri(NReg.OUTPUT1_8 + i \ 8).Bit(i Mod 8)
      End Get
      Set(ByVal Value As Boolean)
        checkDO(i)
        Registri(NReg.OUTPUT1_8 + i \ 8).Bit(i Mod 8) = Value
      End Set
    End Property

    ''' <summary>Output</summary>
    Public ReadOnly Property OutputValue(ByVal i As Integer) As Boolean
      Get
        checkDO(i)
        ' Reads OUT_STATUS_1_8, a separate register from the OUTPUT1_8 register that Output
        ' writes.
        Return Registri(NReg.OUT_STATUS_1_8 + i \ 8).Bit(i Mod 8)
      End Get
    End Property

    Public Property ErrorModeLoadSafety() As Boolean
      Get
        ' True only when all eight bits are set; any partial mask reads as False.
        Return Registri(NReg.ERROR_MODE_1_8).LoByte = &HFF
      End Get
      Set(ByVal value As Boolean)
        Dim tmp As Byte = &H0
        If value Then tmp = &HFF
        Registri(NReg.ERROR_MODE_1_8).LoByte = tmp
      End Set
    End Property

    Public Property ErrorModeValue(ByVal i As Integer) As Boolean
      Get
        checkDO(i)
        ' Output i's error value is bit i of ERROR_VALUE_1_8.
        Return Registri(NReg.ERROR_VALUE_1_8 + i \ 8).Bit(i Mod 8)
      End Get
      Set(ByVal value As Boolean)
        checkDO(i)
        Registri(NReg.ERROR_VALUE_1_8 + i \ 8).Bit(i Mod 8) = value
      End Set
    End Property

    ''' <summary>UART serial</summary>
    Public Property ModbusFailModeON() As Boolean
      Get
        ' Uses the register's default indexer at position 0.
        Return Registri(NReg.MODBUS_FAIL_MODE)(0)
      End Get
      Set(ByVal value As Boolean)
        Registri(NReg.MODBUS_FAIL_MODE)(0) = value
      End Set
    End Property

    Public Property ModbusFailTimeout() As Decimal
      Get
        ' The low byte counts tenths, so a stored 37 reads as 3.7.
        Return Registri(NReg.MODBUS_FAIL_TIMEOUT).LoByte / 10
      End Get
      Set(ByVal Value As Decimal)
        ' Clamped to 0..25.5 so that value × 10 stays within the 0..255 of one byte; 3.7 is stored
        ' as 37.
        If Value < 0 Then Value = 0
        If Value > 25.5 Then Value = 25.5
        Registri(NReg.MODBUS_FAIL_TIMEOUT).LoByte = Value * 10
      End Set
    End Property

    ''' <summary>Registro last failure</summary>
    Public Overrides ReadOnly Property StatusRegister() As Integer
      Get
        ' Reports the index of the COMMAND register (48).
        Return NReg.COMMAND
      End Get
    End Property

    ''' <summary>Indirizzo/registro stato macchina ID-REV</summary>
    Public Overrides Property IndirizzoReg() As Integer
      Get
        ' The address lives in the high byte of ADDRESS; the low byte holds the parity bits used
        ' by Parity.
        Return Registri(NReg.ADDRESS).HiByte
      End Get
      Set(ByVal Value As Integer)
        Registri(NReg.ADDRESS).HiByte = Value
      End Set
    End Property

    ''' <summary>Baud-rate</summary>
    Public Overrides Property BaudRate() As Integer
      Get
        Return Registri(NReg.BAUDRATE).HiByte
      End Get
      Set(ByVal Value As Integer)
        Registri(NReg.BAUDRATE).HiByte = Value
      End Set
    End Property

    Private Sub checkDI(ByVal i As Integer)
      ' Accepts 0 to 15, and TestiLoc supplies the message text.
      If (i < 0) OrElse (i > DI_NUMBER - 1) Then
        Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
      End If
    End Sub

    Private Sub checkDO(ByVal i As Integer)
      If (i < 0) OrElse (i > DO_NUMBER - 1) Then
        Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
      End If
    End Sub

    Private Sub CheckCounter(ByVal i As Integer)
      If (i < 0) OrElse (i > COUNTER_NUMBER - 1) Then
        Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
      End If
    End Sub


  End Class
End Namespace
