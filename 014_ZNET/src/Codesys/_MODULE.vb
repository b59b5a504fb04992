' Models a Codesys module as a tree node holding parameter strings, child modules and channels.
' ToString writes the module block and recurses into children and channels, and FromString
' rebuilds the tree from ID/value pairs using one shared index. Clone copies the whole subtree.
' CalculateAddresses walks the tree depth-first, assigning IEC byte offsets from counters that
' every node and channel advances in turn. VariablesIO gathers commented headers and channel
' declarations into one text.
Namespace Codesys

    Public Class _MODULE

        ''' <summary>
        ''' Written after _MODULE: by ToString, but FromString never reads it, so parsed modules
        ''' keep 3S.
        ''' </summary>
        Private mType As String = "3S"
        Public Property Type As String
            Get
                Return mType
            End Get
            Set(value As String)
                mType = value
            End Set
        End Property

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

        Private m_MODULE_NAME As String
        Public Property _MODULE_NAME As String
            Get
                Return m_MODULE_NAME
            End Get
            Set(value As String)
                m_MODULE_NAME = value
            End Set
        End Property

        Private m_NODE_ID As Integer = -1
        Public Property _NODE_ID As Integer
            Get
                Return m_NODE_ID
            End Get
            Set(value As Integer)
                m_NODE_ID = value
            End Set
        End Property

        Private m_IECIN As Integer
        Public Property _IECIN As Integer
            Get
                Return m_IECIN
            End Get
            Set(value As Integer)
                m_IECIN = value
            End Set
        End Property

        Private m_IECOUT As Integer
        Public Property _IECOUT As Integer
            Get
                Return m_IECOUT
            End Get
            Set(value As Integer)
                m_IECOUT = value
            End Set
        End Property

        Private m_IECDIAG As Integer
        Public Property _IECDIAG As Integer
            Get
                Return m_IECDIAG
            End Get
            Set(value As Integer)
                m_IECDIAG = value
            End Set
        End Property

        Private m_DOWNLOAD As Integer = 1
        Public Property _DOWNLOAD As Integer
            Get
                Return m_DOWNLOAD
            End Get
            Set(value As Integer)
                m_DOWNLOAD = value
            End Set
        End Property

        Private m_EXCLUDEFROMAUTOADR As Integer
        Public Property _EXCLUDEFROMAUTOADR As Integer
            Get
                Return m_EXCLUDEFROMAUTOADR
            End Get
            Set(value As Integer)
                m_EXCLUDEFROMAUTOADR = value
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

        ''' <summary>
        ''' FromString fills this with each _PARAM value from its fifth character on; ToString
        ''' renumbers the entries from 1.
        ''' </summary>
        Private mParameters As New List(Of String)
        Public ReadOnly Property Parameters As List(Of String)
            Get
                Return mParameters
            End Get
        End Property

        Private mModules As New List(Of _MODULE)
        Public ReadOnly Property Modules As List(Of _MODULE)
            Get
                Return mModules
            End Get
        End Property

        Private mChannels As New List(Of _CHANNEL)
        Public ReadOnly Property Channels As List(Of _CHANNEL)
            Get
                Return mChannels
            End Get
        End Property

        ''' <summary>
        ''' Writes the header lines, then an optional _PARAMETER block, then each child module's and
        ''' each channel's blocks, then _END_MODULE, emitting the subtree depth-first. IEC offsets
        ''' get three-character prefixes, so _IECIN 16 is written as %IB16, which matches the
        ''' Substring(3) in FromString.
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim Stringhe = {"", "_MODULE: '" & mType & "'", _
                                "_SECTION_NAME: '" & m_SECTION_NAME & "'", _
                                "_INDEX_IN_PARENT: '" & m_INDEX_IN_PARENT & "'", _
                                "_MODULE_NAME: '" & m_MODULE_NAME & "'", _
                                "_NODE_ID: " & m_NODE_ID.ToString, _
                                "_IECIN: %IB" & m_IECIN.ToString, _
                                "_IECOUT: %QB" & m_IECOUT.ToString, _
                                "_IECDIAG: %MB" & m_IECDIAG.ToString, _
                                "_DOWNLOAD: " & m_DOWNLOAD.ToString, _
                                "_EXCLUDEFROMAUTOADR: " & m_EXCLUDEFROMAUTOADR.ToString, _
                                "_COMMENT: '" & m_COMMENT & "'"}
            Dim Retval As String = String.Join(vbCrLf, Stringhe) & vbCrLf

            'Parametri
            If mParameters.Count > 0 Then
                Retval += vbCrLf
                Retval += "_PARAMETER" & vbCrLf
                For I As Integer = 0 To mParameters.Count - 1
                    ' Because + binds tighter than &, I + 1 is summed before concatenation, so
                    ' index 0 is written as _PARAM 1.
                    Retval += "_PARAM " & I + 1 & ": 0, '" & mParameters(I) & "'" & vbCrLf
                Next
                Retval += "_END_PARAMETER" & vbCrLf
            End If

            'Moduli
            For Each M In mModules
                Retval += M.ToString
            Next

            'Canali
            For Each C In mChannels
                Retval += C.ToString
            Next

            Retval += "_END_MODULE" & vbCrLf
            Return Retval
        End Function

        ''' <summary>
        ''' Requires r(i) to be a _MODULE entry and returns Nothing otherwise. On success, i is left
        ''' on this module's _END_MODULE. Nested _MODULE and _CHANNEL entries go to their own
        ''' parsers with the same index, so when those return, i sits on the inner end marker and
        ''' the increment below moves past it; otherwise an inner _END_MODULE would end this loop
        ''' early.
        ''' </summary>
        Friend Shared Function FromString(r As List(Of ID_Value), ByRef i As Integer) As _MODULE
            If r(i).ID = "_MODULE" Then
                Dim Retval As New _MODULE
                With Retval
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
                                ._NODE_ID = Integer.Parse(r(i).Value)
                            Case "_IECIN"
                                ' Drops the three-character prefix such as %IB to keep only the
                                ' number.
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
                                Dim Modulo = _MODULE.FromString(r, i)
                                If Modulo IsNot Nothing Then
                                    .Modules.Add(Modulo)
                                End If
                            Case "_PARAMETER"
                                ' Steps off the _PARAMETER line and collects entries until
                                ' _END_PARAMETER; the outer increment then moves past that marker.
                                i += 1
                                Do
                                    If r(i).ID.StartsWith("_PARAM ") Then
                                        .Parameters.Add(r(i).Value.Substring(4))
                                    End If
                                    i += 1
                                Loop While r(i).ID <> "_END_PARAMETER"
                            Case "_CHANNEL"
                                Dim Canale = _CHANNEL.FromString(r, i)
                                If Canale IsNot Nothing Then
                                    .Channels.Add(Canale)
                                End If
                        End Select
                        i += 1
                    Loop While r(i).ID <> "_END_MODULE"
                End With
                Return Retval
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Makes a deep copy: parameters go into a new list, and each child module and channel is
        ''' cloned in turn. The copy can therefore be edited or re-addressed without touching the
        ''' original.
        ''' </summary>
        Public Function Clone() As _MODULE
            Dim Retval As New _MODULE
            With Retval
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
                .Type = Type

                For Each Par In mParameters
                    .Parameters.Add(Par)
                Next

                For Each Chn In mChannels
                    .Channels.Add(Chn.Clone)
                Next

                For Each Mdl In mModules
                    .Modules.Add(Mdl.Clone)
                Next
            End With
            Return Retval
        End Function

        ''' <summary>
        ''' Records the current counters as this module's in, out and diagnostic offsets, then
        ''' reserves 4 diagnostic bytes. Child modules come next, then this module's channels, and 4
        ''' more diagnostic bytes are reserved only if channels exist. bitIndex is reset before the
        ''' channels so they never continue a child's bit run. Starting from all zeros, one D input
        ''' and one D output channel give both channels address 0 and leave byteIn at 4, byteOut at
        ''' 4 and byteDiag at 8.
        ''' </summary>
        Public Sub CalculateAddresses(ByRef byteIn As Integer, ByRef byteOut As Integer, ByRef byteDiag As Integer, ByRef bitIndex As Integer)

            m_IECIN = byteIn
            m_IECOUT = byteOut
            m_IECDIAG = byteDiag
            byteDiag += 4
            bitIndex = 0
            For Each M In mModules
                M.CalculateAddresses(byteIn, byteOut, byteDiag, bitIndex)
            Next
            bitIndex = 0

            For Each C In mChannels
                C.CalculateAddresses(byteIn, byteOut, byteDiag, bitIndex)
            Next
            If mChannels.Count > 0 Then
                byteDiag += 4
            End If
        End Sub

        ''' <summary>
        ''' A module without children gets a one-line name header padded to 50. A module with
        ''' children gets a boxed header, showing its first parameter as the address, only when it
        ''' has parameters. The declarations of children and channels follow, ending with a blank
        ''' line.
        ''' </summary>
        Public ReadOnly Property VariablesIO() As String
            Get
                Dim Retval As String = String.Empty

                If Modules.Count = 0 Then
                    Retval = Retval & "(* " & Me.m_MODULE_NAME.PadRight(50) & " *)" & vbCrLf
                Else
                    If mParameters.Count > 0 Then
                        Retval += "(******************************************************)" & vbCrLf
                        Retval += "(* " & (Me.m_MODULE_NAME & " - Address: " & mParameters(0)).PadRight(50) & " *)" & vbCrLf
                        Retval += "(******************************************************)" & vbCrLf
                    End If

                End If

                For Each M In mModules
                    Retval += M.VariablesIO
                Next

                For Each C In mChannels
                    Retval += C.VariablesIO
                Next
                Retval += vbCrLf
                Return Retval
            End Get
        End Property
        '_CHANNEL_MODE : I,Q
        Public Sub New()

        End Sub
    End Class
End Namespace
