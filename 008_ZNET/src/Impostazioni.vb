' Stores module templates through the UserSettingsBase persistence and turns them into working
' Moduli.Modulo objects. Impostazioni keeps two template lists, standard and RTU, and finds
' templates by name or by type and version. GetNewModulo picks a concrete class from a key built
' from version and type, then copies the matching template's fields and collections into the new
' instance. ImpostazioniModulo is the template record, with an inclusive range of accepted
' versions. ImpostazioniUser is a separate settings store with a single list that is searched by
' name.
Imports System.IO
Imports Landador.Configurazione
Imports System.Reflection

Partial Public Class Impostazioni
Inherits UserSettingsBase

	'Moduli personalizzati
	Private mModuli As List(Of ImpostazioniModulo) = New List(Of ImpostazioniModulo)
	Private mModuliRTU As List(Of ImpostazioniModulo) = New List(Of ImpostazioniModulo)
	''' <summary>
	''' The property is read-only, so the list reference never changes, but callers can still add or
	''' remove templates in it.
	''' </summary>
	Public ReadOnly Property Moduli() As List(Of ImpostazioniModulo)
		Get
			Return mModuli
		End Get
	End Property
	Public ReadOnly Property ModuliRTU() As List(Of ImpostazioniModulo)
		Get
			Return mModuliRTU
		End Get
	End Property

	Public Sub New()
		MyBase.New()
	End Sub
	Public Sub New(ByVal file As String)
		MyBase.New(file)
	End Sub
	''' <summary>
	''' Shadows the base Restore so callers get a typed Impostazioni back; the overloads load from a
	''' path, from a stream, or from the base class's parameterless source.
	''' </summary>
	Public Shared Shadows Function Restore(ByVal file As String) As Impostazioni
		Return UserSettingsBase.Restore(Of Impostazioni)(file)
	End Function
	Public Shared Shadows Function Restore(ByVal stream As System.IO.Stream) As Impostazioni
		Return UserSettingsBase.Restore(Of Impostazioni)(stream)
	End Function
	Public Shared Shadows Function Restore() As Impostazioni
		Return UserSettingsBase.Restore(Of Impostazioni)()
	End Function

	''' <summary>
	''' Returns the Versione of the first standard template whose Tipo matches and whose
	''' VersioneMin..VersioneMax range contains the given version, or -1 if none does. ModuliRTU is
	''' not searched here.
	''' </summary>
	Public Function GetZNETVersion(ByVal tipo As Integer, ByVal versione As Integer) As Integer
		For Each Modulo As ImpostazioniModulo In Moduli
			If Modulo.Tipo = tipo AndAlso Modulo.IsVersionOK(versione) Then
				Return Modulo.Versione
			End If
		Next
		Return -1
	End Function

	Public Shared Function GetZnetDratefenVersion() As String
		Dim VersionToCheck As Version = Assembly.GetExecutingAssembly().GetName().Version

		Dim addText = String.Empty

		If VersionToCheck.Revision > 0 Then
			addText = " (Beta)"
		End If

		Return VersionToCheck.ToString() & addText
	End Function

#Region "Moduli"
	''' <summary>
	''' Name lookup: the first match in Moduli wins, then ModuliRTU is tried, and Nothing comes back
	''' when neither list has the name.
	''' </summary>
	Public Function GetImpostazioniModulo(ByVal nome As String) As ImpostazioniModulo
		For Each Modulo As ImpostazioniModulo In Moduli
			If Modulo.NomeTipo = nome Then
				Return Modulo
			End If
		Next
		'Verifichiamo anche moduli RTU
		For Each Modulo In ModuliRTU
			If Modulo.NomeTipo = nome Then
				Return Modulo
			End If
		Next
		Return Nothing
	End Function

	''' <summary>
	''' Standard templates must match both type and exact Versione. RTU templates match on type
	''' alone, whatever version is requested. Moduli is searched first.
	''' </summary>
	Public Function GetImpostazioniModulo(ByVal tipo As Integer, ByVal versione As Integer) As ImpostazioniModulo
		For Each Modulo As ImpostazioniModulo In Moduli
			If Modulo.Tipo = tipo AndAlso Modulo.Versione = versione Then
				Return Modulo
			End If
		Next
		'Verifichiamo anche moduli RTU
		For Each Modulo In ModuliRTU
			If Modulo.Tipo = tipo Then
				Return Modulo
			End If
		Next
		Return Nothing
	End Function

	''' <summary>
	''' The template must exist: Impost is read after the Select, so a type/version pair with no
	''' template in either list cannot produce a module.
	''' </summary>
	Public Function GetNewModulo(ByVal tipo As Integer, Optional ByVal versione As Integer = 0) As Moduli.Modulo
		Dim Modulo As ZNET.Moduli.Modulo
		Dim Impost As ImpostazioniModulo = GetImpostazioniModulo(tipo, versione)
		' The key folds version into type. For example, tipo 1 at version 0 gives 1 (ZDIN), while
		' tipo 1 at version 1 gives 1*255+1 = 256 (ZDIN_1). RTU types are negative, so with
		' version 0 the key is the type itself, such as -100.
		Dim key As Integer = versione * 255 + tipo
		Select Case key
			'Moduli RTU
			Case -100
				Modulo = New ZNET.Moduli.S6001
			Case -101
				Modulo = New ZNET.Moduli.miniRTU
			Case -102
				Modulo = New Moduli.Tws11
			Case -103
				Modulo = New Moduli.Z_PASS2S_IO
			Case -104
				Modulo = New Moduli.TWS4_IO
			Case -105
				Modulo = New Moduli.R_PASS_S
			Case -106
				Modulo = New Moduli.Z_TWS4_RT
			Case -107
				Modulo = New Moduli.Z_PASS2S_RT

			Case 1
				Modulo = New ZNET.Moduli.ZDIN
			Case 2
				Modulo = New ZNET.Moduli.ZDOUT
			Case 3
				Modulo = New ZNET.Moduli.ZDAQ
			Case 4
				Modulo = New ZNET.Moduli.ZPID
			Case 6
				Modulo = New ZNET.Moduli.Z4TC
			Case 7
				Modulo = New ZNET.Moduli.Z4AI
			Case 10
				Modulo = New ZNET.Moduli.Z10DIN
			Case 13
				Modulo = New ZNET.Moduli.Z10DOUT
			Case 14
				Modulo = New ZNET.Moduli.Z8AI
			Case 15
				Modulo = New ZNET.Moduli.Z3AO
			Case 16
				Modulo = New ZNET.Moduli.ZDIO
			Case 19
				Modulo = New ZNET.Moduli.Z203
			Case 73
				Modulo = New ZNET.Moduli.Z204
			Case 80
				Modulo = New ZNET.Moduli.Z4DI2AI2DO
			Case 71
				Modulo = New ZNET.Moduli.Z203_1
			Case 22
				Modulo = New ZNET.Moduli.Z4RTD2
			Case 23
				Modulo = New ZNET.Moduli.ZSG
			Case 24
				Modulo = New ZNET.Moduli.Z8TC
			Case 79
				Modulo = New ZNET.Moduli.S203TAD
			Case 37
				Modulo = New ZNET.Moduli.S401s
			Case 32
				Modulo = New Moduli.ZC24DI
			Case 33
				Modulo = New Moduli.ZC24DO
			Case 34
				Modulo = New Moduli.ZC16DI8DO
			Case 66
				Modulo = New Moduli.ZDAQPID
			Case 116
				Modulo = New ZNET.Moduli.T201DCHxxxM
			Case 115
				Modulo = New ZNET.Moduli.Z8NTC
			' Modules of the older generation (014), with their pages in frmModulo
			Case 26
				Modulo = New ZNET.Moduli.S203T
			Case 41
				Modulo = New ZNET.Moduli.S203TA
			Case 25
				Modulo = New ZNET.Moduli.S311
			Case 38
				Modulo = New ZNET.Moduli.S311D
			Case 1001
				Modulo = New ZNET.Moduli.RTU1
			Case 1002
				Modulo = New ZNET.Moduli.RTU2

			Case 256
				Modulo = New ZNET.Moduli.ZDIN_1
			Case 261
				Modulo = New ZNET.Moduli.Z4TC_1
			Case 262
				Modulo = New ZNET.Moduli.Z4AI_1
			Case 265
				Modulo = New ZNET.Moduli.Z10DIN_HW2
			Case 269
				Modulo = New ZNET.Moduli.Z8AI_1
			Case 270
				Modulo = New ZNET.Moduli.Z3AO_1
			Case 390
				Modulo = New ZNET.Moduli.Z4DI2AI2DO_1
			Case 164
				Modulo = New ZNET.Moduli.Z4RTD2SI
			Case 129
				Modulo = New ZNET.Moduli.ZSG2
			Case 126
				Modulo = New ZNET.Moduli.Z5DI2DO
			Case 138
				Modulo = New ZNET.Moduli.T201DCHxxxMU
			Case Else
				' Any key without a case throws before any template data is copied.
				Throw New Exception(ZNET.TestiNs.TestiLoc.Moduli.TipoModuloNonGestito)
		End Select
		' Identity and limits come from the template, so they replace whatever the concrete
		' class's constructor set.
		Modulo.Tipo = Impost.Tipo
		Modulo.Versione = Impost.Versione
		Modulo.NomeTipo = Impost.NomeTipo
		Modulo.BloccoMax = Impost.BloccoMax
		Modulo.Inverted = Impost.Inverted

		' The lists are cleared before AddRange, so the template's DeepClone output replaces any
		' entries the constructor created rather than being appended to them.
		Modulo.Variables.Clear()
		Modulo.Variables.AddRange(Impost.Variables.DeepClone)
		Modulo.Registri = Impost.Registri.DeepClone
		Modulo.Bits.Clear()
		Modulo.Bits.AddRange(Impost.Bits.DeepClone)
		' Each variable and bit gets a back-reference to the module that now holds it.
		For Each variable In Modulo.Variables
			variable.Modulo = Modulo
		Next
		For Each variable In Modulo.Bits
			variable.Modulo = Modulo
		Next
		Return Modulo
	End Function
#End Region

End Class

Public Class ImpostazioniModulo
#Region "Properties"
	Private mNomeTipo As String = String.Empty
	Private mTipo As Integer
	Private mVersione As Integer
	Private mVersioneMin As Integer
	''' <summary>
	''' With VersioneMin defaulting to 0, a template accepts versions 0 through 255 unless the range
	''' is changed.
	''' </summary>
	Private mVersioneMax As Integer = 255
	Private mBloccoMax As Integer
	Private mInverted As Boolean
	''' <summary>
	''' Categoria defaults to "D" and is not used by any lookup in this class.
	''' </summary>
	Private mCategoria As String = "D"

	Private mRegistri As Registri
	Private mVariables As Variabili.Variables
	Private mBits As Variabili.VariablesBit

	Public Property NomeTipo() As String
		Get
			Return mNomeTipo
		End Get
		Set(ByVal value As String)
			mNomeTipo = value
		End Set
	End Property
	Public Property Tipo() As Integer
		Get
			Return mTipo
		End Get
		Set(ByVal value As Integer)
			mTipo = value
		End Set
	End Property
	Public Property Versione() As Integer
		Get
			Return mVersione
		End Get
		Set(ByVal value As Integer)
			mVersione = value
		End Set
	End Property
	Public Property VersioneMin() As Integer
		Get
			Return mVersioneMin
		End Get
		Set(ByVal value As Integer)
			mVersioneMin = value
		End Set
	End Property

	Public Property VersioneMax() As Integer
		Get
			Return mVersioneMax
		End Get
		Set(ByVal value As Integer)
			mVersioneMax = value
		End Set
	End Property
	Public Property BloccoMax() As Integer
		Get
			Return mBloccoMax
		End Get
		Set(ByVal value As Integer)
			mBloccoMax = value
		End Set
	End Property
	Public Property Inverted() As Boolean
		Get
			Return mInverted
		End Get
		Set(ByVal value As Boolean)
			mInverted = value
		End Set
	End Property
	Public Property Categoria() As String
		Get
			Return mCategoria
		End Get
		Set(ByVal value As String)
			mCategoria = value
		End Set
	End Property

	Public Property Registri() As Registri
		Get
			Return mRegistri
		End Get
		Set(ByVal value As Registri)
			mRegistri = value
		End Set
	End Property
	Public Property Variables() As Variabili.Variables
		Get
			Return mVariables
		End Get
		Set(ByVal value As Variabili.Variables)
			mVariables = value
		End Set
	End Property
	Public Property Bits() As Variabili.VariablesBit
		Get
			Return mBits
		End Get
		Set(ByVal value As Variabili.VariablesBit)
			mBits = value
		End Set
	End Property
