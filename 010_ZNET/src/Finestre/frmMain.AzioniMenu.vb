' Handles the main window's menu commands and keeps its menus, toolbar and panels in step with the
' open project. Most dialogs are built from the shared PlcTWS object and MainLog, and the project
' is marked modified where a change needs saving. Each online command to the TWS or PLC follows
' one path: initHttp builds a new Http client from PlcTWS, a Begin call starts the command, and
' mStato shows a status window that can be cancelled. The mHttp completion, failure and cancel
' events then log the outcome and close mStato. The same file checks for updates through mUpdater,
' launches external tools, and saves and restores the window layout in an INI file.
Imports ZNET.Progetto
Imports ZNET.Finestre
Imports ZNET.TestiNs
Imports Landador.Extensions

Namespace Finestre
Partial Public Class frmMain
#Region "Azioni Menu"

#Region "File"
    ''' <summary>
    ''' Asks for a target folder, compiles the project and then starts building the archive there.
    ''' The success message is written only when ErrorOrCancel reads False right after
    ''' BeginCreaArchivio returns.
    ''' </summary>
    Private Sub miFileCreaZip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFileCreaZip.Click
        Dim fbd As New FolderBrowserDialog
        fbd.ShowNewFolderButton = True
        fbd.RootFolder = Environment.SpecialFolder.Desktop
        ' The dialog opens on the project folder, with the desktop as its root.
        fbd.SelectedPath = PlcTWS.CartellaProgetto
        fbd.Description = TestiLoc.frmMain.ChooseFolderZip
        If fbd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' The compile handler is called directly with Nothing for sender and arguments, so
            ' that handler must not depend on either.
            miOnlineCompilaProgetto_Click(Nothing, Nothing)
            Config.OperazioniAsincrone.BeginCreaArchivio(fbd.SelectedPath)
            If Config.OperazioniAsincrone.ErrorOrCancel = False Then
                MainLog.WriteInfo(TestiLoc.Common.CreazioneArchivioOK)
            End If
        End If
    End Sub

#End Region

#Region "Progetto"

    Private Sub miProgettoProprieta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miProgettoProprieta.Click
        Dim frm As New frmProjectProperty(PlcTWS.Opzioni)
        ' Modificato is set only when the properties dialog returns OK.
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then PlcTWS.Modificato = True
    End Sub

    Private Sub miProgettoOpzioni_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miProgettoOpzioni.Click
        Dim frm As New frmOpzioniTWS(PlcTWS, MainLog)
        frm.ShowDialog()
        ' Focus goes back to the control in the editing area after the modal dialog closes; the
        ' check covers the case where no control is open.
        If mControlloCorrente IsNot Nothing Then mControlloCorrente.Focus()
    End Sub

    Private Sub miProgettoParametriDiConnessione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miProgettoParametriDiConnessione.Click
        ' Linux targets use the frmParametriConn4 dialog and all other targets use
        ' frmParametriConn.
        If PlcTWS.IsLinux Then
            Dim frm As New frmParametriConn4(PlcTWS, MainLog)
            frm.ShowDialog()
        Else
            Dim frm As New frmParametriConn(PlcTWS, MainLog)
            frm.ShowDialog()
        End If

        If mControlloCorrente IsNot Nothing Then mControlloCorrente.Focus()
    End Sub

    Private Sub miProgettoTelecontrollo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miProgettoTelecontrollo.Click
        ' Toggles remote control, mirrors the flag in the menu check and rebuilds the tree with
        ' AggiornaTV. The telecontrol pane is selected and the project compiled only when the flag
        ' turns on; turning it off just marks the project modified.
        PlcTWS.Opzioni.IsTelecontrollo = Not PlcTWS.Opzioni.IsTelecontrollo
        miProgettoTelecontrollo.Checked = PlcTWS.Opzioni.IsTelecontrollo
        AggiornaTV()
        If PlcTWS.Opzioni.IsTelecontrollo Then
            nb.SelectedPane = npTelecontrollo
        End If
        PlcTWS.Modificato = True
        If PlcTWS.Opzioni.IsTelecontrollo Then
            miOnlineCompilaProgetto_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub miProgettoWizard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miProgettoWizard.Click
        ' For the TWS4 family, the wizard is followed by a TWS restart over HTTP, but only when
        ' Ethernet programming is selected and the wizard was not left without changes. The TWS5
        ' wizard never triggers a restart.
        If PlcTWS.IsTWS4_Family Then
            Dim frm As New frmWizardMod(PlcTWS, MainLog)
            frm.ShowDialog()
            If PlcTWS.Opzioni.ZprogIsEthernet AndAlso frm.EsciSenzaFareNulla = False Then
                onlineRestartTWS()
            End If
        Else 'tws5
            Dim frm As New frmWizardModTWS5(PlcTWS, MainLog)
            frm.ShowDialog()
        End If
    End Sub

    Private Sub miProgettoOccupazione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miProgettoOccupazione.Click
        Dim frm As New FrmOccupazione()
        frm.ShowDialog()
    End Sub

    Private Sub miProgettoTrovaModuli_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miProgettoTrovaModuli.Click
        ' A False result from chiudiControlloCorrente means the search may go ahead, the same
        ' reading procediConDownload uses. Unsaved changes are saved before the module search
        ' dialog opens.
        If chiudiControlloCorrente() = False Then
            If PlcTWS.Modificato Then
                salvaProgetto(mFileProgetto)
            End If

            Dim frm As New frmTrovaModuli
            frm.ShowDialog(Me)
            With PlcTWS
                ' The restart after a module search follows the same rule as after the wizard:
                ' TWS4 family, Ethernet programming, and a dialog that did something.
                If .IsTWS4_Family AndAlso .Opzioni.ZprogIsEthernet AndAlso frm.EsciSenzaFareNulla = False Then
                    onlineRestartTWS()
                End If
            End With
        End If
    End Sub

#End Region

#Region "Online"
    Private Sub miOnlineIndirizzo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miOnlineIndirizzo.Click
        ' The address-change dialog depends on the target. TWS4 family targets close the current
        ' control first and use the Mini dialog on MiniRTU, while other targets use the TWS5
        ' dialog and leave the current control open.
        If PlcTWS.IsTWS4_Family Then
            chiudiControlloCorrente()
            If PlcTWS.IsMiniRTU Then
                Dim frm As New frmCambioIndirizzoMini(PlcTWS, MainLog)
                frm.ShowDialog()
            Else
                Dim frm As New frmCambioIndirizzo4(PlcTWS, MainLog)
                frm.ShowDialog()
            End If
        Else
            Dim frm As New frmCambioIndirizzo5(PlcTWS, MainLog)
            frm.ShowDialog()
        End If
    End Sub

    Private Sub miOnlineDataOra_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miOnlineDataOra.Click
        Dim frm As New frmDataOra(PlcTWS, MainLog)
        frm.ShowDialog()
    End Sub

    Private Sub miOnlineDownloadAvanzato_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miOnlineDownloadAvanzato.Click
        ' The project is saved every time, before the advanced download dialog opens.
        salvaProgetto(mFileProgetto)
        Dim frm As New frmDownloadAvanzato(PlcTWS)
        frm.ShowDialog()
    End Sub

#Region "Web Server TWS e PLC"

    Private Sub miOnlineTwsPlcStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miOnlineTwsPlcStatus.Click
        ' Keeps a single modeless status window. A second click only activates it, and a new one
        ' is created after FormClosed has cleared the reference.
        If mFrmStatoTWS Is Nothing Then
            mFrmStatoTWS = New frmStatoTWS(PlcTWS, MainLog)
            mFrmStatoTWS.Show(Me)
        Else
            mFrmStatoTWS.Activate()
        End If
    End Sub

    Private Sub mFrmStatoTWS_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles mFrmStatoTWS.FormClosed
        mFrmStatoTWS = Nothing
    End Sub

    ''' <summary>
    ''' When the user cancels the status window, the HTTP command is cancelled only if it is still
    ''' running. The mHttp Cancelled event then closes the window.
    ''' </summary>
    Private Sub mStato_Cancel(ByVal sender As Object, ByVal e As System.EventArgs) Handles mStato.Cancel
        If mHttp.IsRunning Then
            mHttp.Cancel()
        End If
    End Sub

    Private Sub mHttp_Cancelled(ByVal sender As Object, ByVal e As System.EventArgs) Handles mHttp.Cancelled
        mStato.Close()
    End Sub

    ''' <summary>
    ''' Each way an HTTP command can end (completed, failed, cancelled) closes mStato; completion
    ''' logs the returned text as information.
    ''' </summary>
    Private Sub mHttp_CommandCompleted(ByVal sender As Object, ByVal e As CommandCompletedEventArgs) Handles mHttp.CommandCompleted
        MainLog.WriteInfo(e.Result)
        mStato.Close()
    End Sub

    Private Sub mHttp_Failed(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs) Handles mHttp.Failed
        MainLog.WriteError(e.Exception.Message)
        mStato.Close()
    End Sub

    ''' <summary>
    ''' Builds a new Http client on every call. Because mHttp is bound with Handles, assigning a new
    ''' object moves the event handlers to it. Address, protocol and timeout always come from the
    ''' connection settings; on MiniRTU the port and credentials come from ParametriStraton, and on
    ''' other targets from the HTTP connection fields.
    ''' </summary>
    Private Sub initHttp()
        With PlcTWS
            mHttp = New Http(Me)
            mHttp.Address = .ConnIndirizzoTCP
            If .IsMiniRTU Then
                mHttp.Protocol = .ConnHttpProtocol
                mHttp.Port = .ParametriStraton.WebServerPort
                mHttp.User = .ParametriStraton.WebRootUser
                mHttp.Password = .ParametriStraton.WebRootPassword
            Else
                mHttp.Protocol = .ConnHttpProtocol
                mHttp.Port = .ConnHttpPort
                mHttp.User = .HttpUser
                mHttp.Password = .HttpPassword
            End If
            mHttp.Timeout = .TimeoutTCP
            mHttp.TWS = PlcTWS
        End With
    End Sub

    ''' <summary>
    ''' Every online helper below follows the same steps: initialise the client, start the
    ''' asynchronous command, then show mStato with cancel enabled.
    ''' </summary>
    Private Sub onlineStatoTWS()
        initHttp()
        mHttp.BeginReadTWSstatus()
        mStato.Show(TestiLoc.frmMain.StartTWS.FormatWith("TWS"), Landador.Background.WindowOptions.CanCancel)
    End Sub

    Private Sub onlineStartTWS()
        initHttp()
        mHttp.BeginTWScontrol(Http.ComandiTWS.Start)
        mStato.Show(TestiLoc.frmMain.StartTWS.FormatWith("TWS"), Landador.Background.WindowOptions.CanCancel)
    End Sub

    Private Sub onlineStopTWS()
        initHttp()
        mHttp.BeginTWScontrol(Http.ComandiTWS.Stop)
        mStato.Show(TestiLoc.frmMain.StopTWS.FormatWith("TWS"), Landador.Background.WindowOptions.CanCancel)
    End Sub

    ''' <summary>
    ''' A pending reboot request on a TWS4 family target turns this restart into a Reset. The
    ''' IsReboot flag is cleared before the command is sent, so it applies once; otherwise a plain
    ''' Restart is sent.
    ''' </summary>
    Private Sub onlineRestartTWS()
        initHttp()
        If PlcTWS.IsTWS4_Family AndAlso PlcTWS.ParametriStraton.IsReboot Then
            PlcTWS.ParametriStraton.IsReboot = False
            mHttp.BeginTWScontrol(Http.ComandiTWS.Reset)
            mStato.Show(TestiLoc.frmMain.ResetTWS.FormatWith("TWS"), Landador.Background.WindowOptions.CanCancel)
        Else
            mHttp.BeginTWScontrol(Http.ComandiTWS.Restart)
            mStato.Show(TestiLoc.frmMain.RestartTWS.FormatWith("TWS"), Landador.Background.WindowOptions.CanCancel)
        End If
    End Sub

    ''' <summary>
    ''' Always sends Reset, whatever the IsReboot flag says.
    ''' </summary>
    Private Sub onlineResetTWS()
        initHttp()
        mHttp.BeginTWScontrol(Http.ComandiTWS.Reset)
        mStato.Show(TestiLoc.frmMain.CmdResetTWS.FormatWith("TWS"), Landador.Background.WindowOptions.CanCancel)
    End Sub

    Private Sub onlineStatoPLC()
        initHttp()
        mHttp.BeginReadPLCstatus()
        mStato.Show(TestiLoc.frmMain.StatoPLC, Landador.Background.WindowOptions.CanCancel)
    End Sub

    Private Sub onlineStartPLC()
        initHttp()
        mHttp.BeginPLCcontrol(Http.ComandiPLC.Start)
        mStato.Show(TestiLoc.frmMain.StartPLC, Landador.Background.WindowOptions.CanCancel)
    End Sub

    Private Sub onlineStopPLC()
        initHttp()
        mHttp.BeginPLCcontrol(Http.ComandiPLC.Stop)
        mStato.Show(TestiLoc.frmMain.StopPLC, Landador.Background.WindowOptions.CanCancel)
    End Sub

    Private Sub onlineRestartPLC()
        initHttp()
        mHttp.BeginPLCcontrol(Http.ComandiPLC.Restart)
        mStato.Show(TestiLoc.frmMain.RestartPLC, Landador.Background.WindowOptions.CanCancel)
    End Sub

#End Region

#End Region

#Region "Strumenti"

    ''' <summary>
    ''' Tab index 1 of tcLogDebug is the debug terminal; ShowFinestraDiLog selects index 0 for the
    ''' log.
    ''' </summary>
    Private Sub miStrumentiTerminalDebug_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miStrumentiTerminalDebug.Click
        visualizzaPannelloBasso(True)
        tcLogDebug.SelectedIndex = 1
    End Sub

    Private Sub miStrumentiFinestraDiLog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miStrumentiFinestraDiLog.Click
        ShowFinestraDiLog()
    End Sub

    Private Sub miStrumentiOpzioniLog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miStrumentiOpzioniLog.Click
        Dim lang As New frmOpzioniGenerali
        lang.ShowDialog()
        If lang.LanguageEdited Then
            ' After a language change, the main form closes only if the user answers Yes;
            ' otherwise the change waits for the next start.
            If MessageBox.Show(Me, Dratefen.Testi.TestiCommon.LanguageEdited, "Z-NET4", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.Yes Then
                Me.Close()
            End If
        End If
    End Sub

    Private Sub miStrumentiParCOM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miStrumentiParCOM.Click
        Dim frm As New frmSetCOM(PlcTWS)
        frm.ShowDialog()
    End Sub

    Private Sub miStrumentiSelPS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miStrumentiSelPS.Click
        ' Serial and Ethernet programming are exclusive menu choices that write ZprogIsEthernet;
        ' neither marks the project modified.
        miStrumentiSelPS.Checked = True
        miStrumentiSelEth.Checked = False
        PlcTWS.Opzioni.ZprogIsEthernet = False
    End Sub

    Private Sub miStrumentiSelEth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miStrumentiSelEth.Click
        miStrumentiSelPS.Checked = False
        miStrumentiSelEth.Checked = True
        PlcTWS.Opzioni.ZprogIsEthernet = True
    End Sub

    Private Sub miStrumentiRete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miStrumentiRete.Click
        Dim frm As New frmConfigurazioneRete
        frm.ShowDialog()
    End Sub

#End Region

#Region "Help"

    Private Sub miAiutoGuida_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miAiutoGuida.Click
        ' The help topic key is taken from the form's Tag.
        Config.HTMLHelp.VisualizzaTopic(Tag.ToString, Nothing)
    End Sub

    Private Sub miAiutoAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miAiutoAbout.Click
        Dim frm As New Dratefen.Finestre.frmAbout()
        frm.LogoImage = Res.CommonRes.LogoAboutZNET
        frm.BorderStyleImage = BorderStyle.None
        frm.Web = Res.CommonRes.CompanyWEB
        frm.Email = Res.CommonRes.CompanyEmail
        frm.ApplicationName = Landador.Configurazione.App.Descrizione
        frm.Version = Dratefen.Testi.TestiCommon.VersioneZNET.FormatWith(Impostazioni.GetZnetDratefenVersion)
        frm.Company = Res.CommonRes.CompanyFullName
        frm.Copyright = Res.CommonRes.CompanyCopyright
        frm.Info = TestiLoc.frmMain.LinkInfo
        frm.ShowDialog(Me)
        ' Clearing the local variable after the modal dialog closes only drops the reference.
        frm = Nothing
    End Sub

    ''' <summary>
    ''' Opens the licence dialog in use. Its licence-type button closes it with Cancel after
    ''' switching Config.SoftwareLicence, and the other dialog opens then.
    ''' </summary>
    Private Sub miAiutoLicenza_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miAiutoLicenza.Click
        Dim software As Boolean
        Do
            ' The licence mode is read before each dialog, so the loop condition can see a switch
            ' made while the dialog was open.
            software = Config.SoftwareLicence
            Dim frm As Form
            If software Then frm = New frmRegistrazione Else frm = New frmRegMx
            frm.ShowDialog(Me)
            ' Each licence form is disposed before the loop may open the other one.
            frm.Dispose()
        Loop While software <> Config.SoftwareLicence
    End Sub

    Private Sub miAiutoUpdate_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles miAiutoUpdate.Click
        Me.checkUpdate(True)
    End Sub
#End Region

#Region "Updater"

    ''' <summary>
    ''' Builds the updater once, on first use, reading the update URL from the settings INI with
    ''' UpdateUrl as the fallback. showNoConfirm is kept in mShowNoConfirm so the availability
    ''' handler knows whether to report that no update exists. The running assembly version is
    ''' passed to Check for comparison.
    ''' </summary>
    Private Sub checkUpdate(ByVal showNoConfirm As Boolean)
        If mUpdater Is Nothing Then
            Dim ini As New Landador.Configurazione.INI(Config.FileImpostazioni)
            ini.LoadFile()
            ini.Sezione = Config.sezImpostazioni
            mUpdater = New it.dratefen.updater.Updater(ini.LeggiChiave(chUpdateUrl, Me.UpdateUrl), Me.UpdateSectionVersion, Me.UpdateSectionUrl, String.Empty, False)
        End If
        Me.mShowNoConfirm = showNoConfirm
        Dim eVer As Version = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version
        Me.mUpdater.Check(True, eVer)
    End Sub

    ''' <summary>
    ''' Returns True when nothing blocks a download. With a project open, a True result from
    ''' chiudiControlloCorrente or a False result from chiudiProgetto cancels the download;
    ''' otherwise the recent-files list is saved first. With no project open it returns True at
    ''' once.
    ''' </summary>
    Private Function procediConDownload() As Boolean
        If Me.mIsProgettoAperto Then
            If Me.chiudiControlloCorrente Then Return False
            If Not Me.chiudiProgetto() Then Return False
            salvaFileRecenti()
        End If

        Return True
    End Function

    Private Sub mUpdater_OnUpdateAvailable(ByVal sender As Object, ByVal e As it.dratefen.updater.OnUpdateAvailableHandlerEventArgs) Handles mUpdater.OnUpdateAvailable
        ' Only interactive checks produce a dialog.
        If e.Interactive = False Then Exit Sub
        Dim frm As New Dratefen.Finestre.frmUpdate
        frm.Titolo = "Dratefen Z-NET4 Updater"
        frm.LogoImage = New System.Drawing.Icon(Me.Icon, New Size(64, 64)).ToBitmap
        frm.VersioneAttuale = Dratefen.Testi.TestiCommon.VersioneInstallata.FormatWith(Impostazioni.GetZnetDratefenVersion)

        If e.Available Then
            ' The version is shown as four dotted parts; for example Major 4, Minor 2, Build 0 and
            ' Revision 17 give 4.2.0.17.
            frm.lbl.Text = Dratefen.Testi.TestiCommon.UpdateNewVersion.FormatWith(String.Format("{0}.{1}.{2}.{3}", e.Version.Major, e.Version.Minor, e.Version.Build, e.Version.Revision))
            If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The download starts only after the user confirms and the open project has been
                ' closed.
                If procediConDownload() Then mUpdater.Download()
            End If
        Else
            ' When no update exists, a message appears only for checks started from the menu,
            ' which pass True.
            If Me.mShowNoConfirm Then
                frm.lbl.Text = Dratefen.Testi.TestiCommon.UpdateNoNewVersion
                frm.btnDownload.Visible = False
                frm.ShowDialog(Me)
            End If
        End If
    End Sub

    Private Sub mUpdater_OnUpdateDownloaded(ByVal sender As Object, ByVal e As it.dratefen.updater.OnUpdateDownloadCompleteHandlerEventArgs) Handles mUpdater.OnUpdateDownloaded
        ' On success the downloaded executable is started; on error only a warning is shown.
        If e.Error Then
            MessageBox.Show(Dratefen.Testi.TestiCommon.UpdateError2, "Z-NET4", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            it.dratefen.updater.ProcessStarter.Open(e.Exe, True)
        End If
    End Sub
#End Region

    Private Sub Timer1Secondo_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1Secondo.Tick
        ' Refreshes the status-bar clock and date on each tick.
        Me.slOra.Text = Now.ToLongTimeString
        Me.slData.Text = Now.ToShortDateString
    End Sub

    ''' <summary>
    ''' Each panel helper keeps three things in step: the toolbar button check, the panel and its
    ''' splitter.
    ''' </summary>
    Private Sub visualizzaPannelloBasso(ByVal Valore As Boolean)
        tbWatch.Checked = Valore
        pnlBasso.Visible = Valore
        SplitterO1.Visible = Valore
    End Sub

    Private Sub visualizzaPannelloAlto(ByVal Valore As Boolean)
        tbProgetto.Checked = Valore
        pnlAlto.Visible = Valore
        SplitterO0.Visible = Valore
    End Sub

    Private Sub visualizzaPannelloSx(ByVal Valore As Boolean)
        tbTree.Checked = Valore
        pnlSinistra.Visible = Valore
        SplitterV1.Visible = Valore
    End Sub

    ''' <summary>
    ''' Sets menus and toolbar for the state with no project open: only new, open and recent items,
    ''' with the project, online and network tool entries hidden. The Codesys and Straton buttons
    ''' are shown but enabled only when the tool is installed.
    ''' </summary>
    Private Sub impostazioniMenuVuoto()
        SetText()

        ' file
        miFileNuovo.Visible = True
        miFileApri.Visible = True
        miFileApriZTWS.Visible = True
        miFileChiudi.Visible = False
        miFileSalva.Visible = False
        miFileSalvaConNome.Visible = False
        miFileCreaZip.Visible = False
        miFileProgettiRecenti.Visible = True
        miFileSep1.Visible = True

        ' progetto
        miProgetto.Visible = False
        miOnline.Visible = False

        ' strumenti
        miStrumentiSelEth.Visible = False
        miStrumentiSelPS.Visible = False
        miStrumentiSep1.Visible = False
        miStrumentiRete.Visible = False
        miStrumentiSep2.Visible = False

        ' toolbar

        tbNuovo.Visible = True
        tbApri.Visible = True
        tbSalva.Visible = False
        tbSep1.Visible = True
        tbChiudi.Visible = False
        tbSep2.Visible = False
        tbProgetto.Visible = False
        tbWatch.Visible = True
        tbTree.Visible = False
        tbSep3.Visible = True
        tbConfigToTWS.Visible = False
        tbCompilaProgetto.Visible = False
        tbSep4.Visible = False
        tbCodesysProject.Visible = False
        tbStratonProject.Visible = False
        tbSep5.Visible = False
        ' The OPC button appears only when an OPC server type is configured.
        tbOPCServerIO.Visible = Config.OpcServerToStart <> Config.OpcServerType.None
        tbWebFacory.Visible = False

        tbCodesys.Visible = True
        tbCodesys.Enabled = Codesys.CodesysHelper.IsCodesysInstalled
        tbStraton.Visible = True
        tbStraton.Enabled = StratonHelper.IsStratonInstalled

        ' pannelli
        visualizzaPannelloAlto(False)
        visualizzaPannelloSx(False)

    End Sub

    ''' <summary>
    ''' Sets menus and toolbar for an open project. statiNonWiz is True only for the ZNET project
    ''' type; wizard project types hide connection settings, compile, configuration download and the
    ''' online tools.
    ''' </summary>
    Private Sub abilitazioneMenu()
        With PlcTWS
            Dim statiNonWiz As Boolean = .TipoProgetto = Config.TipiProgetto.ZNET

            ' toolbar
            tbNuovo.Visible = False
            tbApri.Visible = False
            tbSalva.Visible = True
            tbChiudi.Visible = True
            tbProgetto.Visible = True
            tbWatch.Visible = True
            tbTree.Visible = True

            tbConfigToTWS.Visible = statiNonWiz
            tbCompilaProgetto.Visible = statiNonWiz
            tbCodesysProject.Visible = .IsCodesys
            tbStratonProject.Visible = .IsTWS4_Family
            tbStratonProject.Enabled = StratonHelper.IsStratonInstalled
            ' The separator is shown only when one of the two project buttons beside it is
            ' visible.
            tbSep5.Visible = tbCodesysProject.Visible Or tbStratonProject.Visible
            tbOPCServerIO.Visible = Config.OpcServerToStart <> Config.OpcServerType.None
            Me.tbWebFacory.Visible = .IsLinux

            Me.tbCodesys.Visible = .IsCodesys
            Me.tbStraton.Visible = .IsTWS4_Family

            ' menu
            miFileNuovo.Visible = False
            miFileApri.Visible = False
            miFileApriZTWS.Visible = False
            miFileChiudi.Visible = True
            miFileSalva.Visible = True
            miFileSalvaConNome.Visible = True
            miFileCreaZip.Visible = .IsLinux
            miFileProgettiRecenti.Visible = False
            miFileSep1.Visible = False

            miProgetto.Visible = True
            miOnline.Visible = True
            Me.miOnlineUploadZipToTarget.Visible = .IsLinux
            miProgettoParametriDiConnessione.Visible = statiNonWiz
            miProgettoTelecontrollo.Visible = .TelecontrolloEnabled
            miProgettoTelecontrollo.Checked = .Opzioni.IsTelecontrollo
            miProgettoWebFactory.Visible = .IsLinux
            miAggiungiModulo.Visible = True
            miEliminaModulo.Visible = True

            miProgettoTrovaModuli.Visible = True
            miProgettoWizard.Visible = True
            miProgettoOccupazione.Visible = True
            miStrumentiSelEth.Visible = statiNonWiz
            miStrumentiSelPS.Visible = statiNonWiz
            miStrumentiSep1.Visible = statiNonWiz
            miStrumentiRete.Visible = statiNonWiz
            miStrumentiSep2.Visible = statiNonWiz
            miOnlineCompilaProgetto.Visible = statiNonWiz
            If statiNonWiz Then
                ' Compile and configuration download are enabled only when the matching tool is
                ' installed: Codesys for TWS5 and Straton for the TWS4 family. Outside ZNET
                ' projects their Enabled state is left as it was and they are only hidden.
                Dim b As Boolean = (PlcTWS.IsTWS5 AndAlso Codesys.CodesysHelper.IsCodesysInstalled) OrElse
                    (PlcTWS.IsTWS4_Family AndAlso StratonHelper.IsStratonInstalled)
                miOnlineCompilaProgetto.Enabled = b
                tbCompilaProgetto.Enabled = b

                miOnlineConfigToTWS.Enabled = b
                tbConfigToTWS.Enabled = b
            End If
            miOnlineConfigToTWS.Visible = statiNonWiz
            miOnlineIndirizzo.Visible = statiNonWiz
            miOnlineDataOra.Visible = statiNonWiz
            ' MiniRTU hides the advanced download, its separator and the TWS/PLC status entry.
            miOnlineDownloadAvanzato.Visible = statiNonWiz AndAlso Not .IsMiniRTU
            miOnlineSep1.Visible = statiNonWiz
            miOnlineSep2.Visible = statiNonWiz AndAlso Not .IsMiniRTU
            miOnlineTwsPlcStatus.Visible = statiNonWiz AndAlso Not .IsMiniRTU
        End With

    End Sub

    ''' <summary>
    ''' Brings a running instance to the front, or else starts the executable. An instance is reused
    ''' only when arguments are given and a process named nome has a main window title containing
    ''' those arguments with quotes removed; for example, "C:\p\a.prj" is matched as C:\p\a.prj.
    ''' With no match or no arguments, a new process starts.
    ''' </summary>
    Private Sub avviaApplicazione(ByVal nome As String, ByVal path As String, Optional ByVal arguments As String = "", Optional ByVal workingdirectory As String = "")
        'GetProcessesByName puo' restituire un'eccezione, quindi messo try catch
        Dim process As Process()
        Try
            ' If the process list cannot be read, the error is logged and nothing is launched.
            process = Diagnostics.Process.GetProcessesByName(nome)
        Catch ex As Exception
            MainLog.WriteError(ex.Message)
            Return
        End Try

        If process.Length > 0 AndAlso String.IsNullOrEmpty(arguments) = False Then
            Dim p As Process
            Dim arg As String = arguments.Replace("""", "")
            For Each p In process
                If p.MainWindowTitle.Contains(arg) Then
                    Try
                        AppActivate(p.Id)
                    Catch ex As Exception
                        MainLog.WriteError(ex.Message)
                    End Try
                    Return
                End If
            Next
        End If
        ' An empty path launches nothing and shows no message; a missing file shows an error box.
        If path.Length > 0 Then
            If IO.File.Exists(path) Then
                Dim psi As New ProcessStartInfo
                psi.FileName = path
                If arguments.Length > 0 Then
                    psi.Arguments = arguments
                End If
                If workingdirectory.Length > 0 Then
                    psi.WorkingDirectory = workingdirectory
                End If
                Diagnostics.Process.Start(psi)
            Else
                MessageBox.Show(TestiLoc.frmMain.FileNonEsiste.FormatWith(path), Landador.Testi.TestiComuni.Errore, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

    End Sub

    Public Sub ShowFinestraDiLog()
        visualizzaPannelloBasso(True)
        tcLogDebug.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Saves panel sizes, window state and panel visibility to the window section of the INI file.
    ''' Bounds are written only when Left is above zero, so a window at or beyond the left edge
    ''' keeps the previously stored bounds. A failed save is logged, not thrown.
    ''' </summary>
    Private Sub salvaImpostazioniFinestra(ByVal file As String)
        Dim ini As New Landador.Configurazione.INI
        ini.File = file
        ini.LoadFile()
        ini.Sezione = sezImpostazioniFinestra
        ini.ScriviChiave(chSplitterV, Me.pnlSinistra.Width)
        ini.ScriviChiave(chSplitterO, pnlBasso.Height)
        ini.ScriviChiave(chSplitterOAlta, pnlAlto.Height)
        ini.ScriviChiave(chStato, CStr(Me.WindowState))
        If Me.Left > 0 Then
            ini.ScriviChiave(chLeft, Me.Left)
            ini.ScriviChiave(chTop, Me.Top)
            ini.ScriviChiave(chWidth, Me.Width)
            ini.ScriviChiave(chHeight, Me.Height)
        End If
        ini.ScriviChiave(chTree, tbTree.Checked)
        ini.ScriviChiave(chWatch, tbWatch.Checked)
        ini.ScriviChiave(chProgetto, tbProgetto.Checked)
        Try
            ini.SaveFile()
        Catch ex As Exception
            MainLog.WriteException(ex.Message)
        End Try
    End Sub

    Private Sub apriImpostazioniFinestra(ByVal file As String)
        Dim ini As New Landador.Configurazione.INI
        ini.File = file
        ini.LoadFile()
        ini.Sezione = sezImpostazioniFinestra
        ' Bounds fall back to the current ones for a normal window and to 50, 50, 750, 550
        ' otherwise. The state is restored afterwards.
        If Me.WindowState = FormWindowState.Normal Then

            Me.SetBounds(ini.LeggiChiave(chLeft, Me.Left), ini.LeggiChiave(chTop, Me.Top), ini.LeggiChiave(chWidth, Me.Width), ini.LeggiChiave(chHeight, Me.Height))
        Else
            Me.SetBounds(ini.LeggiChiave(chLeft, 50), ini.LeggiChiave(chTop, 50), ini.LeggiChiave(chWidth, 750), ini.LeggiChiave(chHeight, 550))
        End If
        Me.WindowState = CType(ini.LeggiChiave(chStato, CInt(Me.WindowState)), FormWindowState)

        ' A saved minimized state is opened as Normal, so the window never starts minimized.
        If Me.WindowState = Windows.Forms.FormWindowState.Minimized Then
            Me.WindowState = Windows.Forms.FormWindowState.Normal
        End If

        ' Panel sizes default to 200, 200 and 182 pixels, and all three panels default to visible.
        Me.pnlSinistra.Width = ini.LeggiChiave(chSplitterV, 200)
        pnlBasso.Height = ini.LeggiChiave(chSplitterO, 200)
        pnlAlto.Height = ini.LeggiChiave(chSplitterOAlta, 182)
        visualizzaPannelloSx(ini.LeggiChiave(chTree, True))
        visualizzaPannelloBasso(ini.LeggiChiave(chWatch, True))
        visualizzaPannelloAlto(ini.LeggiChiave(chProgetto, True))
        With PlcTWS.Opzioni
            ' The Ethernet and serial checks are set from the project options and stay opposite
            ' each other.
            miStrumentiSelEth.Checked = .ZprogIsEthernet
            miStrumentiSelPS.Checked = Not miStrumentiSelEth.Checked
        End With
        'applico impostazioni default
        With PlcTWS
            ' WizTWS5 projects are always forced to serial programming and the Z_TWS5 target when
            ' the layout is restored.
            If .TipoProgetto = Config.TipiProgetto.WizTWS5 Then
                .Opzioni.ZprogIsEthernet = False
                .Target = TWS.TargetType.Z_TWS5
            End If
        End With


    End Sub

    Private Sub apriProgetto(ByVal file As String)
        ' Opens a project by file path alone, passing Nothing as the second argument of the full
        ' overload.
        apriProgetto(file, Nothing)
    End Sub



#End Region


End Class
End Namespace
