' Wraps the register array inherited from Modulo for six module classes: ZC24DO, ZC24DI, ZDIO,
' Z204, Z3AO and Z3AO_1. Each class turns whole registers, single bytes or single bits into typed
' properties, scaling or clamping values on the way. Every class has an NReg enum whose values are
' indices into Registri, so changing an enum value moves every property that uses it. Setters that
' own only part of a register usually rebuild it with masks so the other fields keep their bits.
' Each class overrides StatusRegister, IndirizzoReg and BaudRate to say where its command or
' status, address and baud fields are. Z204 and Z3AO_1 also extend Carica and Salva: each calls
' the base version first, then handles its own INI section.
Imports Landador.Utils
Imports Landador.Configurazione

Namespace Moduli

  Partial Public Class ZC24DO
    Inherits Modulo

    ''' <summary>
    ''' NReg values are indices into Registri. The three 8-channel groups are consecutive, so
    ''' Output, OutputValue and ErrorModeValue compute the register as a base index plus i \ 8
    ''' rather than naming these members.
    ''' </summary>
    Public Enum NReg
      MACHINE_ID = 0
      OUTPUT1_8 = 1
      OUTPUT9_16 = 2
      OUTPUT17_24 = 3
      STATUS_1_8 = 4
      STATUS_9_16 = 5
      STATUS_17_24 = 6
      ERROR_MODE_1_8 = 7
      ERROR_MODE_9_16 = 8
      ERROR_MODE_17_24 = 9
      ERROR_VALUE_1_8 = 10
      ERROR_VALUE_9_16 = 11
      ERROR_VALUE_17_24 = 12
      ADDRESS = 13
      BAUDRATE = 14
      MODBUS_FAIL_MODE = 15
      MODBUS_FAIL_TIMEOUT = 16
      COMMAND = 17
      OUTPUTS_1_16 = 18
      OUTPUTS_17_24 = 19
      FIRMWARE_VERSION = 20
    End Enum

    ''' <summary>
    ''' Command words. ZC24DI repeats the same two values, and CMD_RESET has the same value in ZDIO,
    ''' Z204 and Z3AO_1.
    ''' </summary>
    Public Const CMD_RESET As UShort = 49568
    Public Const CMD_SAVE_EEPROM As UShort = 47792

    ''' <summary>
    ''' Matches the 0..23 channel range that checkDO enforces.
    ''' </summary>
    Public Const DO_NUMBER = 24


    ''' <summary>
    ''' Parity is LoByte Mod 4 of ADDRESS, and the setter keeps the part above it. With LoByte 13
    ''' the getter returns 1; setting 2 gives hi = 3 and writes 2 + 3 * 4 = 14. The value is added
    ''' without masking, so only 0..3 leaves the upper part unchanged, and a sum over 255 makes
    ''' CByte throw.
    ''' </summary>
    Public Property Parity As Integer
      Get
        Return Registri(NReg.ADDRESS).LoByte Mod 4
      End Get
      Set(value As Integer)
        Dim hi = Registri(NReg.ADDRESS).LoByte \ 4
        Registri(NReg.ADDRESS).LoByte = CByte(value + hi * 4)
      End Set
    End Property
    ''' <summary>
    ''' Uses the whole LoByte of BAUDRATE, while BaudRate uses the HiByte of the same register.
    ''' CByte throws outside 0..255.
    ''' </summary>
    Public Property RitardoComunicazione As Integer
      Get
        Return Registri(NReg.BAUDRATE).LoByte
      End Get
      Set(value As Integer)
        Registri(NReg.BAUDRATE).LoByte = CByte(value)
      End Set
    End Property

    ''' <summary>
    ''' Default indexer. Channel i is register 1 + i \ 8 (OUTPUT1_8..OUTPUT17_24), bit index i Mod
    ''' 8, so i = 10 is register 2, bit 2.
    ''' </summary>
    Default Public Property Output(i As Integer) As Boolean
      Get
        checkDO(i)
        Return Registri(1 + (i \ 8))(i Mod 8)
      End Get
      Set(value As Boolean)
        checkDO(i)
        Registri(1 + (i \ 8))(i Mod 8) = value
      End Set
    End Property
    ''' <summary>
    ''' Read-only, same split from base index 4 (STATUS_1_8..STATUS_17_24), so i = 17 reads register
    ''' 6, bit 1.
    ''' </summary>
    Public ReadOnly Property OutputValue(i As Integer) As Boolean
      Get
        checkDO(i)
        Return Registri(4 + (i \ 8))(i Mod 8)
      End Get
    End Property
    ''' <summary>
    ''' True only when all three ERROR_MODE LoBytes are 255; a mixed set reads as False. The setter
    ''' writes 255 or 0 to all three, replacing any mix.
    ''' </summary>
    Public Property ErrorModeLoadSafety As Boolean
      Get
        Return (Registri(NReg.ERROR_MODE_1_8).LoByte = 255 AndAlso
                Registri(NReg.ERROR_MODE_9_16).LoByte = 255 AndAlso
                Registri(NReg.ERROR_MODE_17_24).LoByte = 255
               )
      End Get
      Set(value As Boolean)
        Dim n As Byte = 0
        If value Then n = 255
        Registri(NReg.ERROR_MODE_1_8).LoByte = n
        Registri(NReg.ERROR_MODE_9_16).LoByte = n
        Registri(NReg.ERROR_MODE_17_24).LoByte = n
      End Set
    End Property
    ''' <summary>
    ''' Same i \ 8 and i Mod 8 split as Output, from base index 10
    ''' (ERROR_VALUE_1_8..ERROR_VALUE_17_24).
    ''' </summary>
    Public Property ErrorModeValue(i As Integer) As Boolean
      Get
        checkDO(i)
        Return Registri(10 + (i \ 8))(i Mod 8)
      End Get
      Set(value As Boolean)
        checkDO(i)
        Registri(10 + (i \ 8))(i Mod 8) = value
      End Set
    End Property
    ''' <summary>
    ''' Reads and writes only bit 0 of MODBUS_FAIL_MODE.
    ''' </summary>
    Public Property ModbusFailModeON As Boolean
      Get
        Return Registri(NReg.MODBUS_FAIL_MODE)(0)
      End Get
      Set(value As Boolean)
        Registri(NReg.MODBUS_FAIL_MODE)(0) = value
      End Set
    End Property
    ''' <summary>
    ''' Stored as tenths in one byte, so input is clamped to 0..25.5 first. 3.7 is stored as 37 and
    ''' reads back as 3.7. CByte rounds halves to even, so 1.25 (12.5) is stored as 12.
    ''' </summary>
    Public Property ModbusFailTimeout As Decimal
      Get
        Return Registri(NReg.MODBUS_FAIL_TIMEOUT).LoByte / 10
      End Get
      Set(value As Decimal)
        If value < 0.0 Then value = 0
        If value > 25.5 Then value = 25.5D
        Registri(NReg.MODBUS_FAIL_TIMEOUT).LoByte = CByte(value * 10)
      End Set
    End Property


    ''' <summary>
    ''' Returns the index of the COMMAND register, not its contents.
    ''' </summary>
    Public Overrides ReadOnly Property StatusRegister() As Integer
      Get
        Return NReg.COMMAND
      End Get
    End Property

    ''' <summary>
    ''' The address is the HiByte of ADDRESS, sharing that register with Parity in the LoByte.
    ''' </summary>
    Public Overrides Property IndirizzoReg() As Integer
      Get
        Return Registri(NReg.ADDRESS).HiByte
      End Get
      Set(value As Integer)
        Registri(NReg.ADDRESS).HiByte = CByte(value)
      End Set
    End Property
    Public Overrides Property BaudRate() As Integer
      Get
        Return Registri(NReg.BAUDRATE).HiByte
      End Get
      Set(value As Integer)
        Registri(NReg.BAUDRATE).HiByte = CByte(value)
      End Set
    End Property

    ''' <summary>
    ''' Rejects channels outside 0..23 with the localized channel-number message before any register
    ''' index is computed.
    ''' </summary>
    Private Sub checkDO(i As Integer)
      If (i < 0) Or (i > 23) Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)
    End Sub

    Public Sub New()
    End Sub

  End Class

  Partial Public Class ZC24DI
    Inherits Modulo

    ''' <summary>
    ''' Counter and preset registers come in H/L pairs in channel order from COUNTER1_H and
    ''' PRESET_C1_H. Counter and PresetCounter rely on this when they step by i * 2.
    ''' </summary>
    Public Enum NReg
      MACHINE_ID = 0
      INPUT1_8 = 1
      INPUT9_16 = 2
      INPUT17_24 = 3
      OVERFLOW = 4
      COUNTER1_H = 5
      COUNTER1_L = 6
      COUNTER2_H = 7
      COUNTER2_L = 8
      COUNTER3_H = 9
      COUNTER3_L = 10
      COUNTER4_H = 11
      COUNTER4_L = 12
      COUNTER5_H = 13
      COUNTER5_L = 14
      COUNTER6_H = 15
      COUNTER6_L = 16
      COUNTER7_H = 17
      COUNTER7_L = 18
      COUNTER8_H = 19
      COUNTER8_L = 20
      FILTER_MASK_1_8 = 21
      FILTER_NR = 22
      FILTER_HIGH = 23
      FILTER_LOW = 24
      PRESET_C1_H = 25
      PRESET_C1_L = 26
      PRESET_C2_H = 27
      PRESET_C2_L = 28
      PRESET_C3_H = 29
      PRESET_C3_L = 30
      PRESET_C4_H = 31
      PRESET_C4_L = 32
      PRESET_C5_H = 33
      PRESET_C5_L = 34
      PRESET_C6_H = 35
      PRESET_C6_L = 36
      PRESET_C7_H = 37
      PRESET_C7_L = 38
      PRESET_C8_H = 39
      PRESET_C8_L = 40
      ADDRESS = 41
      BAUDRATE = 42
      COMMAND = 43
      INPUTS_1_16 = 44
      INPUTS_17_24 = 45
      FIRMWARE_VERSION = 46
    End Enum

    Public Const CMD_RESET As UShort = 49568
    Public Const CMD_SAVE_EEPROM As UShort = 47792
    Public Const CMD_FORCE_COUNTER_PRESET As UShort = 23807
    Public Const CMD_FORCE_COUNTER_RESET As UShort = 24063
    Public Const CMD_FORCE_OVERFLOW_RESET As UShort = 24319

    Public Const DI_NUMBER = 24
    Public Const COUNTER_NUMBER = 8

    ''' <summary>
    ''' Same packing as ZC24DO.Parity, here in the LoByte of ADDRESS (index 41).
    ''' </summary>
    Public Property Parity As Integer
      Get
        Return Registri(NReg.ADDRESS).LoByte Mod 4
      End Get
      Set(value As Integer)
        Dim hi = Registri(NReg.ADDRESS).LoByte \ 4
        Registri(NReg.ADDRESS).LoByte = CByte(value + hi * 4)
      End Set
    End Property
    Public Property RitardoComunicazione As Integer
      Get
        Return Registri(NReg.BAUDRATE).LoByte
      End Get
      Set(value As Integer)
        Registri(NReg.BAUDRATE).LoByte = CByte(value)
      End Set
    End Property

    ''' <summary>
    ''' Builds a four-byte array from the three input LoBytes plus a zero and converts it with
    ''' BitConverter.ToInt32, which follows machine byte order. On a little-endian machine INPUT1_8
    ''' fills the lowest byte, INPUT9_16 the next and INPUT17_24 the third. The word is then passed
    ''' to GetBit with the channel index i.
    ''' </summary>
    Default Public ReadOnly Property Input(i As Integer) As Boolean
      Get
        checkDI(i)
        Return GetBit(BitConverter.ToInt32({Registri(NReg.INPUT1_8).LoByte, Registri(NReg.INPUT9_16).LoByte, Registri(NReg.INPUT17_24).LoByte, CByte(0)}, 0), i)
      End Get
    End Property
    ''' <summary>
    ''' One flag per counter in the LoByte of OVERFLOW, selected by GetBit with a counter index
    ''' 0..7.
    ''' </summary>
    Public ReadOnly Property Overflow(i As Integer) As Boolean
      Get
        checkCounter(i)
        Return GetBit(Registri(NReg.OVERFLOW).LoByte, i)
      End Get
    End Property

    ''' <summary>
    ''' Each counter spans two registers. For i = 2 the L register is 6 + 4 = 10 (COUNTER3_L) and
    ''' the H register is 5 + 4 = 9 (COUNTER3_H). The L value is passed first to
    ''' UShorts_To_UInteger.
    ''' </summary>
    Public ReadOnly Property Counter(i As Integer) As UInteger
      Get
        checkCounter(i)
        Return UShorts_To_UInteger(Registri(NReg.COUNTER1_L + i * 2).ValoreUnsigned,
                                   Registri(NReg.COUNTER1_H + i * 2).ValoreUnsigned)
      End Get
    End Property

    ''' <summary>
    ''' Any nonzero LoByte in FILTER_MASK_1_8 reads as True. The setter writes 255 or 0, so the
    ''' whole byte changes together.
    ''' </summary>
    Public Property FilteredCounter As Boolean
      Get
        Return Registri(NReg.FILTER_MASK_1_8).LoByte <> 0
      End Get
      Set(value As Boolean)
        If value Then
          Registri(NReg.FILTER_MASK_1_8).LoByte = 255
        Else
          Registri(NReg.FILTER_MASK_1_8).LoByte = 0
        End If
      End Set
    End Property

    ''' <summary>
    ''' A stored 0 is reported as 1, matching the setter's lower bound.
    ''' </summary>
    Public Property FilterNumber As Integer
      Get
        Dim fn As Integer = Registri(NReg.FILTER_NR).LoByte
        If fn < 1 Then fn = 1
        Return fn
      End Get
      Set(value As Integer)
        ' Clamps to 1..255 and stores the value in FILTER_NR. It also splits the value so
        ' FILTER_LOW gets value \ 2 and FILTER_HIGH the rest; the two always add up to the value,
        ' so 7 gives 3 and 4.
        If value < 1 Then value = 1
        If value > 255 Then value = 255
        Registri(NReg.FILTER_NR).LoByte = CByte(value)
        Registri(NReg.FILTER_LOW).LoByte = CByte(value \ 2)
        Registri(NReg.FILTER_HIGH).LoByte = CByte(value - (value \ 2))
      End Set
    End Property

    ''' <summary>
    ''' Works on a filter number, not on registers, with the same 1..255 clamp as FilterNumber. fn =
    ''' 1 returns a fixed 2100; otherwise the result is 1 / (fn * 0.00024), so fn = 2 gives about
    ''' 2083.3 and fn = 255 about 16.3.
    ''' </summary>
    Public Shared Function GetFrequency(fn As Integer) As Double
      If fn < 1 Then fn = 1
      If fn > 255 Then fn = 255

      Dim freq As Double
      If fn = 1 Then
        freq = 2100
      Else
        freq = 1 / (fn * 0.00024)
      End If

      Return freq
    End Function


    ''' <summary>
    ''' Same pair layout as Counter, starting at PRESET_C1_H/PRESET_C1_L. The setter writes LoUShort
    ''' of the value to the L register and HiUShort to the H register.
    ''' </summary>
    Public Property PresetCounter(i As Integer) As UInteger
      Get
        checkCounter(i)
        Return UShorts_To_UInteger(Registri(NReg.PRESET_C1_L + i * 2).ValoreUnsigned,
                                   Registri(NReg.PRESET_C1_H + i * 2).ValoreUnsigned)
      End Get
      Set(value As UInteger)
        checkCounter(i)
        Registri(NReg.PRESET_C1_L + i * 2).ValoreUnsigned = LoUShort(value)
        Registri(NReg.PRESET_C1_H + i * 2).ValoreUnsigned = HiUShort(value)
      End Set
    End Property

    ''' <summary>
    ''' Index 43, the COMMAND register.
    ''' </summary>
    Public Overrides ReadOnly Property StatusRegister() As Integer
      Get
        Return NReg.COMMAND
      End Get
    End Property

    Public Overrides Property IndirizzoReg() As Integer
      Get
        Return Registri(NReg.ADDRESS).HiByte
      End Get
      Set(value As Integer)
        Registri(NReg.ADDRESS).HiByte = CByte(value)
      End Set
    End Property
    Public Overrides Property BaudRate() As Integer
      Get
        Return Registri(NReg.BAUDRATE).HiByte
      End Get
      Set(value As Integer)
        Registri(NReg.BAUDRATE).HiByte = CByte(value)
      End Set
    End Property

    ''' <summary>
    ''' Inputs allow 0..23 and counters 0..7 (checkCounter below), matching DI_NUMBER and
    ''' COUNTER_NUMBER. Both throw the same localized message.
    ''' </summary>
    Private Sub checkDI(i As Integer)
      If (i < 0) Or (i > 23) Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)
    End Sub
    Private Sub checkCounter(i As Integer)
      If (i < 0) Or (i > 7) Then Throw New Exception(TestiNs.TestiLoc.Moduli.ErrNumeroCanale)
    End Sub

    Public Sub New()
    End Sub

  End Class


  Partial Public Class ZDIO
    Inherits Modulo

    ''' <summary>
    ''' Address and parity share ADDR_PARITY, and baud rate and delay share BAUDR_DELAY. The HiByte
    ''' holds address or baud, the LoByte holds parity or delay.
    ''' </summary>
    Public Enum NReg
      MACHINE_ID = 0
      DIPSWITCHES = 1
      RITARDO_DSW = 2
      RITARDO_MOTORE = 3
      RITARDO_VAL_PNEUMATICA = 4
      RITARDO_VAL_MOT = 5
      ADDR_PARITY = 6
      BAUDR_DELAY = 7
      STATUS = 8
      INPUTS = 9
      OUTPUTS = 10
      FIRMWARE_VERSION = 11
    End Enum

    Public Const CMD_RESET As UShort = 49568

    ''' <summary>
    ''' Values 0..3 fit the two-bit field that Mode reads.
    ''' </summary>
    Public Enum Modes
      IO = 0
      ValvolaPneumatica
      Motore
      ValvolaMotorizzata
    End Enum

    ''' <summary>
    ''' Returns the STATUS index, since this layout has no COMMAND entry.
    ''' </summary>
    Public Overrides ReadOnly Property StatusRegister() As Integer
      Get
        Return NReg.STATUS
      End Get
    End Property

    Public Overrides Property IndirizzoReg() As Integer
      Get
        Return Registri(NReg.ADDR_PARITY).HiByte
      End Get
      Set(value As Integer)
        Registri(NReg.ADDR_PARITY).HiByte = CByte(value)
      End Set
    End Property
    Public Overrides Property BaudRate() As Integer
      Get
        Return Registri(NReg.BAUDR_DELAY).HiByte
      End Get
      Set(value As Integer)
        Registri(NReg.BAUDR_DELAY).HiByte = CByte(value)
      End Set
    End Property
    ''' <summary>
    ''' The getter masks the two low bits. The setter clamps to 0..2 and writes the whole LoByte, so
    ''' any other bits in that byte are cleared.
    ''' </summary>
    Public Property Parity() As Integer
      Get
        Return (Registri(NReg.ADDR_PARITY).LoByte And 3) '11b
      End Get
      Set(value As Integer)
        If (value < 0) Then value = 0
        If (value > 2) Then value = 2
        Registri(NReg.ADDR_PARITY).LoByte = CByte(value And 3)
      End Set
    End Property
    Public Property RitardoComunicazione() As Integer
      Get
        Return Registri(NReg.BAUDR_DELAY).LoByte
      End Get
      Set(value As Integer)
        Registri(NReg.BAUDR_DELAY).LoByte = CByte(value)
      End Set
    End Property
    ''' <summary>
    ''' Output2 is bit 0 of OUTPUTS, Output1 is bit 1 and LEDAllarmePannello is bit 2.
    ''' </summary>
    Public Property Output2() As Boolean
      Get
        Return Registri(NReg.OUTPUTS)(0)
      End Get
      Set(value As Boolean)
        Registri(NReg.OUTPUTS)(0) = value
      End Set
    End Property
    Public Property Output1() As Boolean
      Get
        Return Registri(NReg.OUTPUTS)(1)
      End Get
      Set(value As Boolean)
        Registri(NReg.OUTPUTS)(1) = value
      End Set
    End Property
    Public Property LEDAllarmePannello() As Boolean
      Get
        Return Registri(NReg.OUTPUTS)(2)
      End Get
      Set(value As Boolean)
        Registri(NReg.OUTPUTS)(2) = value
      End Set
    End Property
    ''' <summary>
    ''' Inputs count down through the register: Input6 is bit 10 of INPUTS and Input1 is bit 15.
    ''' </summary>
    Public ReadOnly Property Input6() As Boolean
      Get
        Return Registri(NReg.INPUTS)(10)
      End Get
    End Property
    Public ReadOnly Property Input5() As Boolean
      Get
        Return Registri(NReg.INPUTS)(11)
      End Get
    End Property
    Public ReadOnly Property Input4() As Boolean
      Get
        Return Registri(NReg.INPUTS)(12)
      End Get
    End Property
    Public ReadOnly Property Input3() As Boolean
      Get
        Return Registri(NReg.INPUTS)(13)
      End Get
    End Property
    Public ReadOnly Property Input2() As Boolean
      Get
        Return Registri(NReg.INPUTS)(14)
      End Get
    End Property
    Public ReadOnly Property Input1() As Boolean
      Get
        Return Registri(NReg.INPUTS)(15)
      End Get
    End Property

    ''' <summary>
    ''' Mode is the top two bits of DIPSWITCHES. Masking with 3 after the shift copes with a
    ''' negative word: -16384 shifts to -1, and -1 And 3 gives 3. The setter keeps bits 0..13 with
    ''' mask 16383 and ORs in value &lt;&lt; 14, so ValvolaMotorizzata (3) adds 49152.
    ''' </summary>
    Public Property Mode() As Modes
      Get
        Return CType((Registri(NReg.DIPSWITCHES).Valore >> 14) And 3, Modes) '11b
      End Get
      Set(value As Modes)
        Dim i = CInt(value) << 14
        Dim tmp = Registri(NReg.DIPSWITCHES).Valore And 16383 '00111111_11111111b
        Registri(NReg.DIPSWITCHES).ValoreUnsigned = CUShort(tmp Or i)
      End Set
    End Property
    Public Enum TipoRitardoAllarme
      EEPROM = 0
      Breve = 1
      Medio = 2
      Lungo = 3
    End Enum
    ''' <summary>
    ''' Field in bits 12..13 of DIPSWITCHES. Mask 53247 clears only those two bits, so Mode and the
    ''' low bits survive; Breve (1) adds 4096.
    ''' </summary>
    Public Property RitardoAllarme() As TipoRitardoAllarme
      Get
        Return CType((Registri(NReg.DIPSWITCHES).Valore >> 12) And 3, TipoRitardoAllarme) '11b
      End Get
      Set(value As TipoRitardoAllarme)
        Dim i = CInt(value) << 12
        Dim tmp = Registri(NReg.DIPSWITCHES).Valore And 53247 '11001111_11111111b
        Registri(NReg.DIPSWITCHES).ValoreUnsigned = CUShort(tmp Or i)
      End Set
    End Property
    ''' <summary>
    ''' Tenths of the signed register, so a stored 25 reads as 2.5.
    ''' </summary>
    Public ReadOnly Property RitardoDSW() As Single
      Get
        Return Registri(NReg.RITARDO_DSW).Valore / 10.0!
      End Get
    End Property

    ''' <summary>
    ''' Like RitardoValPneumatica and RitardoValMot, stored as signed tenths, so 2.5 is written as
    ''' 25. CShort rounds halves to even and throws when value * 10 leaves the Short range.
    ''' </summary>
    Public Property RitardoMotore() As Single
      Get
        Return Registri(NReg.RITARDO_MOTORE).Valore / 10.0!
      End Get
      Set(value As Single)
        Registri(NReg.RITARDO_MOTORE).Valore = CShort(value * 10)
      End Set
    End Property
    Public Property RitardoValPneumatica() As Single
      Get
        Return Registri(NReg.RITARDO_VAL_PNEUMATICA).Valore / 10.0!
      End Get
      Set(value As Single)
        Registri(NReg.RITARDO_VAL_PNEUMATICA).Valore = CShort(value * 10)
      End Set
    End Property
    Public Property RitardoValMot() As Single
      Get
        Return Registri(NReg.RITARDO_VAL_MOT).Valore / 10.0!
      End Get
      Set(value As Single)
        Registri(NReg.RITARDO_VAL_MOT).Valore = CShort(value * 10)
      End Set
    End Property

  End Class

  Partial Public Class Z204
    Inherits Modulo

    Public Const CMD_RESET As UShort = 49568

