' Maps a 4-20 mA output module's registers onto typed properties, each of which reads or writes
' one entry of the inherited Registri collection at an NReg index. Single values span two 16-bit
' registers. Utils.Converter.Shorts_To_Single joins them on read, and LoShort/HiShort split them
' on write. Byte-sized settings share one register through HIBYTE and LOBYTE. Carica and Salva
' call the base class first, then select the given INI section before the module's own helpers,
' which put the section back as they found it.
Imports Landador

Namespace Moduli
''' <summary>
''' Configurazione per Modulo Uscita 4 20 mA.
''' </summary>
Public Class T201DCHxxxMU
	Inherits Modulo

	''' <summary>
	''' Nome dei nomi registri per il modulo
	''' </summary>
	Enum NReg
		''' <summary>
		''' Each member's value is an index into Registri, and members after MACHINE_ID number
		''' themselves in sequence, so inserting or reordering a member shifts every later register
		''' index.
		''' </summary>
		MACHINE_ID = 0
		FIRMWARE_VERSION
		COMMAND
		''' <summary>
		''' In each _L/_H pair the _L register sits at the lower index and takes the LoShort half.
		''' The properties below pass _L first to Shorts_To_Single.
		''' </summary>
		CURRENT_FLOAT_L
		CURRENT_FLOAT_H
		CURRENT_INT
		CURRENT_MIN_L
		CURRENT_MIN_H
		CURRENT_MAX_L
		CURRENT_MAX_H
		OUTPUT_VOLTAGE_L
		OUTPUT_VOLTAGE_H
		ALARM_STATUS
		ADDRESS ' reg = 13
		BAUDRATE
		PARITY
		OUT_MODE
		FILTER
		MODEL
		ALARM_TYPE
		DOUT_MODE
		ALARM_DELAY
		INPUT_SCALE_BEG_L
		INPUT_SCALE_BEG_H
		INPUT_SCALE_END_L
		INPUT_SCALE_END_H
		OUTPUT_SCALE_BEG_L
		OUTPUT_SCALE_BEG_H
		OUTPUT_SCALE_END_L
		OUTPUT_SCALE_END_H
		ALARM_HYSTERESIS_L
		ALARM_HYSTERESIS_H
		THRESHOLD_HIGH_L
		THRESHOLD_HIGH_H
		THRESHOLD_LOW_L
		THRESHOLD_LOW_H
	End Enum

	Public Enum WriteTypeEnum
		ResetIMax = 0
		ResetIMin = 1
	End Enum
	''' <summary>
	''' Held only in this field and not in any register, so the INI helpers of this class do not
	''' touch it.
	''' </summary>
	Private mWriteType As WriteTypeEnum
	Public Property WriteType() As WriteTypeEnum
		Get
			Return mWriteType
		End Get
		Set(ByVal Value As WriteTypeEnum)
			mWriteType = Value
		End Set
	End Property

	''' <summary>
	''' Indirizzo all'interno del bus a cui è connesso il modulo. <BR/>
	''' Numerazione partendo dallo zero. <BR/>
	''' Non modificabile.
	''' </summary>
	Public Overrides Property IndirizzoReg() As Integer
		Get
			Return Registri.Item(NReg.ADDRESS).ValoreUnsigned
		End Get
		Set(ByVal Value As Integer)
			Registri.Item(NReg.ADDRESS).ValoreUnsigned = Value
		End Set
	End Property

	''' <summary>
	''' Parity, configurazione seriale (High Byte del registro del device).<BR/>
	''' 0=None; 1=Even; 2=Odd;
	''' </summary>
	Public Property Parity() As Integer
		Get
			Return Registri.Item(NReg.PARITY).ValoreUnsigned
		End Get
		Set(ByVal Value As Integer)
			Registri.Item(NReg.PARITY).ValoreUnsigned = Value
		End Set
	End Property

	''' <summary>
	''' Baud Rate: 9600 default.
	''' Configurazione seriale (LowByte del registro del device).<BR/>
	''' Valore, senza moltiplicazione, del divisore
	''' per il clock su 16 bit (e' quindi possibile anche
	''' impostare velocita' maggiori di 9600-
	''' o arbitrarie che non rientrano in quelle
	''' identificate dall'enumerativo).
	''' </summary>
	Public Overrides Property BaudRate() As Integer
		Get
			Return Registri.Item(NReg.BAUDRATE).ValoreUnsigned
		End Get
		Set(ByVal Value As Integer)
			Registri.Item(NReg.BAUDRATE).ValoreUnsigned = Value
		End Set
	End Property

	''' <summary>
	''' Ritorna l'indice all'interno dell'array Registri
	''' del registro che ha il significato di byte di 
	''' stato del modulo. Il byte di stato e' quello
	''' nel suo LowByte.
	''' </summary>
	Public Overrides ReadOnly Property StatusRegister() As Integer
		Get
			' Returns an index rather than a value, so changing the NReg ordering changes which
			' register the base class treats as status.
			Return NReg.COMMAND
		End Get
	End Property

	''' <summary>
	''' Lettura corrente
	''' </summary>
	Public ReadOnly Property CurrentFloat() As Single
		Get
			' Reinterprets the two 16-bit registers as one Single, so the result reflects whatever
			' both registers hold at the moment of the call.
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.CURRENT_FLOAT_L).Valore, Registri(NReg.CURRENT_FLOAT_H).Valore)
		End Get
	End Property

	''' <summary>
	''' Corrente minima
	''' </summary>
	Public ReadOnly Property CurrentMin() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.CURRENT_MIN_L).Valore, Registri(NReg.CURRENT_MIN_H).Valore)
		End Get
	End Property

	''' <summary>
	''' Corrente massima
	''' </summary>
	Public ReadOnly Property CurrentMax() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.CURRENT_MAX_L).Valore, Registri(NReg.CURRENT_MAX_H).Valore)
		End Get
	End Property

	''' <summary>
	''' Tensione di uscita
	''' </summary>
	Public ReadOnly Property OutputVoltage() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.OUTPUT_VOLTAGE_L).Valore, Registri(NReg.OUTPUT_VOLTAGE_H).Valore)
		End Get
	End Property

	''' <summary>
	''' Uses the unsigned register value, so a set top bit reads as a number above 32767 rather than
	''' a negative one.
	''' </summary>
	Public ReadOnly Property AlarmStatus() As UInt16
		Get
			Return Registri(NReg.ALARM_STATUS).ValoreUnsigned
		End Get
	End Property

	Public Property OutMode() As Int32
		Get
			' OUT_MODE carries two settings: OutMode in its high byte and TrueRMS_Bipolar in its
			' low byte. Each property addresses only its own byte.
			Return Registri.Item(NReg.OUT_MODE).HIBYTE
		End Get
		Set(ByVal Value As Int32)
			Registri(NReg.OUT_MODE).HIBYTE = Value
		End Set
	End Property

	Public Property TrueRMS_Bipolar() As Int32
		Get
			Return Registri.Item(NReg.OUT_MODE).LOBYTE
		End Get
		Set(ByVal Value As Int32)
			Registri(NReg.OUT_MODE).LOBYTE = Value
		End Set
	End Property

	''' <summary>
	''' Filtro
	''' </summary>
	Public Property Filter() As Int32
		Get
			Return Registri.Item(NReg.FILTER).ValoreUnsigned
		End Get
		Set(ByVal Value As Int32)
			Registri(NReg.FILTER).ValoreUnsigned = Value
		End Set
	End Property

	''' <summary>
	''' Modello di modulo.
	''' </summary>
	Public Property Model() As UInt16
		Get
			Return Registri.Item(NReg.MODEL).ValoreUnsigned
		End Get
		Set(ByVal Value As UInt16)
			Registri(NReg.MODEL).ValoreUnsigned = Value
		End Set
	End Property

	''' <summary>
	''' Allarme; ABS = 1 Allarme sul valore della corrente; alarm type = 0 allarme su corrente
	''' </summary>
	Public Property AlarmType() As Int32
		Get
			Return Registri.Item(NReg.ALARM_TYPE).ValoreUnsigned
		End Get
		Set(ByVal Value As Int32)
			Registri(NReg.ALARM_TYPE).ValoreUnsigned = Value
		End Set
	End Property

	''' <summary>
	''' Modo d'uscita - Dout mode
	''' </summary>
	Public Property DoutMode() As Int32
		Get
			Return Registri.Item(NReg.DOUT_MODE).ValoreUnsigned
		End Get
		Set(ByVal Value As Int32)
			Registri(NReg.DOUT_MODE).ValoreUnsigned = Value
		End Set
	End Property

	''' <summary>
	''' Ritardo allarme
	''' </summary>
	Public Property AlarmDelay() As Int32
		Get
			Return Registri.Item(NReg.ALARM_DELAY).ValoreUnsigned
		End Get
		Set(ByVal Value As Int32)
			Registri(NReg.ALARM_DELAY).ValoreUnsigned = Value
		End Set
	End Property

	Public Property InputScaleBegin() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.INPUT_SCALE_BEG_L).Valore, Registri(NReg.INPUT_SCALE_BEG_H).Valore)
		End Get
		Set(ByVal Value As Single)
			' Both halves must be written for the pair to hold the new float. Reading back through
			' the getter gives the same Single as long as nothing writes either register in
			' between.
			Registri(NReg.INPUT_SCALE_BEG_L).Valore = Utils.Converter.LoShort(Value)
			Registri(NReg.INPUT_SCALE_BEG_H).Valore = Utils.Converter.HiShort(Value)
		End Set
	End Property

	Public Property InputScaleEnd() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.INPUT_SCALE_END_L).Valore, Registri(NReg.INPUT_SCALE_END_H).Valore)
		End Get
		Set(ByVal Value As Single)
			Registri(NReg.INPUT_SCALE_END_L).Valore = Utils.Converter.LoShort(Value)
			Registri(NReg.INPUT_SCALE_END_H).Valore = Utils.Converter.HiShort(Value)
		End Set
	End Property

	Public Property OutputScaleBegin() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.OUTPUT_SCALE_BEG_L).Valore, Registri(NReg.OUTPUT_SCALE_BEG_H).Valore)
		End Get
		Set(ByVal Value As Single)
			Registri(NReg.OUTPUT_SCALE_BEG_L).Valore = Utils.Converter.LoShort(Value)
			Registri(NReg.OUTPUT_SCALE_BEG_H).Valore = Utils.Converter.HiShort(Value)
		End Set
	End Property

	Public Property OutputScaleEnd() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.OUTPUT_SCALE_END_L).Valore, Registri(NReg.OUTPUT_SCALE_END_H).Valore)
		End Get
		Set(ByVal Value As Single)
			Registri(NReg.OUTPUT_SCALE_END_L).Valore = Utils.Converter.LoShort(Value)
			Registri(NReg.OUTPUT_SCALE_END_H).Valore = Utils.Converter.HiShort(Value)
		End Set
	End Property

	Public Property AlarmHysteresis() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.ALARM_HYSTERESIS_L).Valore, Registri(NReg.ALARM_HYSTERESIS_H).Valore)
		End Get
		Set(ByVal Value As Single)
			Registri(NReg.ALARM_HYSTERESIS_L).Valore = Utils.Converter.LoShort(Value)
			Registri(NReg.ALARM_HYSTERESIS_H).Valore = Utils.Converter.HiShort(Value)
		End Set
	End Property

	Public Property ThresholdHigh() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.THRESHOLD_HIGH_L).Valore, Registri(NReg.THRESHOLD_HIGH_H).Valore)
		End Get
		Set(ByVal Value As Single)
			Registri(NReg.THRESHOLD_HIGH_L).Valore = Utils.Converter.LoShort(Value)
			Registri(NReg.THRESHOLD_HIGH_H).Valore = Utils.Converter.HiShort(Value)
		End Set
	End Property

	Public Property ThresholdLow() As Single
		Get
			Return Utils.Converter.Shorts_To_Single(Registri(NReg.THRESHOLD_LOW_L).Valore, Registri(NReg.THRESHOLD_LOW_H).Valore)
		End Get
		Set(ByVal Value As Single)
			Registri(NReg.THRESHOLD_LOW_L).Valore = Utils.Converter.LoShort(Value)
			Registri(NReg.THRESHOLD_LOW_H).Valore = Utils.Converter.HiShort(Value)
		End Set
	End Property

	''' <summary>
	''' Saves the INI's current section and restores it before returning, so reads in between may
	''' switch sections without the caller seeing it. Nothing happens when ini is Nothing.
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

	''' <summary>
	''' Uses the same section save-and-restore pattern as readFromIni, for writing keys.
	''' </summary>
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
		' The base settings load first. The section is then set explicitly, so this module's keys
		' come from sezione whatever section the base call left selected. ini is dereferenced here
		' before readFromIni's null check, so it must not be Nothing.
		MyBase.Carica(ini, sezione)
		ini.Sezione = sezione

		readFromIni(ini)
	End Sub

	Public Overrides Sub Salva(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
		' Mirrors Carica: base keys are written first, then this module's keys under sezione, with
		' the same non-null requirement on ini.
		MyBase.Salva(ini, sezione)
		ini.Sezione = sezione

		writeToIni(ini)
	End Sub

	''' <summary>
	''' Declared as UShort because these values exceed 32767 and would not fit a signed 16-bit type.
	''' </summary>
	Public Const CMD_RESET As UShort = 49568 '0xC1A0
	Public Const CMD_SALVA_IN_FLASH As UShort = 49600 '0xC1C0
	Public Const CMD_REIMPOSTA_I_MAX As UShort = &HC300
	Public Const CMD_REIMPOSTA_I_MIN As UShort = &HC301

End Class 'CLASS T201


End Namespace
