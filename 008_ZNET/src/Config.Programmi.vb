' Keeps the paths of the external programs in a six-entry list indexed by PathProg, and the print
' options in a Boolean array. The values come from the settings, the registry or fixed defaults,
' and they are written back under numbered keys. leggiProgrammi must run before PathProgrammi is
' used, because the list starts empty. A True result from it tells the caller that a registry path
' was found and the settings should be rewritten, which scriviProgrammi does.
Imports Landador.Configurazione

''' <summary>
''' Paths of the external programs (OPC servers, ISaGRAF, Movicon, Codesys, TrendViewer) and the print
''' options of the project report, as the older main window starts and prints them; read and written
''' with the global settings.
''' </summary>
Partial Public Module Config

#Region " Programmi esterni e stampa "

    Public FILE_VERSION As String = "CONFIG" + AppRes2.EXT_PROGETTO(0) & "ver"
    Private Const chPathProgramma As String = "PathProgramma"
    Private Const chOpzioniStampa As String = "OpzioniStampa"

    Public OpzioniStampa(NUM_OPZ_STAMPA - 1) As Boolean

    Private mPathProgrammi As List(Of String) = New List(Of String)()

    Public Enum PathProg
        OPCServer = 0
        IsaGraf = 1
        Movicon = 2
        OPCServerIO = 3
        Codesys = 4
        TrendViewer = 5
        Count = 6
    End Enum

    Public ReadOnly Property PathProgrammi() As List(Of String)
        Get
            Return mPathProgrammi
        End Get
    End Property

    ''' <summary>
    ''' Reads the program paths and the print options from the global settings; True when a path found
    ''' in the registry has to be written back.
    ''' </summary>
    Private Function leggiProgrammi(ByVal iniReader As INI) As Boolean
        Dim riscriviIni As Boolean = False
        If mPathProgrammi.Count = 0 Then
            ' Six entries, one for each PathProg value before Count, so the enum values can be
            ' used as indexes. Later calls reuse the same list.
            For i As Integer = 0 To 5
                mPathProgrammi.Add(String.Empty)
            Next
        End If
        ' Each key name is PathProgramma followed by the enum value as a number, here
        ' PathProgramma4. The literal suffixes "2" and "1" used below for Movicon and IsaGraf
        ' follow the same scheme.
        mPathProgrammi(PathProg.Codesys) = iniReader.LeggiChiave(chPathProgramma & CInt(PathProg.Codesys).ToString, String.Empty)
        If String.IsNullOrEmpty(mPathProgrammi(PathProg.Codesys)) Then
            ' When the registry key or its Path value is missing, the dereference inside the Try
            ' throws. The Catch then leaves the path empty and the result unchanged.
            Dim codesysKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\CodeSys.Exe")
            Try
                Dim codesysPath As String = codesysKey.GetValue("Path").ToString & "\CoDeSys.exe"
                If Not (mPathProgrammi(PathProg.Codesys).ToLower = codesysPath.ToLower) Then
                    mPathProgrammi(PathProg.Codesys) = codesysPath
                    riscriviIni = True
                End If
            Catch ex As Exception
            End Try
        End If
        mPathProgrammi(PathProg.Movicon) = iniReader.LeggiChiave(chPathProgramma & "2", "C:\Programmi\Progea\Mov91\MOVICON.exe")
        mPathProgrammi(PathProg.IsaGraf) = iniReader.LeggiChiave(chPathProgramma & "1", String.Empty)
        If mPathProgrammi(PathProg.IsaGraf) = String.Empty Then
            Dim isagrafKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\ISaGRAF")
            Try
                Dim isagrafPath As String = isagrafKey.GetValue("Path").ToString & "\EXE\WSPM1EDT.EXE"
                If Not (mPathProgrammi(PathProg.IsaGraf).ToLower = isagrafPath.ToLower) Then
                    mPathProgrammi(PathProg.IsaGraf) = isagrafPath
                    riscriviIni = True
                End If
            Catch ex As Exception
            End Try
        End If
        mPathProgrammi(PathProg.TrendViewer) = iniReader.LeggiChiave(chPathProgramma & CInt(PathProg.TrendViewer).ToString, String.Empty)

        ' The OPC server paths are always taken from the registered local server of each class ID,
        ' not from the settings, so a value stored in the settings is replaced on every read. A
        ' missing registration gives an empty path.
        Dim opcKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("CLSID\{" & Res.CommonRes.OPCServerCLSID & "}\LocalServer32")
        Try
            mPathProgrammi(PathProg.OPCServer) = opcKey.GetValue(Nothing, String.Empty).ToString
        Catch ex As Exception
            mPathProgrammi(PathProg.OPCServer) = String.Empty
        End Try

        opcKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("CLSID\{" & Res.CommonRes.OPCServerIOCLSID & "}\LocalServer32")
        Try
            mPathProgrammi(PathProg.OPCServerIO) = opcKey.GetValue(Nothing, String.Empty).ToString
        Catch ex As Exception
            mPathProgrammi(PathProg.OPCServerIO) = String.Empty
        End Try

        For i As Integer = 0 To OpzioniStampa.Length - 1
            ' A print option with no key defaults to True, so a settings file without these keys
            ' turns every option on.
            OpzioniStampa(i) = iniReader.LeggiChiave(chOpzioniStampa & CStr(i), True)
        Next
        Return riscriviIni
    End Function

    Private Sub scriviProgrammi(ByVal iniWriter As INI)
        Dim i As Integer
        ' Writes every list entry, the OPC server paths included, under PathProgramma followed by
        ' its index, which matches the keys leggiProgrammi reads.
        For i = 0 To PathProgrammi.Count - 1
            iniWriter.ScriviChiave(chPathProgramma & i, mPathProgrammi(i))
        Next
        For i = 0 To OpzioniStampa.Length - 1
            iniWriter.ScriviChiave(chOpzioniStampa & i, OpzioniStampa(i))
        Next
    End Sub

#End Region

End Module
