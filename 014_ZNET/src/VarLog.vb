' Holds the settings of one logged variable: name, description, unit of measure, an enabled flag
' and a variable name. A value can be built from a semicolon-separated line, or loaded from and
' saved to INI keys that share a caller-supplied prefix. ToCNF turns it into a fixed four-line
' block of configuration text. VarLogGroup joins these blocks for its twenty slots.
Imports Landador.Configurazione

Public Class VarLog

	''' <summary>
	''' Key suffixes appended to the prefix passed to ReadFromIni and WriteToIni; with prefix "Var3"
	''' the name key becomes "Var3Name".
	''' </summary>
	Private Const chNome As String = "Name"
	Private Const chDesc As String = "Desc"
	Private Const chEnabled As String = "Enabled"
	Private Const chNomeVar As String = "NameVar"
	Private Const chUdM As String = "UdM"

	Private mEnabled As Boolean = False
	Private mNome As String = ""
	Private mDescrizione As String = ""
	Private mNomeVar As String = ""
	Private mUdM As String = ""

	Public Sub New(ByVal str As String)
		' Sets every field to its default first, so a malformed line still leaves a usable object.
		MyClass.New()
		'FORMATO
		'1  Name
		'2  Desc
		'3  UdM
		'4  Enabled (0/1)
		'5  NameVar
		' A PARTIRE DALLA VERSIONE 4 ESISTE ANCHE
		'6  CodeSys (NomeRCS)
		'7  Indirizzo Registro (RxxxxxS)
		'8  Enabled CodeSys (0/1)
		Dim s() As String
		' Fields are read by position. Both branches read the same first five fields, so fields
		' six to eight are not stored even when present. With fewer than five fields, or a flag
		' CBool cannot convert, the Try swallows the exception. Fields assigned before the failure
		' keep their new values and the rest keep their defaults.
		s = Split(str, ";")
		Try
			If s.Length < 8 Then
				mNome = s(0)
				mDescrizione = s(1)
				mUdM = s(2)
				mEnabled = CBool(s(3))
				mNomeVar = s(4)
			Else
				mNome = s(0)
				mDescrizione = s(1)
				mUdM = s(2)
				mEnabled = CBool(s(3))
				mNomeVar = s(4)
			End If

		Catch ex As Exception

		End Try
	End Sub

	Public Sub New()
		mEnabled = False
		mNome = ""
		mDescrizione = ""
		mNomeVar = ""
		mUdM = ""
	End Sub

	''' <summary>
	''' Always four lines, so each variable takes a fixed slot in the output. Enabled gives "1",
	''' then name, description and unit; disabled gives "0" and three empty lines. NomeVar is not
	''' part of the block.
	''' </summary>
	Public ReadOnly Property ToCNF() As String
		Get
			Dim s As String = ""
			If Me.Enabled Then
				s &= "1" & vbNewLine
				s &= Me.Nome & vbNewLine
				s &= Me.Descrizione & vbNewLine
				s &= Me.UdM & vbNewLine
			Else
				s &= "0" & vbNewLine & vbNewLine & vbNewLine & vbNewLine
			End If
			Return s
		End Get
	End Property

	Public Property Enabled() As Boolean
		Get
			Return mEnabled
		End Get
		Set(ByVal Value As Boolean)
			mEnabled = Value
		End Set
	End Property

	Public Property Nome() As String
		Get
			Return mNome
		End Get
		Set(ByVal Value As String)
			mNome = Value
		End Set
	End Property

	Public Property Descrizione() As String
		Get
			Return mDescrizione
		End Get
		Set(ByVal Value As String)
			mDescrizione = Value
		End Set
	End Property

	Public Property NomeVar() As String
		Get
			Return mNomeVar
		End Get
		Set(ByVal Value As String)
			mNomeVar = Value
		End Set
	End Property

	Public Property UdM() As String
		Get
			Return mUdM
		End Get
		Set(ByVal Value As String)
			mUdM = Value
		End Set
	End Property

	Public Sub ReadFromIni(ByVal ini As Landador.Configurazione.INI, ByVal pre As String)
		'VAR 1..20
		mNome = ini.LeggiChiave(pre & chNome, "")
		' An empty name means the slot is unused: reading stops and the other fields keep their
		' previous values.
		If mNome = String.Empty Then Exit Sub
		mDescrizione = ini.LeggiChiave(pre & chDesc, "")
		mEnabled = ini.LeggiChiave(pre & chEnabled, False)
		mNomeVar = ini.LeggiChiave(pre & chNomeVar, "")
		mUdM = ini.LeggiChiave(pre & chUdM, "")
	End Sub

	Public Sub WriteToIni(ByVal ini As Landador.Configurazione.INI, ByVal pre As String)
		' Unnamed entries are not written at all, which matches ReadFromIni treating a missing
		' name as an empty slot.
		If mNome = String.Empty Then Exit Sub
		ini.ScriviChiave(pre & chNome, mNome)
		ini.ScriviChiave(pre & chDesc, mDescrizione)
		ini.ScriviChiave(pre & chEnabled, mEnabled)
		ini.ScriviChiave(pre & chNomeVar, mNomeVar)
		ini.ScriviChiave(pre & chUdM, mUdM)
	End Sub

End Class