#Region "enum,delegate,constant"
    ''' <summary>
    ''' Unlike the other modules, the baud rate and delay here use whole registers.
    ''' </summary>
    Public Enum NReg
      MACHINE_ID = 0
      FIRMWARE_VERSION = 1
      BAUDR = 2
      SCALE_OUTSET = 3
      DELAY = 4
      ADDR = 5
      INPUT_START = 6
      INPUT_STOP = 7
      CURRENT_OUT_START = 8
      CURRENT_OUT_STOP = 9
      VOLTAGE_OUT_START = 10
      VOLTAGE_OUT_STOP = 11
      STATUS = 12
      VRMS_INT = 13
      VRMS_FLOAT_M = 14
      VRMS_FLOAT_L = 15
      COMMAND = 16
    End Enum

#End Region

    Public Overrides Property IndirizzoReg() As Integer
      Get
        Return Registri(NReg.ADDR).HiByte
      End Get
      Set(value As Integer)
        Registri(NReg.ADDR).HiByte = CByte(value)
      End Set
    End Property
    ''' <summary>
    ''' Same packing as ZC24DO.Parity, in the LoByte of ADDR.
    ''' </summary>
    Public Property Parity() As Integer
      Get
        Return Registri(NReg.ADDR).LoByte Mod 4
      End Get
      Set(value As Integer)
        Dim hi = Registri(NReg.ADDR).LoByte \ 4
        Registri(NReg.ADDR).LoByte = CByte(value + hi * 4)
      End Set
    End Property
    ''' <summary>
    ''' Whole register written through CShort, so values above 32767 throw.
    ''' </summary>
    Public Overrides Property BaudRate() As Integer
      Get
        Return Registri(NReg.BAUDR).Valore
      End Get
      Set(value As Integer)
        Registri(NReg.BAUDR).Valore = CShort(value)
      End Set
    End Property
    ''' <summary>
    ''' Whole register as unsigned, 0..65535; CUShort throws outside that range.
    ''' </summary>
    Public Property RitardoComunicazione() As Integer
      Get
        Return Registri(NReg.DELAY).ValoreUnsigned
      End Get
      Set(value As Integer)
        Registri(NReg.DELAY).ValoreUnsigned = CUShort(value)
      End Set
    End Property
    ''' <summary>
    ''' Low two bits of SCALE_OUTSET. The setter keeps the other bits by masking with 65532 and adds
    ''' the new two bits: a register holding 6, set to 1, becomes 4 + 1 = 5, and bit 2 (OutSet) is
    ''' untouched.
    ''' </summary>
    Public Property InputScale() As Integer
      Get
        Return Registri(NReg.SCALE_OUTSET).ValoreUnsigned And 3
      End Get
      Set(value As Integer)
        Registri(NReg.SCALE_OUTSET).ValoreUnsigned = CUShort((Registri(NReg.SCALE_OUTSET).ValoreUnsigned And 65532) + CUShort(value And 3))
      End Set
    End Property
    ''' <summary>
    ''' Bit 2 of SCALE_OUTSET shown as 1 or 0. Any positive value sets it; zero or a negative value
    ''' clears it.
    ''' </summary>
    Public Property OutSet() As Integer
      Get
        Return If(Registri(NReg.SCALE_OUTSET)(2), 1, 0)
      End Get
      Set(value As Integer)
        Registri(NReg.SCALE_OUTSET)(2) = (value > 0)
      End Set
    End Property
    ''' <summary>
    ''' Unsigned tenths, so 12.5 is stored as 125. A negative value or a result over 65535 makes
    ''' CUShort throw.
    ''' </summary>
    Public Property InputStart() As Single
      Get
        Return Registri(NReg.INPUT_START).ValoreUnsigned / 10.0!
      End Get
      Set(value As Single)
        Registri(NReg.INPUT_START).ValoreUnsigned = CUShort(value * 10)
      End Set
    End Property
    Public Property InputStop() As Single
      Get
        Return Registri(NReg.INPUT_STOP).ValoreUnsigned / 10.0!
      End Get
      Set(value As Single)
        Registri(NReg.INPUT_STOP).ValoreUnsigned = CUShort(value * 10)
      End Set
    End Property
    ''' <summary>
    ''' Unsigned thousandths, so 4.0 is stored as 4000. The same scale applies to all four output
    ''' limits, giving a range of 0 to 65.535.
    ''' </summary>
    Public Property CurrentOutStart() As Single
      Get
        Return Registri(NReg.CURRENT_OUT_START).ValoreUnsigned / 1000.0!
      End Get
      Set(value As Single)
        Registri(NReg.CURRENT_OUT_START).ValoreUnsigned = CUShort(value * 1000)
      End Set
    End Property
    Public Property CurrentOutStop() As Single
      Get
        Return Registri(NReg.CURRENT_OUT_STOP).ValoreUnsigned / 1000.0!
      End Get
      Set(value As Single)
        Registri(NReg.CURRENT_OUT_STOP).ValoreUnsigned = CUShort(value * 1000)
      End Set
    End Property
    Public Property VoltageOutStart() As Single
      Get
        Return Registri(NReg.VOLTAGE_OUT_START).ValoreUnsigned / 1000.0!
      End Get
      Set(value As Single)
        Registri(NReg.VOLTAGE_OUT_START).ValoreUnsigned = CUShort(value * 1000)
      End Set
    End Property
    Public Property VoltageOutStop() As Single
      Get
        Return Registri(NReg.VOLTAGE_OUT_STOP).ValoreUnsigned / 1000.0!
      End Get
      Set(value As Single)
        Registri(NReg.VOLTAGE_OUT_STOP).ValoreUnsigned = CUShort(value * 1000)
      End Set
    End Property

    ''' <summary>
    ''' VRMS_FLOAT_L is passed first and VRMS_FLOAT_M second to Shorts_To_Single, which builds the
    ''' Single from the two signed words.
    ''' </summary>
    Public ReadOnly Property VRMS_FLOAT() As Single
      Get
        Return Shorts_To_Single(Registri(NReg.VRMS_FLOAT_L).Valore, Registri(NReg.VRMS_FLOAT_M).Valore)
      End Get
    End Property

    Public Overrides ReadOnly Property StatusRegister() As Integer
      Get
        Return NReg.COMMAND
      End Get
    End Property
    ''' <summary>
    ''' The two flash error flags are bits 0 and 1 of STATUS.
    ''' </summary>
    Public ReadOnly Property FlashSettingError() As Boolean
      Get
        Return Registri(NReg.STATUS)(0)
      End Get
    End Property
    Public ReadOnly Property FlashTaratureError() As Boolean
      Get
        Return Registri(NReg.STATUS)(1)
      End Get
    End Property

    ''' <summary>
    ''' Saves the current Sezione and puts it back without reading any key; writeToIni does the same
    ''' on saving.
    ''' </summary>
    Private Sub readFromIni(ByVal ini As INI)
      If ini IsNot Nothing Then
        With ini
          Dim tmp = .Sezione
          .Sezione = tmp
        End With
      End If
    End Sub
    Private Sub writeToIni(ByVal ini As INI)
      If ini IsNot Nothing Then
        With ini
          Dim tmp = .Sezione
          .Sezione = tmp
        End With
      End If
    End Sub

    ''' <summary>
    ''' Calls the base Carica first, then selects the section before readFromIni; Salva follows the
    ''' same order with writeToIni.
    ''' </summary>
    Public Overrides Sub Carica(ByVal ini As INI, ByVal sezione As String)
      MyBase.Carica(ini, sezione)
      ini.Sezione = sezione
      readFromIni(ini)
    End Sub

    Public Overrides Sub Salva(ini As INI, sezione As String)
      MyBase.Salva(ini, sezione)
      ini.Sezione = sezione
      writeToIni(ini)
    End Sub

  End Class

  Partial Public Class Z3AO
    Inherits Modulo

