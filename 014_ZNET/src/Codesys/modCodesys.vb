' Drives the CodeSys IDE in batch mode to export and import a project's configuration.
' CheckCodesysProject has to run first: it copies a template project when the project file is
' missing and creates the Export folder that the export script writes into. Export and import each
' write a command script to Script.txt in the project folder. They then launch the CodeSys
' executable with /batch /cmd on that script and block until it exits. ID_Value splits "id: value"
' text lines.
Imports Landador.Controlli.Config
Imports Landador.Utils.FileUtils
Imports System.Environment
Imports System.Windows.Forms
Imports IO = System.IO
Imports DIAG = System.Diagnostics
Imports Landador.Extensions

Namespace Codesys
    Public Module modCodesys
        Const mScript As String = "Script.txt"
        ''' <summary>
        ''' The template is chosen by IsTargetDratefen. "Export" is appended directly to
        ''' CartellaProgetto, so that folder path must already end with a separator.
        ''' </summary>
        Public Sub CheckCodesysProject(ByVal tws As TWS)
            Dim cartellaProgetto As String = tws.CartellaProgetto
            If (Not IO.File.Exists(tws.ParametriTws5.FileProgettoCodesys)) Then
                If (tws.IsTargetDratefen) Then
                    IO.File.Copy(Landador.Configurazione.App.Directory & "Codesys\NewProjectDratefen.pro", tws.ParametriTws5.FileProgettoCodesys)
                Else
                    IO.File.Copy(Landador.Configurazione.App.Directory & "Codesys\NewProject.pro", tws.ParametriTws5.FileProgettoCodesys)
                End If
            End If
            If Not IO.Directory.Exists(cartellaProgetto & "Export") Then
                IO.Directory.CreateDirectory(cartellaProgetto & "Export")
            End If
        End Sub

        Public Sub ExportConfiguration(ByVal tws As TWS)
            ' The project is opened by file name only; this works because the working directory
            ' passed to avviaApplicazione is the project folder.
            Dim script As String = "file open " & System.IO.Path.GetFileName(tws.ParametriTws5.FileProgettoCodesys) & vbNewLine
            script += "query off ok" & vbNewLine
            ' Exports into the Export folder that CheckCodesysProject guarantees exists.
            script += "project expmul Export" & vbNewLine
            script += "file close" & vbNewLine
            script += "file quit" & vbNewLine
            WriteToFile(script, tws.CartellaProgetto & mScript)
            ' The script path is quoted so spaces in the folder survive. The same argument string
            ' is also used to look for an already open CodeSys window.
            avviaApplicazione("xxx", Config.PathCodesys, "/batch /noinfo /cmd """ & tws.CartellaProgetto & "Script.txt""", tws.CartellaProgetto)
        End Sub

        Public Sub ImportConfiguration(ByVal tws As TWS)
            Dim script As String = "file open " & IO.Path.GetFileName(tws.ParametriTws5.FileProgettoCodesys) & vbNewLine
            script += "query off ok" & vbNewLine
            ' Imports the configuration file and the IO variables file that ToCodesys rewrites
            ' between the export and this import.
            script += "project import """ & tws.ParametriTws5.PLC_CONFIGURATION_Export_File & """" & vbNewLine
            script += "project import """ & tws.ParametriTws5.ZNET_IO_VARIABLES_File & """" & vbNewLine
            script += "file close" & vbNewLine
            script += "file quit" & vbNewLine
            WriteToFile(script, tws.CartellaProgetto & mScript)
            avviaApplicazione("xxx", Config.PathCodesys, "/batch /noinfo /cmd """ & tws.CartellaProgetto & "Script.txt""", tws.CartellaProgetto)
        End Sub

        ''' <summary>
        ''' If a process called nome is running and its window title contains arguments without
        ''' quotes, that window is activated and nothing new is started. Otherwise path is launched
        ''' and waited on. An empty path does nothing, a missing file shows a message box instead of
        ''' throwing, and a failing process lookup is logged before returning.
        ''' </summary>
        Private Sub avviaApplicazione(ByVal nome As String, ByVal path As String, _
                        Optional ByVal arguments As String = "", Optional ByVal workingdirectory As String = "")
            Dim p As DIAG.Process
            Dim processList As DIAG.Process()
            Try
                processList = DIAG.Process.GetProcessesByName(nome)
            Catch ex As Exception
                Config.Log.WriteError(ex.Message)
                Exit Sub
            End Try
            Try
            'se è già aperto cerco la finestra con gli argomenti passati in MainWindowTitle
            If (processList.Length > 0) AndAlso (Not String.IsNullOrEmpty(arguments)) Then
                Dim searchstring As String = arguments.Replace("""", "")
                For Each p In processList
                    If (p.MainWindowTitle.Contains(searchstring)) Then
                        Try
                            AppActivate(p.Id)
                        Catch ex As Exception
                            Config.Log.WriteError(ex.Message)
                        End Try
                        ' Leaving here still runs the Finally block, so the listed processes are
                        ' disposed.
                        Exit Sub
                    End If
                Next
            End If


            If (path.Length > 0) Then
                If (System.IO.File.Exists(path)) Then
                    Dim psi As New DIAG.ProcessStartInfo()
                    psi.FileName = path
                    If arguments.Length > 0 Then
                        psi.Arguments = arguments
                    End If
                    If workingdirectory.Length > 0 Then
                        psi.WorkingDirectory = workingdirectory
                    End If
                    ' WaitForExit blocks the caller until CodeSys quits, which keeps the export,
                    ' rewrite and import steps in sequence.
                    p = DIAG.Process.Start(psi)
                    Using p
                        p.WaitForExit()
                    End Using
                Else
                    MessageBox.Show(TestiNs.TestiLoc.frmMain.FileNonEsiste.FormatWith(path), Landador.Testi.TestiComuni.Errore, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

            Finally
                For Each proc As DIAG.Process In processList
                    proc.Dispose()
                Next
            End Try
        End Sub

    End Module

    ''' <summary>
    ''' Splits on colons and drops empty parts. The ID is trimmed; the value is trimmed of
    ''' apostrophes and spaces. For example, "Name : 'abc'" gives ID "Name" and Value "abc", and
    ''' ":x" gives ID "x" with an empty Value. Only the first two parts are kept, so "a:b:c" gives
    ''' Value "b".
    ''' </summary>
    Friend Class ID_Value

#Region " Variabili Private "

        Private Shared mApice() As Char = New Char() {"'"c, " "c}
        Private mValue As String
        Private mID As String

#End Region

        Public Property Value() As String
            Get
                Return mValue
            End Get
            Set(ByVal Value As String)
                mValue = Value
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

        Public Sub New(ByVal s As String)
            Dim split() As String = s.Split(New Char() {":"c}, StringSplitOptions.RemoveEmptyEntries)
            mID = split(0).Trim()
            If (split.Length > 1) Then
                mValue = split(1).Trim(mApice)
            Else
                mValue = String.Empty
            End If
        End Sub

    End Class
End Namespace
