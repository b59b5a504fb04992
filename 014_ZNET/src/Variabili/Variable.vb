' Holds the configuration of one process variable on a module: its register type and number, data
' type, array size, scaling ranges, export flags and fixed descriptions in several languages. The
' same settings move three ways: IniToVar2 and WriteToIni read and write indexed INI keys,
' IniToVar parses a semicolon-separated line whose field order is set by StrutINI, and CopiaTo
' pushes settings onto another instance. Address formatting, the PLC INI prefix, register counts
' and type names all change when a Modulo is attached or when that module uses a protocol other
' than Modbus. OPCXml and VariabiliXML build XML fragments only for variables flagged IsMovicon.
' VariabiliXML also advances byte and bit counters that the caller shares across consecutive
' variables.
Imports Landador.Configurazione
Imports System.Xml.Serialization

Namespace Variabili

    <Serializable()> Public Class Variable
        ''' <summary>
        ''' Owning collection read by Parent and Index; while it is Nothing, Index reads -1 and
        ''' assigning Index does nothing.
        ''' </summary>
        Friend mParent As Variables
#Region "Strutture e variabili private"
        
        Private mModulo As ZNET.Moduli.Modulo
        Dim mNome As String
        Dim mDescrizione As String
        Private mID As String = String.Empty
        Private mDescrizioneFissa As String = String.Empty
        Private mDescrizioneFissaEN As String = String.Empty
        Private mDescrizioneFissaDE As String = String.Empty
        Private mDescrizioneFissaFR As String = String.Empty
        Private mDescrizioneFissaES As String = String.Empty
        ''' <summary>
        ''' Register type digit and register number; TipoIndirizzo joins them, so type 4 with number
        ''' 1 gives "40001".
        ''' </summary>
        Dim mTipoRegistro As Integer
        Dim mNumRegistro As Integer
        Dim mTipoDato As TipiDatoVar
        ''' <summary>
        ''' Element count; NumeroRegistri multiplies it by 1 or 2 per element depending on
        ''' mTipoDato.
        ''' </summary>
        Dim mElementiArray As Integer
        Dim mIsOPC As Boolean
        Dim mIsCodesys As Boolean
        Dim mScaled As Boolean
        ''' <summary>
        ''' Engineering (Ing) and technical (Tec) range bounds; this class only stores, copies and
        ''' persists them.
        ''' </summary>
        Dim mISIng As Double
        Dim mFSIng As Double
        Dim mISTec As Double
        Dim mFSTec As Double
        Dim mRetain As Boolean
        Dim mUdM As String
#End Region

#Region "Strutture INI"
        'la strutture in ordine stabiliscono la posizione nella stringa derivata dallo split dell' INI
        Private Enum StrutINI
            ''' <summary>
            ''' Zero-based positions in the line that IniToVar splits on ";". For example, in
            ''' "40001;Speed;Motor speed;1;..." position 0 is the address, 1 the name, 2 the
            ''' description and 3 the numeric data type. Reordering these values changes how every
            ''' stored line is read.
            ''' </summary>
            TipoIndirizzo = 0
            Nome = 1
            Descrizione = 2
            TipoDato = 3
            IsOPC = 4
            IsIsaGraf = 5
            IsMovicon = 6
            GruppoOPC = 7
            ElementiArray = 8
            NetworkAddress = 9
            IsPlcINI = 10
            IsInputIsaGraf = 11
            ID = 12
        End Enum
#End Region

