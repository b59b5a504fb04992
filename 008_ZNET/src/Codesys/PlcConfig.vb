' Models the PLC configuration text as a _GLOBAL header plus a list of modules, which ToString
' writes between PLC_CONFIGURATION and PLC_END, each part serializing itself. The constructor
' seeds a root module at index 0. The duplicate and lookup helpers inspect only that root's
' children and treat each child's first parameter as its address. CalculateAddresses and
' VariablesIO walk the top-level modules in list order to number IO points and to emit the global
' IO variable list. _GLOBAL converts its header block to text and reads it back from a list of
' parsed ID_Value lines.
Imports Landador.Utils

Namespace Codesys
Partial Public Class PLC_CONFIGURATION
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
        m_GLOBAL = New _GLOBAL
        mModules = New List(Of _MODULE)
        ' Root Module
        Dim m As New _MODULE
        m.Type = "3S"
        m._SECTION_NAME = "Root"
        m._INDEX_IN_PARENT = "-1"
        m._MODULE_NAME = "Dratefen TWS5 JMobile"
        mModules.Add(m)
    End Sub

    Public Overrides Function ToString() As String
        Dim ret As String = "PLC_CONFIGURATION" & vbCrLf

        ret &= m_GLOBAL.ToString

        For Each m As _MODULE In mModules
            ret &= m.ToString
        Next

        ret &= "PLC_END" & vbCrLf

        Return ret
    End Function

    Public Function IsDuplicateAddress() As Boolean
        If mModules.Count > 0 Then
            With mModules.Item(0)
                If .Modules.Count > 0 Then
                    Dim i, j, i1, j1 As Integer
                    ' Compares every pair once. Example: addresses 5, 7, 5 return True at pair (0,
                    ' 2); with fewer than two children the inner loop never runs and the result is
                    ' False.
                    For i = 0 To .Modules.Count - 2
                        i1 = .Modules(i).Parameters(0)
                        For j = i + 1 To .Modules.Count - 1
                            j1 = .Modules(j).Parameters(0)
                            If i1 = j1 Then
                                Return True
                            End If
                        Next
                    Next
                End If
            End With
        End If
        Return False
    End Function

    Public Sub DeleteDuplicateAddress()
        If mModules.Count > 0 Then
            With mModules.Item(0)
                If .Modules.Count > 0 Then
                    Dim l As New List(Of Integer)
                    Dim m, c, m1, c1 As Integer
                    ' Walks from the last child down to index 1 and marks a child when any earlier
                    ' one shares its address, so the first occurrence of each address survives.
                    For m = .Modules.Count - 1 To 1 Step -1
                        m1 = .Modules(m).Parameters(0)
                        For c = 0 To m - 1
                            c1 = .Modules(c).Parameters(0)
                            If m1 = c1 Then
                                l.Add(m)
                                Exit For
                            End If
                        Next
                    Next
                    ' Indices were collected in descending order, so each RemoveAt leaves the
                    ' indices still to remove in place. Example: addresses 5, 7, 5, 5 mark 3, then
                    ' 2, leaving 5, 7.
                    For Each m In l
                        .Modules.RemoveAt(m)
                    Next
                End If
            End With
        End If
    End Sub

    ''' <summary> Check if PLC Address Is Present </summary>
    ''' <param name="indirizzo">indirizzo</param>
    ''' <returns>True if address Is present</returns>
    Public Function IsIndirizzoPresente(indirizzo As Integer) As Boolean
        If mModules.Count > 0 Then
            With mModules.Item(0)
                If .Modules.Count > 0 Then
                    For i As Integer = 0 To .Modules.Count - 1
                        ' Linear scan that returns at the first child holding the address.
                        If .Modules(i).Parameters(0) = indirizzo Then
                            Return True
                        End If
                    Next
                End If
            End With
        End If
        Return False
    End Function

    ''' <summary> Calculate Input/Output addresse </summary>
    Public Sub CalculateAddresses()
        ' Counters restart at zero on every call and are passed to each top-level module in list
        ' order.
        Dim inputBoolNum As Integer = 0
        Dim outputBoolNum As Integer = 0
        Dim inputWordNum As Integer = 0
        Dim outputWordNum As Integer = 0
        For Each m As _MODULE In mModules
            m.CalculateAddresses(inputBoolNum, outputBoolNum, inputWordNum, outputWordNum)
        Next
    End Sub

    Public ReadOnly Property VariablesIO As String
        Get
            ' The timestamp uses the current culture's general date-time format, padded to 34
            ' characters so the closing comment marker lines up with the box above.
            Dim vars As String = "(* @GLOBAL_VARIABLE_LIST := 'ZNET_IO_VARIABLES' *)" & vbCrLf & _
            "(******************************************************)" & vbCrLf & _
            "(*                  ZNET IO VARIABLES                 *)" & vbCrLf & _
            "(******************************************************)" & vbCrLf & vbCrLf & _
            "(* Build Date/Time: " & Now.ToString("G").PadRight(34) & "*)" & vbCrLf & vbCrLf & _
            "VAR_GLOBAL" & vbCrLf & vbCrLf

            ' Each module adds its own declarations between VAR_GLOBAL and END_VAR.
            For Each m As _MODULE In mModules
                vars &= m.VariablesIO
            Next

            vars &= vbCrLf & "END_VAR" & vbCrLf & vbCrLf & _
            "(* @OBJECT_END := 'ZNET_IO_VARIABLES' *)" & vbCrLf & _
            "(* @CONNECTIONS := Global_Variables *)" & vbCrLf
            Return vars
        End Get
    End Property
