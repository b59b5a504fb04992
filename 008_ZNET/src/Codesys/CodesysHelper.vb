' Drives the external program at Config.PathCodesys in batch mode and extracts the CAN master
' block from exported configuration text. CheckCodesysProject makes sure the project file and the
' Import and Export folders exist. ExportConfiguration and ImportConfiguration write a command
' script into the project folder and pass it to avviaApplicazione, which either brings a matching
' open window forward or starts the program and blocks until it exits. GetCanConfig reads the file
' named by PLC_CONFIGURATION_Export_File on its own and returns the nested CANMASTER section, or
' an empty string.
Imports Landador.Utils
Imports Landador.Configurazione
Imports Landador.Extensions

Namespace Codesys
''' <summary>
''' Codesys Helper Class
''' </summary>
Public Module CodesysHelper

    ''' <summary> GetCanConfig </summary>
    ''' <param name="tws">Project</param>
    ''' <returns>Read CAN_CONFIGURATION from Export file</returns>
    Public Function GetCanConfig(tws As TWS) As String
        Dim ret As String = String.Empty
        Dim level As Integer
        Dim canLevel As Integer = 0
        If IO.File.Exists(tws.ParametriTws5.PLC_CONFIGURATION_Export_File) Then
            Dim text As String = FileUtils.ReadFromFile(tws.ParametriTws5.PLC_CONFIGURATION_Export_File)
            Dim lines As New List(Of String)
            lines.AddRange(text.SplitEx(vbCrLf, True))
            ' Depth counter: each line starting with STARTMODULE opens a level and each line
            ' starting with ENDMODULE closes one, so modules nested inside the CAN master are
            ' copied whole.
            level = 0
            Dim canLines As New List(Of String)
            Dim i As Integer
            Dim found As Boolean = False
            For i = 0 To lines.Count - 1
                If lines(i).StartsWith(STARTMODULE) Then
                    level += 1
                End If
                If lines(i).StartsWith(ENDMODULE) Then
                    level -= 1
                End If
                If found Then
                    canLines.Add(lines(i))
                    ' Copying stops at the end marker that brings depth back to canLevel. Example:
                    ' root at depth 1, CANMASTER raises it to 2, inner module to 3 then 2, CAN end
                    ' marker to 1, which equals canLevel. With no matching end, copying runs to
                    ' the last line.
                    If lines(i).StartsWith(ENDMODULE) AndAlso level = canLevel Then
                        Exit For
                    End If
                ElseIf lines(i).StartsWith(CANMASTER) Then
                    found = True
                    ' Only the first CANMASTER line starts collection; it also starts with
                    ' STARTMODULE, so level was already raised and level - 1 is the depth outside
                    ' the block.
                    canLevel = level - 1
                    canLines.Add(lines(i))
                End If
            Next
            If found Then
                For i = 0 To canLines.Count - 1
                    ret = ret & canLines(i) & vbCrLf
                Next
            End If
        End If
        ' A missing file or no CANMASTER line gives an empty string; otherwise the result always
        ' begins with a line break.
        If ret.IsEmptyOrWhiteSpace Then
            Return String.Empty
        Else
            Return vbCrLf & ret
        End If
    End Function

    Private Const mScript As String = "Script.txt"


    Private Const CANMASTER As String = "_MODULE: 'CANMASTER'"
    Private Const ENDMODULE As String = "_END_MODULE"
    Private Const STARTMODULE As String = "_MODULE:"

    ''' <summary>
    ''' Activates an already running instance or starts a new one; if the process lookup fails, the
    ''' error is logged and nothing starts.
    ''' </summary>
    Private Sub avviaApplicazione(nome As String, path As String, Optional arguments As String = "", Optional workingdirectory As String = "")
        Dim processes() As Process
        Dim p As Process
        Try
            processes = Process.GetProcessesByName(nome)
        Catch ex As Exception
            Config.Log.WriteError(ex.Message)
            Exit Sub
        End Try
        Try
            ' The arguments with double quotes removed act as a window-title fragment; the first
            ' matching window is activated and no new process starts. Empty arguments skip this
            ' step.
            If processes.Length > 0 AndAlso Not String.IsNullOrEmpty(arguments) Then
                Dim title As String = arguments.Replace("""", "")
                For Each p In processes
                    If p.MainWindowTitle.Contains(title) Then
                        Try
                            AppActivate(p.Id)
                        Catch ex As Exception
                            Config.Log.WriteError(ex.Message)
                        End Try
                        Exit Sub
                    End If
                Next
            End If
        Finally
            ' Runs on every exit from the Try, including the early return after activation, so all
            ' looked-up Process objects are released.
            For Each proc As Process In processes
                proc.Dispose()
            Next
        End Try
        ' An empty path does nothing; a path to a missing file shows an error dialog instead.
        If path.Length > 0 Then
            If IO.File.Exists(path) Then
                Dim psi As New ProcessStartInfo()
                psi.FileName = path
                If arguments.Length > 0 Then
                    psi.Arguments = arguments
                End If
                If workingdirectory.Length > 0 Then
                    psi.WorkingDirectory = workingdirectory
                End If
                p = Process.Start(psi)
                ' Blocks the caller until the program exits, so the script has finished before the
                ' caller continues.
                Using p
                    p.WaitForExit()
                End Using
                Exit Sub
            End If
            MessageBox.Show(TestiNs.TestiLoc.frmMain.FileNonEsiste.FormatWith(path), Landador.Testi.TestiComuni.Errore, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary> Check and create Codesys folders and files </summary>
    ''' <param name="tws">TWS</param>
    Public Sub CheckCodesysProject(tws As TWS)
        Dim path As String = tws.CartellaProgetto
        ' codesys.pro
        If Not IO.File.Exists(tws.ParametriTws5.FileProgettoCodesys) Then
            ' The template is copied only when the project file is absent, so an existing project
            ' is never overwritten.
            IO.File.Copy(App.Directory & "Codesys\NewProjectDratefen.pro", tws.ParametriTws5.FileProgettoCodesys)
        End If
        If Not IO.Directory.Exists(path & "Import") Then
            IO.Directory.CreateDirectory(path & "Import")
        End If
        If Not IO.Directory.Exists(path & "Export") Then
            IO.Directory.CreateDirectory(path & "Export")
        End If
    End Sub


    ''' <summary> Export PLC configuration </summary>
    ''' <param name="tws">TWS</param>
    Public Sub ExportConfiguration(tws As TWS)
        ' The script names the project by file name only, and the launch below sets the project
        ' folder as working directory. The script name comes from mScript here but is repeated
        ' literally in the arguments, so both must stay equal.
        FileUtils.WriteToFile("file open " & IO.Path.GetFileName(tws.ParametriTws5.FileProgettoCodesys) & vbCrLf &
                              "query off ok" & vbCrLf &
                              "project expmul Export" & vbCrLf &
                              "file close" & vbCrLf &
                              "file quit" & vbCrLf, tws.CartellaProgetto & mScript, True)
        avviaApplicazione("xxx", Config.PathCodesys, "/batch /noinfo /cmd """ & tws.CartellaProgetto & "Script.txt""", tws.CartellaProgetto)
    End Sub

    ''' <summary> Import PLC configuration </summary>
    ''' <param name="tws">TWS</param>
    Public Sub ImportConfiguration(tws As TWS)
        ' Same sequence as the export, importing the PLC configuration, then the IO variables,
        ' then the PLC variables, each path quoted.
        FileUtils.WriteToFile("file open " & IO.Path.GetFileName(tws.ParametriTws5.FileProgettoCodesys) & vbCrLf &
                              "query off ok" & vbCrLf &
                              "project import """ & tws.ParametriTws5.PLC_CONFIGURATION_Import_File & """" & vbCrLf &
                              "project import """ & tws.ParametriTws5.ZNET_IO_VARIABLES_File & """" & vbCrLf &
                              "project import """ & tws.ParametriTws5.ZNET_PLC_VARIABLES_File & """" & vbCrLf &
                              "file close" & vbCrLf &
                              "file quit" & vbCrLf, tws.CartellaProgetto & mScript, True)
        avviaApplicazione("xxx", Config.PathCodesys, "/batch /noinfo /cmd """ & tws.CartellaProgetto & "Script.txt""", tws.CartellaProgetto)
    End Sub

    ''' <summary> Check the presence of Codesys </summary>
    ''' <returns>True if the Codesys path is set</returns>
    Public Function IsCodesysInstalled() As Boolean
        ' Checks only that a path is configured, not that the executable exists.
        Return Config.PathCodesys.IsNotEmptyOrWhiteSpace
    End Function

End Module
End Namespace
