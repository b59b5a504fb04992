' Models one I/O channel of a Codesys module configuration and converts it to and from a text
' block that runs from a _CHANNEL line to an _END_CHANNEL line. FromString reads that block from a
' list of ID/value pairs, advancing an index it shares by reference with the parent module's
' parser. CalculateAddresses takes the channel's IEC address from running byte counters that the
' parent module passes to each of its channels in turn. VariablesIO turns a commented channel into
' a variable declaration line.
Namespace Codesys
    Public Class _CHANNEL

        Private m_SECTION_NAME As String
        Public Property _SECTION_NAME As String
            Get
                Return m_SECTION_NAME
            End Get
            Set(value As String)
                m_SECTION_NAME = value
            End Set
        End Property

        Private m_INDEX_IN_PARENT As String
        Public Property _INDEX_IN_PARENT As String
            Get
                Return m_INDEX_IN_PARENT
            End Get
            Set(value As String)
                m_INDEX_IN_PARENT = value
            End Set
        End Property

        Private m_SYMBOLIC_NAME As String = String.Empty
        Public Property _SYMBOLIC_NAME As String
            Get
                Return m_SYMBOLIC_NAME
            End Get
            Set(value As String)
                m_SYMBOLIC_NAME = value
            End Set
        End Property

        Private m_COMMENT As String = String.Empty
        Public Property _COMMENT As String
            Get
                Return m_COMMENT
            End Get
            Set(value As String)
                m_COMMENT = value
            End Set
        End Property

        Private m_CHANNEL_MODE As CHANNEL_MODE
        Public Property _CHANNEL_MODE As CHANNEL_MODE
            Get
                Return m_CHANNEL_MODE
            End Get
            Set(value As CHANNEL_MODE)
                m_CHANNEL_MODE = value
            End Set
        End Property

        Private m_CHANNEL_TYPE As CHANNEL_TYPE
        Public Property CHANNEL_TYPE As CHANNEL_TYPE
            Get
                Return m_CHANNEL_TYPE
            End Get
            Set(value As CHANNEL_TYPE)
                m_CHANNEL_TYPE = value
            End Set
        End Property

        ''' <summary>
        ''' Stays -1 until FromString or CalculateAddresses sets it.
        ''' </summary>
        Private m_ADDRESS As Integer = -1
        Public Property ADDRESS As Integer
            Get
                Return m_ADDRESS
            End Get
            Set(value As Integer)
                m_ADDRESS = value
            End Set
        End Property

        ''' <summary>
        ''' D channels keep -1 here, and FromString resets it to -1 for them.
        ''' </summary>
        Private m_BIT As Integer = -1
        Public Property BIT As Integer
            Get
                Return m_BIT
            End Get
            Set(value As Integer)
                m_BIT = value
            End Set
        End Property

        Public Sub New()

        End Sub
        ''' <summary>
        ''' Joins the lines with CR LF, starting with an empty line. The _IECADR entry sits at index
        ''' 7 and gets the address appended: mode Q, type D, address 18 gives %QD18, while mode I,
        ''' type X, address 4, bit 2 gives %IX4.2.
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim Retval As String

            Dim Stringhe() As String = {"", "_CHANNEL", _
                                            "_SECTION_NAME: '" & m_SECTION_NAME & "'", _
                                            "_INDEX_IN_PARENT: '" & m_INDEX_IN_PARENT & "'", _
                                            "_SYMBOLIC_NAME: '" & m_SYMBOLIC_NAME & "'", _
                                            "_COMMENT: '" & m_COMMENT & "'", _
                                            "_CHANNEL_MODE: '" & m_CHANNEL_MODE.ToString & "'", _
                                            "_IECADR: %" & m_CHANNEL_MODE.ToString & m_CHANNEL_TYPE.ToString, _
                                            "_END_CHANNEL"}
            If m_CHANNEL_TYPE = ZNET.Codesys.CHANNEL_TYPE.D Then
                Stringhe(7) += m_ADDRESS.ToString
            Else
                Stringhe(7) += m_ADDRESS.ToString & "." & m_BIT.ToString
            End If
            Retval = String.Join(vbCrLf, Stringhe) & vbCrLf
            Return Retval
        End Function
        ''' <summary>
        ''' Requires r(i) to be the _CHANNEL entry and returns Nothing otherwise, leaving i
        ''' unchanged. On success, i is left on _END_CHANNEL so the caller's own increment steps
        ''' past it. Unknown IDs are skipped, and running out of entries before the end marker
        ''' throws from the list indexer.
        ''' </summary>
        Friend Shared Function FromString(r As List(Of ID_Value), ByRef i As Integer) As _CHANNEL
            If r(i).ID = "_CHANNEL" Then
                Dim Retval As New _CHANNEL
                With Retval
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
                                ' Any value other than Q, empty included, becomes I.
                                If r(i).Value = "Q" Then
                                    ._CHANNEL_MODE = CHANNEL_MODE.Q
                                Else
                                    ._CHANNEL_MODE = CHANNEL_MODE.I
                                End If
                            Case "_IECADR"
                                'Codice output : %QD18
                                ' %IX12.1
                                If r(i).Value.Substring(2, 1) = "D" Then
                                    .m_CHANNEL_TYPE = ZNET.Codesys.CHANNEL_TYPE.D
                                    .m_BIT = -1
                                    .m_ADDRESS = Integer.Parse(r(i).Value.Substring(3))
                                Else
                                    .m_CHANNEL_TYPE = ZNET.Codesys.CHANNEL_TYPE.X
                                    Dim Splittato As String() = r(i).Value.Substring(3).Split("."c)
                                    .m_ADDRESS = Integer.Parse(Splittato(0))
                                    .m_BIT = Integer.Parse(Splittato(1))
                                End If
                        End Select

                        i += 1
                    Loop While r(i).ID <> "_END_CHANNEL"
                End With
                Return Retval
            Else
                Return Nothing
            End If
        End Function

        Public Function Clone() As _CHANNEL
            Dim Retval As New _CHANNEL
            With Retval
                .BIT = Me.BIT
                .ADDRESS = Me.ADDRESS
                .CHANNEL_TYPE = Me.CHANNEL_TYPE
                ._CHANNEL_MODE = Me._CHANNEL_MODE
                ._COMMENT = Me._COMMENT
                ._SYMBOLIC_NAME = Me._SYMBOLIC_NAME
                ._SECTION_NAME = Me._SECTION_NAME
                ._INDEX_IN_PARENT = Me._INDEX_IN_PARENT
            End With
            Return Retval
        End Function
        ''' <summary>
        ''' Assigns this channel's address from counters shared by reference with its sibling
        ''' channels. A D channel takes a 4-step slot at counter \ 4 and resets bitIndex.
        ''' Consecutive X channels share one slot at counter \ 2, with bit set to the running index.
        ''' For example, byteIn 8 and three X inputs give address 4 with bits 0, 1 and 2, leaving
        ''' byteIn at 12; a D input after them gets 12 \ 4 = 3 and leaves byteIn at 16.
        ''' </summary>
        Public Sub CalculateAddresses(ByRef byteIn As Integer, ByRef byteOut As Integer, ByRef byteDiag As Integer, ByRef bitIndex As Integer)
            'Analogico
            If m_CHANNEL_TYPE = ZNET.Codesys.CHANNEL_TYPE.D Then
                If m_CHANNEL_MODE = CHANNEL_MODE.I Then
                    m_ADDRESS = byteIn \ 4
                    byteIn += 4
                Else
                    m_ADDRESS = byteOut \ 4
                    byteOut += 4
                End If
                ' Makes the next X channel open a new slot instead of joining the previous bit
                ' run.
                bitIndex = 0
            Else
                If m_CHANNEL_MODE = CHANNEL_MODE.I Then
                    'Canale digitale - IN
                    If bitIndex > 0 Then
                        ' Takes back the previous bit's advance so every bit in the run maps to
                        ' the same address.
                        byteIn -= 4
                    End If
                    m_ADDRESS = byteIn \ 2
                    m_BIT = bitIndex
                    bitIndex = bitIndex + 1
                    byteIn += 4
                Else
                    'Canale digitale - OUT
                    If bitIndex > 0 Then
                        byteOut -= 4
                    End If
                    m_ADDRESS = byteOut \ 2
                    m_BIT = bitIndex
                    bitIndex = bitIndex + 1
                    byteOut += 4
                End If
            End If
        End Sub
        ''' <summary>
        ''' Returns an empty string for channels with no comment, so only commented channels are
        ''' declared. A D channel needs a non-null section name here: it is declared REAL when that
        ''' name starts with Real, and DINT otherwise. The comment is padded to 20 columns and the
        ''' address to 10.
        ''' </summary>
        Public ReadOnly Property VariablesIO() As String
            Get
                Dim Retval As String = String.Empty
                If Not String.IsNullOrEmpty(m_COMMENT) Then
                    Retval = m_COMMENT.PadRight(20) & " AT %" & m_CHANNEL_MODE.ToString & m_CHANNEL_TYPE.ToString
                    If m_CHANNEL_TYPE = ZNET.Codesys.CHANNEL_TYPE.D Then
                        If m_SECTION_NAME.StartsWith("Real") Then
                            Retval += m_ADDRESS.ToString.PadRight(10) & " : REAL;" & vbCrLf
                        Else
                            Retval += m_ADDRESS.ToString.PadRight(10) & " : DINT;" & vbCrLf
                        End If
                    Else
                        Retval += (m_ADDRESS.ToString & "." & m_BIT.ToString).PadRight(10) & " : BOOL;" & vbCrLf
                    End If
                End If
                Return Retval
            End Get
        End Property
    End Class
End Namespace