#Region "enum,delegate,constant"
    ''' <summary>
    ''' Address and baud rate share BAUDR: the address is the LoByte and the baud rate the HiByte.
    ''' </summary>
    Public Enum NReg
      MTYPEVERS = 0
      BAUDR = 1
      TIMEOUT = 2
      EPRFLG = 3
      OUTCH1 = 4
      OUTCH2 = 5
      OUTCH3 = 6
      STATUS = 7
    End Enum

    ''' <summary>
    ''' Each value is a bit position inside the EPRFLG register, used as is by the Flag indexer.
    ''' </summary>
    Public Enum EPRFLG
      RitardoRisposta = 2     '0..255
      ParityAttiva = 3        'Solo se REDCE:= '1'
      ParityDispari = 4
      ResetTimer = 6
      AttivazioneSicurezza = 7 '// 0 = temp.actuator active 1 = sensors active //
      Ch1_4mA = 8
      Ch2_4mA = 9
      Ch3_4mA = 10
      Ch1_20mA = 11
    End Enum

#End Region

    Public Overrides ReadOnly Property StatusRegister() As Integer
      Get
        Return NReg.STATUS
      End Get
    End Property

    ''' <summary>
    ''' Default indexer for one EPRFLG bit, so Flag(EPRFLG.Ch1_4mA) reads or writes bit 8.
    ''' </summary>
    Default Public Property [Flag](f As EPRFLG) As Boolean
      Get
        Return Registri(NReg.EPRFLG)(f)
      End Get
      Set(ByVal value As Boolean)
        Registri(NReg.EPRFLG)(f) = value
      End Set
    End Property
    Public Overrides Property IndirizzoReg() As Integer
      Get
        Return Registri(NReg.BAUDR).LoByte
      End Get
      Set(value As Integer)
        Registri(NReg.BAUDR).LoByte = CByte(value)
      End Set
    End Property
    Public Overrides Property BaudRate() As Integer
      Get
        Return Registri(NReg.BAUDR).HiByte
      End Get
      Set(value As Integer)
        Registri(NReg.BAUDR).HiByte = CByte(value)
      End Set
    End Property
    ''' <summary>
    ''' The two error flags are STATUS bits 2 and 3.
    ''' </summary>
    Public ReadOnly Property StatusErrEEPROM() As Boolean
      Get
        Return Registri(NReg.STATUS)(2)
      End Get
    End Property

    Public ReadOnly Property StatusErrProgrammazione() As Boolean
      Get
        Return Registri(NReg.STATUS)(3)
      End Get
    End Property
  End Class


  Partial Public Class Z3AO_1
    Inherits Modulo

    ''' <summary>
    ''' Indices 4..6 (OUTCH1..OUTCH3) are the varNumber values GetScalatura accepts.
    ''' </summary>
    Public Enum NReg
      MACHINE_ID = 0
      BAUDRATE = 1
      TIMEOUT = 2
      EPRFLG = 3
      OUTCH1 = 4
      OUTCH2 = 5
      OUTCH3 = 6
      STATUS = 7
      COMMAND = 8
      COMMAND_AUX = 9
      FIRMWARE_VERSION = 10

      OUT1_0_mV = 11
      OUT1_10000_mV = 12
      OUT2_0_mV = 13
      OUT2_10000_mV = 14
      OUT3_0_mV = 15
      OUT3_10000_mV = 16

      OUT1_0_mA = 17
      OUT1_10000_mA = 18
      OUT2_0_mA = 19
      OUT2_10000_mA = 20
      OUT3_0_mA = 21
      OUT3_10000_mA = 22

      FAULT_VAL_CH1 = 23
      FAULT_VAL_CH2 = 24
      FAULT_VAL_CH3 = 25
    End Enum

    ''' <summary>
    ''' CMD_WDTRESET and CMD_RESET have the same value.
    ''' </summary>
    Public Const CMD_WDTRESET As UShort = 49568
    Public Const CMD_SAVE_EEPROM As UShort = 47792
    Public Const CMD_DIP As UShort = 51904
    Public Const CMD_RESET As UShort = 49568

    ''' <summary>
    ''' Bit positions inside EPRFLG for the Flag indexer; New_Mode is bit 12.
    ''' </summary>
    Public Enum EPRFLG
      RitardoRisposta = 2     '0..255
      ParityAttiva = 3        'Solo se REDCE:= '1'
      ParityDispari = 4
      AttivazioneSicurezza = 7 '// 0 = temp.actuator active 1 = sensors active //
      New_Mode = 12           ' // nuova modalità // FS
    End Enum
    ''' <summary>
    ''' Prefix for the INI keys IsVoltage1, IsVoltage2 and IsVoltage3.
    ''' </summary>
    Private Const chIsVoltage = "IsVoltage"
    ''' <summary>
    ''' Per-channel voltage flags, not held in any register. Carica and Salva load and store them,
    ''' and GetScalatura uses them to choose the reported range.
    ''' </summary>
    Private mIsVoltage1 As Boolean
    Private mIsVoltage2 As Boolean
    Private mIsVoltage3 As Boolean
    Public Property IsVoltage1() As Boolean
      Get
        Return mIsVoltage1
      End Get
      Set(ByVal value As Boolean)
        mIsVoltage1 = value
      End Set
    End Property
    Public Property IsVoltage2() As Boolean
      Get
        Return mIsVoltage2
      End Get
      Set(ByVal value As Boolean)
        mIsVoltage2 = value
      End Set
    End Property
    Public Property IsVoltage3() As Boolean
      Get
        Return mIsVoltage3
      End Get
      Set(ByVal value As Boolean)
        mIsVoltage3 = value
      End Set
    End Property


