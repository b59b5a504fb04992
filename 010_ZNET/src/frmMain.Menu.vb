' Adds the main form's menu and toolbar actions: generating a Movicon project from the variables
' of the open PlcTWS, opening project, report and tool dialogs, launching IsaGraf editors, and
' sending status or control commands to the device over HTTP. The HTTP commands share one
' asynchronous client, mHttp, and one status window, mStato. initHttp must run before each Begin*
' call, the status window is shown right after it, and the mHttp event handlers close that window
' whichever way the request ends. The remaining helpers toggle the layout panels and set the menu
' to its no-project state.
Imports System.IO
Imports System.Threading
Imports TD.SandDock
Imports TD.SandBar
Imports TD.Eyefinder

Imports ZNET.Configurazione
Imports System.Xml

Imports ZNET.Risorse
Imports Landador

Imports ZNET.TestiNs
Imports ZNET.Variabili
Imports ZNET.Moduli
Imports ZNET.Compila
Imports Landador.Utils
Imports Landador.Configurazione
Imports Landador.Utility
Imports ZNET.Finestre

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IAggiornaModuli


#Region "Movicon"
    ''' <summary>
    ''' Builds the Movicon project in cartella. Its realtime DB lists every variable flagged
    ''' IsMovicon that has a non-empty name. The order is module variables, then RTU1, then RTU2
    ''' (only on Z_RTU_FULL targets), then the TWS-level variables. Duplicate names are not filtered out.
    ''' </summary>
    Public Sub CreaFileMovicon(ByVal cartella As String, ByVal tws As TWS)
        'Salva l'elenco di tutte le variabili che sono "movicnable" nel file
        'movicon.movrealtimedb
        Dim xmlDoc As XmlDataDocument = New XmlDataDocument

        ' The template realtime DB is loaded from the application's Movicon folder and rewritten
        ' with this project's variables; the template file on disk is never modified.
        xmlDoc.Load(Landador.Configurazione.App.Directory & "Movicon\movicon.movrealtimedb")
        Dim xList As XmlElement = CType(xmlDoc.GetElementsByTagName("VariableList")(0), XmlElement)
        ' The first existing entry is cloned before the list is cleared, because it serves as the
        ' pattern getXVar receives for every new entry; cloning after IsEmpty would find no child.
        Dim xVar As XmlElement = CType(xList.ChildNodes(0).Clone, XmlElement)
        ' Setting IsEmpty to True removes all children of VariableList, so the saved DB holds only
        ' entries appended below.
        xList.IsEmpty = True


        With tws
            ' Only modules in .Moduli are walked here; a variable is skipped if either IsMovicon
            ' is false or its name is empty.
            For Each mdl As Modulo In .Moduli
                For Each var As Variable In mdl.Variables
                    If var.IsMovicon AndAlso var.Nome <> String.Empty Then
                        xList.AppendChild(getXVar(xVar, var.Nome))
                    End If
                Next
            Next

            ' RTU modules are separate from .Moduli and must be walked on their own. The second
            ' RTU only exists on Z_RTU_FULL targets.
            If .IsRTU Then
                For Each var As Variable In .ModuloRTU1.Variables
                    If var.IsMovicon AndAlso var.Nome <> String.Empty Then
                        xList.AppendChild(getXVar(xVar, var.Nome))
                    End If
                Next
                If .Target = TWS.TargetType.Z_RTU_FULL Then
                    For Each var As Variable In .ModuloRTU2.Variables
                        If var.IsMovicon AndAlso var.Nome <> String.Empty Then
                            xList.AppendChild(getXVar(xVar, var.Nome))
                        End If
                    Next
                End If
            End If

            For Each var As Variable In .Variables
                If var.IsMovicon AndAlso var.Nome <> String.Empty Then
                    xList.AppendChild(getXVar(xVar, var.Nome))
                End If
            Next
        End With

        ' The project name is the last segment of the chosen folder, e.g. a folder ending in
        ' \Impianto gives files named Impianto.movprj, Impianto.movalr and so on.
        Dim nomeProgetto As String = Path.GetFileName(cartella)

        ' CreateDirectory also creates missing parent folders and does nothing if the folder
        ' already exists, so re-running on an existing project does not fail.
        Directory.CreateDirectory(cartella)
        'Copia la directory template di movicon
        Directory.CreateDirectory(cartella & "\Alarm")
        Directory.CreateDirectory(cartella & "\Data")
        Directory.CreateDirectory(cartella & "\Dloggers")
        Directory.CreateDirectory(cartella & "\Images")
        Directory.CreateDirectory(cartella & "\Logs")
        Directory.CreateDirectory(cartella & "\Netlog")
        Directory.CreateDirectory(cartella & "\RESOURCES")

        ' Each call copies movicon.<extension> from the template folder to <project>.<extension>,
        ' and only when the target is absent, so files already edited in an existing project are
        ' kept.
        copyFileMovicon(cartella, nomeProgetto, "Constraints")
        copyFileMovicon(cartella, nomeProgetto, "movalr")
        copyFileMovicon(cartella, nomeProgetto, "movdlrec")
        copyFileMovicon(cartella, nomeProgetto, "movevt")
        copyFileMovicon(cartella, nomeProgetto, "movils")
        copyFileMovicon(cartella, nomeProgetto, "movnetclt")
        copyFileMovicon(cartella, nomeProgetto, "movnetred")
        copyFileMovicon(cartella, nomeProgetto, "movnetsvr")
        copyFileMovicon(cartella, nomeProgetto, "movopcclient")
        copyFileMovicon(cartella, nomeProgetto, "movprj")
        copyFileMovicon(cartella, nomeProgetto, "movsch")
        copyFileMovicon(cartella, nomeProgetto, "movscl")

        ' The realtime DB is written last and, unlike the copied files, is overwritten on every
        ' run, so the variable list always reflects the current PlcTWS.
        xmlDoc.Save(cartella & "\" & nomeProgetto & ".movrealtimedb")

    End Sub

    ''' <summary>
    ''' Builds source and target names from the same extension; e.g. extension "movsch" and project
    ''' "Impianto" copies Movicon\movicon.movsch to &lt;cartella&gt;\Impianto.movsch. File.Copy is
    ''' only reached when the target does not exist, so it never needs to overwrite.
    ''' </summary>
    Private Sub copyFileMovicon(ByVal cartella As String, ByVal nomeProgetto As String, ByVal estensione As String)
        Dim fileAnteprima As String = Landador.Configurazione.App.Directory & "Movicon\movicon." & estensione
        Dim fileDestinazione As String = cartella & "\" & nomeProgetto & "." & estensione
        If Not File.Exists(fileDestinazione) Then
            File.Copy(fileAnteprima, fileDestinazione)
        End If
    End Sub

    Private Sub mnuFileMovicon_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFileMovicon.Activate
        'Mi fa scegliere il nome del progetto e la cartella di salvataggio
        Dim frmSalva As New frmSalvaMovicon(MainLog, PlcTWS.CartellaProgetto & "Movicon")
        If frmSalva.ShowDialog = Windows.Forms.DialogResult.OK Then
            CreaFileMovicon(frmSalva.FileName, PlcTWS)
        End If
    End Sub

