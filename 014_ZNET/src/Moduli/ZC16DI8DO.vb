' Models a module with 16 digital inputs, 8 digital outputs and 8 counters as typed views over
' Modulo's register bank, indexed through NReg. Channels and counters are 0-based. Each bit-mapped
' property picks its register by i \ 8 and its bit by i Mod 8. Each counter joins an L and an H
' register into one 32-bit unsigned value. Address and parity share the ADDRESS register, baud
' rate and delay share BAUDRATE, and fail-safe behaviour uses the error-mode, error-value and
' Modbus-fail registers.
Imports ZNET.TestiNs
Imports ZNET.DataRec
Imports Landador.Utils

Namespace Moduli
''' <summary>Classe rappresentante ZC16DI8DO. Gestisce solo gli aspetti propri di ZC16DI8DO e non dei moduli della sua famiglia (p.es le funzione autoconfiguration e indirizzamento sono in Modulo)</summary>
Public Class ZC16DI8DO
	Inherits Modulo

	''' <summary>
	''' Member order is the register index, and every property adds offsets to these members. The
	''' layout differs from ZC24DI, so index arithmetic cannot be copied between the two.
	''' </summary>
	Public Enum NReg
		MACHINE_ID
		INPUT1_8
		INPUT9_16
		OUTPUT1_8
		OUT_STATUS_1_8
		OVERFLOW
		COUNTER1_H
		COUNTER1_L
		COUNTER2_H
		COUNTER2_L
		COUNTER3_H
		COUNTER3_L
		COUNTER4_H
		COUNTER4_L
		COUNTER5_H
		COUNTER5_L
		COUNTER6_H
		COUNTER6_L
		COUNTER7_H
		COUNTER7_L
		COUNTER8_H
		COUNTER8_L
		PRESET_C1_H
		PRESET_C1_L
		PRESET_C2_H
		PRESET_C2_L
		PRESET_C3_H
		PRESET_C3_L
		PRESET_C4_H
		PRESET_C4_L
		PRESET_C5_H
		PRESET_C5_L
		PRESET_C6_H
		PRESET_C6_L
		PRESET_C7_H
		PRESET_C7_L
		PRESET_C8_H
		PRESET_C8_L
		ERROR_MODE_1_8
		ERROR_VALUE_1_8
		FILTER_MASK_1_8
		FILTER_NR
		FILTER_HIGH
		FILTER_LOW
		ADDRESS
		BAUDRATE
		MODBUS_FAIL_MODE
		MODBUS_FAIL_TIMEOUT
		COMMAND
		INPUTS_1_16
	End Enum

	'##################################
	' PUBLIC
	'##################################

	'Costanti
	Public Const DI_NUMBER As Integer = 16
	Public Const DO_NUMBER As Integer = 8
	Public Const COUNTER_NUMBER As Integer = 8

	Public Overrides Function ParametriStampa() As System.Collections.ArrayList
		Dim R As New ArrayList

		Return R
	End Function

	Public Property Parity() As Integer
		Get
			' Parity is the two low bits of the ADDRESS low byte. The setter keeps the upper six
			' bits: LoByte 9 with Value 3 gives 2*4+3 = 11.
			Return Registri(CInt(NReg.ADDRESS)).LoByte Mod 4
		End Get
		Set(ByVal Value As Integer)
			Dim t As Integer = Registri(CInt(NReg.ADDRESS)).LoByte \ 4
			Registri(CInt(NReg.ADDRESS)).LoByte = Value + t * 4
		End Set
	End Property

	Public Property RitardoComunicazione() As Integer
		Get
			Return Registri(CInt(NReg.BAUDRATE)).LoByte
		End Get
		Set(ByVal Value As Integer)
			Registri(CInt(NReg.BAUDRATE)).LoByte = Value
		End Set
	End Property

	Default Public ReadOnly Property Input(ByVal i As Integer) As Boolean
		Get
			checkDI(i)
			' Channel 10 resolves to INPUT9_16 (offset 10 \ 8 = 1), bit 10 Mod 8 = 2.
			Return Registri(CInt(NReg.INPUT1_8) + i \ 8).GetBit(i Mod 8)
		End Get
	End Property

	Public ReadOnly Property Overflow(ByVal i As Integer) As Boolean
		Get
			checkCounter(i)
			' There is one overflow flag per counter, held as bit i of the OVERFLOW low byte.
			Return Converter.GetBit(Registri(CInt(NReg.OVERFLOW)).LoByte, i)
		End Get
	End Property

	Public ReadOnly Property Counter(ByVal i As Integer) As UInteger
		Get
			checkCounter(i)
			' Counters are laid out H then L, two registers each, counted from counter 1. For i=2,
			' COUNTER3_L becomes the low word and COUNTER3_H the high word.
			Dim ris As UInteger = Converter.UShorts_To_UInteger(Registri(CInt(NReg.COUNTER1_L) + i * 2).ValoreUnsigned, Registri(CInt(NReg.COUNTER1_H) + i * 2).ValoreUnsigned)
			Return ris
		End Get
	End Property

	Public Property FilteredCounter() As Boolean
		Get
			' Any nonzero mask reads as filtered. The setter writes all eight bits at once, so
			' filtering is switched on or off for every counter together.
			Return Not Registri(CInt(NReg.FILTER_MASK_1_8)).LoByte = 0
		End Get
		Set(ByVal Value As Boolean)
			If Value Then
				Registri(CInt(NReg.FILTER_MASK_1_8)).LoByte = CByte(255)
			Else
				Registri(CInt(NReg.FILTER_MASK_1_8)).LoByte = CByte(0)
			End If
		End Set
	End Property

	Public Property FilterNumber() As Integer
		Get
			' A raw 0 reads as 1. The setter clamps to 1–255 so the value fits the low byte.
			Dim ris As Integer = Registri(CInt(NReg.FILTER_NR)).LoByte
			If ris < 1 Then ris = 1

			Return ris
		End Get
		Set(ByVal Value As Integer)
			If Value < 1 Then Value = 1
			If Value > 255 Then Value = 255

			Registri(CInt(NReg.FILTER_NR)).LoByte = CByte(Value)
		End Set
	End Property

	Public Shared Function GetFrequency(ByVal fn As Integer) As Double
		If fn < 1 Then fn = 1
		If fn > 255 Then fn = 255

		' After clamping fn to 1–255, fn 1 returns the fixed 2100 and other values return
		' 1/(fn*0.00024). For example, fn 10 gives about 416.7 and fn 255 about 16.3.
		If fn = 1 Then Return 2100
		Return 1 / (fn * 0.00024)
	End Function

	Public Property PresetCounter(ByVal i As Integer) As UInteger
		Get
			checkCounter(i)
			Dim ris As UInteger = Converter.UShorts_To_UInteger(Registri(CInt(NReg.PRESET_C1_L) + i * 2).ValoreUnsigned, Registri(CInt(NReg.PRESET_C1_H) + i * 2).ValoreUnsigned)
			Return ris
		End Get
		Set(ByVal Value As UInteger)
			checkCounter(i)
			' LoUShort and HiUShort split the value into the L and H registers, in the same order
			' the getter joins them.
			Me.Registri(CInt(NReg.PRESET_C1_L) + i * 2).ValoreUnsigned = Converter.LoUShort(Value)
			Me.Registri(CInt(NReg.PRESET_C1_H) + i * 2).ValoreUnsigned = Converter.HiUShort(Value)
		End Set
	End Property

	Public Property Output(ByVal i As Integer) As Boolean
		Get
			checkDO(i)
			' With i limited to 0–7, i \ 8 is always 0, so every output lives in OUTPUT1_8.
			Return Registri(CInt(NReg.OUTPUT1_8) + i \ 8).GetBit(i Mod 8)
		End Get
		Set(ByVal Value As Boolean)
			checkDO(i)
			Registri(CInt(NReg.OUTPUT1_8) + i \ 8).SetBit(i Mod 8, Value)
		End Set
	End Property

	Public ReadOnly Property OutputValue(ByVal i As Integer) As Boolean
		Get
			checkDO(i)
			' Reads the separate OUT_STATUS register rather than the written OUTPUT1_8, so the
			' result can differ from Output.
			Return Registri(CInt(NReg.OUT_STATUS_1_8) + i \ 8).GetBit(i Mod 8)
		End Get
	End Property

	Public Property ErrorModeLoadSafety() As Boolean
		Get
			' True only when all eight bits are set; a partial mask reads as False.
			Return Registri(CInt(NReg.ERROR_MODE_1_8)).LoByte = CByte(255)
		End Get
		Set(ByVal Value As Boolean)
			Dim toWrite As Byte = CByte(0)
			If Value Then toWrite = CByte(255)

			Registri(CInt(NReg.ERROR_MODE_1_8)).LoByte = toWrite
		End Set
	End Property

	Public Property ErrorModeValue(ByVal i As Integer) As Boolean
		Get
			checkDO(i)
			Return Registri(CInt(NReg.ERROR_VALUE_1_8) + i \ 8).GetBit(i Mod 8)
		End Get
		Set(ByVal Value As Boolean)
			checkDO(i)
			Registri(CInt(NReg.ERROR_VALUE_1_8) + i \ 8).SetBit(i Mod 8, Value)
		End Set
	End Property

	Public Property ModbusFailModeON() As Boolean
		Get
			' The flag is bit 0 of MODBUS_FAIL_MODE, accessed through the register's default
			' indexer.
			Return Registri(CInt(NReg.MODBUS_FAIL_MODE))(0)
		End Get
		Set(ByVal Value As Boolean)
			Registri(CInt(NReg.MODBUS_FAIL_MODE))(0) = Value
		End Set
	End Property

	''' <summary>Ritardo in secondi</summary>
	Public Property ModbusFailTimeout() As Decimal
		Get
			' The timeout is held in tenths of a second in the low byte, so a raw 25 reads as 2.5.
			Return New Decimal(Registri(CInt(NReg.MODBUS_FAIL_TIMEOUT)).LoByte / 10)
		End Get
		Set(ByVal Value As Decimal)
			' Negative input becomes zero and input above 25.5 is clamped to 25.5. This keeps
			' Value*10 within 0–255 for Convert.ToByte, which rounds any remaining fraction.
			If Convert.ToDouble(Value) < 0 Then Value = Nothing
			If Convert.ToDouble(Value) > 25.5 Then Value = New Decimal(255, 0, 0, False, 1)
			Registri(CInt(NReg.MODBUS_FAIL_TIMEOUT)).LoByte = Convert.ToByte(Value * 10)
		End Set
	End Property

	Public Overrides ReadOnly Property StatusRegister() As Integer
		Get
			' Returns the index of the COMMAND register, not its contents.
			Return NReg.COMMAND
		End Get
	End Property

	Public Overrides Property IndirizzoReg() As Integer
		Get
			' The module address is the high byte of ADDRESS; its low byte holds the parity bits.
			Return Registri(CInt(NReg.ADDRESS)).HiByte
		End Get
		Set(ByVal Value As Integer)
			Registri(CInt(NReg.ADDRESS)).HiByte = Value
		End Set
	End Property

	Public Overrides Property BaudRate() As Integer
		Get
			Return Registri(CInt(NReg.BAUDRATE)).HiByte
		End Get
		Set(ByVal Value As Integer)
			Registri(CInt(NReg.BAUDRATE)).HiByte = Value
		End Set
	End Property

	'##################################
	' PRIVATE
	'##################################

	''' <summary>Verifica validità del numero canale</summary>
	Private Sub checkDI(ByVal i As Integer)
		' Inputs are 0-based, 0–15, while outputs and counters below are limited to 0–7.
		If i < 0 OrElse i > 15 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
	End Sub

	''' <summary>Verifica validità del numero canale</summary>
	Private Sub checkDO(ByVal i As Integer)
		If i < 0 OrElse i > 7 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
	End Sub

	''' <summary>Verifica validità numero contatore</summary>
	Private Sub checkCounter(ByVal i As Integer)
		If i < 0 OrElse i > 7 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
	End Sub

	''' <summary>Comando di reset inviabile al modbus</summary>
	Public Const CMD_RESET As UShort = &HC1A0 '49568
	''' <summary>Comando di salvataggio eeprom inviabile al modbus</summary>
	Public Const CMD_SAVE_EEPROM As UShort = &HBAB0 '47792
	''' <summary>Comando per il forzamento del preset dei contatori</summary>
	Public Const CMD_FORCE_COUNTER_PRESET As UShort = &H5CFF '(2,92255)  23807
	''' <summary>Comando per il forzamento dello zero dei contatori</summary>
	Public Const CMD_FORCE_COUNTER_RESET As UShort = &H5DFF '(2,93255)  24063
	''' <summary>Comando per il reset delle segnalazioni di overflow</summary>
	Public Const CMD_FORCE_OVERFLOW_RESET As UShort = &H5EFF '(2,94255)  24319

End Class
End Namespace
