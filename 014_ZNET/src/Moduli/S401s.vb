' Models an S401-family device as typed views over the register bank inherited from Modulo. The
' slave-address register packs the address and the parity. The baud-rate register packs the baud
' rate and the communication delay. The display register packs contrast, language and view mode.
' Readings and function values are 32-bit floats split across MSW/LSW register pairs and addressed
' 1-based. Load and save run the Modulo step first, then reselect the given INI section before the
' local read or write step.
Imports ZNET.TestiNs
Imports ZNET.DataRec
Imports Landador.Configurazione
Imports Landador.Utils

Namespace Moduli
''' <summary>Classe rappresentante S401S. Gestisce solo gli aspetti comuni degli S401 e/o differenze con gli S400</summary>
Public Class S401s
	Inherits Modulo

	''' <summary>
	''' Member order is the register index. Lettura and Funzione hard-code 6 and 46 as their first
	''' MSW positions, so inserting or moving a member shifts every reading and function.
	''' </summary>
	Public Enum NReg
		MACHINE_ID
		SLAVE_ADDR
		SLAVE_BAUDR
		MASTER_TIMEOUT
		MASTER_BAUDR
		DISPLAY_SETUP
		Lettura_01_MSW
		Lettura_01_LSW
		Lettura_02_MSW
		Lettura_02_LSW
		Lettura_03_MSW
		Lettura_03_LSW
		Lettura_04_MSW
		Lettura_04_LSW
		Lettura_05_MSW
		Lettura_05_LSW
		Lettura_06_MSW
		Lettura_06_LSW
		Lettura_07_MSW
		Lettura_07_LSW
		Lettura_08_MSW
		Lettura_08_LSW
		Lettura_09_MSW
		Lettura_09_LSW
		Lettura_10_MSW
		Lettura_10_LSW
		Lettura_11_MSW
		Lettura_11_LSW
		Lettura_12_MSW
		Lettura_12_LSW
		Lettura_13_MSW
		Lettura_13_LSW
		Lettura_14_MSW
		Lettura_14_LSW
		Lettura_15_MSW
		Lettura_15_LSW
		Lettura_16_MSW
		Lettura_16_LSW
		Lettura_17_MSW
		Lettura_17_LSW
		Lettura_18_MSW
		Lettura_18_LSW
		Lettura_19_MSW
		Lettura_19_LSW
		Lettura_20_MSW
		Lettura_20_LSW
		Funzioni_01_MSW
		Funzioni_01_LSW
		Funzioni_02_MSW
		Funzioni_02_LSW
		Funzioni_03_MSW
		Funzioni_03_LSW
		Funzioni_04_MSW
		Funzioni_04_LSW
		Funzioni_05_MSW
		Funzioni_05_LSW
		Funzioni_06_MSW
		Funzioni_06_LSW
		Funzioni_07_MSW
		Funzioni_07_LSW
		Funzioni_08_MSW
		Funzioni_08_LSW
		Funzioni_09_MSW
		Funzioni_09_LSW
		Funzioni_10_MSW
		Funzioni_10_LSW
	End Enum

	Public Const NUM_LETTURE As Integer = 20
	Public Const NUM_FUNZIONI As Integer = 10

	'##################################
	' PUBLIC
	'##################################

	Public Overrides ReadOnly Property StatusRegister() As Integer
		Get
			Return 0
		End Get
	End Property

	Public Overrides Property IndirizzoReg() As Integer
		Get
			Return Registri(NReg.SLAVE_ADDR).HiByte
		End Get
		Set(ByVal Value As Integer)
			Registri(NReg.SLAVE_ADDR).HiByte = Value
		End Set
	End Property

	''' <summary>
	''' Parity is the two low bits of the slave-address low byte, so the getter yields 0–3. The
	''' setter keeps the upper six bits (LoByte \ 4) and adds Value: LoByte 13 with Value 2 becomes
	''' 3*4+2 = 14.
	''' </summary>
	Public Property Parità() As Integer
		Get
			Return Registri(NReg.SLAVE_ADDR).LoByte Mod 4
		End Get
		Set(ByVal Value As Integer)
			Dim t As Integer = Registri(NReg.SLAVE_ADDR).LoByte \ 4
			Registri(NReg.SLAVE_ADDR).LoByte = Value + t * 4
		End Set
	End Property

	Public Overrides Property BaudRate() As Integer
		Get
			Return Registri(NReg.SLAVE_BAUDR).HiByte
		End Get
		Set(ByVal Value As Integer)
			Registri(NReg.SLAVE_BAUDR).HiByte = Value
		End Set
	End Property

	Public Property RitardoComunicazione() As Integer
		Get
			Return Registri(NReg.SLAVE_BAUDR).LoByte
		End Get
		Set(ByVal Value As Integer)
			Registri(NReg.SLAVE_BAUDR).LoByte = Value
		End Set
	End Property

	''' <summary>
	''' Contrast 1–15 is written into both nibbles of the low byte (Value*17, so 8 becomes 136 =
	''' &amp;H88) and read back by dividing by 17. Anything outside 1–15 falls back to 8, including
	''' any raw byte below 17.
	''' </summary>
	Public Property ContrastoDisplay() As Integer
		Get
			Dim c As Integer = Me.Registri(NReg.DISPLAY_SETUP).LoByte \ 17
			If c < 1 OrElse c > 15 Then c = 8
			Return c
		End Get
		Set(ByVal Value As Integer)
			If Value < 1 OrElse Value > 15 Then Value = 8
			Me.Registri(NReg.DISPLAY_SETUP).LoByte = CByte(Value * 17)
		End Set
	End Property

	Public Property Lingua() As Integer
		Get
			' Language is the five low bits of the display high byte; the setter keeps the three
			' high bits that Visualizzazione uses.
			Dim t As Integer = Registri(NReg.DISPLAY_SETUP).HiByte And &H1F
			Return t
		End Get
		Set(ByVal Value As Integer)
			Registri(NReg.DISPLAY_SETUP).HiByte = (Registri(NReg.DISPLAY_SETUP).HiByte And &HE0) Or (CByte(Value) And &H1F) '&H0001 1111
		End Set
	End Property

	Public Property Visualizzazione() As Integer
		Get
			' The view mode sits in bits 5–7 of the display high byte and is stored inverted: raw
			' 0, 1 and 2 read as 3, 2 and 1, and any other raw value reads as 3.
			Dim t As Integer = (Registri(NReg.DISPLAY_SETUP).HiByte >> 5)
			If t < 0 OrElse t > 2 Then t = 0

			Select Case t
				Case 0
					Return 3
				Case 1
					Return 2
				Case 2
					Return 1
			End Select
		End Get
		Set(ByVal Value As Integer)
			' Out-of-range input becomes 3, which is stored as raw 0. The result is shifted into
			' bits 5–7 while the language bits are preserved.
			If Value < 1 OrElse Value > 3 Then Value = 3

			Select Case Value
				Case 1
					Value = 2
				Case 2
					Value = 1
				Case 3
					Value = 0
			End Select

			Dim t As Byte = (CByte(Value) And &H7) << 5

			Me.Registri(NReg.DISPLAY_SETUP).HiByte = (Me.Registri(NReg.DISPLAY_SETUP).HiByte And &H1F) Or t
		End Set
	End Property

	Default Public ReadOnly Property Lettura(ByVal i As Integer) As Single
		Get
			checkL(i)
			' Reading i (1–20) comes from registers 6+(i-1)*2 and 7+(i-1)*2, with the MSW passed
			' first. For i=3 that is registers 10 and 11, Lettura_03_MSW and Lettura_03_LSW.
			Return Converter.Shorts_To_Single(Registri(6 + (i - 1) * 2).Valore, Registri(7 + (i - 1) * 2).Valore)
		End Get
	End Property

	Public ReadOnly Property Funzione(ByVal i As Integer) As Single
		Get
			checkF(i)
			' Function i (1–10) starts at index 46, Funzioni_01_MSW, so i=10 uses registers 64 and
			' 65.
			Return Converter.Shorts_To_Single(Registri(46 + (i - 1) * 2).Valore, Registri(47 + (i - 1) * 2).Valore)
		End Get
	End Property

	Public Overrides Function ParametriStampa() As System.Collections.ArrayList
		Dim R As New ArrayList

		Return R
	End Function

	'##################################
	' PRIVATE
	'##################################
	Private Sub checkL(ByVal i As Integer)
		' Indices here are 1-based, unlike the 0-based channel checks of the ZC modules. An
		' out-of-range index throws with the bad value in the message.
		If i < 1 OrElse i > NUM_LETTURE Then Throw New Exception("Errore lettura (1-20):" & i)
	End Sub

	Private Sub checkF(ByVal i As Integer)
		If i < 1 OrElse i > NUM_FUNZIONI Then Throw New Exception("Errore numero funzione (1-10):" & i)
	End Sub

	'##########################
	Private Sub readFromIni(ByVal ini As INI)
		If ini Is Nothing Then Exit Sub

		With ini
			Dim Ss As String = .Sezione
			.Sezione = Ss
		End With
	End Sub

	Private Sub writeToIni(ByVal ini As INI)
		If ini Is Nothing Then Exit Sub

		With ini
			Dim Ss As String = .Sezione
			.Sezione = Ss
		End With
	End Sub

	Public Overloads Overrides Sub Carica(ByVal ini As INI, ByVal sezione As String, ByVal oldZNET As Boolean)
		MyBase.Carica(ini, sezione, oldZNET)
		' Reselects this module's section after the base load, so readFromIni works inside it.
		ini.Sezione = sezione

		readFromIni(ini)
	End Sub

	Public Overloads Overrides Sub Carica(ByVal ini As INI, ByVal sezione As String)
		' The two-argument form loads with oldZNET set to False.
		Carica(ini, sezione, False)
	End Sub

	Public Overloads Overrides Sub Salva(ByVal ini As INI, ByVal sezione As String)
		MyBase.Salva(ini, sezione)
		' Reselects the section after the base save, before writeToIni runs.
		ini.Sezione = sezione

		writeToIni(ini)
	End Sub

End Class
End Namespace
