' Exposes a four-channel RTD input module's registers per channel. Indexed properties take a
' zero-based channel 0..3, check it with checkChannelNumber, and offset from the first channel's
' register index. Status and error flags are bits of shared registers, while each channel's
' configuration packs filter, flags and sensor type into the low byte of one CONFIG register.
' Address, parity and baud settings use the same byte packing as the other modules.
Imports Landador

Namespace Moduli
''' <summary>
''' Configurazione per Modulo Ingresso 4 Sensori RTD
''' </summary>
Public Class Z4RTD2
	Inherits Modulo

	''' <summary>
	''' Nome dei nomi registri per il modulo
	''' </summary>
	Public Enum NReg
		MACHINE_ID = 0
		STATUS_INP
		CHAN1_DEC ' reg = 2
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
		CHAN1_WIRE
		CHAN2_WIRE
		CHAN3_WIRE
		CHAN4_WIRE
		ERR_CH1_CH2
		ERR_CH3_CH4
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
		FIRMWARE_VERSION
	End Enum

	''' <summary>
	''' Channels are zero-based, so the device's channel 1 is i = 0. Anything outside 0..3 throws
	''' before any register is touched.
	''' </summary>
	Private Sub checkChannelNumber(ByVal i As Integer)
		If i < 0 OrElse i > 3 Then
			Throw New System.Exception("Canale sbagliato!")
		End If
	End Sub

	Default Public ReadOnly Property ErroreInit(ByVal i As Integer) As Boolean
		Get
			checkChannelNumber(i)
			' STATUS_INP holds four 4-bit groups: bits 0-3 init error, 4-7 communication, 8-11
			' sensor fault and 12-15 channel fault. Channel 2, for example, maps to bits 2, 6, 10
			' and 14.
			Return Registri(NReg.STATUS_INP)(i)
		End Get
	End Property

	Public ReadOnly Property ErroreComunicazione(ByVal i As Integer) As Boolean
		Get
			checkChannelNumber(i)
			Return Registri(NReg.STATUS_INP)(4 + i)
		End Get
	End Property

	Public ReadOnly Property SensoreGuasto(ByVal i As Integer) As Boolean
		Get
			checkChannelNumber(i)
			Return Registri(NReg.STATUS_INP)(8 + i)
		End Get
	End Property

	Public ReadOnly Property CanaleGuasto(ByVal i As Integer) As Boolean
		Get
			checkChannelNumber(i)
			Return Registri(NReg.STATUS_INP)(&HC + i)
		End Get
	End Property

	Public ReadOnly Property MisuraCanale(ByVal i As Integer) As Int16
		Get
			checkChannelNumber(i)
			Return Registri(NReg.CHAN1_DEC + i).Valore
		End Get
	End Property

	Public ReadOnly Property MisuraCanaleF(ByVal i As Integer) As Single
		Get
			checkChannelNumber(i)
			' Float pairs are two registers apart with M first: channel 2 reads CHAN1_FLOAT_L + 4,
			' which is CHAN3_FLOAT_L.
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.CHAN1_FLOAT_L + 2 * i).Valore, Registri(NReg.CHAN1_FLOAT_M + 2 * i).Valore)
		End Get
	End Property

	Public ReadOnly Property MisuraFiloConnessione(ByVal i As Integer) As Integer
		Get
			checkChannelNumber(i)
			Return Registri(NReg.CHAN1_WIRE + i).Valore
		End Get
	End Property

	Public ReadOnly Property ErroreCanale(ByVal i As Integer, ByVal err As Integer) As Boolean
		Get
			checkChannelNumber(i)
			' Two channels share each error register. Channels 0 and 2 use the high byte (bit 8 +
			' err) and channels 1 and 3 the low byte, so err is expected in 0..7. Channel 3 with
			' err 2 reads bit 2 of ERR_CH3_CH4.
			Select Case i
				Case 0
					Return Registri(NReg.ERR_CH1_CH2)(8 + err)
				Case 1
					Return Registri(NReg.ERR_CH1_CH2)(err)
				Case 2
					Return Registri(NReg.ERR_CH3_CH4)(8 + err)
				Case 3
					Return Registri(NReg.ERR_CH3_CH4)(err)
			End Select
		End Get
	End Property


	Public Overrides Property IndirizzoReg() As Integer
		Get
			Return Registri.Item(NReg.ADDR).HIBYTE
		End Get
		Set(ByVal Value As Integer)
			Registri.Item(NReg.ADDR).HIBYTE = Value
		End Set
	End Property

	Public Property Parity() As Integer
		Get
			Return Registri.Item(NReg.ADDR).LOBYTE Mod 4
		End Get
		Set(ByVal Value As Integer)
			Dim R As Integer = Registri.Item(NReg.ADDR).LOBYTE \ 4
			Registri.Item(NReg.ADDR).LOBYTE = Value + R * 4
		End Set
	End Property

	Public Overrides Property BaudRate() As Integer
		Get
			Return Registri.Item(NReg.BAUDR).HIBYTE
		End Get
		Set(ByVal Value As Integer)
			Registri.Item(NReg.BAUDR).HIBYTE = Value
		End Set
	End Property

	Public Property RitardoComunicazione() As Integer
		Get
			Return Registri.Item(NReg.BAUDR).LOBYTE
		End Get
		Set(ByVal Value As Integer)
			Registri.Item(NReg.BAUDR).LOBYTE = Value
		End Set
	End Property

	Public Overrides ReadOnly Property StatusRegister() As Integer
		Get
			' RESET is the index handed to the base class as the status register.
			Return NReg.RESET
		End Get
	End Property

	Public Property Filtro(ByVal i As Integer) As Integer
		Get
			checkChannelNumber(i)
			' The filter is the low three bits of the config low byte, so a low byte of 75 reads
			' as 3.
			Return Registri.Item(NReg.CONFIG_CH1 + i).LOBYTE Mod 8
		End Get
		Set(ByVal Value As Integer)
			checkChannelNumber(i)
			' Keeps bits 3-7, which hold the flags and sensor type. Setting 5 on a low byte of 75
			' gives R = 9 and a new low byte of 5 + 72 = 77.
			Dim R As Integer = Registri(NReg.CONFIG_CH1 + i).LOBYTE \ 8
			Registri(NReg.CONFIG_CH1 + i).LOBYTE = Value + R * 8
		End Set
	End Property

	Public Property Reiezione60Hz(ByVal i As Integer) As Boolean
		Get
			checkChannelNumber(i)
			Return Registri.Item(NReg.CONFIG_CH1 + i)(3)
		End Get
		Set(ByVal Value As Boolean)
			checkChannelNumber(i)
			Registri(NReg.CONFIG_CH1 + i)(3) = Value
		End Set
	End Property

	Public Property Compensazione3File(ByVal i As Integer) As Boolean
		Get
			checkChannelNumber(i)
			Return Registri.Item(NReg.CONFIG_CH1 + i)(4)
		End Get
		Set(ByVal Value As Boolean)
			checkChannelNumber(i)
			Registri(NReg.CONFIG_CH1 + i)(4) = Value
		End Set
	End Property

	Public Property MisuraInOhm(ByVal i As Integer) As Boolean
		Get
			checkChannelNumber(i)
			Return Registri.Item(NReg.CONFIG_CH1 + i)(5)
		End Get
		Set(ByVal Value As Boolean)
			checkChannelNumber(i)
			Registri(NReg.CONFIG_CH1 + i)(5) = Value
		End Set
	End Property

	Public Property TipoSensore(ByVal i As Integer) As Integer
		Get
			checkChannelNumber(i)
			' The sensor type is bits 6-7 of the low byte, which gives values 0..3.
			Return Registri(NReg.CONFIG_CH1 + i).LOBYTE >> 6
		End Get
		Set(ByVal Value As Integer)
			checkChannelNumber(i)
			' Out-of-range values are clamped to 0..3 and written bit by bit, leaving bits 0-5
			' unchanged. Value 2 sets bit 6 to 0 and bit 7 to 1.
			If Value < 0 Then
				Value = 0
			End If
			If Value > 3 Then
				Value = 3
			End If
			Registri(NReg.CONFIG_CH1 + i)(6) = Utils.Converter.GetBit(Value, 0)
			Registri(NReg.CONFIG_CH1 + i)(7) = Utils.Converter.GetBit(Value, 1)
		End Set
	End Property

	Public Property AzioneFault(ByVal i As Integer) As Boolean
		Get
			checkChannelNumber(i)
			' The bit order is reversed: channel 0 is bit 3 and channel 3 is bit 0.
			Return Registri(NReg.AUX_SETTINGS)(3 - i)
		End Get
		Set(ByVal Value As Boolean)
			checkChannelNumber(i)
			Registri(NReg.AUX_SETTINGS)(3 - i) = Value
		End Set
	End Property

	Public Property LowWord_HighWord() As Boolean
		Get
			' Bit 15 of the same AUX_SETTINGS register that holds the per-channel fault actions.
			Return Registri(NReg.AUX_SETTINGS)(15)
		End Get
		Set(ByVal Value As Boolean)
			Registri(NReg.AUX_SETTINGS)(15) = Value
		End Set
	End Property

	Public Property ValoreFault(ByVal i As Integer) As Short
		Get
			checkChannelNumber(i)
			Return Registri(NReg.VAL_FAULT_1 + i).Valore
		End Get
		Set(ByVal Value As Short)
			Registri(NReg.VAL_FAULT_1 + i).Valore = Value
		End Set
	End Property


End Class
End Namespace
