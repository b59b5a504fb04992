' Models a 24-input module with 8 counters as typed views over Modulo's register bank, indexed
' through NReg. Inputs 0–23 are read by packing three 8-bit registers into one integer. Each
' counter joins an L and an H register into a 32-bit unsigned value. Setting the filter number
' also writes derived FILTER_LOW and FILTER_HIGH values. Address with parity, and baud rate with
' delay, share registers as in the sibling modules.
Imports Landador.Utils
Imports ZNET.TestiNs
Imports ZNET.DataRec

Namespace Moduli
''' <summary>
''' Classe rappresentante ZC24DI.
''' Gestisce solo gli aspetti propri di ZC24DI e non dei moduli della sua famiglia
''' (p.es le funzione autoconfiguration e indirizzamento sono in Modulo)
''' </summary>
Public Class ZC24DI
	Inherits Modulo

	''' <summary>
	''' Member order is the register index. Here the filter registers come before the presets, so
	''' offsets differ from ZC16DI8DO.
	''' </summary>
	Public Enum NReg
		MACHINE_ID
		INPUT1_8
		INPUT9_16
		INPUT17_24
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
		FILTER_MASK_1_8
		FILTER_NR
		FILTER_HIGH
		FILTER_LOW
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
		ADDRESS
		BAUDRATE
		COMMAND
		INPUTS_1_16
		INPUTS_17_24
	End Enum

	'##################################
	' PUBLIC
	'##################################

	'Costanti
	Public Const DI_NUMBER As Integer = 24
	Public Const COUNTER_NUMBER As Integer = 8

	Public Overrides Function ParametriStampa() As System.Collections.ArrayList
		Dim R As New ArrayList

		Return R
	End Function

	Public Property Parity() As Integer
		Get
			' Parity is the two low bits of the ADDRESS low byte; the setter keeps the upper six
			' bits (LoByte \ 4).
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

			' The three input low bytes fill bytes 0–2 and byte 3 stays zero. On a little-endian
			' host, ToInt32 then puts input i at bit i: i=17 is byte 2, bit 1.
			Dim t() As Byte = New Byte(3) {}
			t(0) = Registri(CInt(NReg.INPUT1_8)).LoByte
			t(1) = Registri(CInt(NReg.INPUT9_16)).LoByte
			t(2) = Registri(CInt(NReg.INPUT17_24)).LoByte

			Dim st As Integer = System.BitConverter.ToInt32(t, 0)

			Return Converter.GetBit(st, i)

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
			' For i=7, COUNTER8_L becomes the low word and COUNTER8_H the high word.
			Dim ris As UInteger = Converter.UShorts_To_UInteger(Registri(CInt(NReg.COUNTER1_L) + i * 2).ValoreUnsigned, Registri(CInt(NReg.COUNTER1_H) + i * 2).ValoreUnsigned)
			Return ris
		End Get
	End Property

	Public Property FilteredCounter() As Boolean
		Get
			' Any nonzero mask reads as filtered. The setter sets or clears all eight counters
			' together.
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
			Dim ris As Integer = Registri(CInt(NReg.FILTER_NR)).LoByte
			' A raw 0 reads as 1.
			If ris < 1 Then ris = 1

			Return ris
		End Get
		Set(ByVal Value As Integer)
			If Value < 1 Then Value = 1
			If Value > 255 Then Value = 255

			Registri(CInt(NReg.FILTER_NR)).LoByte = CByte(Value)

			' The clamped value is split into two halves, with the larger half going to
			' FILTER_HIGH. For example, 7 gives LOW 3 and HIGH 4, and 255 gives 127 and 128.
			Me.Registri(NReg.FILTER_LOW).LoByte = CByte(Value \ 2)
			Me.Registri(NReg.FILTER_HIGH).LoByte = CByte(Value - ((Value \ 2)))
		End Set
	End Property

	Public Shared Function GetFrequency(ByVal fn As Integer) As Double
		If fn < 1 Then fn = 1
		If fn > 255 Then fn = 255

		' Same formula as in ZC16DI8DO: fn 1 returns 2100, and fn 20 gives about 208.3.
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
			' The value is split into L and H registers in the same order the getter joins them.
			Me.Registri(CInt(NReg.PRESET_C1_L) + i * 2).ValoreUnsigned = Converter.LoUShort(Value)
			Me.Registri(CInt(NReg.PRESET_C1_H) + i * 2).ValoreUnsigned = Converter.HiUShort(Value)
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
		' Inputs are 0-based, 0–23.
		If i < 0 OrElse i > 23 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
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
