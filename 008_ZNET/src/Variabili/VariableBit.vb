' Models one boolean bit that points at a Variable of a module, found as entry NumVar of
' Modulo.Variables. Setting Nome or Enabled runs checkVar, which gives that Variable a unique
' generated name when it has none. The bit is saved to and loaded from INI keys that carry the
' bit's index as a suffix. It is also exported as a Straton "var" element and as a fieldbus entry
' at a running byte offset. Modulo, Nome and Descrizione are marked XmlIgnore, so Modulo must be
' assigned again after XML deserialization.
Imports Landador.Configurazione
Imports System.Xml.Serialization
Imports System.Runtime.InteropServices
Imports ZNET.Variabili
Imports Landador.Extensions

Namespace Variabili
<Serializable()> _
Partial Public Class VariableBit

#Region "Membri"
    ''' <summary>
    ''' Key prefixes for the INI. Each key gets the bit's index appended; for example, bit 3 is
    ''' stored under "Enabled3", "Name3" and so on.
    ''' </summary>
    Private Const chEnabled As String = "Enabled"
    Private Const chNome As String = "Name"
    Private Const chDesc As String = "Desc"
    Private Const chIsOPC As String = "IsOPC"
    Private Const chOffset As String = "Offset"

    ''' <summary>
    ''' Together with mNumVar this locates the backing Variable: mModulo.Variables.Item(mNumVar).
    ''' Without a module, the address, ID and Variabile properties return empty or Nothing.
    ''' </summary>
    Private mModulo As Moduli.Modulo
    Private mNumVar As Integer
    Private mEnabled As Boolean
    Private mID As String

