' Holds one configured controller variable: a Modbus-style address made of a register-type digit
' and a register number, a data type, optional scaling ranges, an I/O direction and flags.
' IniToVar and WriteToIni exchange these values with an INI file through keys suffixed by the
' variable's index, while XmlSerializer carries only the members not marked XmlIgnore. The Get*
' methods turn the variable into XML var and fieldbusvar elements plus shared-memory CSV records.
' The fieldbus ones advance a byte offset passed by reference, so a caller must pass the same
' offset and dictionary through every variable in turn. The owning Variables collection in mParent
' and the optional Modulo supply the variable's kind, position, device address and default name.
Imports System.Xml.Serialization

Imports ZNET.Moduli
Imports Landador.Configurazione
Imports Landador.Extensions
Imports ZNET.Modbus

Namespace Variabili
    <Serializable()> _
    Partial Public Class Variable

        ''' <summary>
        ''' Check valid name 
        ''' </summary>
        ''' <param name="name"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function IsValidName(ByVal name As String) As Boolean
            'nome variabile deve iniziare con lettera o carattere underscore deve essere max 64 caratteri alphanum
            Dim regex = New System.Text.RegularExpressions.Regex("^([a-zA-Z_]\w{0,63})$")

            ' The anchored pattern accepts a letter or underscore followed by up to 63 word
            ' characters, so names run from 1 to 64 characters: "_A1" passes, while "1A" and any
            ' 65-character name fail. In .NET, \w also matches non-ASCII letters and digits after
            ' the first character.
            Return regex.IsMatch(name)
        End Function

        ''' <summary>
        ''' Rewrites an old type code still held in mTipoDato into a TipiDatoVar value, but only for
        ''' enabled variables; a disabled variable keeps whatever code it has. Values that match no
        ''' case pass through unchanged.
        ''' </summary>
        Public Sub ConvertDataType()
            If mEnabled Then
                Select Case mTipoDato
                    Case TipiDatoVarOld.Signed '2
                        mTipoDato = TipiDatoVar.INT
                    Case TipiDatoVarOld.Unsigned '1
                        mTipoDato = TipiDatoVar.UINT
                    Case TipiDatoVarOld.Float '4
                        mTipoDato = TipiDatoVar.REAL
                    ' Bit and Long match but assign nothing, so their codes stay as they are.
                    Case TipiDatoVarOld.Bit '0
                    ' Array codes collapse to their element type; how many elements there are is
                    ' kept separately in ElementiArray.
                    Case TipiDatoVarOld.ArrayFloat
                        mTipoDato = TipiDatoVar.REAL
                    Case TipiDatoVarOld.ArrayLong
                        mTipoDato = TipiDatoVar.DINT
                    Case TipiDatoVarOld.ArrayInt
                        mTipoDato = TipiDatoVar.INT
                    Case TipiDatoVarOld.Long
                End Select
            End If
        End Sub

        ''' <summary>
        ''' The old code of the variable's type, the inverse of ConvertDataType: the data recorder keys
        ''' its DataType table by these codes (0 DIGIT, 1 UINT, 2 INT, 3 DINT, 4 REAL). -1 for a type
        ''' with no old code.
        ''' </summary>
        Public Function TipoDatoOld() As Integer
            ' For example, REAL gives the old Float code and BOOL gives Bit, while STRING, UDINT
            ' or TIME fall to Case Else and give -1.
            Select Case mTipoDato
                Case TipiDatoVar.BOOL : Return TipiDatoVarOld.Bit
                Case TipiDatoVar.UINT : Return TipiDatoVarOld.Unsigned
                Case TipiDatoVar.INT : Return TipiDatoVarOld.Signed
                Case TipiDatoVar.DINT : Return TipiDatoVarOld.Long
                Case TipiDatoVar.REAL : Return TipiDatoVarOld.Float
                Case Else : Return -1
            End Select
        End Function

        ''' <summary>
        ''' Field initializers run before this body, so a new instance starts disabled even though
        ''' mEnabled is initialised to True. XmlSerializer also uses this constructor, so every
        ''' XmlIgnore member of a deserialized copy keeps these defaults: holding register number 1,
        ''' DINT, no scaling, and both ranges 0 to 10000.
        ''' </summary>
        Public Sub New()
            mElementiArray = 1
            mEnabled = False
            mIsOPC = False
            mNumRegistro = 1
            mTipoDato = TipiDatoVar.DINT
            mTipoRegistro = RegistriUtility.HoldReg_4x
            mOffset = 0
            mScaled = False
            mISIng = 0
            mFSIng = 10000
            mISTec = 0
            mFSTec = 10000
            mRetain = False
        End Sub

        ''' <summary>
        ''' A variable that belongs to no collection reports PLC. Otherwise the kind always comes
        ''' from the parent, so moving a variable to another collection changes its Type.
        ''' </summary>
        Public ReadOnly Property Type As VariableType
            Get
                If mParent IsNot Nothing Then
                    Return mParent.Type
                End If
                Return VariableType.PLC

            End Get
        End Property

        ''' <summary>
        ''' The Modules branch reads Modulo and the S7 branch reads mParent.DataArea, so each branch
        ''' expects that object to be set. The S7 text has the form "S7-&lt;connection
        ''' name&gt;-&lt;data area name&gt;".
        ''' </summary>
        Public ReadOnly Property TypeToString As String
            Get
                Select Case Type
                    Case VariableType.Modules
                        Return Modulo.ToString
                    Case VariableType.Telecontrollo
                        Return TestiNs.TestiLoc.Common.VaribiliCalcolate
                    Case VariableType.S7
                        Return "S7-{0}-{1}".FormatWith(mParent.DataArea.Connection.Name, mParent.DataArea.Name)
                    Case Else
                        Return Type.ToString
                End Select
            End Get

        End Property

#Region " Proprietà per l'IO Station Island "
        ''' <summary>
        ''' The properties in this region are XmlIgnore, so they travel only through the INI keys in
        ''' IniToVar and WriteToIni, and Clone resets them to the constructor defaults.
        ''' </summary>
        Private mUdM As String = String.Empty
        <XmlIgnore()> _
        Public Property UdM() As String
            Get
                Return mUdM
            End Get
            Set(ByVal value As String)
                mUdM = value
            End Set
        End Property

        Private mRetain As Boolean
        <XmlIgnore()> _
        Public Property Retain() As Boolean
            Get
                Return mRetain
            End Get
            Set(ByVal value As Boolean)
                mRetain = value
            End Set
        End Property

        ''' <summary>
        ''' When set, the XML element type and the fieldbus type become REAL, and TipoDatoToString
        ''' reports integer types as "Float". The ranges below are only stored here; no value is
        ''' converted in this class.
        ''' </summary>
        Private mScaled As Boolean
        <XmlIgnore()> _
        Public Property Scaled() As Boolean
            Get
                Return mScaled
            End Get
            Set(ByVal value As Boolean)
                mScaled = value
            End Set
        End Property

        ''' <summary>
        ''' ISIng/FSIng and ISTec/FSTec are the start and full-scale values of two ranges. The
        ''' constructor defaults them to 0 and 10000, but IniToVar uses 0 and 10 when the keys are
        ''' missing.
        ''' </summary>
        Private mISIng As Double
        <XmlIgnore()> _
        Public Property ISIng() As Double
            Get
                Return mISIng
            End Get
            Set(ByVal value As Double)
                mISIng = value
            End Set
        End Property

        Private mFSIng As Double
        <XmlIgnore()> _
        Public Property FSIng() As Double
            Get
                Return mFSIng
            End Get
            Set(ByVal value As Double)
                mFSIng = value
            End Set
        End Property

        Private mISTec As Double
        <XmlIgnore()> _
        Public Property ISTec() As Double
            Get
                Return mISTec
            End Get
            Set(ByVal value As Double)
                mISTec = value
            End Set
        End Property

        Private mFSTec As Double
        <XmlIgnore()> _
        Public Property FSTec() As Double
            Get
                Return mFSTec
            End Get
            Set(ByVal value As Double)
                mFSTec = value
            End Set
        End Property
#End Region

        ''' <summary>
        ''' Friend, so other code in the assembly can attach the variable to its collection. Type,
        ''' Index, IndirizzoModulo, the S7 text and the string-size rule all read through it.
        ''' </summary>
        Friend mParent As Variables

        ''' <summary>
        ''' Nothing means the variable is tied to no module. That choice changes IndirizzoModulo,
        ''' Indirizzo, BoolAddressByte, the ERROR_REPORT field and which INI keys are read and
        ''' written.
        ''' </summary>
        Private mModulo As Moduli.Modulo
        <XmlIgnore()> _
        Public Property Modulo() As Moduli.Modulo
            Get
                Return mModulo
            End Get
            Set(ByVal value As Moduli.Modulo)
                mModulo = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore, so Clone has to copy it by hand. IsOK needs it non-blank, and it is the base
        ''' of every emitted XML name, with "_W" or "_Cmd" appended.
        ''' </summary>
        Private mNome As String = String.Empty
        <XmlIgnore()> _
        Public Property Nome() As String
            Get
                Return mNome
            End Get
            Set(ByVal value As String)
                mNome = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized, unlike Nome. CopiaTo passes the target's ID to its module to get a default
        ''' name.
        ''' </summary>
        Private mID As String = String.Empty
        Public Property ID() As String
            Get
                Return mID
            End Get
            Set(ByVal value As String)
                mID = value
            End Set
        End Property

        Private mDescrizioneFissa As String = String.Empty
        Public Property DescrizioneFissa() As String
            Get
                Return mDescrizioneFissa
            End Get
            Set(ByVal value As String)
                mDescrizioneFissa = value
            End Set
        End Property

        ''' <summary>
        ''' The getter falls back to the Italian text whenever the English text is null or empty.
        ''' Because XmlSerializer reads through this getter, a serialized copy stores the fallback
        ''' text as its own English value.
        ''' </summary>
        Private mDescrizioneFissaEN As String = String.Empty
        Public Property DescrizioneFissaEN() As String
            Get
                If String.IsNullOrEmpty(mDescrizioneFissaEN) Then
                    Return mDescrizioneFissa
                End If
                Return mDescrizioneFissaEN
            End Get
            Set(ByVal value As String)
                mDescrizioneFissaEN = value
            End Set
        End Property

        Private mDescrizione As String = String.Empty
        <XmlIgnore()> _
        Public Property Descrizione() As String
            Get
                Return mDescrizione
            End Get
            Set(ByVal value As String)
                'Modbus Variable description 50 character period
                If value.Length > 50 Then
                    ' For example, a 60-character text keeps its first 50 characters. IniToVar
                    ' assigns mDescrizione directly, so text read from a file is not cut.
                    mDescrizione = value.Substring(0, 50)
                Else
                    mDescrizione = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' With a module, this is the module's address. Without one, it is 0 for the TWS4 family
        ''' and the parent's slave TCP address otherwise, so that case needs mParent.
        ''' </summary>
        Public ReadOnly Property IndirizzoModulo As Integer
            Get
                If mModulo Is Nothing Then
                    If mParent.TWS.IsTWS4_Family Then
                        Return 0
                    Else
                        Return mParent.TWS.SlaveAddressTCP
                    End If
                Else
                    Return mModulo.Indirizzo
                End If
            End Get
        End Property

        Private mTipoRegistro As Integer
        <XmlIgnore()> _
        Public Property TipoRegistro() As Integer
            Get
                Return mTipoRegistro
            End Get
            Set(ByVal value As Integer)
                mTipoRegistro = value
            End Set
        End Property

        Public ReadOnly Property TipoRegistroToString As String
            Get
                Try
                    ' The register type is mapped to a table index and the name is looked up in
                    ' the configuration table. Any failure on the way, such as an unknown type or
                    ' a missing row, yields an empty string.
                    Return Config.Tabelle.ModbusType.FindByID(DriverModbus.TipoVarModbusToIndex(mTipoRegistro)).Nome
                Catch ex As Exception
                    Return String.Empty
                End Try
            End Get
        End Property

        Private mNumRegistro As Integer
        <XmlIgnore()> _
        Public Property NumRegistro() As Integer
            Get
                Return mNumRegistro
            End Get
            Set(ByVal value As Integer)
                mNumRegistro = value
            End Set
        End Property

#Region "campo InitialValue"
        Private mInitialValue As String
        Public Property InitialValue() As String
            Get
                Return mInitialValue
            End Get
            Set(ByVal value As String)
                mInitialValue = value
            End Set
        End Property
#End Region


#Region " Proprietà per la configurazione della tabella modbus "
        Public Property TipoIndirizzo As String
            Get
                ' Joins the type digit to the number zero-padded to five places: type 4 with
                ' number 1 gives "400001". PadLeft never truncates, so a six-digit number keeps
                ' all six digits.
                Return mTipoRegistro & CStr(mNumRegistro).PadLeft(5, "0"c)
            End Get
            Set(ByVal Value As String)
                Dim reg, num As String

                Try
                    ' The setter takes only the first character as the register type and the rest
                    ' as the number, so "40001" and "400001" both give type 4 and number 1, and
                    ' the getter's output reads back unchanged.
                    reg = Value.Substring(0, 1)
                    num = Value.Substring(1)

                    mTipoRegistro = Integer.Parse(reg)
                    mNumRegistro = Integer.Parse(num)

                Catch ex As Exception

                    ' The exception is not rethrown. Since mTipoRegistro is assigned before the
                    ' number is parsed, a valid type digit followed by a bad number changes the
                    ' type and keeps the old number.
                    System.Diagnostics.Debugger.Break()
                End Try
            End Set
        End Property

#End Region


        Public ReadOnly Property Indirizzo As String
            Get
                ' Only with a module does the address carry the type digit; without one it is the
                ' padded number alone, e.g. "00012".
                If mModulo IsNot Nothing Then
                    Return mTipoRegistro & CStr(mNumRegistro).PadLeft(5, "0"c)
                Else
                    Return CStr(mNumRegistro).PadLeft(5, "0"c)
                End If
            End Get
        End Property

        Public ReadOnly Property TipoIndirizzoToPLCINI As String
            Get
                Dim PlcIni As String = String.Empty
                ' A register type not listed here leaves the prefix empty, so the result is just
                ' the padded number. A holding register numbered 12 gives "HREG4" & "00012" =
                ' "HREG400012".
                Select Case Me.mTipoRegistro
                    Case RegistriUtility.CoilStatus_0x
                        PlcIni = "OUTP"
                    Case RegistriUtility.InputStatus_1x
                        PlcIni = "INP1"
                    Case RegistriUtility.InputReg_3x
                        PlcIni = "IREG3"
                    Case RegistriUtility.HoldReg_4x
                        PlcIni = "HREG4"
                End Select

                Return PlcIni & CStr(NumRegistro).PadLeft(5, "0"c)
            End Get
        End Property


#Region " Proprieta' "
        Public ReadOnly Property NumeroByte() As Integer
            Get
                ' Both sizes are delegated to Functions with the raw length field, not the
                ' Lunghezza property.
                Return Functions.GetNumeroByte(mTipoDato, mLunghezza)
            End Get

        End Property

        Public ReadOnly Property NumeroRegistri() As Integer
            Get
                Return Functions.GetNumeroRegistri(mTipoDato, mLunghezza)
            End Get

        End Property
#End Region

        Private mTipoDato As TipiDatoVar
        Public Property TipoDato() As TipiDatoVar
            Get
                Return mTipoDato
            End Get
            Set(ByVal value As TipiDatoVar)
                mTipoDato = value
            End Set
        End Property

        Private mLunghezza As Integer
        Public Property Lunghezza() As Integer
            Get
                ' Reading the property clears the stored length for any type other than STRING,
                ' and the clear is kept. After any read, WriteToIni, NumeroByte and the XML
                ' builders therefore see 0 for non-string variables.
                If mTipoDato <> TipiDatoVar.STRING Then
                    mLunghezza = 0
                End If
                Return mLunghezza
            End Get
            Set(ByVal value As Integer)
                mLunghezza = value
            End Set
        End Property

#Region " Solo x variabili custom "

        ''' <summary>
        ''' ElementiArray and Offset are XmlIgnore and persist only through the INI keys. Offset is
        ''' 1-based, and its conversions follow below.
        ''' </summary>
        Private mElementiArray As Integer = 1
        <XmlIgnore()> _
        Public Property ElementiArray() As Integer
            Get
                Return mElementiArray
            End Get
            Set(ByVal value As Integer)
                mElementiArray = value
            End Set
        End Property
        Private mOffset As Integer
        <XmlIgnore()> _
        Public Property Offset() As Integer
            Get
                Return mOffset
            End Get
            Set(ByVal value As Integer)
                mOffset = value
            End Set
        End Property

#End Region

#Region " Solo per variabili S7 "
        ''' <summary>
        ''' Shares its storage with NumRegistro, so an S7 byte offset and a register number are the
        ''' same field. Setting either one changes both, and serialization writes the value twice,
        ''' once inside TipoIndirizzo and once here.
        ''' </summary>
        Public Property OffsetS7() As Integer
            Get
                Return mNumRegistro
            End Get
            Set(ByVal value As Integer)
                mNumRegistro = value
            End Set
        End Property
