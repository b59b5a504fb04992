' Collections and per-bit entries for process variables, with INI persistence and XML-based
' cloning. Variables is an ArrayList of Variable that sets each item's parent on Add and Insert,
' clears it on Remove, and offers several sort orders through shared comparers. Its INI methods
' switch to a "<base>_Variables" section, write or read a count under "Number", and then hand each
' item its index. VariableBit points at one Variable of a Modulo by index; when it is enabled and
' named, it marks that Variable and gives it a unique generated name. VariablesBit stores
' VariableBit entries in a "_VariablesBit" section without sorting or parent links.
Imports Landador.Configurazione
Imports ZNET.Moduli

Namespace Variabili

	<Serializable()> _
	Public Class Variables
		Inherits ArrayList

		Public Sub New()

		End Sub

		Public Sub WriteToIni(ByVal ini As INI, ByVal baseSez As String)
			If ini Is Nothing Then
				Return
			End If

			' The current section is saved and restored at the end, so the caller's INI position
			' is unchanged.
			Dim sezOld As String = ini.Sezione
			ini.Sezione = baseSez & "_Variables"

			Dim i As Integer

			'ARCHIVIAZIONE PRINCIPALE (SORT PER INDIRIZZO)
			SortStd()

			'NUMERO DI VARIABILI PRESENTI
			ini.ScriviChiave("Number", Count)

			' SortStd has just reordered this list in place by TipoIndirizzo, so the index written
			' with each item is its position after sorting.
			For i = 0 To Count - 1
				Me(i).WriteToIni(ini, i)
			Next
			ini.Sezione = sezOld

		End Sub

		Public Sub ReadFromIni(ByVal ini As INI, ByVal baseSez As String)
			If ini Is Nothing Then
				Return
			End If

			Dim sezBase As String = ini.Sezione
			' The list is emptied before reading, so it holds only what the INI contains; with a
			' null ini the method returns earlier and the list is left as it was.
			Clear()
			ini.Sezione = baseSez & "_Variables"

			Dim v As Variable
			' A missing count reads as 0 and yields an empty list.
			Dim num As Integer = ini.LeggiChiave("Number", 0)
			For i As Integer = 0 To num - 1
				v = New Variable
				v.IniToVar2(ini, i)
				' Goes through the shadowing Add below, so each new item gets this list as parent.
				Add(v)
			Next
			ini.Sezione = sezBase
		End Sub

		'FUNZIONE CHE RESTITUISCE UN CLONE OGGETTO CORRENTE
		Public Function DeepClone() As Variables
			' Deep copy by XML round trip: serialize to memory, rewind, deserialize. Only what
			' XmlSerializer writes survives, so members marked XmlIgnore are not carried over.
			Dim ms As New IO.MemoryStream()
			Dim fmt As New System.Xml.Serialization.XmlSerializer(Me.GetType)
			fmt.Serialize(ms, Me)

			ms.Position = 0
			Return CType(fmt.Deserialize(ms), Variables)
		End Function

		'PER DEFAULT E' GIA' DICHIARATO
		Public Shadows Sub Sort()
			' Shadows ArrayList.Sort so the parameterless call uses the ComparatoreVariabile
			' ordering.
			MyBase.Sort(ComparatoreVariabile.Default)
		End Sub

		Public Sub SortStd()
			MyBase.Sort(ComparatoreVariabileStd.Default)
		End Sub

		Public Sub SortPLCINI()
			MyBase.Sort(ComparatoreVariabilePLCINI.Default)
		End Sub

		Public Sub SortPLCINI2()
			MyBase.Sort(ComparatoreVariabilePLCINI2.Default)
		End Sub

		Public Shadows Function Insert(ByVal Index As Integer, ByVal v As Variable) As Variable
			' Out-of-range indexes are clamped instead of rejected: with Count 3, Index -2 becomes
			' 0 and Index 7 becomes 3, which appends.
			If Index < 0 Then
				Index = 0
			End If
			If Index > Count Then
				Index = Count
			End If
			MyBase.Insert(Index, v)
			v.mParent = Me
			Return v
		End Function

		Public Shadows Function Add(ByVal v As Variable) As Variable
			MyBase.Add(v)
			v.mParent = Me
			Return v
		End Function

		Default Public Shadows ReadOnly Property Item(ByVal Index As Integer) As Variable
			Get
				Return CType(MyBase.Item(Index), Variable)
			End Get
		End Property

		Default Public Shadows ReadOnly Property Item(ByVal v As Variable) As Variable
			Get
				Dim Index As Integer
				' An absent v gives -1, and MyBase.Item(-1) throws ArgumentOutOfRangeException.
				Index = MyBase.IndexOf(v)
				Return CType(MyBase.Item(Index), Variable)
			End Get
		End Property

		Public Shadows Function IndexOf(ByVal v As Variable) As Integer
			Return MyBase.IndexOf(v)
		End Function

		'OVERLOAD DEL METODO REMOVE CHE INIMIZZA IL RISCHIO DI CONFUSIONE IN FASE DI EDITING
		Public Overloads Sub Remove(ByVal v As Variable)
			' The parent link is cleared even when v is not in the list.
			v.mParent = Nothing
			MyBase.Remove(v)
		End Sub
		Public Overloads Sub Remove(ByVal Index As Integer)
			' The element is removed by value through Remove(v), which drops the first occurrence
			' of that object. If the same object also sits at a lower index, the earlier entry is
			' the one removed. A Nothing element is left in place.
			Dim Variabile As Variable = MyBase.Item(Index)
			If Variabile IsNot Nothing Then
				Me.Remove(Variabile)
			End If
		End Sub
	End Class

	<Serializable()> _
	Public Class VariableBit

		Private Const chEnabled As String = "Enabled"
		Private Const chNome As String = "Name"
		Private Const chDesc As String = "Desc"
		Private Const chIsOPC As String = "IsOPC"
		Private Const chMovicon As String = "Movicon"
		Private Const chOPCGroup As String = "OPCGroup"
		Private Const chNA As String = "NA"
		Private Const chPublic As String = "Public"

		''' <summary>
		''' Module whose Variables list mNumVar indexes; Indirizzo, VariabileID and Variabile return
		''' empty or Nothing while it is unset.
		''' </summary>
		Private mModulo As Modulo
		Private mNumVar As Integer
		Private mEnabled As Boolean
		Private mID As String
		Private mNome As String
		Private mDescrizione As String
		Private mBit As Integer
		Private mIsOPC As Boolean


		Public Sub New(ByVal str As String)
			MyClass.New()
			IniToVar(str)
		End Sub

		Public Sub New()
			mNome = ""
			mDescrizione = ""
		End Sub

		Public Property IsOPC() As Boolean
			Get
				Return mIsOPC
			End Get
			Set(ByVal Value As Boolean)
				' Turning OPC off also clears the Movicon flag; turning it on forces the bit
				' enabled without calling checkVar.
				If Value = False Then
					mIsMovicon = False
				Else
					mEnabled = True
				End If
				mIsOPC = Value
			End Set
		End Property


		Public ReadOnly Property Indirizzo() As String
			Get
				If Modulo Is Nothing Then Return ""
				' Delegates to the module's variable at position mNumVar, so an index outside that
				' list throws.
				Return Modulo.Variables(mNumVar).Indirizzo
			End Get
		End Property

		Public ReadOnly Property VariabileID() As String
			Get
				If Modulo Is Nothing Then Return ""
				Return Modulo.Variables(mNumVar).ID
			End Get
		End Property

		Public ReadOnly Property Variabile() As Variable
			Get
				If Modulo Is Nothing Then Return Nothing
				Return Modulo.Variables(mNumVar)
			End Get
		End Property

		Public Property NumVar() As Integer
			Get
				Return mNumVar
			End Get
			Set(ByVal Value As Integer)
				mNumVar = Value
			End Set
		End Property

		<Xml.Serialization.XmlIgnore()> _
		Public Property Modulo() As Modulo
			Get
				Return mModulo
			End Get
			Set(ByVal Value As Modulo)
				mModulo = Value
			End Set
		End Property

		Public Property Bit() As Integer
			Get
				Return mBit
			End Get
			Set(ByVal Value As Integer)
				mBit = Value
			End Set
		End Property

		<Xml.Serialization.XmlIgnore()> _
		Public Property Nome() As String
			Get
				Return mNome
			End Get
			Set(ByVal Value As String)
				mNome = Value
				' Naming the bit may mark or name its Variable through checkVar.
				checkVar()
			End Set
		End Property
		Public Property ID() As String
			Get
				Return mID
			End Get
			Set(ByVal value As String)
				mID = value
			End Set
		End Property

		<Xml.Serialization.XmlIgnore()> _
		Public Property Descrizione() As String
			Get
				Return mDescrizione
			End Get
			Set(ByVal Value As String)
				' Descriptions are cut to 50 characters, so a 60-character text keeps its first
				' 50.
				If Value.Length > 50 Then
					mDescrizione = Value.Substring(0, 50)
				Else
					mDescrizione = Value
				End If
			End Set
		End Property

		Public Property Enabled() As Boolean
			Get
				Return mEnabled
			End Get
			Set(ByVal Value As Boolean)
				mEnabled = Value
				checkVar()
			End Set
		End Property

		''' <summary>
		''' Runs only when the bit is enabled, named and attached to a module. It flags the Variable
		''' as IsIsaGraf and IsPlcINI. If that Variable has no name, it builds one from the module
		''' and variable addresses, ending in _I for IsaGraf inputs and _O otherwise.
		''' </summary>
		Private Sub checkVar()
			'ESEGUO CONTROLLO PER VEDERE SE DEVE ESSERE DEFINITO
			If Me.mEnabled AndAlso Me.mNome <> String.Empty AndAlso Me.mModulo IsNot Nothing Then
				Dim v As Variable = Me.Variabile
				v.IsIsaGraf = True
				v.IsPlcINI = True
				If v.Nome = String.Empty Then
					Dim sfx As String
					If v.IsInputIsaGraf Then
						sfx = "_I"
					Else
						sfx = "_O"
					End If
					Dim n As String = "M" & mModulo.Indirizzo & "V" & v.Indirizzo & sfx
					Dim i As Integer = 0
					' Numeric suffixes are tried until TWS has no variable with that name: module
					' 3, variable 12, output gives M3V12_O, then M3V12_O_1, M3V12_O_2 and so on.
					Do While True
						If mModulo.TWS.GetVariabileFromName(n) Is Nothing Then
							Exit Do
						End If
						i += 1
						n = "M" & mModulo.Indirizzo & "V" & v.Indirizzo & sfx & "_" & i
					Loop
					v.Nome = n
				End If
				v = Nothing
			End If
		End Sub

		'PER CODESYS
		Public ReadOnly Property IsCodesys() As Boolean
			Get
				' True when the bit is enabled and has a non-empty name, the same test checkVar
				' makes apart from the module.
				Return Me.Enabled AndAlso _
				Not String.IsNullOrEmpty(Me.Nome)
			End Get
		End Property



		Public Sub CopiaTo(ByVal v As VariableBit)
			If v Is Nothing Then
				Exit Sub
			End If
			' Only the enabled flag is copied, and through the property, so the target runs its
			' own checkVar.
			v.Enabled = mEnabled
		End Sub

		''' <summary>
		''' Parses "enabled;name;description". Enabled goes through the property, so checkVar runs
		''' before mNome is assigned here and sees the previous name. Missing fields or an
		''' unconvertible flag are swallowed, which keeps whatever was set before the failure.
		''' </summary>
		Public Sub IniToVar(ByVal str As String)
			If str = "" Then
				Exit Sub
			End If
			Dim s() As String
			s = Split(str, ";")
			Try
				Enabled = CBool(s(0))
				mNome = s(1)
				mDescrizione = s(2)
			Catch ex As Exception

			End Try
		End Sub

		Public Sub IniToVar2(ByVal ini As Landador.Configurazione.INI, ByVal index As Integer)
			' Keys are the constant followed by the index, such as Enabled4 and Name4 for index 4.
			mEnabled = ini.LeggiChiave(chEnabled & index, False)
			mNome = ini.LeggiChiave(chNome & index, "")
			' Disabled entries stop after the flag and name, and their other fields keep their
			' previous values. Fields are assigned directly, so checkVar does not run.
			If Not mEnabled Then
				Exit Sub
			End If
			mDescrizione = ini.LeggiChiave(chDesc & index, "")
			mIsOPC = ini.LeggiChiave(chIsOPC & index, False)
			mIsMovicon = ini.LeggiChiave(chMovicon & index, False)
			mGruppoOPC = ini.LeggiChiave(chOPCGroup & index, 0)
			IsPublic = ini.LeggiChiave(chPublic & index, False)
			mNetworkAddress = ini.LeggiChiave(chNA & index, 0)
		End Sub

		Friend Sub WriteToIni(ByVal ini As Landador.Configurazione.INI, ByVal index As Integer)
			' An entry is written unless it is both disabled and unnamed, so a named but disabled
			' bit still keeps its keys.
			If Not mEnabled AndAlso mNome = "" Then
				Exit Sub
			End If
			ini.ScriviChiave(chEnabled & index, mEnabled)
			ini.ScriviChiave(chNome & index, mNome)
			ini.ScriviChiave(chDesc & index, mDescrizione)
			ini.ScriviChiave(chIsOPC & index, mIsOPC)
			ini.ScriviChiave(chMovicon & index, mIsMovicon)
			ini.ScriviChiave(chOPCGroup & index, mGruppoOPC)
			ini.ScriviChiave(chNA & index, mNetworkAddress)
			ini.ScriviChiave(chPublic & index, IsPublic)
		End Sub

	End Class


	<Serializable()> _
	Public Class VariablesBit
		Inherits ArrayList

		Public Sub New()

		End Sub

		Public Sub WriteToIni(ByVal ini As INI, ByVal baseSez As String)
			If ini Is Nothing Then
				Return
			End If

			Dim sezOld As String = ini.Sezione
			' Same scheme as Variables.WriteToIni but in a separate section and with no sort
			' first, so entries keep their list order.
			ini.Sezione = baseSez & "_VariablesBit"

			Dim i As Integer

			'NUMERO DI VARIABILI PRESENTI
			ini.ScriviChiave("Number", Count)

			For i = 0 To Count - 1
				Me(i).WriteToIni(ini, i)
			Next
			ini.Sezione = sezOld

		End Sub

		'FUNZIONE CHE RESTITUISCE UN CLONE OGGETTO CORRENTE
		Public Function DeepClone() As VariablesBit
			' Same XML round trip as Variables.DeepClone. Modulo, Nome and Descrizione are
			' XmlIgnore, so clones lose the module link, the name and the description.
			Dim ms As New IO.MemoryStream()
			Dim fmt As New System.Xml.Serialization.XmlSerializer(Me.GetType)
			fmt.Serialize(ms, Me)

			ms.Position = 0
			Return CType(fmt.Deserialize(ms), VariablesBit)
		End Function

		Public Sub SortPLCINI()
			MyBase.Sort(ComparatoreBitPLCINI.Default)
		End Sub

		Public Shadows Function Add(ByVal v As VariableBit) As VariableBit
			' Unlike Variables.Add, no parent link is set.
			MyBase.Add(v)
			Return v
		End Function

		Default Public Shadows ReadOnly Property Item(ByVal Index As Integer) As VariableBit
			Get
				Return CType(MyBase.Item(Index), VariableBit)
			End Get
		End Property

		Default Public Shadows ReadOnly Property Item(ByVal v As VariableBit) As VariableBit
			Get
				Dim Index As Integer
				Index = MyBase.IndexOf(v)
				Return CType(MyBase.Item(Index), VariableBit)
			End Get
		End Property

		Public Shadows Function IndexOf(ByVal v As VariableBit) As Integer
			Return MyBase.IndexOf(v)
		End Function

		'OVERLOAD DEL METODO REMOVE CHE INIMIZZA IL RISCHIO DI CONFUSIONE IN FASE DI EDITING
		Public Overloads Sub Remove(ByVal v As VariableBit)
			MyBase.Remove(v)
		End Sub
		Public Overloads Sub Remove(ByVal Index As Integer)
			' Removes by value like Variables.Remove(Index), so the first occurrence of that
			' object is the one removed.
			Dim Variabile As VariableBit = MyBase.Item(Index)
			If Variabile IsNot Nothing Then
				Me.Remove(Variabile)
			End If
		End Sub
	End Class
End Namespace
