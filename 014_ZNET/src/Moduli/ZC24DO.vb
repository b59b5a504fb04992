' Models a 24-output module as typed views over Modulo's register bank, indexed through NReg. Each
' output 0–23 maps to one of three 8-bit registers by i \ 8 and to a bit by i Mod 8. The same
' split applies to the status and error-value registers. Fail-safe behaviour uses the error-mode,
' error-value and Modbus-fail registers. Address with parity, and baud rate with delay, share
' registers.
Imports ZNET.TestiNs
Imports ZNET.DataRec
Imports Landador.Utils

Namespace Moduli
''' <summary>Classe rappresentante ZC24DO. Gestisce solo gli aspetti propri di ZC24DO e non dei moduli della sua famiglia (p.es le funzione autoconfiguration e indirizzamento sono in Modulo)</summary>
Public Class ZC24DO
	Inherits Modulo

	''' <summary>
	''' Member order is the register index, and the offset arithmetic relies on the three OUTPUT,
	''' STATUS and ERROR_VALUE registers being consecutive.
	''' </summary>
	Public Enum NReg
		MACHINE_ID
		OUTPUT1_8
		OUTPUT9_16
		OUTPUT17_24
		STATUS_1_8
		STATUS_9_16
		STATUS_17_24
		ERROR_MODE_1_8
		ERROR_MODE_9_16
		ERROR_MODE_17_24
		ERROR_VALUE_1_8
		ERROR_VALUE_9_16
		ERROR_VALUE_17_24
		ADDRESS
		BAUDRATE
		MODBUS_FAIL_MODE
		MODBUS_FAIL_TIMEOUT
		COMMAND
		OUTPUTS_1_16
		OUTPUTS_17_24
	End Enum

	'##################################
	' PUBLIC
	'##################################

	'Costanti
	Public Const DO_NUMBER As Integer = 24

	Public Overrides Function ParametriStampa() As System.Collections.ArrayList
		Dim R As New ArrayList

		Return R
	End Function

	Public Property Parity() As Integer
		Get
			' Parity is the two low bits of the ADDRESS low byte; the setter keeps the upper six
			' bits.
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

	Default Public Property Output(ByVal i As Integer) As Boolean
		Get
			checkDO(i)
			' Channel 19 resolves to OUTPUT17_24 (offset 2), bit 3.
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
			' Reads the STATUS registers, which are separate from the written outputs, so the
			' result can differ from Output.
			Return Registri(CInt(NReg.STATUS_1_8) + i \ 8).GetBit(i Mod 8)
		End Get
	End Property

	Public Property ErrorModeLoadSafety() As Boolean
		Get
			' True only when all three error-mode bytes equal 255. The setter writes the same byte
			' to all three, so the banks are switched together.
			Return (Registri(CInt(NReg.ERROR_MODE_1_8)).LoByte = CByte(255) _
					AndAlso Registri(CInt(NReg.ERROR_MODE_9_16)).LoByte = CByte(255) _
					AndAlso Registri(CInt(NReg.ERROR_MODE_17_24)).LoByte = CByte(255))
		End Get
		Set(ByVal Value As Boolean)
			Dim toWrite As Byte = CByte(0)
			If Value Then toWrite = CByte(255)

			Registri(CInt(NReg.ERROR_MODE_1_8)).LoByte = toWrite
			Registri(CInt(NReg.ERROR_MODE_9_16)).LoByte = toWrite
			Registri(CInt(NReg.ERROR_MODE_17_24)).LoByte = toWrite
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
			' The flag is bit 0 of MODBUS_FAIL_MODE.
			Return Registri(CInt(NReg.MODBUS_FAIL_MODE))(0)
		End Get
		Set(ByVal Value As Boolean)
			Registri(CInt(NReg.MODBUS_FAIL_MODE))(0) = Value
		End Set
	End Property

	''' <summary>Ritardo in secondi</summary>
	Public Property ModbusFailTimeout() As Decimal
		Get
			' The timeout is held in tenths of a second in the low byte.
			Return New Decimal(Registri(CInt(NReg.MODBUS_FAIL_TIMEOUT)).LoByte / 10)
		End Get
		Set(ByVal Value As Decimal)
			' Input is clamped to 0–25.5 so that Value*10 fits a byte. For example, 3.2 is stored
			' as 32.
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
	Private Sub checkDO(ByVal i As Integer)
		' Outputs are 0-based, 0–23.
		If i < 0 OrElse i > 23 Then Throw New Exception(TestiLoc.Moduli.ErrNumeroCanale)
	End Sub

	''' <summary>Comando di reset inviabile al modbus</summary>
	Public Const CMD_RESET As UShort = &HC1A0 '49568
	''' <summary>Comando di salvataggio eeprom inviabile al modbus</summary>
	Public Const CMD_SAVE_EEPROM As UShort = &HBAB0 '47792

End Class
End Namespace
