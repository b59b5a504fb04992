' Defines two register maps for a power meter, Z203_1 and Z203, each exposing an NReg-indexed part
' of the inherited Registri collection as typed properties. Measurements arrive as 16-bit register
' pairs with the _M word at the lower index. Utils.Converter joins each pair into a Single or
' UInt32, and 16-bit integer copies are also available. Address, parity, baud rate and response
' delay are packed into the bytes of the ADDR and BAUDR registers, and status flags are single
' bits of STATUS. Z203 also keeps two settings outside the registers and persists them in the INI
' section that Carica and Salva select.
Imports Landador

Namespace Moduli
''' <summary>
''' Configurazione per misuratore. 
''' </summary>
Public Class Z203_1
	Inherits Modulo

	''' <summary>
	''' Nome dei nomi registri per il modulo
	''' </summary>
	Public Enum NReg
		''' <summary>
		''' Members are register indexes numbered in sequence after BAUDR, so the same name can sit
		''' at a different index in Z203's enum. For example, VRMS_FLOAT_M is index 10 here but 5 in
		''' Z203.
		''' </summary>
		MACHINE_ID = 0
		ADDR = 1
		BAUDR = 2
		TA_RATIO
		FIRMWARE_VERSION
		FREQUENCY
		OUT_TYPE
		OUT_MEASURE
		''' <summary>
		''' In each _M/_L pair the _M word sits at the lower index, yet the properties pass _L first
		''' as the low half.
		''' </summary>
		ENERGY_FLOAT_M
		ENERGY_FLOAT_L
		VRMS_FLOAT_M
		VRMS_FLOAT_L
		IRMS_FLOAT_M
		IRMS_FLOAT_L
		WATT_FLOAT_M
		WATT_FLOAT_L
		FREQ_FLOAT_M
		FREQ_FLOAT_L
		VARRMS_FLOAT_M
		VARRMS_FLOAT_L
		COSF_FLOAT_M
		COSF_FLOAT_L
		STATUS
		VRMS_INT
		IRMS_INT
		WATT_INT
		VAR_INT
		COSF_INT
		FREQUENCY_INT
		COMMAND
		ENERGY_AUX_M
		ENERGY_AUX_L
		START_SCALE_M
		START_SCALE_L
		END_SCALE_M
		END_SCALE_L
		START_SCALE_AO_M
		START_SCALE_AO_L
		END_SCALE_AO_M
		END_SCALE_AO_L
		DIG_OUT_ENERGY_RATIO_M
		DIG_OUT_ENERGY_RATIO_L
		ENERGY_RATIO_M
		ENERGY_RATIO_L
	End Enum


	Public Overrides Property IndirizzoReg() As Integer
		Get
			' The address lives in ADDR's high byte, and the low byte carries parity in its two
			' lowest bits.
			Return Registri.Item(NReg.ADDR).HIBYTE
		End Get
		Set(ByVal Value As Integer)
			Registri.Item(NReg.ADDR).HIBYTE = Value
		End Set
	End Property

	Public Property Parity() As Integer
		Get
			' Mod 4 keeps only the two lowest bits of the low byte. Example: a low byte of 29
			' gives parity 1.
			Return Registri.Item(NReg.ADDR).LOBYTE Mod 4
		End Get
		Set(ByVal Value As Integer)
			' R holds the low byte's upper six bits so they survive the write. Example: with a low
			' byte of 29 and Value 2, R = 7 and the new low byte is 2 + 28 = 30. Value is expected
			' in 0..3, because anything larger adds into R's bits.
			Dim R As Integer = Registri.Item(NReg.ADDR).LOBYTE \ 4
			Registri.Item(NReg.ADDR).LOBYTE = Value + R * 4
		End Set
	End Property


	Public Overrides Property BaudRate() As Integer
		Get
			' The baud rate code sits in BAUDR's high byte, while RitardoComunicazione uses the
			' low byte of the same register.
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

	''' <summary>
	''' Rapporto di trasformazione del TA
	''' </summary>
	Public Property TA_Ratio() As Double
		Get
			' Stored as twice the ratio, which gives half-unit steps: a register value of 25 reads
			' as 12.5.
			Return Registri.Item(NReg.TA_RATIO).ValoreUnsigned / 2
		End Get
		Set(ByVal Value As Double)
			' Doubling and then rounding keeps the nearest half step: 12.3 becomes 24.6, is stored
			' as 25 and reads back as 12.5. Math.Round rounds midpoints to even, so 12.25 becomes
			' 24.5, is stored as 24 and reads back as 12.
			Registri(NReg.TA_RATIO).ValoreUnsigned = System.Math.Round(Value * 2)
		End Set
	End Property

	'registro del firmware version da implementare
	Public Property Frequency() As System.Int16
		Get
			Return Registri(NReg.FREQUENCY).Valore
		End Get
		Set(ByVal Value As System.Int16)
			' Only bit 0 is kept on write, so setting 3 stores 1, while the getter returns the
			' whole register.
			Registri(NReg.FREQUENCY).Valore = Value And 1
		End Set
	End Property

	Public Property OutType() As Short
		Get
			' Bit 1 is masked in both directions, so the property is 0 or 2: setting 3 stores 2
			' and setting 1 stores 0.
			Return (Registri(NReg.OUT_TYPE).Valore And 2)
		End Get
		Set(ByVal Value As Short)
			Registri(NReg.OUT_TYPE).Valore = (Value And 2)
		End Set
	End Property

	Public Property UscitaRitrasmessa() As Short
		Get
			' Here this setting is a device register, whereas Z203 keeps a property of the same
			' name in a field persisted to the INI.
			Return Registri(NReg.OUT_MEASURE).Valore
		End Get
		Set(ByVal Value As Short)
			Registri(NReg.OUT_MEASURE).Valore = Value
		End Set
	End Property

	Public ReadOnly Property ENERGY() As System.UInt32
		Get
			' Combines the pair as an unsigned 32-bit integer rather than a Single, with
			' ENERGY_FLOAT_L as the low word.
			Return Utils.Converter.Shorts_To_UInteger(Registri(NReg.ENERGY_FLOAT_L).Valore, Registri(NReg.ENERGY_FLOAT_M).Valore)
		End Get
	End Property

	Public ReadOnly Property VRMS_FLOAT() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.VRMS_FLOAT_L).Valore, Registri(NReg.VRMS_FLOAT_M).Valore)
		End Get
	End Property

	Public ReadOnly Property IRMS_FLOAT() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.IRMS_FLOAT_L).Valore, Registri(NReg.IRMS_FLOAT_M).Valore)
		End Get
	End Property

	Public ReadOnly Property WATT_FLOAT() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.WATT_FLOAT_L).Valore, Registri(NReg.WATT_FLOAT_M).Valore)
		End Get
	End Property

	Public ReadOnly Property FREQ_FLOAT() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.FREQ_FLOAT_L).Valore, Registri(NReg.FREQ_FLOAT_M).Valore)

		End Get
	End Property

	Public ReadOnly Property VARRMS_FLOAT() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.VARRMS_FLOAT_L).Valore, Registri(NReg.VARRMS_FLOAT_M).Valore)
		End Get
	End Property

	Public ReadOnly Property COSF_FLOAT() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.COSF_FLOAT_L).Valore, Registri(NReg.COSF_FLOAT_M).Valore)
		End Get
	End Property

	Public Overrides ReadOnly Property StatusRegister() As Integer
		Get
			' Z203_1 hands the base class COMMAND as its status register index, whereas Z203 hands
			' it STATUS.
			Return NReg.COMMAND
		End Get
	End Property

	'Battuta di erroer di zero crossing
	Public ReadOnly Property ZeroCrossError() As Boolean
		Get
			' Indexing a register with a number returns that bit. The zero-crossing flag is bit 7
			' of STATUS.
			Return Registri(NReg.STATUS)(7)
		End Get
	End Property

	'Errore di comunicazione
	Public ReadOnly Property ComError() As Boolean
		Get
			' Bit 4 is the current communication error and bit 0 the stored one below, both in the
			' same STATUS register.
			Return Registri(NReg.STATUS)(4)
		End Get
	End Property

	'Errore storico di comunicazione
	Public ReadOnly Property ComErrorFeram() As Boolean
		Get
			Return Registri(NReg.STATUS)(0)
		End Get
	End Property

	Public ReadOnly Property VRMS_INT() As System.Int16
		Get
			' A signed 16-bit copy returned as the register holds it, with no scaling applied
			' here.
			Return Registri(NReg.VRMS_INT).Valore
		End Get
	End Property

	Public ReadOnly Property IRMS_INT() As System.Int16
		Get
			Return Registri(NReg.IRMS_INT).Valore
		End Get
	End Property

	Public ReadOnly Property WATT_INT() As System.Int16
		Get
			Return Registri(NReg.WATT_INT).Valore
		End Get
	End Property

	Public ReadOnly Property VAR_INT() As System.Int16
		Get
			Return Registri(NReg.VAR_INT).Valore
		End Get
	End Property


	Public ReadOnly Property COSF_INT() As System.Int16
		Get
			Return Registri(NReg.COSF_INT).Valore
		End Get
	End Property

	Public ReadOnly Property FREQUENCY_INT() As System.Int16
		Get
			Return Registri(NReg.FREQUENCY_INT).Valore
		End Get
	End Property

	''' <summary>
	''' energia sulla quale effettuare reset
	''' </summary>
	Public Property EnergyAux() As System.UInt32
		Get
			' Uses the same L-low/M-high split as ENERGY, and the setter writes both halves so
			' that afterwards the pair describes only the new value.
			Return Utils.Converter.Shorts_To_UInteger(Registri(NReg.ENERGY_AUX_L).Valore, Registri(NReg.ENERGY_AUX_M).Valore)
		End Get
		Set(ByVal Value As System.UInt32)
			Registri(NReg.ENERGY_AUX_L).Valore = Utils.Converter.LoShort(Value)
			Registri(NReg.ENERGY_AUX_M).Valore = Utils.Converter.HiShort(Value)
		End Set
	End Property

	''' <summary>
	''' scala dei ricevitori analogici
	''' </summary>
	Public Property StartScale() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.START_SCALE_L).Valore, Registri(NReg.START_SCALE_M).Valore)
		End Get
		Set(ByVal Value As Single)
			Registri(NReg.START_SCALE_L).Valore = Utils.Converter.LoShort(Value)
			Registri(NReg.START_SCALE_M).Valore = Utils.Converter.HiShort(Value)
		End Set
	End Property


	''' <summary>
	''' scala dei ricevitori analogici
	''' </summary>
	Public Property EndScale() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.END_SCALE_L).Valore, Registri(NReg.END_SCALE_M).Valore)
		End Get
		Set(ByVal Value As Single)
			Registri(NReg.END_SCALE_L).Valore = Utils.Converter.LoShort(Value)
			Registri(NReg.END_SCALE_M).Valore = Utils.Converter.HiShort(Value)
		End Set
	End Property

	''' <summary>
	''' scala delle uscite analogiche
	''' </summary>
	Public Property StartScaleAO() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.START_SCALE_AO_L).Valore, Registri(NReg.START_SCALE_AO_M).Valore)
		End Get
		Set(ByVal Value As Single)
			Registri(NReg.START_SCALE_AO_L).Valore = Utils.Converter.LoShort(Value)
			Registri(NReg.START_SCALE_AO_M).Valore = Utils.Converter.HiShort(Value)
		End Set
	End Property

	''' <summary>
	''' scala delle uscite analogiche
	''' </summary>
	Public Property EndScaleAO() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.END_SCALE_AO_L).Valore, Registri(NReg.END_SCALE_AO_M).Valore)
		End Get
		Set(ByVal Value As Single)
			Registri(NReg.END_SCALE_AO_L).Valore = Utils.Converter.LoShort(Value)
			Registri(NReg.END_SCALE_AO_M).Valore = Utils.Converter.HiShort(Value)
		End Set
	End Property

	Public Property DIG_OUT_ENERGY_RATIO() As System.UInt32
		Get
			' An unsigned 32-bit pair like EnergyAux, not a Single like ENERGY_RATIO below, so the
			' two must not be mixed up when changing converters.
			Return Utils.Converter.Shorts_To_UInteger(Registri(NReg.DIG_OUT_ENERGY_RATIO_L).Valore, Registri(NReg.DIG_OUT_ENERGY_RATIO_M).Valore)
		End Get
		Set(ByVal Value As System.UInt32)
			Registri(NReg.DIG_OUT_ENERGY_RATIO_L).Valore = Utils.Converter.LoShort(Value)
			Registri(NReg.DIG_OUT_ENERGY_RATIO_M).Valore = Utils.Converter.HiShort(Value)
		End Set
	End Property

	''' <summary>
	'''Rapporto di variazione dell'energia, non piu' impiegato
	''' </summary>
	Public Property ENERGY_RATIO() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.ENERGY_RATIO_L).Valore, Registri(NReg.ENERGY_RATIO_M).Valore)
		End Get
		Set(ByVal Value As Single)
			Registri(NReg.ENERGY_RATIO_L).Valore = Utils.Converter.LoShort(Value)
			Registri(NReg.ENERGY_RATIO_M).Valore = Utils.Converter.HiShort(Value)
		End Set
	End Property

	''' <summary>
	''' Saves and restores the INI section around this module's reads, and skips a Nothing ini.
	''' </summary>
	Private Sub readFromIni(ByVal ini As Landador.Configurazione.INI)
		If Not ini Is Nothing Then
			With ini
				Dim sezioneOrig As String
				sezioneOrig = .Sezione

				.Sezione = sezioneOrig
			End With

		End If
	End Sub

	Private Sub writeToIni(ByVal ini As Landador.Configurazione.INI)
		If Not ini Is Nothing Then
			With ini
				Dim sezioneOrig As String
				sezioneOrig = .Sezione

				.Sezione = sezioneOrig
			End With
		End If
	End Sub

	Public Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
		' ini is dereferenced right after the base call, so Carica needs a non-null ini even
		' though readFromIni checks for Nothing.
		MyBase.Carica(ini, sezione)
		ini.Sezione = sezione

		readFromIni(ini)
	End Sub

	Public Overrides Sub Salva(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
		' Mirrors Carica: base keys are written first, then this module's keys under sezione.
		MyBase.Salva(ini, sezione)
		ini.Sezione = sezione

		writeToIni(ini)
	End Sub

	''' <summary>
	''' Z203_1 shares CMD_RESET's value with Z203 and adds CMD_AUX.
	''' </summary>
	Public Const CMD_RESET As UShort = &H6500
	Public Const CMD_AUX As UShort = &HBACA