#End Region

	''' <summary>
	''' Both bounds are inclusive. For example, with VersioneMin 2 and VersioneMax 5, version 5
	''' passes and version 6 fails.
	''' </summary>
	Public Function IsVersionOK(versione As Integer) As Boolean
		Return versione >= mVersioneMin AndAlso versione <= mVersioneMax
	End Function

	Public Sub New()
	End Sub
	''' <summary>
	''' Builds a template from an existing module. Versione, VersioneMin, VersioneMax and Categoria
	''' keep their defaults. Registri, Variables and Bits are assigned directly, without the
	''' DeepClone used in GetNewModulo.
	''' </summary>
	Public Sub New(Modulo As Moduli.Modulo)
		With Modulo
			NomeTipo = .NomeTipo
			Tipo = .Tipo
			BloccoMax = .BloccoMax
			Inverted = .Inverted
			Registri = .Registri
			Variables = .Variables
			Bits = .Bits
		End With
	End Sub
End Class

Public Class ImpostazioniUser
	Inherits UserSettingsBase
	'User

	'moduli personalizzati
	Private mModuli As List(Of ImpostazioniModulo) = New List(Of ImpostazioniModulo)
	Public ReadOnly Property Moduli() As List(Of ImpostazioniModulo)
		Get
			Return mModuli
		End Get
	End Property

	Public Sub New()
		MyBase.New()
	End Sub
	Public Sub New(ByVal File As String)
		MyBase.New(File)
	End Sub

	''' <summary>
	''' Same typed Restore wrappers as in Impostazioni, returning ImpostazioniUser.
	''' </summary>
	Public Shared Shadows Function Restore(ByVal file As String) As ImpostazioniUser
		Return UserSettingsBase.Restore(Of ImpostazioniUser)(file)
	End Function
	Public Shared Shadows Function Restore(ByVal stream As System.IO.Stream) As ImpostazioniUser
		Return UserSettingsBase.Restore(Of ImpostazioniUser)(stream)
	End Function
	Public Shared Shadows Function Restore() As ImpostazioniUser
		Return UserSettingsBase.Restore(Of ImpostazioniUser)()
	End Function
	''' <summary>
	''' Returns the first module whose NomeTipo equals the name, or Nothing. Only this class's own
	''' list is searched.
	''' </summary>
	Public Function GetModulo(ByVal nome As String) As ImpostazioniModulo
		For Each Modulo As ImpostazioniModulo In mModuli
			If Modulo.NomeTipo = nome Then
				Return Modulo
			End If
		Next
		Return Nothing
	End Function
	''' <summary>
	''' True exactly when GetModulo finds a module with that name.
	''' </summary>
	Public Function IsPresent(ByVal nome As String) As Boolean
		Return (GetModulo(nome) IsNot Nothing)
	End Function
End Class
