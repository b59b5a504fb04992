' Models a CODESYS-style module tree, where each _MODULE holds parameter strings, nested modules
' and _CHANNEL entries. ToString writes the tree as text blocks closed by _END_MODULE and
' _END_CHANNEL. FromString rebuilds the tree from a flat list of ID_Value entries, moving one
' index passed ByRef through every nested call. CalculateAddresses walks the tree depth first,
' carrying running input, output and diagnostic byte counters and a bit index, so the order of
' modules and channels decides every address. VariablesIO and Tags render IEC declarations and XML
' tags from the stored addresses, so they show the layout only after CalculateAddresses has run.
Imports ZNET.Variabili
Imports ZNET.Moduli

Namespace Codesys

''' <summary>
''' One node of the module tree; the Modules and Channels lists give it ownership of its children.
''' </summary>
Public Class _MODULE 'Modulo CODESYS
  ''' <summary>
  ''' Written after "_MODULE: " in ToString; FromString never sets it, so parsed modules keep this
  ''' default.
  ''' </summary>
  Private mType As String = "3S"
  Private m_SECTION_NAME As String
  Private m_INDEX_IN_PARENT As String
  Private m_MODULE_NAME As String
  ''' <summary>
  ''' Left at -1 unless set by a setter or by FromString.
  ''' </summary>
  Private m_NODE_ID As Integer = -1
  Private m_IECIN As Integer
  Private m_IECOUT As Integer
  Private m_IECDIAG As Integer
  Private m_DOWNLOAD As Integer = 1
  Private m_EXCLUDEFROMAUTOADR As Integer
  Private m_COMMENT As String = String.Empty
  ''' <summary>
  ''' Each entry is written as a numbered _PARAM line; a non-empty list also makes VariablesIO and
  ''' Tags emit output for this module.
  ''' </summary>
  Private mParameters As New List(Of String)
  Private mModules As New List(Of _MODULE)
  Private mChannels As New List(Of _CHANNEL)
  ''' <summary>
  ''' Read only by Tags for the scan rate; Nothing falls back to 1000.
  ''' </summary>
  Private mModulo As Moduli.Modulo = Nothing
  ''' <summary>
  ''' Raw text appended right after the header lines with no separator of its own, so it must carry
  ''' its own line breaks.
  ''' </summary>
  Private mCanConfig As String = String.Empty

  Property CanConfig As String 
    Get
      Return mCanConfig
    End Get
    Set(value As String)
      mCanConfig = value
    End Set
  End Property 
  
  ReadOnly Property Parameters As List(Of String)
    Get
      Return mParameters
    End Get
  End Property
  
  ReadOnly Property Modules As List(Of _MODULE)
    Get
      Return mModules
    End Get
  End Property
  
  ReadOnly Property Channels As List(Of _CHANNEL)
    Get
      Return mChannels
    End Get
  End Property

  Property _COMMENT As String
    Get
      Return m_COMMENT
    End Get
    Set(value As String)
      m_COMMENT = value
    End Set
  End Property
  
  Property _EXCLUDEFROMAUTOADR As Integer
    Get
      Return m_EXCLUDEFROMAUTOADR
    End Get
    Set(value As Integer)
      m_EXCLUDEFROMAUTOADR = value
    End Set
  End Property

  Property _DOWNLOAD As Integer
    Get
      Return m_DOWNLOAD
    End Get
    Set(value As Integer)
      m_DOWNLOAD = value
    End Set
  End Property

  Property _IECDIAG As Integer
    Get
      Return m_IECDIAG
    End Get
    Set(value As Integer)
      m_IECDIAG = value
    End Set
  End Property

  Property _IECOUT As Integer
    Get
      Return m_IECOUT
    End Get
    Set(value As Integer)
      m_IECOUT = value
    End Set
  End Property

  Property _IECIN As Integer
    Get
      Return m_IECIN
    End Get
    Set(value As Integer)
      m_IECIN = value
    End Set
  End Property

  Property _NODE_ID As Integer
    Get
      Return m_NODE_ID
    End Get
    Set(value As Integer)
      m_NODE_ID = value
    End Set
  End Property

  Property _MODULE_NAME As String
    Get
      Return m_MODULE_NAME
    End Get
    Set(value As String)
      m_MODULE_NAME = value
    End Set
  End Property

  Property _INDEX_IN_PARENT As String
    Get
      Return m_INDEX_IN_PARENT
    End Get
    Set(value As String)
      m_INDEX_IN_PARENT = value
    End Set
  End Property

  Property _SECTION_NAME As String
    Get
      Return m_SECTION_NAME
    End Get
    Set(value As String)
      m_SECTION_NAME = value
    End Set
  End Property

  Property [Type] As String
    Get
      Return mType
    End Get
    Set(value As String)
      mType = value
    End Set
  End Property

  Property Modulo As Moduli.Modulo
    Get
      Return mModulo
    End Get
    Set(value As Moduli.Modulo)
      mModulo = value
    End Set
  End Property

  ''' <summary>
  ''' The empty first element makes the block start with a line break. The %IB, %QB and %MB prefixes
  ''' are the three characters FromString strips with Substring(3).
  ''' </summary>
  Public Overrides Function ToString() As String
    Dim s As String() = {
    "",
    "_MODULE: '" & mType & "'",
    "_SECTION_NAME: '" & m_SECTION_NAME & "'",
    "_INDEX_IN_PARENT: '" & m_INDEX_IN_PARENT & "'",
    "_MODULE_NAME: '" & m_MODULE_NAME & "'",
    "_NODE_ID: " & m_NODE_ID.ToString(),
    "_IECIN: %IB" & m_IECIN.ToString(),
    "_IECOUT: %QB" & m_IECOUT.ToString(),
    "_IECDIAG: %MB" & m_IECDIAG.ToString(),
    "_DOWNLOAD: " & m_DOWNLOAD.ToString(),
    "_EXCLUDEFROMAUTOADR: " & m_EXCLUDEFROMAUTOADR.ToString(),
    "_COMMENT: '" & m_COMMENT & "'"
    }
    Dim r As String = String.Join(vbCrLf, s) & vbCrLf
    ' Inserted between the header and the parameter section, before any child blocks.
    r &= mCanConfig
    If mParameters.Count > 0 Then
      r &= vbCrLf
      r &= "_PARAMETER" & vbCrLf
      ' Parameters are numbered from 1, so a list of "a" and "b" gives "_PARAM 1: 0, 'a'" and
      ' "_PARAM 2: 0, 'b'".
      For i As Integer = 0 To mParameters.Count - 1
        r &= "_PARAM " & CStr(i + 1) & ": 0, '" & mParameters(i) & "'" & vbCrLf
      Next
      r &= "_END_PARAMETER" & vbCrLf
    End If

    ' Child modules are written before channels, and both come before this module's _END_MODULE,
    ' so the nesting can be read back.
    For Each m As _MODULE In mModules
      r &= m.ToString()
    Next m

    For Each ch As _CHANNEL In mChannels
      r &= ch.ToString()
    Next ch
    
    r &= "_END_MODULE" & vbCrLf
    Return r
  End Function

  ''' <summary>
  ''' Returns Nothing, leaving i unchanged, when r(i) is not a _MODULE entry. On success i is left
  ''' on the matching _END_MODULE entry, so the caller's own increment steps past it. The list must
  ''' contain that end marker, because the loop has no other exit.
  ''' </summary>
  Friend Shared Function FromString(ByVal r As List(Of ID_Value), ByRef i As Integer) As _MODULE
    If r(i).ID = "_MODULE" Then
      Dim m As New _MODULE()
      With m
        i += 1
        Do
          Select Case r(i).ID
            Case "_SECTION_NAME"
              ._SECTION_NAME = r(i).Value
            Case "_INDEX_IN_PARENT"
              ._INDEX_IN_PARENT = r(i).Value
            Case "_MODULE_NAME"
              ._MODULE_NAME = r(i).Value
            Case "_NODE_ID"
              ' Integer.Parse throws on a value that is not a whole number, which aborts the whole
              ' parse.
              ._NODE_ID = Integer.Parse(r(i).Value)
            Case "_IECIN"
              ' Drops the first three characters, such as "%IB" from ToString, so "%IB12" gives
              ' 12.
              ._IECIN = Integer.Parse(r(i).Value.Substring(3))
            Case "_IECOUT"
              ._IECOUT = Integer.Parse(r(i).Value.Substring(3))
            Case "_IECDIAG"
              ._IECDIAG = Integer.Parse(r(i).Value.Substring(3))
            Case "_DOWNLOAD"
              ._DOWNLOAD = Integer.Parse(r(i).Value)
            Case "_EXCLUDEFROMAUTOADR"
              ._EXCLUDEFROMAUTOADR = Integer.Parse(r(i).Value)
            Case "_COMMENT"
              ._COMMENT = r(i).Value
            Case "_MODULE"
              ' The recursive call consumes the whole nested block and returns with i on that
              ' block's _END_MODULE. The increment at the bottom of this loop then moves past it,
              ' so the nested end marker never ends this loop.
              Dim mm As _MODULE = _MODULE.FromString(r, i)
              If mm IsNot Nothing Then
                m.Modules.Add(mm)
              End If
            Case "_PARAMETER"
              i += 1
              Do
                ' Entries whose ID does not start with "_PARAM " are skipped. Substring(4) drops
                ' the first four characters of the value. The loop stops with i on _END_PARAMETER,
                ' which the outer increment then skips.
                If r(i).ID.StartsWith("_PARAM ") Then
                  m.Parameters.Add(r(i).Value.Substring(4))
                End If
                i += 1
              Loop Until r(i).ID = "_END_PARAMETER"
            Case "_CHANNEL"
              Dim c As _CHANNEL = _CHANNEL.FromString(r, i)
              If c IsNot Nothing Then
                m.Channels.Add(c)
              End If
          End Select
          ' IDs not matched above are passed over one entry at a time.
          i += 1
        Loop Until r(i).ID = "_END_MODULE"
      End With
      Return m
    End If
    Return Nothing
  End Function
  
  ''' <summary>
  ''' Child modules and channels are copied through their own Clone calls. Modulo is assigned as it
  ''' stands.
  ''' </summary>
  Public Function Clone() As _MODULE
    Dim c As New _MODULE()
    With c
      ._COMMENT = _COMMENT
      ._EXCLUDEFROMAUTOADR = _EXCLUDEFROMAUTOADR
      ._DOWNLOAD = _DOWNLOAD
      ._IECDIAG = _IECDIAG
      ._IECIN = _IECIN
      ._IECOUT = _IECOUT
      ._NODE_ID = _NODE_ID
      ._MODULE_NAME = _MODULE_NAME
      ._SECTION_NAME = _SECTION_NAME
      ._INDEX_IN_PARENT = _INDEX_IN_PARENT
      .Type = [Type]
      .CanConfig = CanConfig
      .Modulo = Modulo
      For Each p As String In mParameters
        .Parameters.Add(p)
      Next p
      For Each ch As _CHANNEL In mChannels
        .Channels.Add(ch.Clone())
      Next ch
      For Each m As _MODULE In mModules
        .Modules.Add(m.Clone())
      Next m
    End With
    Return c
  End Function

  ''' <summary>
  ''' Stores the current counters as this module's start addresses, then reserves 4 diagnostic bytes
  ''' for the module itself. Example: with byteDiag 0 and two channels, IECDIAG is 0 and byteDiag
  ''' ends at 8; with no channels it ends at 4.
  ''' </summary>
  Sub CalculateAddresses(ByRef byteIn As Integer, ByRef byteOut As Integer, ByRef byteDiag As Integer, ByRef bitIndex As Integer)
    m_IECIN = byteIn
    m_IECOUT = byteOut
    m_IECDIAG = byteDiag
    byteDiag += 4
    ' Reset before the children and again before the channels, so the channels start a new bit
    ' group after any nested modules.
    bitIndex = 0
    For Each m As _MODULE In mModules
      m.CalculateAddresses(byteIn, byteOut, byteDiag, bitIndex)
    Next m
    bitIndex = 0
    For Each ch As _CHANNEL In mChannels
      ch.CalculateAddresses(byteIn, byteOut, byteDiag, bitIndex)
    Next ch
    
    If mChannels.Count > 0 Then
      byteDiag += 4 'solo se ci sono canali
    End If
  End Sub

  ''' <summary>
  ''' Emits a commented header and a BYTE named after the module at %MB IECDIAG only when the module
  ''' has parameters. It then appends the declarations of child modules and channels. Every module,
  ''' nested ones included, adds one blank line.
  ''' </summary>
  ReadOnly Property VariablesIO As String
    Get
      Dim r As String = String.Empty
      If mParameters.Count > 0 Then
        r &= "(******************************************************)" & vbCrLf
        r &= "(* " & m_MODULE_NAME.PadRight(50) & " *)" & vbCrLf
        r &= "(******************************************************)" & vbCrLf
        r &= vbTab & m_MODULE_NAME.PadRight(20) & " AT %MB" & m_IECDIAG.ToString().PadRight(11) & ": BYTE;" & vbCrLf
      End If
      For Each m As _MODULE In mModules
        r &= m.VariablesIO
      Next m
      
      For Each ch As _CHANNEL In mChannels
        r &= ch.VariablesIO
      Next ch
      r &= vbCrLf
      Return r
    End Get
  End Property

  ''' <summary>
  ''' Builds one XML tag per module that has parameters. The comment becomes resourceLocator. The
  ''' fragments are concatenated without a root element. Only child modules are visited, so channels
  ''' add nothing here.
  ''' </summary>
  ReadOnly Property Tags As String
    Get
      Dim r As String = String.Empty

      If Me.mParameters.Count > 0 Then
        Dim scanRate As Integer = 1000
        If Me.mModulo IsNot Nothing Then
          scanRate = Me.mModulo.ScanRate
        End If
        Dim tag As New XElement(XName.Get("tag"))
        tag.Add(New XElement(XName.Get("name"), Me._MODULE_NAME))
        tag.Add(New XElement(XName.Get("resourceLocator"), Me._COMMENT))
        tag.Add(New XElement(XName.Get("refreshTime"), scanRate))
        tag.Add(New XElement(XName.Get("active"), "true"))
        r &= tag.ToString()
      End If

      For Each m As _MODULE In mModules
        r &= m.Tags
      Next m

      Return r
    End Get
  End Property

End Class

''' <summary>
''' One I/O point of a module. Its address and bit are filled by CalculateAddresses or parsed from
''' an _IECADR line.
''' </summary>
Public Class _CHANNEL
  Private m_SECTION_NAME As String
  Private m_INDEX_IN_PARENT As String
  Private m_SYMBOLIC_NAME As String = String.Empty
  Private m_COMMENT As String = String.Empty
  Private m_CHANNEL_MODE As CHANNEL_MODE
  Private m_CHANNEL_TYPE As CHANNEL_TYPE
  Private m_ADDRESS As Integer = -1
  ''' <summary>
  ''' Stays -1 for D and W channels parsed by FromString; ToString prints it only for X channels.
  ''' </summary>
  Private m_BIT As Integer = -1
  Private mVariable As Variabili.Variable
  ''' <summary>
  ''' Extra named bits laid over this channel; VariablesIO declares each one as a BOOL.
  ''' </summary>
  Private mBits As New VariablesBit

  Public Property BIT As Integer
    Get
      Return m_BIT
    End Get
    Set(ByVal value As Integer)
      m_BIT = value
    End Set
  End Property

  Public Property ADDRESS As Integer
    Get
      Return m_ADDRESS
    End Get
    Set(ByVal value As Integer)
      m_ADDRESS = value
    End Set
  End Property

  Public Property CHANNEL_TYPE As CHANNEL_TYPE
    Get
      Return m_CHANNEL_TYPE
    End Get
    Set(ByVal value As CHANNEL_TYPE)
      m_CHANNEL_TYPE = value
    End Set
  End Property

  Public Property _CHANNEL_MODE As CHANNEL_MODE
    Get
      Return m_CHANNEL_MODE
    End Get
    Set(ByVal value As CHANNEL_MODE)
      m_CHANNEL_MODE = value
    End Set
  End Property

  Public Property _COMMENT As String
    Get
      Return m_COMMENT
    End Get
    Set(ByVal value As String)
      m_COMMENT = value
    End Set
  End Property

  Public Property _SYMBOLIC_NAME As String
    Get
      Return m_SYMBOLIC_NAME
    End Get
    Set(ByVal value As String)
      m_SYMBOLIC_NAME = value
    End Set
  End Property

  Public Property _INDEX_IN_PARENT As String
    Get
      Return m_INDEX_IN_PARENT
    End Get
    Set(ByVal value As String)
      m_INDEX_IN_PARENT = value
    End Set
  End Property

  Public Property _SECTION_NAME As String
    Get
      Return m_SECTION_NAME
    End Get
    Set(ByVal value As String)
      m_SECTION_NAME = value
    End Set
  End Property
  Public Property Variable As Variabili.Variable
    Get
      Return mVariable
    End Get
    Set(ByVal value As Variabili.Variable)
      mVariable = value
    End Set
  End Property

  ReadOnly Property Bits As VariablesBit
    Get
      Return mBits
    End Get
  End Property

  ''' <summary>
  ''' s(7) is the _IECADR line. Example: mode I, type X, address 4 and bit 1 give "_IECADR: %IX4.1";
  ''' a D channel at address 2 gives "%ID2".
  ''' </summary>
  Public Overrides Function ToString() As String
    Dim s As String() = {
    "",
    "_CHANNEL",
    "_SECTION_NAME: '" & m_SECTION_NAME & "'",
    "_INDEX_IN_PARENT: '" & m_INDEX_IN_PARENT & "'",
    "_SYMBOLIC_NAME: '" & m_SYMBOLIC_NAME & "'",
    "_COMMENT: '" & m_COMMENT & "'",
    "_CHANNEL_MODE: '" & m_CHANNEL_MODE.ToString() & "'",
    "_IECADR: %" & m_CHANNEL_MODE.ToString() & m_CHANNEL_TYPE.ToString(),
    "_END_CHANNEL"
    }
    If m_CHANNEL_TYPE = Codesys.CHANNEL_TYPE.X Then
      s(7) &= m_ADDRESS.ToString() & "." & m_BIT.ToString()
    Else
      s(7) &= m_ADDRESS.ToString()
    End If
    Return String.Join(vbCrLf, s) & vbCrLf
  End Function

  ''' <summary>
  ''' Same index contract as _MODULE.FromString: on success i is left on _END_CHANNEL, and otherwise
  ''' Nothing is returned with i unchanged.
  ''' </summary>
  Friend Shared Function FromString(ByVal r As List(Of ID_Value), ByRef i As Integer) As _CHANNEL
    If r(i).ID = "_CHANNEL" Then
      Dim c As New _CHANNEL
      With c
        i += 1
        Do
          Select Case r(i).ID
            Case "_SECTION_NAME"
              ._SECTION_NAME = r(i).Value
            Case "_INDEX_IN_PARENT"
              ._INDEX_IN_PARENT = r(i).Value
            Case "_SYMBOLIC_NAME"
              ._SYMBOLIC_NAME = r(i).Value
            Case "_COMMENT"
              ._COMMENT = r(i).Value
            Case "_CHANNEL_MODE"
              ' Any mode value other than "Q" is read as I.
              If r(i).Value = "Q" Then
                ._CHANNEL_MODE = CHANNEL_MODE.Q
              Else
                ._CHANNEL_MODE = CHANNEL_MODE.I
              End If
            Case "_IECADR"
              ' The third character of a value such as "%IX4.1" is the type letter, and
              ' Substring(3) is the number after it. Any letter other than D or W is taken as X,
              ' which needs a "address.bit" form; without a dot, pos(1) throws.
              If r(i).Value.Substring(2, 1) = "D" Then
                .m_CHANNEL_TYPE = Codesys.CHANNEL_TYPE.D
                .m_BIT = -1
                .m_ADDRESS = Integer.Parse(r(i).Value.Substring(3))
              ElseIf r(i).Value.Substring(2, 1) = "W" Then
                .m_CHANNEL_TYPE = Codesys.CHANNEL_TYPE.W
                .m_BIT = -1
                .m_ADDRESS = Integer.Parse(r(i).Value.Substring(3))
              Else
                .m_CHANNEL_TYPE = Codesys.CHANNEL_TYPE.X
                Dim v As String = r(i).Value.Substring(3)
                Dim pos As String() = v.Split("."c)
                .m_ADDRESS = Integer.Parse(pos(0))
                .m_BIT = Integer.Parse(pos(1))
              End If
          End Select
          i += 1
        Loop Until r(i).ID = "_END_CHANNEL"
      End With
      Return c
    End If
    Return Nothing
  End Function

  Public Function Clone() As _CHANNEL
    Dim c As New _CHANNEL
    With c
      .BIT = BIT
      .ADDRESS = ADDRESS
      .CHANNEL_TYPE = CHANNEL_TYPE
      ._CHANNEL_MODE = _CHANNEL_MODE
      ._COMMENT = _COMMENT
      ._SYMBOLIC_NAME = _SYMBOLIC_NAME
      ._SECTION_NAME = _SECTION_NAME
      ._INDEX_IN_PARENT = _INDEX_IN_PARENT
      .Variable = Variable
      ' The new Bits collection is filled with the same elements as this one.
      .Bits.AddRange(mBits)
    End With
    Return c
  End Function
  
  ''' <summary>
  ''' D channels get counter \ 4 and advance their counter by 4. Every other type is treated as a
  ''' bit. A bit channel gets counter \ 2 and the next bit number. If a group is already open, it
  ''' first steps the counter back 4 so it reuses the same address.
  ''' </summary>
  Sub CalculateAddresses(ByRef byteIn As Integer, ByRef byteOut As Integer, ByRef byteDiag As Integer, ByRef bitIndex As Integer)
    If m_CHANNEL_TYPE = Codesys.CHANNEL_TYPE.D Then
      If m_CHANNEL_MODE = CHANNEL_MODE.I Then
        m_ADDRESS = byteIn \ 4
        byteIn += 4
      Else
        m_ADDRESS = byteOut \ 4
        byteOut += 4
      End If
      ' A D channel closes any open bit group.
      bitIndex = 0
    Else
      If m_CHANNEL_MODE = CHANNEL_MODE.I Then
        ' Trace with byteIn 8: the first bit gets address 4, bit 0, and byteIn becomes 12. The
        ' next bit steps back to 8, gets address 4, bit 1, and leaves byteIn at 12 again.
        If bitIndex > 0 Then
          byteIn -= 4 'riprende il byte corrente
        End If
        m_ADDRESS = byteIn \ 2
        m_BIT = bitIndex
        bitIndex += 1
        byteIn += 4
      Else
        If bitIndex > 0 Then
          byteOut -= 4
        End If
        m_ADDRESS = byteOut \ 2
        m_BIT = bitIndex
        bitIndex += 1
        byteOut += 4
      End If
    End If
  End Sub

  ''' <summary>
  ''' Outputs nothing for channels with an empty comment. Otherwise the comment becomes the variable
  ''' name, and Variable must be set, because its type and description are read here.
  ''' </summary>
  Public ReadOnly Property VariablesIO As String
    Get
      Dim r As String = String.Empty
      If Not String.IsNullOrEmpty(m_COMMENT) Then
        r = vbTab & m_COMMENT.PadRight(20) & " AT %" & m_CHANNEL_MODE.ToString() & m_CHANNEL_TYPE.ToString()
        Select Case m_CHANNEL_TYPE
          Case Codesys.CHANNEL_TYPE.X
            r &= (m_ADDRESS.ToString() & "." & m_BIT.ToString()).PadRight(10) & " : BOOL;".PadRight(9)
          Case Codesys.CHANNEL_TYPE.W
            If mVariable.TipoDato = TipiDatoVar.INT Then
              r &= m_ADDRESS.ToString().PadRight(10) & " : INT;".PadRight(6)
            Else
              r &= m_ADDRESS.ToString().PadRight(10) & " : UINT;".PadRight(6)
            End If
          Case Codesys.CHANNEL_TYPE.D
            ' A D channel whose TipoDato is none of these five gets no address or type text.
            Select Case mVariable.TipoDato
              Case TipiDatoVar.INT
                r &= m_ADDRESS.ToString().PadRight(10) & " : INT;".PadRight(9)
              Case TipiDatoVar.UINT
                r &= m_ADDRESS.ToString().PadRight(10) & " : UINT;".PadRight(9)
              Case TipiDatoVar.DINT
                r &= m_ADDRESS.ToString().PadRight(10) & " : DINT;".PadRight(9)
              Case TipiDatoVar.UDINT
                r &= m_ADDRESS.ToString().PadRight(10) & " : UDINT;".PadRight(9)
              Case TipiDatoVar.REAL
                r &= m_ADDRESS.ToString().PadRight(10) & " : REAL;".PadRight(9)
            End Select
        End Select
        r &= "(* " & mVariable.DescriptionPadded & " *)" & vbCrLf
        Dim b As Variabili.VariableBit
        For Each b In mBits
          ' Bit overlays are addressed at twice the channel address, so a channel at address 3
          ' declares its bits at X6.n.
          r &= vbTab & b.Nome.PadRight(20) & " AT %" & m_CHANNEL_MODE.ToString() & "X" & (m_ADDRESS * 2).ToString() & "." & b.Bit.ToString().PadRight(8) & " : BOOL;".PadRight(9)
          r &= "(* " & b.DescriptionPadded & " *)" & vbCrLf
        Next b
      End If
      Return r
    End Get
  End Property
End Class
End Namespace