#End Region
#Region "Proprietà"
    Public Sub New()
        mNome = String.Empty
        mDescrizione = String.Empty
    End Sub
    Private mNome As String
    Private mDescrizione As String
    Private mBit As Integer
    Private mIsOPC As Boolean
    Private mOffset As Integer

    Property Offset() As Integer
        Get
            Return mOffset
        End Get
        Set(ByVal value As Integer)
            mOffset = value
        End Set
    End Property

    ''' <summary>
    ''' Maps a 1-based bit offset to "byte.bit". For example, Offset 10 gives o=9, byte 1, bit 1, so
    ''' "1.1"; Offset 8 gives "0.7". Zero or negative offsets give "0.0".
    ''' </summary>
    ReadOnly Property BoolAddressByte() As String
        Get
            If mOffset > 0 Then
                ' calcolo BYTE e BIT

                Dim o As Integer = mOffset - 1
                Dim b As Integer = o \ 8
                Dim r As Integer = o Mod 8

                Return b.ToString & "." & r.ToString
            Else
                ' offset 0, non ancora assegnato 
                Return "0.0"
            End If
        End Get
    End Property


    Property IsOPC() As Boolean
        Get
            Return mIsOPC
        End Get
        Set(ByVal value As Boolean)
            ' Turning OPC on also enables the bit, while turning it off leaves Enabled as it was.
            ' mEnabled is set directly, so checkVar does not run here.
            If value Then
                mEnabled = True
            End If
            mIsOPC = value
        End Set
    End Property


    ReadOnly Property Indirizzo() As String
        Get
            If mModulo Is Nothing Then
                Return String.Empty
            Else
                ' NumVar must index an existing entry, because the Variables integer indexer
                ' returns Nothing for an index out of range.
                Return mModulo.Variables.Item(mNumVar).Indirizzo
            End If
        End Get
    End Property

    ReadOnly Property VariabileID() As String
        Get
            If mModulo Is Nothing Then
                Return String.Empty
            Else
                Return mModulo.Variables.Item(mNumVar).ID
            End If
        End Get
    End Property

    ReadOnly Property Variabile() As Variable
        Get
            If mModulo Is Nothing Then
                Return Nothing
            Else
                Return mModulo.Variables.Item(mNumVar)
            End If
        End Get
    End Property

    Public Property NumVar() As Integer
        Get
            Return mNumVar
        End Get
        Set(ByVal value As Integer)
            mNumVar = value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Modulo() As Moduli.Modulo
        Get
            Return mModulo
        End Get
        Set(ByVal value As Moduli.Modulo)
            mModulo = value
        End Set
    End Property

    Public Property Bit() As Integer
        Get
            Return mBit
        End Get
        Set(ByVal value As Integer)
            mBit = value
        End Set
    End Property

    ''' <summary>
    ''' The setter calls checkVar, so assigning a name to an enabled bit attached to a module can
    ''' rename the backing Variable.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Nome() As String
        Get
            Return mNome
        End Get
        Set(ByVal value As String)
            mNome = value
            checkVar()
        End Set
    End Property

    'ID serve solo per il Template
    Public Property ID() As String
        Get
            Return mID
        End Get
        Set(ByVal value As String)
            mID = value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Descrizione() As String
        Get
            Return mDescrizione
        End Get
        Set(ByVal value As String)
            'Lunghezza massima descrizione
            Dim MaxCharDesc As Integer = 50
            ' Descriptions are cut to 50 characters, and value must not be Nothing.
            ' DescriptionPadded relies on this.
            If value.Length > MaxCharDesc Then
                mDescrizione = value.Substring(0, MaxCharDesc)
            Else
                mDescrizione = value
            End If
        End Set
    End Property

    Public Property Enabled() As Boolean
        Get
            Return mEnabled
        End Get
        Set(ByVal value As Boolean)
            mEnabled = value
            checkVar()
        End Set
    End Property

#End Region 'Proprietà

#Region "Funzioni"
    ''' <summary>
    ''' Acts only when the bit is enabled, named and attached to a module, and only if the backing
    ''' Variable has an empty name. The name is built as "M" plus the module address, "V" plus the
    ''' variable address, and "_I" for inputs or "_O" otherwise. A counter suffix is added until the
    ''' TWS lookup finds no match. For example, module 3 and input variable 12 give "M3V12_I", then
    ''' "M3V12_I_1" if that name is taken.
    ''' </summary>
    Private Sub checkVar()
        If mEnabled AndAlso mNome <> String.Empty AndAlso mModulo IsNot Nothing Then
            Dim v As Variabili.Variable = Variabile
            If v.Nome = String.Empty Then
                'alloca indirizzo sulla base del bit
                Dim suffix As String
                If v.TipoIO = TypeIO.In Then
                    suffix = "_I"
                Else
                    suffix = "_O"
                End If
                Dim nome As String = "M" & mModulo.Indirizzo & "V" & v.Indirizzo & suffix
                Dim conta As Integer = 0 'se esiste lo incremento fino a trovarne uno LIBERO
                Do While mModulo.TWS.GetVariabileFromName(nome) IsNot Nothing
                    conta += 1
                    nome = "M" & mModulo.Indirizzo & "V" & v.Indirizzo & suffix & "_" & conta
                Loop
                v.Nome = nome
            End If
            v = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Requires both Enabled and a non-blank Nome. Description and module are not checked.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean
        Get
            Return Enabled AndAlso Nome.IsNotEmptyOrWhiteSpace
        End Get
    End Property

    ''' <summary>
    ''' Metodo legato al Template dove passo solo le informazioni che interessano
    ''' </summary>
    Public Sub CopiaTo(ByVal v As VariableBit)
        ' Passes on only the enabled state, plus a name when needed. The name is set before
        ' Enabled so that the Enabled setter's checkVar on the target already sees it. Naming goes
        ' through v.Modulo, so the target needs a module whenever this bit is enabled and the
        ' target is unnamed.
        If v Is Nothing Then Exit Sub
        If mEnabled AndAlso String.IsNullOrEmpty(v.Nome) Then v.Nome = v.Modulo.GetVariableName(v.ID)
        v.Enabled = Enabled
    End Sub


    ''' <summary>
    ''' Fields are set directly, so checkVar and the 50-character cut do not run. Desc, IsOPC and
    ''' Offset are read only for bits that are enabled or named.
    ''' </summary>
    Public Sub IniToVar(ByVal ini As INI, ByVal index As Integer)
        ' Missing keys default to False, empty and 0. When the bit is neither enabled nor named,
        ' Descrizione, IsOPC and Offset keep whatever values they held before.
        mEnabled = ini.LeggiChiave(chEnabled & index, False)
        mNome = ini.LeggiChiave(chNome & index, String.Empty)
        If mEnabled OrElse Not String.IsNullOrEmpty(mNome) Then
            mDescrizione = ini.LeggiChiave(chDesc & index, String.Empty)
            mIsOPC = ini.LeggiChiave(chIsOPC & index, False)
            mOffset = ini.LeggiChiave(chOffset & index, 0)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same condition as IniToVar, so disabled, unnamed bits leave no keys, and reading
    ''' them back yields the defaults.
    ''' </summary>
    Friend Sub WriteToIni(ByVal ini As INI, ByVal index As Integer)
        ' prima verifico se serve veramente..

        If mEnabled OrElse Not String.IsNullOrEmpty(mNome) Then
            ini.ScriviChiave(chEnabled & index, mEnabled)
            ini.ScriviChiave(chNome & index, mNome)
            ini.ScriviChiave(chDesc & index, mDescrizione)
            ini.ScriviChiave(chIsOPC & index, mIsOPC)
            ini.ScriviChiave(chOffset & index, mOffset)
        End If
    End Sub

    ''' <summary>
    ''' Produces &lt;var name=Nome type="BOOL"&gt;&lt;varinfo type="desc" data=.../&gt;&lt;/var&gt;.
    ''' The data attribute is "_ZNET_" alone, or the description followed by " - _ZNET_".
    ''' </summary>
    Public Function GetStratonElement(ByVal doc As Xml.XmlDocument) As Xml.XmlElement
        Dim el As Xml.XmlElement = doc.CreateElement("var")

        Dim att As Xml.XmlAttribute = doc.CreateAttribute("name")
        att.Value = Nome
        el.Attributes.Append(att)
        att = doc.CreateAttribute("type")
        att.Value = "BOOL"
        el.Attributes.Append(att)
        Dim descEl As Xml.XmlElement = doc.CreateElement("varinfo")
        att = doc.CreateAttribute("type")
        att.Value = "desc"
        descEl.Attributes.Append(att)
        att = doc.CreateAttribute("data")
        If String.IsNullOrEmpty(mDescrizione) Then
            att.Value = "_ZNET_"
        Else
            att.Value = Descrizione & " - _ZNET_"
        End If
        descEl.Attributes.Append(att)
        el.AppendChild(descEl)
        Return el
    End Function

    ''' <summary>
    ''' Each bit takes 2 bytes. The offset is ByRef and advanced by 2, so consecutive calls on one
    ''' counter get 0, 2, 4 and so on. The same values go both into the XML element and into
    ''' shmCSVDictionary under the bit's name; Dictionary.Add throws if two bits share a name.
    ''' </summary>
    Public Function GetFieldbusVar(ByVal doc As Xml.XmlDocument, ByRef offset As Integer, ByVal shmCSVDictionary As Dictionary(Of String, ShmCSV)) As Xml.XmlElement
        Dim el As Xml.XmlElement = doc.CreateElement("fieldbusvar")

        Dim att As Xml.XmlAttribute = doc.CreateAttribute("NAME")
        att.Value = Nome
        el.Attributes.Append(att)

        att = doc.CreateAttribute("OFFSET")
        att.Value = offset.ToString()
        el.Attributes.Append(att)

        att = doc.CreateAttribute("SIZE")
        att.Value = 2.ToString()
        el.Attributes.Append(att)

        att = doc.CreateAttribute("FORMAT")
        att.Value = "0"
        el.Attributes.Append(att)

        att = doc.CreateAttribute("MODE")
        att.Value = "2"
        el.Attributes.Append(att)

        Dim newFieldbusVar As New ShmCSV With {.NAME = mNome, .OFFSET = offset.ToString(), .SIZE = "2", .FORMAT = "0", .MODE = "2"}
        shmCSVDictionary.Add(mNome, newFieldbusVar)

        offset += 2

        Return el
    End Function

    ''' <summary>
    ''' An unnamed bit describes itself by module, variable and bit number. This path needs Modulo
    ''' set and a backing Variable.
    ''' </summary>
    Public Overrides Function ToString() As String
        If String.IsNullOrEmpty(mNome) Then
            Return mModulo.ToString() & " - Address: " & Variabile.ToString() & " - Bit: " & mBit
        Else
            Return mNome
        End If
    End Function

    ''' <summary>
    ''' Pads the description to 40 columns for aligned output. An empty description gives 40 spaces,
    ''' and a longer one (up to 50 characters after the setter) is returned unpadded.
    ''' </summary>
    Public ReadOnly Property DescriptionPadded() As String
        Get
            Dim padLength As Integer = 40
            Dim newDesc = New String(" "c, padLength)
            If Not (String.IsNullOrEmpty(Descrizione)) Then
                If Descrizione.Length < padLength Then
                    newDesc = Descrizione.PadRight(padLength)
                Else
                    newDesc = Descrizione
                End If
            End If

            Return newDesc
        End Get
    End Property

#End Region

End Class
End Namespace