#End Region

#Region "MenuFile"
    Private Sub mnuFileAnteprima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileAnteprima.Activate
        anteprimaReport()
    End Sub

    Private Sub mnuFileStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileStampa.Activate
        stampaReport()
    End Sub

    Private Sub mnuFileReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileReport.Activate
        ' The report settings dialog edits the shared Config.OpzioniStampa, which the preview and
        ' print commands above draw on.
        Dim frm As New EVLETIX.frmImpostaReport(Config.OpzioniStampa)
        frm.ShowDialog()
    End Sub
#End Region

#Region "MenuProgetto"
    Private Sub mnuProgettoProprietà_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProgettoProprietà.Activate
        Dim frm As New frmProjectProperty(PlcTWS.Opzioni)
        frm.ShowDialog()
    End Sub

    Private Sub mnuProgettoOpzioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProgettoOpzioni.Activate
        Dim form As New frmOpzioniTWS(PlcTWS, MainLog)
        form.ShowDialog()
    End Sub

    Private Sub mnuProgettoDataRecorder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProgettoDataRecorder.Activate
        ' Toggles the data recorder option and keeps the menu check mark in sync with it before
        ' reloading.
        PlcTWS.Opzioni.IsDataRecorder = Not PlcTWS.Opzioni.IsDataRecorder
        Me.mnuProgettoDataRecorder.Checked = PlcTWS.Opzioni.IsDataRecorder
        ' ReadDR runs after the flag changes and before AggiornaTV, so the tree is rebuilt from
        ' data read under the new setting.
        PlcTWS.ReadDR()
        AggiornaTV()
        ' Only when the recorder was just enabled does the navigation bar switch to the data
        ' recorder pane.
        If PlcTWS.Opzioni.IsDataRecorder Then
            nb.SelectedPane = npDR
        End If
    End Sub


    Private Sub mnuProgettoWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProgettoWizard.Activate
        Dim frm As New frmWizardMod(PlcTWS, MainLog)
        frm.ShowDialog()
    End Sub

    Private Sub mnuProgettoOccupazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProgettoOccupazione.Activate
        Dim frm As New FrmOccupazione
        frm.ShowDialog()
    End Sub


    Private Sub mnuProgettoTrovaModuli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProgettoTrovaModuli.Activate
        Dim f As New frmTrovaModuli
        f.ShowDialog(Me)
    End Sub