#Region "Nomi Chiavi INI"

        ''' <summary>
        ''' Key prefixes to which the variable's index is appended, so variable 3's name is under
        ''' "Name3". IniToVar2 and WriteToIni share them, so renaming one stops existing files from
        ''' loading that setting.
        ''' </summary>
        Const chTipoIndirizzo = "TipoIndirizzo"
        Const chNome = "Name"
        Const chDesc = "Desc"
        Const chDataType = "DataType"
        Const chIsOPC = "IsOPC"
        Const chIsIsagraf = "IsIsagraf"
        Const chMovicon = "Movicon"
        Const chOPCGroup = "OPCGroup"
        Const chNumElements = "NumElements"
        Const chNA = "NA"
        Const chPlcINI = "PlcINI"
        Const chInputIsagraf = "InputIsagraf"
        Const chScaled = "Scaled"
        Const chISIng = "ISIng"
        Const chFSIng = "FSIng"
        Const chISTec = "ISTec"
        Const chFSTec = "FSTec"
        Const chRetain = "Retain"
        Const chFlash As String = "Flash"
        Const chPublic As String = "Public"
        Const chUdM As String = "UdM"
#End Region

#Region "Costruttore"
        ''' <summary>
        ''' The defaults register type 4 and number 1 give TipoIndirizzo "40001", the same default
        ''' that IniToVar2 uses. Both scaling ranges start at 0 to 10000, and the single-element
        ''' count makes NumeroRegistri return 1 or 2 when a module is attached.
        ''' </summary>
        Sub New()
            mNome = String.Empty
            mDescrizione = String.Empty
            mUdM = String.Empty
            mElementiArray = 1
            mGruppoOPC = 1
            mIsPlcINI = False
            mIsIsaGraf = False
            mIsMovicon = False
            mIsOPC = False
            mNumRegistro = 1
            mTipoDato = TipiDatoVar.Unsigned
            mTipoRegistro = 4
            mNetworkAddress = 0
            mScaled = False
            mISIng = 0
            mFSIng = 10000
            mISTec = 0
            mFSTec = 10000
            mRetain = False
            mFlash = False
        End Sub
#End Region

