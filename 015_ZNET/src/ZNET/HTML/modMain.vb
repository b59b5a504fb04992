' Starts the HTML editor: Main shows a splash on its first call, builds the main form and Logger,
' restores settings, makes sure a project file exists under dir and opens it. Module fields hold
' state shared with other code. RepopulateVarsList rebuilds the table mLv from mVarZNET's modules,
' and CheckNameExists reads it, so it needs RepopulateVarsList to have run first.
Imports Landador.Configurazione
Imports System.IO

Namespace ZNET.HTML
    Module modMain
        Public FormMain As frmHTMLMain

        Public Logger As Landador.McLog.Log
        Public Progetto As Project
        Public Setting As Settings

        Public HTMLHelp As New Landador.Configurazione.HTMLHelp(Landador.Configurazione.App.GetFileApp(Landador.Configurazione.Estensioni.HTMLHelp))
        Public mVarZNET As DatiZNET
        Public Const HTMLVERS As String = "HTMLVERS.ini"

        Public DimensioneGriglia As Size

        Dim mLv As DatiVariabili.tDatiDataTable
        Private mCartellaImpostazioni As String

        Public Function CheckNameExists(ByVal var As Variabile) As Boolean
            ' Nothing counts as absent and the name "$VAR_DUMMY$" as present; other names are
            ' looked up with VarLabel passed as the address key.
            If var Is Nothing Then Return False

            If var.VarName = "$VAR_DUMMY$" Then Return True
            If mLv.FindByVarNameVarAddress(var.VarName, var.VarLabel) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Function
        Public Sub Main(ByVal dir As String)
            ' Static keeps the flag across calls, so only the first Main shows the splash, for
            ' about two seconds (20 × 100 ms) of message pumping.
            Static _start As Boolean = True
            If _start Then
                _start = False

                Dim splash As Landador.Finestre.frmSplash
                splash = New Landador.Finestre.frmSplash(ZNET.HTML.Risorse.ImmModuli.Logo)
                splash.Show()
                For i As Integer = 1 To 20
                    Application.DoEvents()
                    Threading.Thread.Sleep(100)
                Next
                splash.Close()
            End If
            Try
                Dim progetto As String

                FormMain = New frmHTMLMain()

                Logger = New Landador.McLog.Log("Log - Debug", CartellaImpostazioni & Res.CommonRes.WebEditorName & ".LOG", FormMain.ctlLog.lvErrori)

                ' This default instance stays in use if Restore throws, and the empty Catch then
                ' leaves the log settings and window position untouched.
                Setting = New Settings()

                Try
                    Setting = Settings.Restore(CartellaImpostazioni & Res.CommonRes.WebEditorName & ".ini")
                    Logger.Impostazioni = Setting.SettingsLog
                    Logger.OrdineLVInvertito = True

                    ' Negative saved coordinates are clamped, for example Left -8 becomes 0, so
                    ' the stored position is not left of or above 0.
                    If Setting.SettingsFinestra.Left < 0 Then Setting.SettingsFinestra.Left = 0
                    If Setting.SettingsFinestra.Top < 0 Then Setting.SettingsFinestra.Top = 0
                Catch ex As Exception

                End Try

                ' For dir "C:\Data" this adds the separator, giving the project path
                ' "C:\Data\ProgettoHTML\ProgettoHTML.zHTML".
                If Not dir.EndsWith(Path.DirectorySeparatorChar) Then dir &= Path.DirectorySeparatorChar

                progetto = dir & "ProgettoHTML\ProgettoHTML.zHTML"

                If Not Directory.Exists(dir & "ProgettoHTML") Then
                    Directory.CreateDirectory(dir & "ProgettoHTML")
                End If

                ' An existing project file is left untouched; otherwise a default one with empty
                ' settings and no pages is saved for ApriProgetto to open.
                If Not File.Exists(progetto) Then
                    Dim prS As New ProgettoS
                    prS.File = progetto
                    prS.IndirizzoTWS = ""
                    prS.Home = ""
                    prS.Menu = False
                    prS.Pssw = ""
                    prS.User = ""
                    prS.Save(progetto)
                End If

                FormMain.ApriProgetto(progetto)

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Sub

        Public ReadOnly Property CartellaImpostazioni() As String
            Get
                ' Worked out once and cached; the folder is created on first use, so callers can
                ' write into it straight away.
                If String.IsNullOrEmpty(mCartellaImpostazioni) Then
                    mCartellaImpostazioni = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & Res.CommonRes.ZNET_AppDataFolder
                    If Not IO.Directory.Exists(mCartellaImpostazioni) Then
                        IO.Directory.CreateDirectory(mCartellaImpostazioni)
                    End If
                End If
                Return mCartellaImpostazioni
            End Get
        End Property

        ' Variabili generiche
        Friend Const INT As String = "INT"
        Friend Const FLOAT As String = "FLOAT"
        Friend Const INV_FLOAT As String = "INV_FLOAT"
        Friend Const [LONG] As String = "LONG"
        Friend Const INV_LONG As String = "INV_LONG"

        Friend Sub RepopulateVarsList()
            ' The table is created on the first call and cleared on each, so every call rebuilds
            ' it from mVarZNET alone.
            If mLv Is Nothing Then mLv = New DatiVariabili.tDatiDataTable
            mLv.Rows.Clear()

            Dim types As String = ""
            Dim tp As String = String.Empty

            For Each _modulo As Modulo In mVarZNET.Moduli
                For Each _var As VariabileZNET In _modulo.Variabili
                    ' The first variable with a given name and address wins; for example, a second
                    ' "A" at address 10 is skipped and "<A>" is added to the list shown at the
                    ' end.
                    If Not mLv.FindByVarNameVarAddress(_var.VarName, _var.VarAddress) Is Nothing Then
                        types &= "<" & _var.VarName & ">" & vbCrLf
                        Continue For
                    End If

                    Try
                        tp = _var.VarType

                        ' Inverted modules turn FLOAT into INV_FLOAT and LONG into INV_LONG; INT
                        ' and other types pass through unchanged.
                        If _modulo.Inverted Then
                            Select Case tp
                                Case modMain.FLOAT
                                    tp = modMain.INV_FLOAT
                                Case modMain.LONG
                                    tp = modMain.INV_LONG
                            End Select
                        End If

                        mLv.AddtDatiRow(_var.VarName, _var.VarAddress, _var.Descrizione, tp, _var.Bit)
                    Catch ex As Exception

                    End Try
                Next
            Next

            If types <> String.Empty Then
                MsgBox(LocRes.ErroreVariabileDoppia & vbCrLf & types)
            End If
        End Sub
    End Module

    Public Module Startup
        Public Function GetHTLMForm(ByVal dir As String) As frmHTMLMain
            modMain.Main(dir)
            Return modMain.FormMain
        End Function
    End Module
End Namespace