#End Region

#Region "MenuOnline"
    Private Sub mnuOnlineIndirizzo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOnlineIndirizzo.Activate
        Dim frm As New frmCambioIndirizzo4(PlcTWS, MainLog)
        frm.ShowDialog()
    End Sub
    Private Sub mnuOnlineDataOra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOnlineDataOra.Activate
        Dim form As New frmDataOra(PlcTWS, MainLog)
        form.ShowDialog()
    End Sub

    Private Sub mnuOnlineDownloadAvanzato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOnlineDownloadAvanzato.Activate
        ' The project is saved to mFileProgetto before the advanced download dialog is created.
        salvaProgetto(mFileProgetto)
        Dim frm As New frmDownloadAvanzato(PlcTWS)
        frm.ShowDialog()
    End Sub

    Private Sub mnuOnlineOpenIsagraf_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOnlineOpenIsagraf.Activate
        ' The configured IsaGraf path is lowercased first so the replace matches regardless of
        ' original case; e.g. C:\IsaGraf\Exe\Wspm1edt.exe becomes c:\isagraf\exe\Wsom1edt.exe. A
        ' path without wspm1edt is only lowercased.
        Dim _path As String = Config.PathProgrammi(Config.PathProg.IsaGraf).ToLower.Replace("wspm1edt", "Wsom1edt")
        Dim folder As String = Path.GetDirectoryName(mFileProgetto)
        ' The project argument is "-p=" plus the last segment of the short form of the project
        ' folder, and the same folder is passed to avviaApplicazione.
        Dim param As String = "-p=" & Path.GetFileName(Utils.FileUtils.GetShortFileName(folder))
        avviaApplicazione("Wsom1edt", _path, param, folder)
    End Sub

    Private Sub mnuOnlineDebugIsagraf_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOnlineDebugIsagraf.Activate
        ' Same derivation as the open command, but the executable name is replaced with Wscm1eth
        ' to start the debugger instead of the editor.
        Dim _path As String = Config.PathProgrammi(Config.PathProg.IsaGraf).ToLower.Replace("wspm1edt", "Wscm1eth")
        Dim folder As String = Path.GetDirectoryName(mFileProgetto)
        Dim param As String = "-p=" & Path.GetFileName(Utils.FileUtils.GetShortFileName(folder))
        avviaApplicazione("Wscm1eth", _path, param, folder)
    End Sub

    Private Sub mStato_Cancel(ByVal sender As Object, ByVal e As EventArgs) Handles mStato.Cancel
        ' Cancel from the status window is forwarded only while a request is running; the window
        ' itself is then closed by the Cancelled handler.
        If mHttp.IsRunning Then
            mHttp.Cancel()
        End If
    End Sub

    Private Sub mHttp_Cancelled(ByVal sender As Object, ByVal e As EventArgs) Handles mHttp.Cancelled
        mStato.Close()
    End Sub

    Private Sub mHttp_CommandCompleted(ByVal sender As Object, ByVal e As CommandCompletedEventArgs) Handles mHttp.CommandCompleted

        ' The command's text result goes to the main log; this, Cancelled and Failed each close
        ' mStato, so the status window closes on every outcome.
        MainLog.WriteInfo(e.Result)
        mStato.Close()
    End Sub

    Private Sub mHttp_Failed(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs) Handles mHttp.Failed
        MainLog.WriteError(e.Exception.Message)
        mStato.Close()
    End Sub

    ''' <summary>
    ''' Connection settings are copied from PlcTWS on every command, so address, port, credentials
    ''' or timeout changed in the options take effect on the next request without restarting.
    ''' </summary>
    Private Sub initHttp()
        With mHttp
            .Address = PlcTWS.IndirizzoTCP
            .Port = PlcTWS.PortHTTP
            .User = PlcTWS.Sicurezza.User
            .Password = PlcTWS.Sicurezza.Password
            .Timeout = PlcTWS.TimeoutTCP
        End With
    End Sub
    ''' <summary>
    ''' Pattern shared by all online commands: configure the client, start the asynchronous request,
    ''' then show the status window with a cancel button while the mHttp events deliver the outcome.
    ''' </summary>
    Private Sub mnuOnlineStatoTWS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOnlineStatoTWS.Activate
        initHttp()
        mHttp.BeginReadTWSstatus()
        mStato.Show(TestiLoc.frmMain.StatoTWS, Background.WindowOptions.ShowCancel)
    End Sub

    Private Sub mnuOnlineStartTWS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOnlineStartTWS.Activate
        initHttp()
        mHttp.BeginTWScontrol(Http.ComandiTWS.Start)
        ' The status caption is formatted with the PLC name from the common resources.
        mStato.Show(TestiLoc.frmMain.StartTWSFormat(Res.CommonRes.PLCName), Background.WindowOptions.ShowCancel)
    End Sub

    Private Sub mnuOnlineStopTWS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOnlineStopTWS.Activate
        initHttp()
        mHttp.BeginTWScontrol(Http.ComandiTWS.Stop)
        mStato.Show(TestiLoc.frmMain.StopTWSFormat(Res.CommonRes.PLCName), Background.WindowOptions.ShowCancel)
    End Sub

    Private Sub mnuOnlineRestartTWS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOnlineRestartTWS.Activate
        initHttp()
        mHttp.BeginTWScontrol(Http.ComandiTWS.Restart)
        mStato.Show(TestiLoc.frmMain.RestartTWSFormat(Res.CommonRes.PLCName), Background.WindowOptions.ShowCancel)
    End Sub

    Private Sub mnuOnlineResetTWS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOnlineResetTWS.Activate
        initHttp()
        mHttp.BeginTWScontrol(Http.ComandiTWS.Reset)
        mStato.Show(TestiLoc.frmMain.CmdResetTWSFormat(Res.CommonRes.PLCName), Background.WindowOptions.ShowCancel)
    End Sub

    Private Sub mnuOnlineStatoPLC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOnlineStatoPLC.Activate
        initHttp()
        ' Reads PLC status through the same HTTP client as the TWS commands; the result is logged
        ' by mHttp_CommandCompleted.
        mHttp.BeginReadPLCstatus()
        mStato.Show(TestiLoc.frmMain.StatoPLC, Background.WindowOptions.ShowCancel)
    End Sub


    Private Sub mnuOnlineStatoStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOnlineStatoStart.Activate
        initHttp()
        mHttp.BeginPLCcontrol(Http.ComandiPLC.Start)
        mStato.Show(TestiLoc.frmMain.StartPLC, Background.WindowOptions.ShowCancel)
    End Sub

    Private Sub mnuOnlineStatoStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOnlineStatoStop.Activate
        initHttp()
        mHttp.BeginPLCcontrol(Http.ComandiPLC.Stop)
        mStato.Show(TestiLoc.frmMain.StopPLC, Background.WindowOptions.ShowCancel)
    End Sub

    Private Sub mnuOnlineStatoRestart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOnlineStatoRestart.Activate
        initHttp()
        mHttp.BeginPLCcontrol(Http.ComandiPLC.Restart)
        mStato.Show(TestiLoc.frmMain.RestartPLC, Background.WindowOptions.ShowCancel)
    End Sub