#End Region


        <XmlIgnore()> _
        Public ReadOnly Property OffsetBase0() As Integer
            Get
                ' Converts the 1-based Offset to 0-based: 5 gives 4, and 0 or any negative value
                ' gives 0.
                If mOffset > 0 Then
                    Return mOffset - 1
                End If
                Return 0
            End Get
        End Property


        ReadOnly Property BoolAddress As String
            Get
                ' Sixteen bits per word, counted from word 5120. Offset 20 gives Numero 19, word
                ' 19 \ 16 + 5120 = 5121 and bit 19 Mod 16 = 3, so the result is "5121.3"; Offset 1
                ' gives "5120.0".
                If mOffset > 0 Then
                    Dim Numero As Integer = mOffset - 1
                    Dim indirizzo As Integer = Numero \ 16 + 5120 'MW0
                    Dim bit As Integer = Numero Mod 16

                    Return indirizzo.ToString & "." & bit.ToString
                Else
                    Return "0.0"
                End If
            End Get
        End Property

        ReadOnly Property BoolAddressByte As String
            Get
                Dim progressivo As Integer = 0
                ' Eight bits per byte, with no base when a module is set and 10240 otherwise.
                ' Offset 20 gives 19 \ 8 = 2 and bit 3: "2.3" with a module and "10242.3" without.
                ' Offset 0 gives "0.0" in both cases.
                If mModulo Is Nothing Then
                    progressivo = 10240 'memoria fissa di sistema (serve ad accedere ai parametri fissi senza moltiplicatori di indirizzo)
                End If

                If mOffset > 0 Then
                    Dim Numero As Integer = mOffset - 1
                    Dim indirizzo As Integer = Numero \ 8 + progressivo 'MB0
                    Dim bit As Integer = Numero Mod 8

                    Return indirizzo.ToString & "." & bit.ToString
                Else
                    Return "0.0"
                End If
            End Get
        End Property

        ''' <summary>
        ''' The initializer is overridden to False by the constructor, so only instances built
        ''' without running it would see True.
        ''' </summary>
        Private mEnabled As Boolean = True
        Public Property Enabled() As Boolean
            Get
                Return mEnabled
            End Get
            Set(ByVal value As Boolean)
                mEnabled = value
            End Set
        End Property

        Private mIsOPC As Boolean
        <XmlIgnore()> _
        Public Property IsOPC() As Boolean
            Get
                ' Reports the flag only while the variable is enabled. CopiaTo therefore copies
                ' the effective value, while WriteToIni stores the raw field.
                Return mIsOPC AndAlso mEnabled
            End Get
            Set(ByVal value As Boolean)
                mIsOPC = value
            End Set
        End Property

        Private mIsCodesys As Boolean
        Public Property IsInput() As Boolean
            Get
                ' True for the input register types, or whenever mTipoIO's underlying value is
                ' non-zero.
                Return TipoRegistro = RegistriUtility.InputStatus_1x OrElse TipoRegistro = RegistriUtility.InputReg_3x OrElse CBool(mTipoIO)
            End Get
            Set(ByVal value As Boolean)
                ' Input register types always store In, whatever value is assigned. For other
                ' types, True stores In and False stores Out.
                If value OrElse TipoRegistro = RegistriUtility.InputStatus_1x OrElse TipoRegistro = RegistriUtility.InputReg_3x Then
                    mTipoIO = TypeIO.In
                Else
                    mTipoIO = TypeIO.Out
                End If
            End Set
        End Property

        Private mTipoIO As TypeIO
        Public Property TipoIO() As TypeIO
            Get
                ' Register types 1 and 3 are reported as inputs and cannot be switched to outputs.
                ' The setter enforces the same rule, so the stored field agrees with the getter.
                If TipoRegistro = 1 Or TipoRegistro = 3 Then
                    Return TypeIO.In
                End If

                Return mTipoIO
            End Get
            Set(ByVal value As TypeIO)
                If TipoRegistro = 1 Or TipoRegistro = 3 Then
                    'variabile di ingresso deve forzare il valore
                    mTipoIO = TypeIO.In
                Else
                    'variabile di uscita
                    mTipoIO = value
                End If
            End Set
        End Property

