' Models a PLC configuration as a _GLOBAL settings block plus a list of _MODULE entries, and turns
' it into text. ToString writes the PLC_CONFIGURATION header, then the global block, then each
' module's own text in list order, then PLC_END. _GLOBAL.FromString reads the global block back
' from a list of ID_Value pairs. The address checks and the duplicate removal look only at the
' sub-modules of the first top-level module, and they treat each sub-module's Parameters(0) as its
' address. CalculateAddresses and VariablesIO pass their work to each module in list order.
Imports ZNET.Codesys

Namespace Codesys


    Public Class PLC_CONFIGURATION
        ''' <summary>
        ''' One border line of the comment box, ending in CRLF, matching the border lines written in
        ''' VariablesIO.
        ''' </summary>
        Friend Const CodesysComment As String = "(******************************************************)" & vbCrLf
        Private m_GLOBAL As _GLOBAL
        Private mModules As List(Of _MODULE)
        Public ReadOnly Property Modules As List(Of _MODULE)
            Get
                Return mModules
            End Get
        End Property
        Public ReadOnly Property _GLOBAL As _GLOBAL
            Get
                Return m_GLOBAL
            End Get
        End Property
        Public Sub New()
            Me.m_GLOBAL = New _GLOBAL
            Me.mModules = New List(Of _MODULE)
        End Sub
        ''' <summary>
        ''' The module text is appended with no separator, so each module's ToString must supply its
        ''' own trailing CRLF for PLC_END to start on a new line.
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim s As String = "PLC_CONFIGURATION" & vbCrLf
            s = s & Me.m_GLOBAL.ToString
            For Each m As _MODULE In Me.mModules
                s += m.ToString
            Next
            s += "PLC_END" & vbCrLf
            Return s
        End Function
        ''' <summary>
        ''' Compares every pair of sub-modules of the first module by Parameters(0) and stops at the
        ''' first match. For addresses [1,2,1], the pair at positions 0 and 2 matches, so the result
        ''' is True. An empty list, a single entry, or no modules at all gives False.
        ''' </summary>
        Public Function IsDuplicateAddress() As Boolean
            If Me.mModules.Count > 0 Then
                With Me.mModules(0)
                    If .Modules.Count > 0 Then
                        Dim i, j, x, y As Integer
                        For i = 0 To .Modules.Count - 2
                            x = .Modules(i).Parameters(0)
                            For j = i + 1 To .Modules.Count - 1
                                y = .Modules(j).Parameters(0)
                                If x = y Then
                                    Return True
                                End If
                            Next
                        Next
                    End If
                End With
            End If
            Return False
        End Function
        ''' <summary>
        ''' Keeps the first occurrence of each address and drops the later ones. For addresses
        ''' [5,7,5,5], i=3 and i=2 both match position 0, so daCanc becomes [3,2], and the result is
        ''' [5,7].
        ''' </summary>
        Public Sub DeleteDuplicateAddress()
            If Me.mModules.Count > 0 Then
                With Me.mModules(0)
                    If .Modules.Count > 0 Then
                        Dim i, j, x, y As Integer
                        Dim daCanc As New List(Of Integer)
                        ' Scanning i downward fills daCanc in descending order. Removing the
                        ' highest index first means the earlier RemoveAt calls never shift an
                        ' index still waiting in the list.
                        For i = .Modules.Count - 1 To 1 Step -1
                            x = .Modules(i).Parameters(0)
                            For j = 0 To i - 1
                                y = .Modules(j).Parameters(0)
                                If x = y Then
                                    daCanc.Add(i)
                                    Exit For
                                End If
                            Next
                        Next
                        For Each i In daCanc
                            .Modules.RemoveAt(i)
                        Next
                    End If
                End With
            End If
        End Sub
        ''' <summary>
        ''' Linear search over the first module's sub-modules. It returns True as soon as any
        ''' Parameters(0) equals indirizzo, and False when there are no modules.
        ''' </summary>
        Public Function IsIndirizzoPresente(ByVal indirizzo As Integer) As Boolean
            If Me.mModules.Count > 0 Then
                With Me.mModules(0)
                    If .Modules.Count > 0 Then
                        Dim i, x As Integer
                        For i = 0 To .Modules.Count - 1
                            x = .Modules(i).Parameters(0)
                            If x = indirizzo Then
                                Return True
                            End If
                        Next
                    End If
                End With
            End If
            Return False
        End Function
        ''' <summary>
        ''' Calcola e assegna gli indirizzi nella codesys configuration
        ''' </summary>
        Public Sub CalculateAddresses()
            ' All four counters start at zero. The same variables are handed to each module in
            ' turn, in list order.
            Dim outputAnalog, outputDigital As Integer
            Dim inputDigital As Integer = 0
            Dim inputAnalog As Integer = 0
            outputDigital = 0
            outputAnalog = 0
            For Each m As _MODULE In Me.mModules
                m.CalculateAddresses(inputDigital, inputAnalog, outputDigital, outputAnalog)
            Next
        End Sub
        ''' <summary>
        ''' Restituisce una stringa da concatenare in un file .cod per dichiarare tutte le variabili IO
        ''' </summary>
        Public ReadOnly Property VariablesIO() As String
            Get
                ' The text is rebuilt on every read, so the build timestamp reflects the moment of
                ' each access.
                Dim s As String = "(* @GLOBAL_VARIABLE_LIST := 'ZNET_IO_VARIABLES' *)" & vbCrLf & _
                                "(******************************************************)" & vbCrLf & _
                                "(*                  ZNET IO VARIABLES                 *)" & vbCrLf & _
                                "(******************************************************)" & vbCrLf & _
                                vbCrLf & _
                                "(* Build Date/Time: " & Now.ToString("G").PadRight(34) & "*)" & vbCrLf & _
                                vbCrLf & _
                                "VAR_GLOBAL" & vbCrLf & _
                                vbCrLf
                ' Each module's declarations are concatenated between VAR_GLOBAL and END_VAR in
                ' list order.
                For Each m As _MODULE In Me.mModules
                    s += m.VariablesIO
                Next
                s += vbCrLf & "END_VAR" & vbCrLf & _
                         vbCrLf & _
                         "(* @OBJECT_END := 'ZNET_IO_VARIABLES' *)" & vbCrLf & _
                         "(* @CONNECTIONS := Global_Variables *)" & vbCrLf
                Return s

            End Get
        End Property

    End Class
    ''' <summary>
    ''' Holds the global settings block. Each flag is stored as an Integer so that ToString writes
    ''' it, and FromString parses it, as a plain number.
    ''' </summary>
    Public Class _GLOBAL
        Private m_VERSION As Integer
        Private m_AUTOADR As Integer
        Private m_CHECKADR As Integer
        Private m_SAVECONFIGFILESINPROJECT As Integer

        Public Property _SAVECONFIGFILESINPROJECT() As Boolean
            Get
                ' Any nonzero stored value reads as True, but the setter only ever stores 1 or 0.
                Return m_SAVECONFIGFILESINPROJECT <> 0
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    m_SAVECONFIGFILESINPROJECT = 1
                Else
                    m_SAVECONFIGFILESINPROJECT = 0
                End If
            End Set
        End Property

        Public Property _CHECKADR() As Boolean
            Get
                Return m_CHECKADR <> 0
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    m_CHECKADR = 1
                Else
                    m_CHECKADR = 0
                End If
            End Set
        End Property

        Public Property _AUTOADR() As Boolean
            Get
                Return m_AUTOADR <> 0
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    m_AUTOADR = 1
                Else
                    m_AUTOADR = 0
                End If
            End Set
        End Property

        Public Property _VERSION() As Integer
            Get
                Return m_VERSION
            End Get
            Set(ByVal value As Integer)
                m_VERSION = value
            End Set
        End Property
        ''' <summary>
        ''' The defaults give version 3 with automatic and checked addressing on and saving config
        ''' files into the project off.
        ''' </summary>
        Public Sub New()
            Me.m_VERSION = 3
            Me.m_AUTOADR = 1
            Me.m_CHECKADR = 1
            Me.m_SAVECONFIGFILESINPROJECT = 0
        End Sub
        Public Overrides Function ToString() As String
            Dim s() As String = {"_GLOBAL", _
             "_VERSION: " & Me.m_VERSION.ToString, _
             "_AUTOADR: " & Me.m_AUTOADR.ToString, _
             "_CHECKADR: " & Me.m_CHECKADR.ToString, _
             "_SAVECONFIGFILESINPROJECT: " & Me.m_SAVECONFIGFILESINPROJECT.ToString, _
             "_END_GLOBAL"}
            Dim ss As String = String.Join(vbCrLf, s) & vbCrLf
            Return ss
        End Function
        ''' <summary>
        ''' Does nothing and returns i unchanged unless r(i) is the _GLOBAL marker. Otherwise it
        ''' reads entries until _END_GLOBAL and returns the index of that end marker itself, not the
        ''' entry after it.
        ''' </summary>
        Friend Function FromString(r As List(Of ID_Value), i As Integer) As Integer
            If r(i).ID = "_GLOBAL" Then
                i += 1

                ' If the list ends without an _END_GLOBAL entry, indexing r(i) past the end throws
                ' ArgumentOutOfRangeException.
                Do Until r(i).ID = "_END_GLOBAL"
                    ' IDs that match none of these cases are skipped without error. A non-numeric
                    ' Value makes Integer.Parse throw FormatException.
                    Select Case r(i).ID
                        Case "_VERSION"
                            Me.m_VERSION = Integer.Parse(r(i).Value)
                        Case "_AUTOADR"
                            Me.m_AUTOADR = Integer.Parse(r(i).Value)
                        Case "_CHECKADR"
                            Me.m_CHECKADR = Integer.Parse(r(i).Value)
                        Case "_SAVECONFIGFILESINPROJECT"
                            Me.m_SAVECONFIGFILESINPROJECT = Integer.Parse(r(i).Value)
                    End Select
                    i += 1
                Loop

            End If
            Return i
        End Function
    End Class

End Namespace