#End Region

#Region "MenuStrumenti"

    Private Sub mnuStrumentiTerminalDebug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStrumentiTerminalDebug.Activate
        ' The bottom panel is shown first, then its second tab (index 1) is selected.
        visualizzaPannelloBasso(True)
        tcLogDebug.SelectedIndex = 1
    End Sub
    Private Sub mnuStrumentiFinestraDiLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStrumentiFinestraDiLog.Activate
        showFinestraDiLog()
    End Sub

    Private Sub mnuStrumentiOpzioniLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStrumentiOpzioniLog.Activate
        Dim form As New frmOpzioniGenerali
        form.ShowDialog()
    End Sub

    Private Sub mnuStrumentiParCOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStrumentiParCOM.Activate
        Dim form As New frmSetCOM(PlcTWS)
        form.ShowDialog()
    End Sub
    Private Sub mnuStrumentiParModem_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuStrumentiParModem.Activate
        Dim form As New frmSetComModem
        form.ShowDialog()
    End Sub

    Private Sub mnuStrumentiSelPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStrumentiSelPS.Activate
        ' PS and Ethernet behave as a pair of radio items: selecting one clears the other's check
        ' and sets ZprogIsEthernet accordingly.
        Me.mnuStrumentiSelPS.Checked = True
        Me.mnuStrumentiSelEth.Checked = False
        PlcTWS.Opzioni.ZprogIsEthernet = False
    End Sub
    Private Sub mnuStrumentiSelEth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStrumentiSelEth.Activate
        Me.mnuStrumentiSelPS.Checked = False
        Me.mnuStrumentiSelEth.Checked = True

        PlcTWS.Opzioni.ZprogIsEthernet = True
    End Sub

    Private Sub mnuStrumentiRete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStrumentiRete.Activate
        Dim frm As New frmConfigurazioneRete
        frm.ShowDialog()
    End Sub