End Class

''' <summary>
''' Configurazione per misuratore. 
''' </summary>
Public Class Z203
	Inherits Modulo

	''' <summary>
	''' INI key names under which UscitaRitrasmessa and TipoSegnale are stored in the module's
	''' section.
	''' </summary>
	Private Const chUscitaRitrasmessa As String = "UscitaRitrasmessa"
	Private Const chTipoSegnale As String = "TipoSegnale"

	''' <summary>
	''' Unlike the register-backed properties, these two live only in the object and the INI and are
	''' not part of Registri.
	''' </summary>
	Private mUscitaRitrasmessa As Integer
	Private mTipoSegnale As Integer

	''' <summary>
	''' Nome dei nomi registri per il modulo
	''' </summary>
	Public Enum NReg
		''' <summary>
		''' This map has no frequency, output, energy or command registers, so the float pairs start
		''' right after FW_CODE and the list ends at COSF_INT, index 22.
		''' </summary>
		MACHINE_ID = 0
		ADDR = 1
		BAUDR = 2
		TA_RATIO
		FW_CODE
		VRMS_FLOAT_M
		VRMS_FLOAT_L
		IRMS_FLOAT_M
		IRMS_FLOAT_L
		WATT_FLOAT_M
		WATT_FLOAT_L
		FREQ_FLOAT_M
		FREQ_FLOAT_L
		VARRMS_FLOAT_M
		VARRMS_FLOAT_L
		COSF_FLOAT_M
		COSF_FLOAT_L
		STATUS
		VRMS_INT
		IRMS_INT
		WATT_INT
		VAR_INT
		COSF_INT
	End Enum


	Public Overrides Property IndirizzoReg() As Integer
		Get
			' Uses the same packing as Z203_1: the address in ADDR's high byte and parity in the
			' two lowest bits of its low byte.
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
			' Preserves the upper six bits of the low byte as in Z203_1, so Value should stay in
			' 0..3.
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

	'Registro del firmware version da implementare



	''' <summary>
	''' Rapporto di trasformazione del TA
	''' </summary>
	Public Property TA_Ratio() As Double
		Get
			Return Registri.Item(NReg.TA_RATIO).ValoreUnsigned / 2
		End Get
		Set(ByVal Value As Double)
			Registri(NReg.TA_RATIO).ValoreUnsigned = System.Math.Round(Value * 2)
		End Set
	End Property


	Public ReadOnly Property VRMS_FLOAT() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.VRMS_FLOAT_L).Valore, Registri(NReg.VRMS_FLOAT_M).Valore)
		End Get
	End Property

	Public ReadOnly Property IRMS_FLOAT() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.IRMS_FLOAT_L).Valore, Registri(NReg.IRMS_FLOAT_M).Valore)
		End Get
	End Property

	Public ReadOnly Property WATT_FLOAT() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.WATT_FLOAT_L).Valore, Registri(NReg.WATT_FLOAT_M).Valore)
		End Get
	End Property

	Public ReadOnly Property FREQ_FLOAT() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.FREQ_FLOAT_L).Valore, Registri(NReg.FREQ_FLOAT_M).Valore)

		End Get
	End Property

	Public ReadOnly Property VARRMS_FLOAT() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.VARRMS_FLOAT_L).Valore, Registri(NReg.VARRMS_FLOAT_M).Valore)
		End Get
	End Property

	Public ReadOnly Property COSF_FLOAT() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.COSF_FLOAT_L).Valore, Registri(NReg.COSF_FLOAT_M).Valore)
		End Get
	End Property

	Public Overrides ReadOnly Property StatusRegister() As Integer
		Get
			' STATUS, index 17, serves as the status register here, and it is the same register
			' the error bits below read.
			Return NReg.STATUS
		End Get
	End Property

	'Battuta di erroer di zero crossing
	Public ReadOnly Property ZeroCrossError() As Boolean
		Get
			Return Registri(NReg.STATUS)(7)
		End Get
	End Property

	Public ReadOnly Property ComError() As Boolean
		Get
			Return Registri(NReg.STATUS)(4)
		End Get
	End Property

	Public ReadOnly Property VRMS_INT() As System.Int16
		Get
			Return Registri(NReg.VRMS_INT).Valore
		End Get
	End Property

	Public ReadOnly Property IRMS_INT() As System.Int16
		Get
			Return Registri(NReg.IRMS_INT).Valore
		End Get
	End Property

	Public ReadOnly Property WATT_INT() As System.Int16
		Get
			Return Registri(NReg.WATT_INT).Valore
		End Get
	End Property

	Public ReadOnly Property VAR_INT() As System.Int16
		Get
			Return Registri(NReg.VAR_INT).Valore
		End Get
	End Property

	Public ReadOnly Property COSF_INT() As System.Int16
		Get
			Return Registri(NReg.COSF_INT).Valore
		End Get
	End Property

	Public Property UscitaRitrasmessa() As Integer
		Get
			Return mUscitaRitrasmessa
		End Get
		Set(ByVal Value As Integer)
			mUscitaRitrasmessa = Value
		End Set
	End Property

	Public Property TipoSegnale() As Integer
		Get
			Return mTipoSegnale
		End Get
		Set(ByVal Value As Integer)
			mTipoSegnale = Value
		End Set
	End Property

	Private Sub readFromIni(ByVal ini As Landador.Configurazione.INI)
		If Not ini Is Nothing Then
			With ini
				Dim sezioneOrig As String
				sezioneOrig = .Sezione

				' Reads from whichever section Carica selected just before this call, and Sezione
				' is restored afterwards.
				mUscitaRitrasmessa = ini.LeggiChiave(chUscitaRitrasmessa, 0)
				mTipoSegnale = ini.LeggiChiave(chTipoSegnale, 0)

				.Sezione = sezioneOrig
			End With

		End If
	End Sub

	Private Sub writeToIni(ByVal ini As Landador.Configurazione.INI)
		If Not ini Is Nothing Then
			With ini
				Dim sezioneOrig As String
				sezioneOrig = .Sezione

				' Writes the field values as they stand, with no range check.
				ini.ScriviChiave(chUscitaRitrasmessa, mUscitaRitrasmessa)
				ini.ScriviChiave(chTipoSegnale, mTipoSegnale)

				.Sezione = sezioneOrig
			End With
		End If
	End Sub

	Public Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
		' Base class state loads first, then this class's two INI keys. ini must be non-null
		' because it is dereferenced before readFromIni's check.
		MyBase.Carica(ini, sezione)
		ini.Sezione = sezione

		readFromIni(ini)
	End Sub

	Public Overrides Sub Salva(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
		' Mirrors Carica, so the keys written here are the ones Carica reads back from the same
		' sezione.
		MyBase.Salva(ini, sezione)
		ini.Sezione = sezione

		writeToIni(ini)
	End Sub

	Public Const CMD_RESET As UShort = &H6500

End Class
End Namespace