End Class

Public Class _GLOBAL
    Private m_VERSION As Integer
    ''' <summary>
    ''' Flags are stored as integers, so ToString writes the numeric form. The Boolean properties
    ''' read any nonzero value as True and store 1 or 0.
    ''' </summary>
    Private m_AUTOADR As Integer
    Private m_CHECKADR As Integer
    Private m_SAVECONFIGFILESINPROJECT As Integer

    Public Property _SAVECONFIGFILESINPROJECT As Boolean
        Get
            Return m_SAVECONFIGFILESINPROJECT <> 0
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                m_SAVECONFIGFILESINPROJECT = 1
            Else
                m_SAVECONFIGFILESINPROJECT = 0
            End If
        End Set
    End Property
    Public Property _CHECKADR As Boolean
        Get
            Return m_CHECKADR <> 0
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                m_CHECKADR = 1
            Else
                m_CHECKADR = 0
            End If
        End Set
    End Property
    Public Property _AUTOADR As Boolean
        Get
            Return m_AUTOADR <> 0
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                m_AUTOADR = 1
            Else
                m_AUTOADR = 0
            End If
        End Set
    End Property
    Public Property _VERSION As Integer
        Get
            Return m_VERSION
        End Get
        Set(ByVal Value As Integer)
            m_VERSION = Value
        End Set
    End Property

    Public Sub New()
        ' Defaults used when nothing is parsed: version 3, address checking on, the other two
        ' flags off.
        m_VERSION = 3
        m_AUTOADR = 0
        m_CHECKADR = 1
        m_SAVECONFIGFILESINPROJECT = 0
    End Sub

    Public Overrides Function ToString() As String
        Dim ret(5) As String
        ret(0) = "_GLOBAL"
        ret(1) = "_VERSION: " & m_VERSION.ToString
        ret(2) = "_AUTOADR: " & m_AUTOADR.ToString
        ret(3) = "_CHECKADR: " & m_CHECKADR.ToString
        ret(4) = "_SAVECONFIGFILESINPROJECT: " & m_SAVECONFIGFILESINPROJECT.ToString
        ret(5) = "_END_GLOBAL"
        ' Six lines joined by CRLF, plus a trailing CRLF, so the next block starts on its own
        ' line.
        Return String.Join(vbCrLf, ret) & vbCrLf
    End Function

    ''' <summary>
    ''' Reads the block only when item i is _GLOBAL; otherwise i comes back unchanged. On success it
    ''' returns the index of the _END_GLOBAL entry itself, not the next one. Unknown keys are
    ''' ignored. Non-numeric values make Integer.Parse throw, and a list without _END_GLOBAL runs
    ''' past its end and throws.
    ''' </summary>
    Friend Function FromString(r As List(Of ID_Value), i As Integer) As Integer
        If r.Item(i).ID = "_GLOBAL" Then
            i += 1
            Do While r.Item(i).ID <> "_END_GLOBAL"
                Select Case r.Item(i).ID
                    Case "_VERSION"
                        m_VERSION = Integer.Parse(r.Item(i).Value)
                    Case "_AUTOADR"
                        m_AUTOADR = Integer.Parse(r.Item(i).Value)
                    Case "_CHECKADR"
                        m_CHECKADR = Integer.Parse(r.Item(i).Value)
                    Case "_SAVECONFIGFILESINPROJECT"
                        m_SAVECONFIGFILESINPROJECT = Integer.Parse(r.Item(i).Value)
                End Select
                i += 1
            Loop
        End If
        Return i
    End Function

End Class

End Namespace