#Region "Scalatura ZAO_8VSP"

#Region "V Scale"
    ''' <summary>
    ''' Each scaling property keeps a signed register in thousandths, so 2.5 is written as 2500 and
    ''' reads back as 2.5. If value * 1000 falls outside the Short range, CShort throws, the empty
    ''' Catch swallows it and the register keeps its old value.
    ''' </summary>
    Public Property V_000_Out1() As Decimal
      Get
        Return New Decimal(Registri(NReg.OUT1_0_mV).Valore) / 1000.0D
      End Get
      Set(ByVal value As Decimal)
        Try
          Registri(NReg.OUT1_0_mV).Valore = CShort(value * 1000.0D)
        Catch ex As Exception
        End Try
      End Set
    End Property
    ''' <summary>
    ''' Same conversion on OUT1_10000_mV. V_* properties use a channel's mV registers, A_*
    ''' properties its mA registers.
    ''' </summary>
    Public Property V_100_Out1() As Decimal
      Get
        Return New Decimal(Registri(NReg.OUT1_10000_mV).Valore) / 1000.0D
      End Get
      Set(ByVal value As Decimal)
        Try
          Registri(NReg.OUT1_10000_mV).Valore = CShort(value * 1000.0D)
        Catch ex As Exception
        End Try
      End Set
    End Property
#End Region

#Region " A Scale "
    ''' <summary>
    ''' Current scaling for channel 1, same thousandths conversion and same swallowed overflow.
    ''' </summary>
    Public Property A_000_Out1() As Decimal
      Get
        Return New Decimal(Registri(NReg.OUT1_0_mA).Valore) / 1000.0D
      End Get
      Set(ByVal value As Decimal)
        Try
          Registri(NReg.OUT1_0_mA).Valore = CShort(value * 1000.0D)
        Catch ex As Exception
        End Try
      End Set
    End Property
    Public Property A_100_Out1() As Decimal
      Get
        Return New Decimal(Registri(NReg.OUT1_10000_mA).Valore) / 1000.0D
      End Get
      Set(ByVal value As Decimal)
        Try
          Registri(NReg.OUT1_10000_mA).Valore = CShort(value * 1000.0D)
        Catch ex As Exception
        End Try
      End Set
    End Property