#End Region

#Region "MenuAiuto"
    Private Sub mnuAiutoGuida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAiutoGuida.Activate
        ' The help topic is taken from the form's Tag, which must be set, or ToString fails.
        Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
    End Sub

    Private Sub mnuAiutoAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAiutoAbout.Activate
        Dim frm As New Dratefen.Finestre.frmAbout

        With frm
            .BorderStyleImage = BorderStyle.None
            .LogoImage = Res.CommonRes.LogoAboutZNET
            .Web = Res.CommonRes.CompanyWEB
            .Email = Res.CommonRes.CompanyEmail
            .ApplicationName = Landador.Configurazione.App.Descrizione

            Dim Build As String = String.Empty

            ' A non-zero Build appends a beta marker; e.g. Build 3 shows the formatted version
            ' followed by " (Beta 3)", while Build 0 shows the version alone.
            If Landador.Configurazione.App.Build > 0 Then Build = " (Beta " & Landador.Configurazione.App.Build & ")"

            .Version = Landador.Configurazione.App.VersioneFormattata & Build

            .Company = Landador.Configurazione.App.Azienda
            .Copyright = Landador.Configurazione.App.Copyright

            .ShowDialog(Me)
        End With

    End Sub


    Private Sub mnuAiutoLicenza_Activate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAiutoLicenza.Activate
        showLicenceForm()
    End Sub

    ''' <summary>
    ''' Config.SoftwareLicence chooses which registration form appears; the flag is checked again on
    ''' each retry.
    ''' </summary>
    Private Sub showLicenceForm()
        If Config.SoftwareLicence Then
            Dim f As New ZNET.frmRegistrazione
            ' Cancel reopens the form through a recursive call, so the method returns only when
            ' the dialog closes with a result other than Cancel.
            If f.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
                showLicenceForm()
            End If
        Else
            Dim f As New ZNET.frmRegMx
            If f.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
                showLicenceForm()
            End If
        End If
    End Sub

    Private Sub mnuAiutoUpdate_Activate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAiutoUpdate.Activate
        Dim frm As New Dratefen.Finestre.frmUpdate
        frm.ShowDialog()
    End Sub