#Region "Proprietà variabili"


        <XmlIgnore()> Public Property UdM() As String
            Get
                Return mUdM
            End Get
            Set(ByVal Value As String)
                mUdM = Value
            End Set
        End Property

        <XmlIgnore()> Public Property Retain() As Boolean
            Get
                Return mRetain
            End Get
            Set(ByVal Value As Boolean)
                mRetain = Value
            End Set
        End Property

        <XmlIgnore()> Public Property Scaled() As Boolean
            Get
                Return mScaled
            End Get
            Set(ByVal Value As Boolean)
                mScaled = Value
            End Set
        End Property

        <XmlIgnore()> Public Property ISIng() As Double
            Get
                Return mISIng
            End Get
            Set(ByVal Value As Double)
                mISIng = Value
            End Set
        End Property

        <XmlIgnore()> Public Property FSIng() As Double
            Get
                Return mFSIng
            End Get
            Set(ByVal Value As Double)
                mFSIng = Value
            End Set
        End Property

        <XmlIgnore()> Public Property ISTec() As Double
            Get
                Return mISTec
            End Get
            Set(ByVal Value As Double)
                mISTec = Value
            End Set
        End Property

        <XmlIgnore()> Public Property FSTec() As Double
            Get
                Return mFSTec
            End Get
            Set(ByVal Value As Double)
                mFSTec = Value
            End Set
        End Property

        <XmlIgnore()> Public Property Modulo() As ZNET.Moduli.Modulo
            Get
                Return mModulo
            End Get
            Set(ByVal Value As ZNET.Moduli.Modulo)
                mModulo = Value
            End Set
        End Property

        <XmlIgnore()> Public Property Nome() As String
            Get
                Return mNome
            End Get
            Set(ByVal Value As String)
                mNome = Value
            End Set
        End Property

        Public Property ID() As String
            Get
                Return mID
            End Get
            Set(ByVal Value As String)
                mID = Value
            End Set
        End Property

        Public Property DescrizioneFissa() As String
            Get
                Return mDescrizioneFissa
            End Get
            Set(ByVal Value As String)
                mDescrizioneFissa = Value
            End Set
        End Property

        Public Property DescrizioneFissaEN() As String
            Get
                ' Only the English text falls back: when it is Nothing or empty, the base fixed
                ' description is returned. The DE, FR and ES getters return their own field even
                ' when it is empty.
                If String.IsNullOrEmpty(mDescrizioneFissaEN) Then
                    Return mDescrizioneFissa
                Else
                    Return mDescrizioneFissaEN
                End If
            End Get
            Set(ByVal Value As String)
                mDescrizioneFissaEN = Value
            End Set
        End Property
        Public Property DescrizioneFissaDE() As String
            Get
                Return mDescrizioneFissaDE
            End Get
            Set(ByVal Value As String)
                mDescrizioneFissaDE = Value
            End Set
        End Property

        Public Property DescrizioneFissaFR() As String
            Get
                Return mDescrizioneFissaFR
            End Get
            Set(ByVal Value As String)
                mDescrizioneFissaFR = Value
            End Set
        End Property

        Public Property DescrizioneFissaES() As String
            Get
                Return mDescrizioneFissaES
            End Get
            Set(ByVal Value As String)
                mDescrizioneFissaES = Value
            End Set
        End Property


        <XmlIgnore()> Public Property Descrizione() As String
            Get
                Return mDescrizione
            End Get
            Set(ByVal Value As String)
                ' Keeps the first 50 characters, so a 60-character text is stored cut at 50.
                ' Shorter text is kept as it is.
                If Value.Length > 50 Then
                    mDescrizione = Value.Substring(0, 50)
                Else
                    mDescrizione = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IndirizzoModulo() As Integer
            Get
                ' Reports 0 when no module is attached, and the module's own address otherwise.
                If mModulo Is Nothing Then
                    Return 0
                Else
                    Return mModulo.Indirizzo
                End If
            End Get
        End Property

        <XmlIgnore()> Public Property TipoRegistro() As Integer
            Get
                Return mTipoRegistro
            End Get
            Set(ByVal Value As Integer)
                mTipoRegistro = Value
            End Set
        End Property

        Public ReadOnly Property TipoRegistroToString() As String
            Get
                ' Labels follow the register type digit, but digit 4 is shown as "03 - Holding
                ' Register" and digit 3 as "04 - Status Register". Any other digit, including 2,
                ' gives an empty string.
                Select Case TipoRegistro
                    Case 0
                        Return "01 - Coil Status"
                    Case 1
                        Return "02 - Input Status"
                    Case 4
                        Return "03 - Holding Register"
                    Case 3
                        Return "04 - Status Register"
                    Case Else
                        Return String.Empty
                End Select
            End Get
        End Property

        <XmlIgnore()> Public Property NumRegistro() As Integer
            Get
                Return mNumRegistro
            End Get
            Set(ByVal Value As Integer)
                mNumRegistro = Value
            End Set
        End Property

        Public Property TipoIndirizzo() As String
            Get
                ' The number is padded to four digits and the type digit is put in front, so type
                ' 3 with number 25 gives "30025". A number of 10000 or more is not padded, so 4
                ' with 12345 gives "412345".
                Return mTipoRegistro & CStr(mNumRegistro).PadLeft(4, "0")
            End Get
            Set(ByVal Value As String)
                ' Takes the first character as the type digit and the rest as the number, so
                ' "412345" parses back to 4 and 12345. A value shorter than two characters or one
                ' that is not numeric throws here.
                mTipoRegistro = Integer.Parse(Value.Substring(0, 1))
                mNumRegistro = Integer.Parse(Value.Substring(1))
            End Set
        End Property

        Public ReadOnly Property Indirizzo() As String
            Get
                ' With no module, or with a Modbus module, this matches TipoIndirizzo. For other
                ' protocols the type digit is dropped, so 4 with number 7 gives "0007".
                If Modulo Is Nothing OrElse Modulo.Protocollo = Moduli.TipoProtocollo.Modbus Then
                    Return mTipoRegistro & CStr(mNumRegistro).PadLeft(4, "0")
                Else
                    Return CStr(mNumRegistro).PadLeft(4, "0")
                End If
            End Get
        End Property

        Public ReadOnly Property TipoIndirizzoToPLCINI() As String
            Get
                Dim str As String = String.Empty
                ' Register type 2 or any unlisted digit leaves the prefix empty, so only the
                ' padded number is returned.
                Select Case TipoRegistro
                    Case 0
                        str = "OUTP"
                    Case 1
                        str = "INP1"
                    Case 3
                        str = "IREG3"
                    Case 4
                        ' Holding registers on a module using another protocol get the "IIC"
                        ' prefix, so number 12 gives "IIC0012". With no module, or with Modbus,
                        ' the result is "HREG40012".
                        If mModulo IsNot Nothing AndAlso mModulo.Protocollo <> Moduli.TipoProtocollo.Modbus Then
                            str = "IIC"
                        Else
                            str = "HREG4"

                        End If
                End Select
                Return str & CStr(NumRegistro).PadLeft(4, "0")
            End Get
        End Property

        Public ReadOnly Property NumeroRegistri() As Integer
            Get
                ' With no module the count is fixed at 2 for every data type. With a module,
                ' single-width types count one register per element and Long, Float and their
                ' arrays count two, so a Float array of 3 elements needs 6.
                If mModulo Is Nothing Then
                    Return 2
                Else
                    Select Case mTipoDato
                        Case TipiDatoVar.Bit, TipiDatoVar.Unsigned, TipiDatoVar.Signed, TipiDatoVar.ArrayInt
                            Return mElementiArray
                        Case TipiDatoVar.Long, TipiDatoVar.Float, TipiDatoVar.ArrayLong, TipiDatoVar.ArrayFloat
                            Return 2 * mElementiArray
                    End Select
                End If
            End Get
        End Property

        Public Property TipoDato() As TipiDatoVar
            Get
                Return mTipoDato
            End Get
            Set(ByVal Value As TipiDatoVar)
                mTipoDato = Value
            End Set
        End Property


        <XmlIgnore()> Public Property ElementiArray() As Integer
            Get
                Return mElementiArray
            End Get
            Set(ByVal Value As Integer)
                mElementiArray = Value
            End Set
        End Property

        <XmlIgnore()> Public Property IsOPC() As Boolean
            Get
                Return mIsOPC
            End Get
            Set(ByVal Value As Boolean)
                ' Clearing OPC also clears mIsMovicon. Setting it forces mIsPlcINI to True, so an
                ' OPC variable is always written to the INI by WriteToIni.
                If Not Value Then
                    mIsMovicon = False
                Else
                    mIsPlcINI = True
                End If
                mIsOPC = Value
            End Set
        End Property