#Region " Solo per Node S7 Variables (cache) "
        Private mNomeVar As String = String.Empty
        Public Property NomeVar As String
            Get
                Return mNomeVar
            End Get
            Set(ByVal value As String)
                mNomeVar = value
            End Set
        End Property
#End Region

        Private mCalcolo As TipoCalcolo
        Public Property Calcolo() As TipoCalcolo
            Get
                Return mCalcolo
            End Get
            Set(ByVal value As TipoCalcolo)
                mCalcolo = value
            End Set
        End Property
        Public ReadOnly Property CalcoloToString As String
            Get
                Return mCalcolo.ToString()
            End Get
        End Property

        Public ReadOnly Property HasDigitalVar() As Boolean
            Get
                ' Reads Modulo.Bits and matches by reference, so only a bit pointing at this exact
                ' instance and passing IsOK counts; a clone with the same name does not.
                For Each vbit In mModulo.Bits
                    If vbit.Variabile Is Me AndAlso vbit.IsOK Then
                        Return True
                    End If
                Next

                Return False
            End Get
        End Property

        Private Function tipoToVTType(ByVal tipo As TipiDatoVar) As String
            ' Maps the data type to a numeric code string. Anything not listed, including STRING
            ' and TIME, gets the same code as INT.
            Select Case tipo
                Case TipiDatoVar.BOOL : Return "11"
                Case TipiDatoVar.INT : Return "2"
                Case TipiDatoVar.UINT : Return "18"
                Case TipiDatoVar.DINT : Return "3"
                Case TipiDatoVar.UDINT : Return "19"
                Case TipiDatoVar.REAL : Return "4"
                Case Else
                    Return "2"
            End Select
        End Function

        <XmlIgnore()> _
        Public ReadOnly Property Parent() As Variabili.Variables
            Get
                Return mParent
            End Get
        End Property

        <XmlIgnore()> _
        Public Property Index() As Integer
            Get
                ' The position in the parent collection, or -1 when the variable belongs to none.
                If mParent Is Nothing Then Return -1
                Return mParent.IndexOf(Me)
            End Get
            Set(ByVal value As Integer)
                ' The item is removed before it is inserted, so the new index counts positions
                ' without this item. In [A, B, C], setting B's Index to 2 gives [A, C] and then
                ' [A, C, B]. Nothing happens without a parent or when the index is unchanged.
                If mParent IsNot Nothing AndAlso value <> mParent.IndexOf(Me) Then
                    mParent.Remove(Me)
                    mParent.Insert(value, Me)
                End If
            End Set
        End Property

        Public ReadOnly Property IsOK As Boolean
            Get
                ' A variable counts only when it is enabled and has a non-blank name; this is the
                ' check HasDigitalVar applies to module bits.
                Return Enabled AndAlso Nome.IsNotEmptyOrWhiteSpace
            End Get
        End Property

        ''' <summary>
        ''' Each INI key is one of these names followed by the variable's index, for example "Name3"
        ''' and "TipoIndirizzo3" for index 3.
        ''' </summary>
        Private Const chTipoIndirizzo As String = "TipoIndirizzo"
        Private Const chNome As String = "Name"
        Private Const chDesc As String = "Desc"
        Private Const chDataType As String = "DataType"
        Private Const chLunghezza As String = "Lunghezza"
        Private Const chInitialValue As String = "InitialValue"
        Private Const chIsOPC As String = "IsOPC"
        Private Const chNumElements As String = "NumElements"
        Private Const chOffset As String = "Offset"
        Private Const chPlcINI As String = "PlcINI"
        Private Const chInput As String = "Input"
        Private Const chScaled As String = "Scaled"
        Private Const chISIng As String = "ISIng"
        Private Const chFSIng As String = "FSIng"
        Private Const chISTec As String = "ISTec"
        Private Const chFSTec As String = "FSTec"
        Private Const chRetain As String = "Retain"
        Private Const chUdM As String = "UdM"
        Private Const chNomeVar As String = "NameVar"
        Private Const chCalcolo As String = "Cal"

        ''' <summary>
        ''' Copies the address, type, scaling and flags into v. ID, Descrizione, InitialValue,
        ''' ElementiArray, Offset, NomeVar and Calcolo are not copied, and Nome is copied only
        ''' through the rule below. A null target is ignored.
        ''' </summary>
        Public Sub CopiaTo(ByVal v As Variable)
            If v IsNot Nothing Then
                With v
                    ' A target with no name gets one from its own module based on its ID. This
                    ' happens only when this variable is enabled, and it needs v.Modulo.
                    If mEnabled AndAlso String.IsNullOrEmpty(.Nome) Then
                        .Nome = v.Modulo.GetVariableName(.ID)
                    End If
                    .TipoRegistro = Me.TipoRegistro
                    .TipoDato = Me.TipoDato
                    .NumRegistro = Me.NumRegistro
                    .Lunghezza = Me.mLunghezza
                    .Enabled = Me.Enabled
                    .IsOPC = Me.IsOPC
                    ' Runs after TipoRegistro has been copied, so the target's setter checks the
                    ' new register type and forces In for input registers.
                    .TipoIO = Me.TipoIO
                    .Scaled = Me.Scaled
                    .ISIng = Me.ISIng
                    .FSIng = Me.FSIng
                    .ISTec = Me.ISTec
                    .FSTec = Me.FSTec
                    .Retain = Me.Retain
                    .UdM = Me.UdM
                End With
            End If
        End Sub

        ''' <summary>
        ''' Reads the variable's keys for the given index. When the PlcINI key is missing or false,
        ''' only Enabled is changed and every other field keeps its value.
        ''' </summary>
        Public Sub IniToVar(ByVal ini As Landador.Configurazione.INI, ByVal index As Integer)

            mEnabled = ini.LeggiChiave(chPlcINI & index, False)

            If (mEnabled) Then

                ' Parsed by the TipoIndirizzo setter; a missing key gives type 4, number 1. This
                ' must run before TipoIO is assigned below, because that setter checks the
                ' register type.
                Me.TipoIndirizzo = ini.LeggiChiave(chTipoIndirizzo & index, "40001")

                mNome = ini.LeggiChiave(chNome & index, String.Empty)
                mDescrizione = ini.LeggiChiave(chDesc & index, String.Empty)

                Try
                    ' A value that cannot be converted falls back to DINT instead of failing the
                    ' whole read.
                    mTipoDato = ini.LeggiChiave(chDataType & index, TipiDatoVar.DINT)
                Catch ex As Exception
                    mTipoDato = TipiDatoVar.DINT
                End Try

                mLunghezza = ini.LeggiChiave(chLunghezza & index, 0)

                mInitialValue = ini.LeggiChiave(chInitialValue & index, String.Empty)

                ' The remaining keys are read only for variables without a module or in NZD
                ' projects, which are the same cases in which WriteToIni writes them.
                If Modulo Is Nothing OrElse Modulo.TWS.TipoProgetto = ProjectTypes.ProgettoNZD Then


                    mIsOPC = ini.LeggiChiave(chIsOPC & index, False)
                    ' Either key set to true makes the variable public; a false "Public" key never
                    ' clears IsOPC.
                    If ini.LeggiChiave("Public" & index, False) Then
                        mIsOPC = True
                    End If
                    mElementiArray = ini.LeggiChiave(chNumElements & index, 1)
                    mOffset = ini.LeggiChiave(chOffset & index, 0)
                    ' Assigned through the property, so an input register stays In whatever the
                    ' file says; a missing key defaults to In.
                    TipoIO = ini.LeggiChiave(chInput & index, TypeIO.In)
                    Scaled = ini.LeggiChiave(chScaled & index, False)
                    ' Double.Parse uses the current culture, as do the ToString calls in
                    ' WriteToIni. Files therefore read back correctly only under a culture with
                    ' the same decimal separator; the defaults carry none.
                    ISIng = Double.Parse(ini.LeggiChiave(chISIng & index, "0"))
                    FSIng = Double.Parse(ini.LeggiChiave(chFSIng & index, "10"))
                    ISTec = Double.Parse(ini.LeggiChiave(chISTec & index, "0"))
                    FSTec = Double.Parse(ini.LeggiChiave(chFSTec & index, "10"))
                    mRetain = ini.LeggiChiave(chRetain & index, False)
                    mUdM = ini.LeggiChiave(chUdM & index, String.Empty)


                    'Variabili calcolate
                    mNomeVar = ini.LeggiChiave(chNomeVar & index, String.Empty)
                    Dim intTipoCalcolo As Integer = ini.LeggiChiave(chCalcolo & index, 0)
                    ' The calculation type is read as an integer, and any integer not defined in
                    ' TipoCalcolo falls back to Min.
                    If [Enum].IsDefined(GetType(TipoCalcolo), intTipoCalcolo) Then
                        mCalcolo = CType(intTipoCalcolo, TipoCalcolo)
                    Else
                        mCalcolo = TipoCalcolo.Min
                    End If

                End If
            End If


        End Sub


        ''' <summary>
        ''' Maps the data type to a type-name string used by NotazioneTWS5. Anything unlisted,
        ''' including STRING and TIME, becomes "short".
        ''' </summary>
        Public ReadOnly Property TipoDatoToJMobile() As String
            Get
                Select Case TipoDato
                    Case TipiDatoVar.BOOL
                        Return "boolean"
                    Case TipiDatoVar.INT
                        Return "short"
                    Case TipiDatoVar.UINT
                        Return "unsignedShort"
                    Case TipiDatoVar.DINT
                        Return "int"
                    Case TipiDatoVar.UDINT
                        Return "unsignedInt"
                    Case TipiDatoVar.REAL
                        Return "float"
                    Case Else
                        Return "short"
                End Select


            End Get
        End Property

        ''' <summary>
        ''' Reports the legacy type name. Integer types become "Float" when Scaled, so an unscaled
        ''' UINT gives "Unsigned" and a scaled one gives "Float". BOOL and REAL ignore Scaled, and
        ''' unlisted types give "Signed".
        ''' </summary>
        Public Function TipoDatoToString() As String

            Select Case TipoDato
                Case TipiDatoVar.BOOL
                    Return "Bit"
                Case TipiDatoVar.UINT
                    If Scaled Then
                        Return "Float"
                    End If
                    Return "Unsigned"

                Case TipiDatoVar.DINT
                    If Scaled Then
                        Return "Float"
                    End If
                    Return "Long"

                Case TipiDatoVar.INT
                    If Scaled Then
                        Return "Float"
                    End If
                    Return "Signed"

                Case TipiDatoVar.REAL
                    Return "Float"

                Case Else
                    Return "Signed"
            End Select
        End Function

        ''' <summary>
        ''' Mirrors IniToVar with the same keys. A disabled variable writes nothing, so reading it
        ''' back finds no PlcINI key and leaves it disabled.
        ''' </summary>
        Friend Sub WriteToIni(ByVal ini As Landador.Configurazione.INI, ByVal index As Integer)

            If mEnabled Then

                ini.ScriviChiave(chPlcINI & index, Enabled)
                ini.ScriviChiave(chTipoIndirizzo & index, TipoIndirizzo)
                ini.ScriviChiave(chNome & index, mNome)
                ini.ScriviChiave(chDesc & index, mDescrizione)
                ini.ScriviChiave(chDataType & index, mTipoDato)
                ' Length and initial value are written only when set. On reading, missing keys
                ' give 0 and an empty string.
                If mLunghezza > 0 Then
                    ini.ScriviChiave(chLunghezza & index, mLunghezza)
                End If

                If mInitialValue.IsNotEmptyOrWhiteSpace Then
                    ini.ScriviChiave(chInitialValue & index, mInitialValue)
                End If

                If Modulo Is Nothing OrElse Modulo.TWS.TipoProgetto = ProjectTypes.ProgettoNZD Then
                    'Modbus non NZD don't write variable properties
                    ini.ScriviChiave(chIsOPC & index, mIsOPC)
                    ini.ScriviChiave(chNumElements & index, mElementiArray)
                    ini.ScriviChiave(chOffset & index, mOffset)
                    ' Written through the property, so input registers store In.
                    ini.ScriviChiave(chInput & index, TipoIO)
                    ini.ScriviChiave(chScaled & index, Me.Scaled)
                    ini.ScriviChiave(chISIng & index, Me.ISIng.ToString)
                    ini.ScriviChiave(chFSIng & index, Me.FSIng.ToString)
                    ini.ScriviChiave(chISTec & index, Me.ISTec.ToString)
                    ini.ScriviChiave(chFSTec & index, Me.FSTec.ToString)
                    ini.ScriviChiave(chRetain & index, mRetain)
                    ini.ScriviChiave(chUdM & index, mUdM)

                    ' The calculation pair is written only with a variable name. Without one,
                    ' reading back gives Cal 0, which becomes Min unless 0 is a defined
                    ' TipoCalcolo.
                    If Not String.IsNullOrEmpty(mNomeVar) Then
                        ini.ScriviChiave(chNomeVar & index, mNomeVar)
                        ini.ScriviChiave(chCalcolo & index, mCalcolo)
                    End If
                End If
            End If
        End Sub


        Public ReadOnly Property NotazioneTWS5() As String
            Get
                ' Builds "z:<module address>?<area>?<type digit><5-digit number>?<type name>". A
                ' register type not matched below leaves the area empty, which gives
                ' "z:<address>??...".
                Dim result As String = "z:" & Me.IndirizzoModulo & "?"

                Select Case Me.TipoRegistro

                    Case RegistriUtility.CoilStatus_0x
                        result &= "OUTP"

                    Case RegistriUtility.InputStatus_1x
                        result &= "INP"

                    Case RegistriUtility.HoldReg_4x
                        result &= "HREG"

                    Case RegistriUtility.InputReg_3x
                        result &= "IREG"

                End Select


                result &= "?" & Me.TipoRegistro & CStr(NumRegistro).PadLeft(5, "0"c) & "?" & TipoDatoToJMobile

                Return result

            End Get
        End Property

        Public ReadOnly Property SignedToString() As String
            Get
                ' Only INT and DINT count as signed here; SINT, LINT and REAL report "No".
                Select Case mTipoDato
                    Case TipiDatoVar.INT, TipiDatoVar.DINT
                        Return "Yes"
                    Case Else
                        Return "No"
                End Select
            End Get
        End Property

        Public ReadOnly Property DimensioToString() As String
            Get
                ' INT and UINT are 16-bit; every other type, including BOOL, REAL and STRING,
                ' reports "32bit".
                Select Case mTipoDato
                    Case TipiDatoVar.INT, TipiDatoVar.UINT
                        Return "16bit"
                    Case Else
                        Return "32bit"
                End Select

            End Get
        End Property


        ''' <summary>
        ''' The three entry points build the same XML var element and differ only in the suffix
        ''' added to the name. "_Cmd" also turns the type into BOOL.
        ''' </summary>
        Public Function GetStratonElement(ByVal doc As Xml.XmlDocument) As Xml.XmlElement
            Return internalGetStratonElement(doc, String.Empty)
        End Function

        Public Function GetStratonElement_W(ByVal doc As Xml.XmlDocument) As Xml.XmlElement
            Return internalGetStratonElement(doc, "_W")
        End Function

        Public Function GetStratonElement_Cmd(ByVal doc As Xml.XmlDocument) As Xml.XmlElement
            Return internalGetStratonElement(doc, "_Cmd")
        End Function

        Private Function internalGetStratonElement(ByVal doc As Xml.XmlDocument, ByVal suffisso As String) As Xml.XmlElement
            Dim elname As String = "var"
            Dim attrname As String
            Dim tAttr As Xml.XmlAttribute

            Dim el As Xml.XmlElement = doc.CreateElement(elname)

            ' "_Cmd" is checked before Scaled, so a command element stays BOOL even for a scaled
            ' variable. A scaled non-command element becomes REAL.
            Dim tempType As TipiDatoVar = mTipoDato

            If suffisso = "_Cmd" Then
                tempType = TipiDatoVar.BOOL
            ElseIf mScaled Then
                tempType = TipiDatoVar.REAL
            End If

            attrname = "name"
            tAttr = doc.CreateAttribute(attrname)
            tAttr.Value = Nome & suffisso
            el.Attributes.Append(tAttr)

            attrname = "type"
            tAttr = doc.CreateAttribute(attrname)
            tAttr.Value = tempType.ToString
            el.Attributes.Append(tAttr)

            ' A length attribute is emitted only for strings and uses the raw length field.
            If tempType = TipiDatoVar.STRING Then
                attrname = "len"
                tAttr = doc.CreateAttribute(attrname)
                tAttr.Value = mLunghezza.ToString
                el.Attributes.Append(tAttr)
            End If

            If mInitialValue.IsNotEmptyOrWhiteSpace Then
                attrname = "init"
                tAttr = doc.CreateAttribute(attrname)
                Select Case tempType
                    Case TipiDatoVar.BOOL
                        ' Uses VB conversion, so "True" and numeric text such as "1" or "0" are
                        ' accepted. Text that cannot be converted to Boolean throws here.
                        If CType(mInitialValue, Boolean) Then
                            tAttr.Value = "TRUE"
                        Else
                            tAttr.Value = "FALSE"
                        End If
                    Case TipiDatoVar.TIME
                        ' TIME values are taken as milliseconds: "500" becomes "T#500ms". REAL is
                        ' copied as it is and STRING is single-quoted.
                        tAttr.Value = "T#{0}ms".FormatWith(mInitialValue)
                    Case TipiDatoVar.REAL
                        tAttr.Value = mInitialValue
                    Case TipiDatoVar.STRING
                        tAttr.Value = "'{0}'".FormatWith(mInitialValue)
                    Case Else
                        ' Here tempType always equals mTipoDato, because it differs only in the
                        ' BOOL and REAL cases above. An INT variable with "5" gives "INT#5".
                        tAttr.Value = mTipoDato.ToString & "#" & mInitialValue

                End Select

                el.Attributes.Append(tAttr)
            End If

            Const interno As String = "_ZNET_"
            ' Adds the internal marker to the description: an empty description gives "_ZNET_" and
            ' "Pump" gives "Pump - _ZNET_".
            Dim desc As String = If(String.IsNullOrEmpty(mDescrizione), interno, mDescrizione & " - " & interno)
            Dim elInfo As Xml.XmlElement = StratonHelper.GetVarInfoElement(doc, "desc", desc)
            el.AppendChild(elInfo)

            Return el
        End Function

        Public Function GetFieldbusVarS7(ByVal doc As Xml.XmlDocument, ByRef shm As String) As Xml.XmlElement

            ' Uses OffsetS7, which is the register number field, as a fixed offset. Unlike the
            ' other entry points, it neither advances a running offset nor checks for duplicate
            ' names, and it returns the CSV line through shm.
            Dim numBytes As Integer = NumeroByte
            ' Strings take 2 extra bytes on this path. Scaled is ignored here, so a scaled INT
            ' keeps its integer format.
            If mTipoDato = TipiDatoVar.STRING Then
                numBytes += 2
            End If

            Dim el As Xml.XmlElement = internalGetFieldbusVar(doc, OffsetS7, String.Empty, numBytes, mTipoDato)

            Dim scsv As New ShmCSV
            scsv.NAME = mNome
            scsv.OFFSET = OffsetS7.ToString
            scsv.SIZE = numBytes.ToString
            scsv.FORMAT = el.Attributes.GetNamedItem("FORMAT").Value
            scsv.MODE = "2"
            shm = scsv.ToString

            Return el
        End Function

        ''' <summary>
        ''' The public wrappers pass the same offset variable through by reference, so consecutive
        ''' calls lay the variables out back to back.
        ''' </summary>
        Public Function GetFieldbusVar(ByVal doc As Xml.XmlDocument, ByRef offset As Integer, ByVal shmCSVDictionary As Dictionary(Of String, ShmCSV)) As Xml.XmlElement
            Return internalGetFieldbusVar(doc, offset, shmCSVDictionary, String.Empty)
        End Function

        Public Function GetFieldbusVar_W(ByVal doc As Xml.XmlDocument, ByRef offset As Integer, ByVal shmCSVDictionary As Dictionary(Of String, ShmCSV)) As Xml.XmlElement
            Return internalGetFieldbusVar(doc, offset, shmCSVDictionary, "_W")
        End Function

        Public Function GetFieldbusVar_Cmd(ByVal doc As Xml.XmlDocument, ByRef offset As Integer, ByVal shmCSVDictionary As Dictionary(Of String, ShmCSV)) As Xml.XmlElement
            Return internalGetFieldbusVar(doc, offset, shmCSVDictionary, "_Cmd")
        End Function

        Private Function internalGetFieldbusVar(ByVal doc As Xml.XmlDocument, ByRef offset As Integer, ByVal shmCSVDictionary As Dictionary(Of String, ShmCSV), ByVal suffisso As String) As Xml.XmlElement
            Dim nomeVariabile As String = mNome & suffisso
            Dim tempType As TipiDatoVar = mTipoDato

            ' The same type choice as the XML var element, so "_Cmd" entries are always BOOL and
            ' scaled entries are REAL.
            If suffisso = "_Cmd" Then
                tempType = TipiDatoVar.BOOL
            ElseIf mScaled Then
                tempType = TipiDatoVar.REAL
            End If


            Dim numBytes As Integer = Functions.GetNumeroByte(tempType, mLunghezza)

            If tempType = TipiDatoVar.STRING Then

                ' Strings get extra bytes: one normally and two under an S7 parent. A string for
                ' which GetNumeroByte returns 20 takes 21 or 22 bytes, and only this case reads
                ' mParent.
                If mParent.Type = VariableType.S7 Then
                    'sono 2 bytes ahead
                    numBytes += 2
                Else
                    numBytes += 1
                End If


            End If

            Dim el As Xml.XmlElement = internalGetFieldbusVar(doc, offset, suffisso, numBytes, tempType)

            Dim scsv As New ShmCSV
            scsv.NAME = nomeVariabile
            scsv.OFFSET = offset.ToString
            scsv.SIZE = numBytes.ToString
            scsv.FORMAT = el.Attributes.GetNamedItem("FORMAT").Value
            scsv.MODE = "2"

            ' Variables without a module report errors to the CPU entry instead of a module entry.
            If Modulo Is Nothing Then
                scsv.ERROR_REPORT = "CPU_ErrorReport_dummy"
            End If

            ' Duplicate names throw before anything is recorded, so the dictionary and the offset
            ' stay as they were. Because the suffix is part of the key, "X", "X_W" and "X_Cmd" can
            ' coexist.
            If shmCSVDictionary.ContainsKey(nomeVariabile) Then
                Dim errMsg As String = "Esistono due o più variabili con lo stesso nome: " & nomeVariabile
                Throw New Exception(errMsg)
            End If

            shmCSVDictionary.Add(nomeVariabile, scsv)

            ' Advances the caller's offset past this entry: starting at 10 with 4 bytes, this
            ' variable sits at 10 and the next one starts at 14.
            offset += numBytes

            Return el
        End Function

        ''' <summary>
        ''' Builds the fieldbusvar element with NAME, OFFSET, SIZE, FORMAT and a fixed MODE of "2".
        ''' Callers read FORMAT back from the element into their CSV record, so the two always
        ''' agree.
        ''' </summary>
        Private Function internalGetFieldbusVar(ByVal doc As Xml.XmlDocument, ByVal offset As Integer, ByVal suffisso As String, ByVal numByte As Integer, ByVal tipoDato As TipiDatoVar) As Xml.XmlElement
            Dim elname As String = "fieldbusvar"
            Dim attrname As String
            Dim tAttr As Xml.XmlAttribute

            Dim el As Xml.XmlElement = doc.CreateElement(elname)

            attrname = "NAME"
            tAttr = doc.CreateAttribute(attrname)
            tAttr.Value = mNome & suffisso
            el.Attributes.Append(tAttr)

            attrname = "OFFSET"
            tAttr = doc.CreateAttribute(attrname)
            tAttr.Value = offset.ToString
            el.Attributes.Append(tAttr)

            attrname = "SIZE"
            tAttr = doc.CreateAttribute(attrname)
            tAttr.Value = numByte.ToString
            el.Attributes.Append(tAttr)

            attrname = "FORMAT"
            tAttr = doc.CreateAttribute(attrname)
            Dim strFormat As String = String.Empty

            'https://www.indimedia.com/5.Straton_Help/en/html/FieldbusIndustrialProtocols_WL.htm

            If (mScaled AndAlso tipoDato = TipiDatoVar.REAL) Then
                'il formato è REAL - 4 bytes
                strFormat = "2"
            Else
                ' Signed integers and BOOL share "0", unsigned integers and TIME "1", floating
                ' types "2" and STRING "3"; any other type leaves FORMAT empty. The scaled-REAL
                ' branch above gives "2", the same value the REAL case gives.
                Select Case tipoDato

                    Case TipiDatoVar.BOOL _
                        , TipiDatoVar.INT _
                        , TipiDatoVar.DINT _
                        , TipiDatoVar.SINT _
                        , TipiDatoVar.LINT
                        strFormat = "0"

                    Case TipiDatoVar.UDINT _
                        , TipiDatoVar.UINT _
                        , TipiDatoVar.USINT _
                        , TipiDatoVar.TIME _
                        , TipiDatoVar.ULINT
                        strFormat = "1"

                    Case TipiDatoVar.REAL _
                        , TipiDatoVar.LREAL
                        strFormat = "2"

                    Case TipiDatoVar.STRING
                        strFormat = "3"

                End Select
            End If

            tAttr.Value = strFormat
            el.Attributes.Append(tAttr)

            attrname = "MODE"
            tAttr = doc.CreateAttribute(attrname)
            tAttr.Value = "2"
            el.Attributes.Append(tAttr)

            Return el
        End Function

        Public Overrides Function ToString() As String

            ' An unnamed variable is described by its module and register number, which needs
            ' Modulo to be set.
            If String.IsNullOrEmpty(mNome) Then
                Return mModulo.ToString & " - Address: " & mNumRegistro
            Else
                Return mNome
            End If
        End Function

        Public Function GetCodesysDeclaration() As String
            Dim str As String = String.Empty

            If IsOPC Then

                ' Public variables, which must also be enabled, get an AT address: %MX with
                ' BoolAddress when mTipoDato's numeric value equals the old Bit code, otherwise
                ' %MW with the 0-based offset. Offset 5 gives "AT %MW4". Other variables pad the
                ' name to 37 characters instead.
                If mTipoDato = TipiDatoVarOld.Bit Then

                    str &= vbTab & Nome.PadRight(20) & " AT %MX" & BoolAddress.PadRight(10)
                Else
                    str &= vbTab & Nome.PadRight(20) & " AT %MW" & OffsetBase0.ToString.PadRight(10)
                End If
            Else
                str &= vbTab & Nome.PadRight(37)
            End If


            str &= " : " & (TipoDato.ToString & ";").PadRight(7) & "(* " & DescriptionPadded & " *)" & vbCrLf

            Return str
        End Function

        Public ReadOnly Property DescriptionPadded As String
            Get
                ' Pads the description to a 40-character column: "Temp" becomes "Temp" plus 36
                ' spaces, an empty one becomes 40 spaces, and a description of 40 or more
                ' characters is kept whole.
                Dim dimSinistra As Integer = 40

                Dim result As String = New String(CChar(" "), dimSinistra)

                If Not String.IsNullOrEmpty(Descrizione) Then
                    If Descrizione.Length < dimSinistra Then
                        result = Descrizione.PadRight(dimSinistra)
                    Else
                        result = Descrizione
                    End If
                End If

                Return result
            End Get
        End Property

        Public Function Clone() As Variable
            Dim memStream As New IO.MemoryStream

            ' Copies the variable through XML serialization, so only serializable members survive.
            ' The address arrives through TipoIndirizzo, together with the type, length, flags and
            ' English text.
            Dim Serializer As New XmlSerializer(Me.GetType)
            Serializer.Serialize(memStream, Me)
            memStream.Position = 0
            Dim copia As Variable = CType(Serializer.Deserialize(memStream), Variable)

            ' Nome and Descrizione are XmlIgnore and are copied here. Scaling, Retain, UdM,
            ' Offset, ElementiArray, IsOPC and Modulo are not copied and take the constructor
            ' defaults, and the copy has no parent.
            copia.Nome = mNome
            copia.Descrizione = mDescrizione


            Return copia
        End Function

        Public Shared Function IsInitialValueOK(ByRef value As String, ByVal tipodato As TipiDatoVar, ByVal lunghezza As Integer) As Boolean
            ' Blank input is accepted unchanged. Otherwise the text is checked against the type
            ' and, for BOOL, REAL and STRING, rewritten in place through the ByRef parameter.
            If value.IsEmptyOrWhiteSpace Then
                Return True
            End If
            Dim ok As Boolean
            Select Case tipodato
                Case TipiDatoVar.BOOL
                    Dim newval As Boolean
                    ok = Boolean.TryParse(value, newval)
                    If Not ok Then
                        Try
                            ' After TryParse fails, CBool also accepts numeric text, so "1"
                            ' becomes "TRUE" and "0" "FALSE". Text neither parser accepts returns
                            ' False and is set to "FALSE".
                            newval = CBool(value)
                            ok = True
                        Catch ex As Exception
                            ok = False
                        End Try
                    End If
                    If ok AndAlso newval Then
                        value = "TRUE"
                    Else
                        value = "FALSE"
                    End If

                Case TipiDatoVar.USINT
                    Dim newval As Byte
                    ' The integer cases only validate and leave value untouched. The range of each
                    ' .NET type applies, so "300" fails for USINT and "-1" fails for UINT.
                    ok = Byte.TryParse(value, newval)
                Case TipiDatoVar.SINT
                    Dim newval As SByte
                    ok = SByte.TryParse(value, newval)
                Case TipiDatoVar.DINT
                    Dim newval As Integer
                    ok = Integer.TryParse(value, newval)
                Case TipiDatoVar.UDINT, TipiDatoVar.TIME
                    Dim newval As UInteger
                    ok = UInteger.TryParse(value, newval)
                Case TipiDatoVar.INT
                    Dim newval As Short
                    ok = Short.TryParse(value, newval)
                Case TipiDatoVar.UINT
                    Dim newval As UShort
                    ok = UShort.TryParse(value, newval)
                Case TipiDatoVar.REAL
                    Dim newval As Single
                    ' REAL is parsed with the invariant culture, so a dot is the decimal
                    ' separator. On success, "1.50" is rewritten as "1.5".
                    ok = Single.TryParse(value, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, newval)
                    value = newval.ToString(Globalization.CultureInfo.InvariantCulture)
                Case TipiDatoVar.STRING
                    ' Strings are cut to the given length and always accepted: "ABCDEF" with
                    ' length 4 becomes "ABCD".
                    If value.Length > lunghezza Then
                        value = value.Substring(0, lunghezza)
                    End If
                    ok = True
                Case Else
                    ok = True
            End Select

            Return ok
        End Function

        ''' <summary>
        ''' The values follow declaration order from 0. ConvertDataType maps them to TipiDatoVar,
        ''' and TipoDatoOld returns only the first five.
        ''' </summary>
        Private Enum TipiDatoVarOld
            Bit '0
            Unsigned '1
            Signed '2
            [Long] '3
            Float '4
            ArrayInt '5
            ArrayLong '6
            ArrayFloat '7

        End Enum

    End Class
End Namespace
