' Loads and saves module-type settings and builds configured module instances from them.
' Impostazioni keeps two lists of ImpostazioniModulo templates. The main list is matched by type
' and version, and the RTU list by type alone. GetNewModulo turns version and type into one code
' to pick a concrete Moduli class, then fills it from the matching template. ImpostazioniModulo is
' the template record with a version-range check, and ImpostazioniUser is a separate settings file
' holding an untyped list of templates looked up by name.
Imports System.IO
Imports Landador.Configurazione

''' <summary>
''' The XmlInclude attributes name every type that XmlSerializer may meet inside the template lists
''' and their collections.
''' </summary>
<System.Xml.Serialization.XmlInclude(GetType(ImpostazioniModulo)), _
 System.Xml.Serialization.XmlInclude(GetType(ZNET.Variabili.Variables)), _
 System.Xml.Serialization.XmlInclude(GetType(ZNET.Registro)), _
 System.Xml.Serialization.XmlInclude(GetType(ZNET.Registri)), _
 System.Xml.Serialization.XmlInclude(GetType(ZNET.Variabili.Variable)), _
 System.Xml.Serialization.XmlInclude(GetType(ZNET.Variabili.VariableBit)), _
 System.Xml.Serialization.XmlInclude(GetType(ZNET.Variabili.VariablesBit))> Public Class Impostazioni
    Inherits UserSettingsBase

    ''' <summary>
    ''' Templates searched by GetZNETVersion and by the exact type-and-version lookup.
    ''' </summary>
    Private mModuli As List(Of ImpostazioniModulo) = New List(Of ImpostazioniModulo)
    ''' <summary>
    ''' RTU templates, consulted only after the main list and matched on type without regard to
    ''' version.
    ''' </summary>
    Private mModuliRTU As List(Of ImpostazioniModulo) = New List(Of ImpostazioniModulo)
    ''' <summary>
    ''' The list instance itself is returned, so callers add and remove templates on it directly.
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

    ''' <summary>
    ''' XmlSerializer needs a public parameterless constructor to rebuild the object.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal file As String)
        MyBase.New(file)

    End Sub
    ''' <summary>
    ''' Shadows hides the base Restore, so callers get the result already typed as Impostazioni
    ''' instead of casting it.
    ''' </summary>
    Public Shared Shadows Function Restore(ByVal file As String) As Impostazioni
        Return UserSettingsBase.Restore(Of Impostazioni)(file)
    End Function

    Public Shared Shadows Function Restore(ByVal stream As Stream) As Impostazioni
        Return UserSettingsBase.Restore(Of Impostazioni)(stream)
    End Function

    Public Shared Shadows Function Restore() As Impostazioni
        Return UserSettingsBase.Restore(Of Impostazioni)()
    End Function

    ''' <summary>
    ''' Returns the Versione of the first template in Moduli whose Tipo matches and whose
    ''' VersioneMin to VersioneMax range contains versione, or -1 if none does. For example, a
    ''' template with Tipo 6, range 1..3 and Versione 1 makes GetZNETVersion(6, 2) return 1.
    ''' ModuliRTU is not searched.
    ''' </summary>
    Public Function GetZNETVersion(ByVal tipo As Integer, ByVal versione As Integer) As Integer
        For Each modulo As ImpostazioniModulo In Moduli
            If modulo.Tipo = tipo AndAlso modulo.IsVersionOK(versione) Then
                Return modulo.Versione
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Searches Moduli first and then ModuliRTU, so a name present in both lists resolves to the
    ''' Moduli entry.
    ''' </summary>
    Public Function GetImpostazioniModulo(ByVal nome As String) As ImpostazioniModulo
        For Each mod1 As ImpostazioniModulo In Moduli
            If mod1.NomeTipo = nome Then Return mod1
        Next
        For Each mod1 As ImpostazioniModulo In ModuliRTU
            If mod1.NomeTipo = nome Then Return mod1
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' In Moduli both Tipo and Versione must match exactly. In ModuliRTU only Tipo is compared, so
    ''' any versione returns the first RTU template of that type.
    ''' </summary>
    Public Function GetImpostazioniModulo(ByVal tipo As Integer, ByVal versione As Integer) As ImpostazioniModulo
        For Each mod1 As ImpostazioniModulo In Moduli
            If mod1.Tipo = tipo AndAlso mod1.Versione = versione Then Return mod1
        Next
        For Each mod1 As ImpostazioniModulo In ModuliRTU
            If mod1.Tipo = tipo Then Return mod1
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The template for tipo and versione must exist, because its fields are read below without a
    ''' Nothing check. The versione defaults to 0, so the selector then equals tipo.
    ''' </summary>
    Public Function GetNewModulo(ByVal tipo As Integer, Optional ByVal versione As Integer = 0) As ZNET.Moduli.Modulo
        Dim iSet As ImpostazioniModulo = GetImpostazioniModulo(tipo, versione)
        Dim mod1 As ZNET.Moduli.Modulo
        ' Combines version and type into a single code: tipo 6 with versione 0 gives 6 and Z4TC,
        ' while versione 1 gives 1*255+6 = 261 and Z4TC_1. Any code not listed throws, even if a
        ' template exists.
        Select Case versione * 255 + tipo
            Case 1 : mod1 = New Moduli.ZDIN
            Case 2 : mod1 = New Moduli.ZDOUT
            Case 3 : mod1 = New Moduli.ZDAQ
            Case 4 : mod1 = New Moduli.ZPID
            Case 6 : mod1 = New Moduli.Z4TC
            Case 261 : mod1 = New Moduli.Z4TC_1
            Case 7 : mod1 = New Moduli.Z4AI
            Case 262 : mod1 = New Moduli.Z4AI_1
            Case 10 : mod1 = New Moduli.Z10DIN
            Case 13 : mod1 = New Moduli.Z10DOUT
            Case 14 : mod1 = New Moduli.Z8AI
            Case 269 : mod1 = New Moduli.Z8AI_1
            Case 15 : mod1 = New Moduli.Z3AO
            Case 270 : mod1 = New Moduli.Z3AO_1
            Case 16 : mod1 = New Moduli.ZDIO
            Case 19 : mod1 = New Moduli.Z203
            Case 73 : mod1 = New Moduli.Z204
            Case 80 : mod1 = New Moduli.Z4DI2AI2DO
            Case 71 : mod1 = New Moduli.Z203_1
            Case 22 : mod1 = New Moduli.Z4RTD2
            Case 23 : mod1 = New Moduli.ZSG
            Case 24 : mod1 = New Moduli.Z8TC
            Case 26 : mod1 = New Moduli.S203T
            Case 41 : mod1 = New Moduli.S203TA
            Case 79 : mod1 = New Moduli.S203TAD
            Case 25 : mod1 = New Moduli.S311
            Case 38 : mod1 = New Moduli.S311D
            Case 37 : mod1 = New Moduli.S401s
            Case 32 : mod1 = New Moduli.ZC24DI
            Case 33 : mod1 = New Moduli.ZC24DO
            Case 34 : mod1 = New Moduli.ZC16DI8DO
            Case 66 : mod1 = New Moduli.ZDAQPID
            Case 1001 : mod1 = New Moduli.RTU1
            Case 1002 : mod1 = New Moduli.RTU2
            Case Else : Throw New Exception("Tipo modulo non ancora gestito!")
        End Select
        ' Identity fields come from the template, not from the arguments. An RTU template found by
        ' type alone therefore sets its own Versione.
        mod1.Tipo = iSet.Tipo
        mod1.Versione = iSet.Versione
        mod1.NomeTipo = iSet.NomeTipo
        mod1.BloccoMax = iSet.BloccoMax
        mod1.Inverted = iSet.Inverted
        ' The template collections go through DeepClone instead of being assigned as they are in
        ' the ImpostazioniModulo constructor.
        mod1.Variables = iSet.Variables.DeepClone(Of ZNET.Variabili.Variables)()
        mod1.Registri = iSet.Registri.DeepClone(Of ZNET.Registri)()
        mod1.Bits = iSet.Bits.DeepClone(Of ZNET.Variabili.VariablesBit)()
        ' Each variable and bit is pointed back at the new module. This runs after cloning so it
        ' is the module's own items that receive the reference.
        For Each item As Variabili.Variable In mod1.Variables
            item.Modulo = mod1
        Next
        For Each item As Variabili.VariableBit In mod1.Bits
            item.Modulo = mod1
        Next
        Return mod1
    End Function


End Class

''' <summary>
''' A template describing one module type: its name, type code, version and accepted version range,
''' block limit, inversion flag, category, and its registers, variables and bits.
''' </summary>
Public Class ImpostazioniModulo
    Private mNomeTipo As String = String.Empty
    Private mTipo As Integer
    Private mVersione As Integer
    Private mVersioneMin As Integer
    ''' <summary>
    ''' With VersioneMin at 0 and VersioneMax at 255, a new template accepts every version from 0 to
    ''' 255 until these are changed.
    ''' </summary>
    Private mVersioneMax As Integer = 255
    Private mBloccoMax As Integer
    Private mInverted As Boolean
    ''' <summary>
    ''' Starts as "D" for templates that never set Categoria.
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

    ''' <summary>
    ''' Both bounds are inclusive. With VersioneMin 1 and VersioneMax 3, version 0 fails while 1 and
    ''' 3 pass.
    ''' </summary>
    Public Function IsVersionOK(ByVal versione As Integer) As Boolean
        Return (versione >= Me.mVersioneMin AndAlso versione <= Me.mVersioneMax)
    End Function

    ''''''''''''''''''''''' CONSTRUCTORS
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Copies name, type, block limit, inversion and the three collections from an existing module.
    ''' The collections are assigned directly without DeepClone. Versione, VersioneMin, VersioneMax
    ''' and Categoria keep their defaults of 0, 0, 255 and "D".
    ''' </summary>
    Public Sub New(ByVal modulo As Moduli.Modulo)
        With modulo
            Me.NomeTipo = .NomeTipo
            Me.Tipo = .Tipo
            Me.BloccoMax = .BloccoMax
            Me.Inverted = .Inverted
            Me.Registri = .Registri
            Me.Variables = .Variables
            Me.Bits = .Bits
        End With
    End Sub

End Class

''' <summary>
''' A second settings file whose template list is an untyped ArrayList. ImpostazioniModulo is listed
''' here so XmlSerializer can write and read the list's elements.
''' </summary>
<System.Xml.Serialization.XmlInclude(GetType(ZNET.Registri)), _
    System.Xml.Serialization.XmlInclude(GetType(ZNET.Variabili.VariableBit)), _
    System.Xml.Serialization.XmlInclude(GetType(ZNET.Variabili.VariablesBit)), _
    System.Xml.Serialization.XmlInclude(GetType(ImpostazioniModulo)), _
    System.Xml.Serialization.XmlInclude(GetType(Registro)), _
    System.Xml.Serialization.XmlInclude(GetType(ZNET.Variabili.Variable)), _
    System.Xml.Serialization.XmlInclude(GetType(ZNET.Variabili.Variables))> Public Class ImpostazioniUser
    Inherits UserSettingsBase
    ''' <summary>
    ''' A public field rather than a property, so XmlSerializer handles it directly. Every element
    ''' is expected to be an ImpostazioniModulo, because GetModulo converts each one to that type.
    ''' </summary>
    Public Moduli As ArrayList = New ArrayList

    Public Sub New()
    End Sub

    Public Sub New(ByVal File As String)
        MyBase.New(File)
    End Sub

    Public Shared Shadows Function Restore(ByVal file As String) As ImpostazioniUser
        Return UserSettingsBase.Restore(Of ImpostazioniUser)(file)
    End Function

    Public Shared Shadows Function Restore(ByVal stream As Stream) As ImpostazioniUser
        Return UserSettingsBase.Restore(Of ImpostazioniUser)(stream)
    End Function
    Public Shared Shadows Function Restore() As ImpostazioniUser
        Return UserSettingsBase.Restore(Of ImpostazioniUser)()
    End Function

    ''' <summary>
    ''' Returns the first template whose NomeTipo equals nome, or Nothing if none matches. An
    ''' element of another type makes the loop's conversion throw before the comparison.
    ''' </summary>
    Public Function GetModulo(ByVal nome As String) As ImpostazioniModulo
        For Each mod1 As ImpostazioniModulo In Me.Moduli
            If mod1.NomeTipo = nome Then Return mod1
        Next
        Return Nothing
    End Function

End Class