#End Region
        


        ''' <summary>
        ''' Default property that returns an item block only for IsMovicon variables and an empty
        ''' string otherwise. ItemID joins the project name, ".Z", the module index and the PLC INI
        ''' address: project "P", module 2 and holding register 5 on Modbus give "P.Z2HREG40005".
        ''' Values are inserted without escaping.
        ''' </summary>
        Default Public ReadOnly Property OPCXml(ByVal IndModulo As Integer, ByVal NomeProgetto As String) As String
            Get
                If Me.IsMovicon Then
                    Dim s As String = "            <Item>" & vbCrLf
                    s = s & "              <ItemID>" & NomeProgetto & ".Z" & IndModulo & Me.TipoIndirizzoToPLCINI & "</ItemID>" & vbCrLf
                    s = s & "              <AccessPath></AccessPath>" & vbCrLf
                    s = s & "              <VTType>" & Me.TipoToVTType(Me.TipoDato) & "</VTType>" & vbCrLf
                    s = s & "              <Variable>" & Me.Nome & "</Variable>" & vbCrLf
                    s = s & "              <EnableWrite>-1</EnableWrite>" & vbCrLf
                    s = s & "              <SyncDataStartup>-1</SyncDataStartup>" & vbCrLf
                    s = s & "            </Item>" & vbCrLf
                    Return s
                Else
                    Return ""
                End If
            End Get
        End Property

        Private Function TipoToVTType(ByVal tipo As TipiDatoVar) As String
            ' Gives each scalar type its own code; the array types and any other value get the
            ' same code as Signed.
            Select Case tipo
                Case TipiDatoVar.Bit
                    Return "11"
                Case TipiDatoVar.Unsigned
                    Return "18"
                Case TipiDatoVar.Signed
                    Return "2"
                Case TipiDatoVar.Long
                    Return "3"
                Case TipiDatoVar.Float
                    Return "4"
                Case Else
                    Return "2"
            End Select
        End Function

        ''' <summary>
        ''' iByte and iBit are shared by reference across consecutive calls, so each variable gets
        ''' the next free address and the caller must keep the order of calls. A non-IsMovicon
        ''' variable returns an empty string and leaves both counters untouched.
        ''' </summary>
        Public Function VariabiliXML(ByRef iByte As Integer, ByRef iBit As Integer, ByVal IndModulo As Integer) As String
            If Me.IsMovicon Then
                Dim a As String = "    <Variable>" & vbCrLf
                a = a & "      <Name>" & Me.Nome & "</Name>" & vbCrLf
                a = a & "      <Type>" & Me.TipoToTipoMovicon(Me.TipoDato) & "</Type>" & vbCrLf
                a = a & "      <StructType></StructType>" & vbCrLf
                a = a & "      <AreaType>0</AreaType>" & vbCrLf
                a = a & "      <Address>" & iByte & "</Address>" & vbCrLf
                a = a & "      <Bit>" & iBit & "</Bit>" & vbCrLf
                a = a & "      <Description>" & Me.mDescrizione & "</Description>" & vbCrLf
                a = a & "      <UseInternalString>0</UseInternalString>" & vbCrLf
                a = a & "    </Variable>" & vbCrLf
                ' Bits pack eight to a byte: starting at byte 0, bit 7, the next bit variable
                ' makes iBit 8, which rolls over to bit 0 of byte 1.
                If mTipoDato = TipiDatoVar.Bit Then
                    iBit += 1
                    'lunghezza byte
                    If iBit = 8 Then
                        iBit = 0
                        iByte += +1
                    End If
                Else
                    ' Other types advance two bytes per register and restart at bit 0. A
                    ' module-attached Float moves iByte from 4 to 8, and any variable with no
                    ' module moves it by 4. The advance counts from the current byte even when
                    ' some bits of that byte are already in use.
                    iByte += Me.NumeroRegistri * 2
                    iBit = 0
                End If
                Return a
            End If
            Return ""
        End Function

        Private Function TipoToTipoMovicon(ByVal tipo As TipiDatoVar) As String
            ' Same shape as TipoToVTType but with a separate code set; the array types and any
            ' unlisted value fall back to the Signed code.
            Select Case tipo
                Case TipiDatoVar.Bit
                    Return "0"
                Case TipiDatoVar.Unsigned
                    Return "4"
                Case TipiDatoVar.Signed
                    Return "3"
                Case TipiDatoVar.Long
                    Return "5"
                Case TipiDatoVar.Float
                    Return "7"
                Case Else
                    Return "3"
            End Select
        End Function


        <XmlIgnore()> Public ReadOnly Property Parent() As Variables
            Get
                Return mParent
            End Get
        End Property


        <XmlIgnore()> Public Property Index() As Integer
            Get
                ' Position is looked up in the parent each time it is read, so it follows any
                ' removal or insertion in the collection.
                If mParent Is Nothing Then
                    Return -1
                End If
                Return Me.mParent.IndexOf(Me)
            End Get
            Set(ByVal value As Integer)
                ' Moving removes the item first and then inserts it at value, so value counts
                ' positions in the list without this item. Setting the current index does nothing.
                If Not mParent Is Nothing Then
                    If Not (value = mParent.IndexOf(Me)) Then
                        mParent.Remove(Me)
                        mParent.Insert(value, Me)
                    End If
                End If

            End Set
        End Property


#Region "RW variabili da mem. temp. a Ini"

        ''' <summary>
        ''' Copies addressing, type, flags, scaling, unit and retain settings but not Nome, ID,
        ''' Modulo or any description. A Nothing target is ignored.
        ''' </summary>
        Public Sub CopiaTo(ByVal v As Variable)
            If Not v Is Nothing Then
                With v
                    .TipoRegistro = Me.TipoRegistro
                    .TipoDato = Me.TipoDato
                    .NumRegistro = Me.NumRegistro
                    .ElementiArray = Me.ElementiArray
                    .GruppoLetturaOPC = Me.GruppoLetturaOPC
                    .IsPlcINI = Me.IsPlcINI
                    ' Order matters: IsPlcINI is set before IsOPC, whose setter may turn it back
                    ' on. IsMovicon is set after IsOPC, so the setter clearing it when OPC is
                    ' False cannot wipe the copied value.
                    .IsOPC = Me.IsOPC
                    .IsMovicon = Me.IsMovicon
                    .IsInputIsaGraf = Me.IsInputIsaGraf
                    .Scaled = Me.Scaled
                    .ISIng = Me.ISIng
                    .FSIng = Me.FSIng
                    .ISTec = Me.ISTec
                    .FSTec = Me.FSTec
                    .Retain = Me.Retain
                    .Flash = Me.Flash
                    .IsPublic = Me.IsPublic
                    .UdM = Me.UdM
                End With
            End If
        End Sub

        ''' <summary>
        ''' Reads variable number index from INI keys such as "Name3".
        ''' </summary>
        Public Sub IniToVar2(ByVal ini As INI, ByVal index As Integer)
            mIsPlcINI = ini.LeggiChiave(chPlcINI & index, False)
            ' When the PlcINI key is False or missing, nothing else is read and the instance keeps
            ' its previous values, matching WriteToIni, which writes no keys for such variables.
            If Not mIsPlcINI Then Exit Sub
            TipoIndirizzo = ini.LeggiChiave(chTipoIndirizzo & index, "40001")
            mNome = ini.LeggiChiave(chNome & index, String.Empty)
            mDescrizione = ini.LeggiChiave(chDesc & index, String.Empty)
            mTipoDato = CType(ini.LeggiChiave(chDataType & index, 3), TipiDatoVar)
            ' Extended settings are read only when there is no module or its project type is ZNET.
            ' Otherwise those fields keep their current values. WriteToIni applies the same test.
            If Modulo Is Nothing OrElse Modulo.TWS.TipoProgetto = Config.TipiProgetto.ZNET Then
                mIsOPC = ini.LeggiChiave(chIsOPC & index, False)
                mIsIsaGraf = ini.LeggiChiave(chIsIsagraf & index, False)
                mIsMovicon = ini.LeggiChiave(chMovicon & index, False)
                mGruppoOPC = ini.LeggiChiave(chOPCGroup & index, 0)
                mElementiArray = ini.LeggiChiave(chNumElements & index, 1)
                mNetworkAddress = ini.LeggiChiave(chNA & index, 0)
                IsInputIsaGraf = ini.LeggiChiave(chInputIsagraf & index, False)
                Scaled = ini.LeggiChiave(chScaled & index, False)
                ' Numbers are parsed with the current culture, matching the culture-dependent
                ' ToString in WriteToIni. A missing FSIng or FSTec key reads as 10, not the
                ' constructor's 10000.
                ISIng = Double.Parse(ini.LeggiChiave(chISIng & index, "0"))
                FSIng = Double.Parse(ini.LeggiChiave(chFSIng & index, "10"))
                ISTec = Double.Parse(ini.LeggiChiave(chISTec & index, "0"))
                FSTec = Double.Parse(ini.LeggiChiave(chFSTec & index, "10"))
                mRetain = ini.LeggiChiave(chRetain & index, False)
                mFlash = ini.LeggiChiave(chFlash & index, False)
                IsPublic = ini.LeggiChiave(chPublic & index, False)
                mUdM = ini.LeggiChiave(chUdM & index, String.Empty)
            End If
        End Sub

        ''' <summary>
        ''' Parses one line whose fields follow StrutINI. An empty line changes nothing.
        ''' </summary>
        Public Sub IniToVar(ByVal str As String)
            If str = String.Empty Then
                Exit Sub
            End If
            Dim s() As String = Split(str, ";")
            ' Fields are assigned in order inside a Try, so a short line or a bad number stops at
            ' that field without an error. Fields before it keep their new values and the rest
            ' keep their previous ones.
            Try
                TipoIndirizzo = s(StrutINI.TipoIndirizzo)
                mNome = s(StrutINI.Nome)
                mDescrizione = s(StrutINI.Descrizione)
                mTipoDato = CType(Integer.Parse(s(StrutINI.TipoDato)), TipiDatoVar)
                IsPlcINI = s(StrutINI.IsPlcINI)
                ' Writing mIsOPC directly bypasses the IsOPC setter, so reading "False" here does
                ' not clear mIsMovicon. The text fields are turned into Boolean by the language's
                ' string conversion.
                mIsOPC = s(StrutINI.IsOPC)
                mIsIsaGraf = s(StrutINI.IsIsaGraf)
                mIsMovicon = s(StrutINI.IsMovicon)
                mGruppoOPC = Integer.Parse(s(StrutINI.GruppoOPC))
                mElementiArray = Integer.Parse(s(StrutINI.ElementiArray))
                mNetworkAddress = Integer.Parse(s(StrutINI.NetworkAddress))
                IsInputIsaGraf = s(StrutINI.IsInputIsaGraf)
                ID = s(StrutINI.ID)
            Catch ex As Exception
            End Try
        End Sub

        Public Function TipoDatoToString() As String
            ' Unsigned, Signed and Long report "ISaFLOAT" when Scaled is set. Float reports it
            ' when there is no module or the variable is public, whatever Scaled says. Any
            ' unlisted value reports "Signed".
            Select Case TipoDato
                Case TipiDatoVar.Bit
                    Return "Bit"
                Case TipiDatoVar.Unsigned
                    If Scaled Then
                        Return "ISaFLOAT"
                    Else
                        Return "Unsigned"
                    End If
                Case TipiDatoVar.Signed
                    If Scaled Then
                        Return "ISaFLOAT"
                    Else
                        Return "Signed"
                    End If
                Case TipiDatoVar.Float
                    If Me.Modulo Is Nothing OrElse Me.IsPublic Then
                        Return "ISaFLOAT"
                    Else
                        Return "Float"
                    End If
                Case TipiDatoVar.Long
                    If Scaled Then
                        Return "ISaFLOAT"
                    Else
                        Return "Long"
                    End If
                Case TipiDatoVar.ArrayInt
                    Return "ArrayInt"
                Case TipiDatoVar.ArrayLong
                    Return "ArrayLong"
                Case TipiDatoVar.ArrayFloat
                    Return "ArrayFloat"
                Case Else
                    Return "Signed"
            End Select
        End Function


        ''' <summary>
        ''' Writes the keys that IniToVar2 reads, under the same index suffix. Nothing is written
        ''' when mIsPlcINI is False, so reading back leaves such a variable unloaded.
        ''' </summary>
        Friend Sub WriteToIni(ByVal ini As INI, ByVal index As Integer)
            If Not mIsPlcINI Then
                Exit Sub
            End If
            ini.ScriviChiave(chPlcINI & index, IsPlcINI)
            ini.ScriviChiave(chTipoIndirizzo & index, TipoIndirizzo)
            ini.ScriviChiave(chNome & index, mNome)
            ini.ScriviChiave(chDesc & index, mDescrizione)
            ini.ScriviChiave(chDataType & index, mTipoDato)
            ' Uses the same module and project-type test as IniToVar2, so the extended keys are
            ' written only under the conditions in which they are read back.
            If Modulo Is Nothing OrElse Modulo.TWS.TipoProgetto = Config.TipiProgetto.ZNET Then
                ini.ScriviChiave(chIsOPC & index, mIsOPC)
                ini.ScriviChiave(chIsIsagraf & index, mIsIsaGraf)
                ini.ScriviChiave(chMovicon & index, mIsMovicon)
                ini.ScriviChiave(chOPCGroup & index, mGruppoOPC)
                ini.ScriviChiave(chNumElements & index, mElementiArray)
                ini.ScriviChiave(chNA & index, mNetworkAddress)
                ini.ScriviChiave(chInputIsagraf & index, IsInputIsaGraf)
                ini.ScriviChiave(chScaled & index, Scaled)
                ini.ScriviChiave(chISIng & index, ISIng.ToString)
                ini.ScriviChiave(chFSIng & index, FSIng.ToString)
                ini.ScriviChiave(chISTec & index, ISTec.ToString)
                ini.ScriviChiave(chFSTec & index, FSTec.ToString)
                ini.ScriviChiave(chRetain & index, mRetain)
                ini.ScriviChiave(chFlash & index, mFlash)
                ini.ScriviChiave(chPublic & index, IsPublic)
                ini.ScriviChiave(chUdM & index, mUdM)
            End If
        End Sub




#End Region

#Region "Variabili private"
        Private ReadOnly Property OffsetISaGRAF() As String

            Get
                ' Hex of the register number plus one, padded to four digits, with its two bytes
                ' swapped: number 10 gives "000B" and then "0B00".
                Dim t_str As String = Hex(Me.mNumRegistro + 1).PadLeft(4, "0")
                Return t_str.Substring(2, 2) & t_str.Substring(0, 2)
            End Get

        End Property

        Private ReadOnly Property offset() As String
            Get
                Dim str As String
                ' Coil and input types (digits below 2) use register number minus one. Other types
                ' double it for a byte offset, so type 4 with number 10 gives 18, hex "0012",
                ' returned byte-swapped as "1200".
                If mTipoRegistro < 2 Then
                    str = Hex(mNumRegistro - 1).PadLeft(4, "0")
                Else
                    str = Hex((mNumRegistro - 1) * 2).PadLeft(4, "0")
                End If
                Return str.Substring(2, 2) & str.Substring(0, 2)
            End Get
        End Property
#End Region
    End Class


End Namespace