#End Region

#Region "Utils"

    ''' <summary>
    ''' Refreshes the clock and date in the status bar each tick, using the current culture's long
    ''' time and short date formats.
    ''' </summary>
    Private Sub Timer1Secondo_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1Secondo.Tick
        sbiOra.Text = Now.ToLongTimeString
        sbiData.Text = Now.ToShortDateString
    End Sub

    ''' <summary>
    ''' Each panel helper keeps its toolbar button check, the panel and its splitter in the same
    ''' visible state, then re-lays out the child windows for the new space.
    ''' </summary>
    Private Sub visualizzaPannelloBasso(ByVal Valore As Boolean)
        Me.pbWatch.Checked = Valore
        pnlBasso.Visible = Valore
        SplitterO1.Visible = Valore
        RidimensionaChildren()
    End Sub

    Private Sub visualizzaPannelloAlto(ByVal Valore As Boolean)
        pbProgetto.Checked = Valore
        pnlAlto.Visible = Valore
        SplitterO0.Visible = Valore
        RidimensionaChildren()
    End Sub

    Private Sub visualizzaPannelloSx(ByVal Valore As Boolean)
        pbTree.Checked = Valore
        pnlSinistra.Visible = Valore
        SplitterV1.Visible = Valore
        RidimensionaChildren()
    End Sub

    ''' <summary>
    ''' Puts menu and toolbar into the no-project state: the title shows only description and
    ''' version, only new, open and recent-project commands stay in the File menu, and the Project
    ''' and Online menus are hidden.
    ''' </summary>
    Private Sub impostazioniMenuVuoto()
        Me.Text = " " & Landador.Configurazione.App.Descrizione & " - " & Landador.Configurazione.App.VersioneFormattata
        mnuFileNuovo.Visible = True
        mnuFileApri.Visible = True
        mnuFileApriZTWS.Visible = True
        mnuFileChiudi.Visible = False
        mnuFileSalva.Visible = False
        mnuFileSalvaConNome.Visible = False
        mnuFileSalvaIsagraf.Visible = False
        mnuFileCompilaIsagraf.Visible = False
        mnuFileMovicon.Visible = False
        mnuFileAnteprima.Visible = False
        mnuFileStampa.Visible = False
        mnuFileReport.Visible = False
        mnuFileProgettiRecenti.Visible = True
        mnuProgetto.Visible = False
        mnuOnline.Visible = False
        mnuStrumentiSelEth.Visible = False
        mnuStrumentiSelPS.Visible = False
        mnuStrumentiRete.Visible = False

        'pulsantiera
        pbNuovo.Visible = True
        pbApri.Visible = True
        pbSalva.Visible = False
        pbDownload.Visible = False
        pbDownloadIsa.Visible = False
        pbSalvaIsagraf.Visible = False
        pbCompila.Visible = False
        pbCreaMovicon.Visible = False
        pbApriProgettoIsagraf.Visible = False
        pbDebugProgettoIsagraf.Visible = False
        pbChiudi.Visible = False
        pbProgetto.Visible = False
        pbWatch.Visible = True
        pbTree.Visible = False
        pbToCodesys.Visible = False
        pbFromCodesys.Visible = False
        pbCodesysProject.Visible = False
        ' External tool launchers stay visible here because they do not need an open project.
        pbOPCServerIO.Visible = True
        pbOPCServer.Visible = True
        pbDataRecorder.Visible = False
        pbWebEditor.Visible = False
        pbTrendViewer.Visible = True
        pbMovicon.Visible = True
        pbIsaGraf.Visible = True
        pbCodesys.Visible = True

        ' The top and left panels are hidden as well, while the bottom panel keeps its current
        ' state since pbWatch stays visible.
        visualizzaPannelloAlto(False)
        visualizzaPannelloSx(False)
    End Sub

#End Region


End Class