#End Region


#Region "V Scale"
    ''' <summary>
    ''' Channel 2 repeats the channel 1 scheme on the OUT2_* registers, and channel 3 repeats it on
    ''' OUT3_*.
    ''' </summary>
    Public Property V_000_Out2() As Decimal
      Get
        Return New Decimal(Registri(NReg.OUT2_0_mV).Valore) / 1000.0D
      End Get
      Set(ByVal value As Decimal)
        Try
          Registri(NReg.OUT2_0_mV).Valore = CShort(value * 1000.0D)
        Catch ex As Exception
        End Try
      End Set
    End Property
    Public Property V_100_Out2() As Decimal
      Get
        Return New Decimal(Registri(NReg.OUT2_10000_mV).Valore) / 1000.0D
      End Get
      Set(ByVal value As Decimal)
        Try
          Registri(NReg.OUT2_10000_mV).Valore = CShort(value * 1000.0D)
        Catch ex As Exception
        End Try
      End Set
    End Property
#End Region

#Region " A Scale "
    Public Property A_000_Out2() As Decimal
      Get
        Return New Decimal(Registri(NReg.OUT2_0_mA).Valore) / 1000.0D
      End Get
      Set(ByVal value As Decimal)
        Try
          Registri(NReg.OUT2_0_mA).Valore = CShort(value * 1000.0D)
        Catch ex As Exception
        End Try
      End Set
    End Property
    Public Property A_100_Out2() As Decimal
      Get
        Return New Decimal(Registri(NReg.OUT2_10000_mA).Valore) / 1000.0D
      End Get
      Set(ByVal value As Decimal)
        Try
          Registri(NReg.OUT2_10000_mA).Valore = CShort(value * 1000.0D)
        Catch ex As Exception
        End Try
      End Set
    End Property
#End Region


#Region "V Scale"
    Public Property V_000_Out3() As Decimal
      Get
        Return New Decimal(Registri(NReg.OUT3_0_mV).Valore) / 1000.0D
      End Get
      Set(ByVal value As Decimal)
        Try
          Registri(NReg.OUT3_0_mV).Valore = CShort(value * 1000.0D)
        Catch ex As Exception
        End Try
      End Set
    End Property
    Public Property V_100_Out3() As Decimal
      Get
        Return New Decimal(Registri(NReg.OUT3_10000_mV).Valore) / 1000.0D
      End Get
      Set(ByVal value As Decimal)
        Try
          Registri(NReg.OUT3_10000_mV).Valore = CShort(value * 1000.0D)
        Catch ex As Exception
        End Try
      End Set
    End Property
#End Region

#Region " A Scale "
    Public Property A_000_Out3() As Decimal
      Get
        Return New Decimal(Registri(NReg.OUT3_0_mA).Valore) / 1000.0D
      End Get
      Set(ByVal value As Decimal)
        Try
          Registri(NReg.OUT3_0_mA).Valore = CShort(value * 1000.0D)
        Catch ex As Exception
        End Try
      End Set
    End Property
    Public Property A_100_Out3() As Decimal
      Get
        Return New Decimal(Registri(NReg.OUT3_10000_mA).Valore) / 1000.0D
      End Get
      Set(ByVal value As Decimal)
        Try
          Registri(NReg.OUT3_10000_mA).Valore = CShort(value * 1000.0D)
        Catch ex As Exception
        End Try
      End Set
    End Property
#End Region

#End Region

    ''' <summary>
    ''' Same bit access as Z3AO.Flag, using this class's EPRFLG positions.
    ''' </summary>
    Default Public Property [Flag](f As EPRFLG) As Boolean
      Get
        Return Registri(NReg.EPRFLG)(f)
      End Get
      Set(ByVal value As Boolean)
        Registri(NReg.EPRFLG)(f) = value
      End Set
    End Property
    ''' <summary>
    ''' Index 8, the COMMAND register.
    ''' </summary>
    Public Overrides ReadOnly Property StatusRegister() As Integer
      Get
        Return NReg.COMMAND
      End Get
    End Property
    Public Overrides Property IndirizzoReg() As Integer
      Get
        Return Registri(NReg.BAUDRATE).LoByte
      End Get
      Set(value As Integer)
        Registri(NReg.BAUDRATE).LoByte = CByte(value)
      End Set
    End Property
    Public Overrides Property BaudRate() As Integer
      Get
        Return Registri(NReg.BAUDRATE).HiByte
      End Get
      Set(value As Integer)
        Registri(NReg.BAUDRATE).HiByte = CByte(value)
      End Set
    End Property

    ''' <summary>
    ''' Keeps the caller's Sezione and reads IsVoltage1..IsVoltage3, each defaulting to False, then
    ''' restores the section. Carica selects the section before calling this, so the keys come from
    ''' the module's own section.
    ''' </summary>
    Private Sub readFromIni(ByVal ini As INI)
      If ini IsNot Nothing Then
        With ini
          Dim tmp = .Sezione

          mIsVoltage1 = ini.LeggiChiave(chIsVoltage & "1", False)
          mIsVoltage2 = ini.LeggiChiave(chIsVoltage & "2", False)
          mIsVoltage3 = ini.LeggiChiave(chIsVoltage & "3", False)

          .Sezione = tmp
        End With
      End If
    End Sub
    ''' <summary>
    ''' Mirror of readFromIni: writes the three flags under the same keys and restores Sezione.
    ''' </summary>
    Private Sub writeToIni(ByVal ini As INI)
      If ini IsNot Nothing Then
        With ini
          Dim tmp = .Sezione

          ini.ScriviChiave(chIsVoltage & "1", mIsVoltage1)
          ini.ScriviChiave(chIsVoltage & "2", mIsVoltage2)
          ini.ScriviChiave(chIsVoltage & "3", mIsVoltage3)

          .Sezione = tmp
        End With
      End If
    End Sub

    ''' <summary>
    ''' The base Carica runs first. The section is then selected and the voltage flags read, so
    ''' GetScalatura reflects the saved settings after loading.
    ''' </summary>
    Public Overrides Sub Carica(ByVal ini As INI, ByVal sezione As String)
      MyBase.Carica(ini, sezione)
      ini.Sezione = sezione
      readFromIni(ini)
    End Sub

    ''' <summary>
    ''' The base Salva runs first, then the three voltage flags are written to the same section.
    ''' </summary>
    Public Overrides Sub Salva(ini As INI, sezione As String)
      MyBase.Salva(ini, sezione)
      ini.Sezione = sezione
      writeToIni(ini)
    End Sub

    ''' <summary>
    ''' Accepts varNumber 4..6, the OUTCH1..OUTCH3 indices, and picks channel varNumber - 4, so
    ''' varNumber 5 uses IsVoltage2. Voltage channels report -10000..10000 and current channels
    ''' 0..20000. Any other varNumber sets isOk to False and both bounds to 0.
    ''' </summary>
    Public Overrides Sub GetScalatura(ByVal varNumber As Integer, ByRef isOk As Boolean, ByRef valIS As Double, ByRef valFS As Double)
      If (varNumber >= 4) AndAlso (varNumber < 4 + 3) Then
        Dim isV As Boolean
        Select Case varNumber - 4
          Case 0
            isV = Me.IsVoltage1
          Case 1
            isV = Me.IsVoltage2
          Case Else
            isV = Me.IsVoltage3
        End Select
        isOk = True
        If isV Then
          valIS = -10000
          valFS = 10000
        Else
          valIS = 0
          valFS = 20000
        End If
      Else
        isOk = False
        valIS = 0
        valFS = 0
      End If
    End Sub

  End Class

End Namespace
