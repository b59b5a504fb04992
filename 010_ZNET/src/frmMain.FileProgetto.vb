' Opens, saves and closes a project file, and keeps the window layout, the recent-files menu and
' the tree navigation panes in step with the open project. apriProgetto builds a fresh TWS in
' modMain.PlcTWS and reads the file into it. If a wizard is passed, it applies the wizard's
' settings. It then shares the TWS with Config.OperazioniAsincrone, restores the window settings
' from the same file and sets the menus with abilitazioneMenu. salvaProgetto writes the project
' and then the window settings into that file. chiudiProgetto asks whether to save, releases the
' shared state and pushes the file to the top of the recent list. The recent list and toolbar
' layout live in Config.FileImpostazioni, and menu entries carry an "&n " prefix that is stripped
' with Substring(3) when a path is needed.
#Region " Imports "

Imports System.Data.SqlTypes
Imports System.IO
Imports System.Data.SqlClient

Imports Landador.DriverIO
Imports Landador.DataRec
Imports Landador.LIB
Imports Landador.Testi
Imports Landador.Configurazione
Imports Landador.VisualControls

Imports ZNET.Classi
Imports ZNET.HTML
Imports ZNET.TestiNs
Imports TD.SandDock

Imports TD.Eyefinder
Imports ZNET.Finestre


#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IAggiornaModuli

#Region " Private Procedures "

    ''' <summary>Abilitazione / disabilitazione funzioni dei ToolBar in ambiente di progetto</summary>
    Private Sub abilitazioneMenu()
        ' Every visibility flag below is derived from the current modMain.PlcTWS, so this must run
        ' only after a project has been read into it.
        Dim TWS As TWS = modMain.PlcTWS
        Dim IsZprogetto As Boolean = (TWS.TipoProgetto = Config.TipiProgetto.VECCHIO)
        Dim IsTaltalinRelease As Boolean = (TWS.TipoProgetto = Config.TipiProgetto.TALTALIN)

        'tb
        pbNuovo.Visible = False
        pbApri.Visible = False
        pbSalva.Visible = True
        pbChiudi.Visible = True
        pbProgetto.Visible = True
        ' Isagraf commands show only when the project has variables and is not Codesys. The
        ' Codesys commands further down need both flags true, so at most one of the two families
        ' is visible.
        pbApriProgettoIsagraf.Visible = TWS.IsVariabili AndAlso Not TWS.IsCodesys
        pbDebugProgettoIsagraf.Visible = TWS.IsVariabili AndAlso Not TWS.IsCodesys

        pbWatch.Visible = True
        pbTree.Visible = True
        pbDownloadIsa.Visible = TWS.IsVariabili AndAlso Not TWS.IsCodesys
        pbCreaMovicon.Visible = TWS.IsVariabili

        pbSalvaIsagraf.Visible = TWS.IsVariabili AndAlso Not TWS.IsCodesys

        pbCompila.Visible = TWS.IsVariabili AndAlso Not TWS.IsCodesys

        ' Download, network selection and most online commands depend only on the project being of
        ' type VECCHIO.
        pbDownload.Visible = IsZprogetto

        pbToCodesys.Visible = TWS.IsVariabili AndAlso TWS.IsCodesys
        pbFromCodesys.Visible = TWS.IsVariabili AndAlso TWS.IsCodesys
        pbCodesysProject.Visible = TWS.IsVariabili AndAlso TWS.IsCodesys

        pbOPCServerIO.Visible = True
        pbOPCServer.Visible = TWS.IsOPCServer

        pbDataRecorder.Visible = True
        pbWebEditor.Visible = TWS.IsPPP
        pbTrendViewer.Visible = True

        pbMovicon.Visible = TWS.IsOPCServer
        pbIsaGraf.Visible = TWS.IsVariabili AndAlso Not TWS.IsCodesys
        pbCodesys.Visible = TWS.IsVariabili AndAlso TWS.IsCodesys

        'file
        mnuFileNuovo.Visible = False
        mnuFileApri.Visible = False
        mnuFileApriZTWS.Visible = False
        mnuFileChiudi.Visible = True
        mnuFileSalva.Visible = True
        mnuFileSalvaConNome.Visible = True
        mnuFileSalvaIsagraf.Visible = TWS.IsVariabili AndAlso Not TWS.IsCodesys

        mnuFileCompilaIsagraf.Visible = TWS.IsVariabili AndAlso Not TWS.IsCodesys
        mnuFileMovicon.Visible = TWS.IsVariabili
        mnuFileAnteprima.Visible = True
        mnuFileStampa.Visible = True
        mnuFileReport.Visible = True
        mnuFileProgettiRecenti.Visible = False

        'PROGETTO
        mnuProgetto.Visible = True

        'ONLINE
        mnuOnline.Visible = True

        'DATA RECORDER
        mnuProgettoDataRecorder.Visible = True
        ' The check mark mirrors the data recorder option stored in the project, not the toolbar
        ' state.
        mnuProgettoDataRecorder.Checked = TWS.Opzioni.IsDataRecorder
        mnuProgettoWebEditor.Visible = TWS.IsPPP


        'master
        mnuAggiungiMaster.Visible = IsTaltalinRelease
        ' The add and remove master items appear only for TALTALIN projects.
        mnuEliminaMaster.Visible = IsTaltalinRelease

        'modulo
        mnuAggiungiModulo.Visible = True
        mnuEliminaModulo.Visible = True
        mnuProgettoTrovaModuli.Visible = True
        mnuProgettoWizard.Visible = True
        mnuProgettoOccupazione.Visible = True

        '*** STRUMENTI / RETE
        mnuStrumentiSelEth.Visible = IsZprogetto
        mnuStrumentiSelPS.Visible = IsZprogetto
        mnuStrumentiRete.Visible = IsZprogetto

        '*****************

        mnuOnlineScarica.Visible = IsZprogetto
        mnuOnlineScaricaAll.Visible = IsZprogetto
        mnuOnlineOpenIsagraf.Visible = TWS.IsVariabili AndAlso Not TWS.IsCodesys
        mnuOnlineDebugIsagraf.Visible = TWS.IsVariabili AndAlso Not TWS.IsCodesys
        mnuOnlineScaricaIsagraf.Visible = TWS.IsVariabili AndAlso Not TWS.IsCodesys


        mnuOnlineScaricaZIP.Visible = TWS.IsVariabili


        mnuOnlineIndirizzo.Visible = IsZprogetto
        mnuOnlineDataOra.Visible = IsZprogetto
        mnuOnlineDownloadAvanzato.Visible = IsZprogetto

        mnuOnlineTWS.Visible = IsZprogetto
        mnuOnlinePLC.Visible = IsZprogetto

        ' Clears only the local reference; modMain.PlcTWS keeps the project.
        TWS = Nothing
    End Sub

    ''' <summary>Lancio applicazioni</summary>
    ''' <param name="nome">Nome applicazione</param>
    ''' <param name="path">Percorso (completo) dell'eseguibile</param>
    Private Sub avviaApplicazione(ByVal nome As String, ByVal path As String, Optional ByVal arguments As String = "", Optional ByVal workingdirectory As String = "")
        ' Looks for a running process with this name first, so a matching instance can be brought
        ' forward instead of launching a second one.
        Dim RunningProcess() As System.Diagnostics.Process
        Try
            RunningProcess = System.Diagnostics.Process.GetProcessesByName(nome)
        Catch ex As Exception
            MainLog.WriteError(ex.Message)
            ' If the process list cannot be read, the error is logged and nothing is launched.
            Return
        End Try

        ' Reuse needs non-empty arguments. Quotes are removed and the rest is searched in each
        ' window title, e.g. arguments "\"C:\p\a.prj\"" match a window titled "... C:\p\a.prj".
        ' Without arguments a new instance is always started.
        If RunningProcess.Length > 0 AndAlso Not String.IsNullOrEmpty(arguments) Then
            Dim argument As String = arguments.Replace("""", "")
            For Each proc As Process In RunningProcess
                If proc.MainWindowTitle.Contains(argument) Then
                    'Fare lo switch verso tale processo
                    Try
                        AppActivate(proc.Id)
                    Catch ex As Exception
                        MainLog.WriteError(ex.Message)
                    End Try
                    Return
                End If
            Next
        End If

        ' An empty path does nothing. A path to a missing file shows an error box instead of
        ' starting anything.
        If path.Length > 0 Then
            If System.IO.File.Exists(path) Then
                Dim StartInfo As New System.Diagnostics.ProcessStartInfo
                StartInfo.FileName = path
                If arguments.Length > 0 Then StartInfo.Arguments = arguments
                If workingdirectory.Length > 0 Then StartInfo.WorkingDirectory = workingdirectory
                System.Diagnostics.Process.Start(StartInfo)
            Else
                MessageBox.Show(TestiLoc.frmMain.FileNonEsisteFormat(path), Landador.Testi.TestiComuni.Errore, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub


    ''' <summary>Visualizza Finestra di Log (se richiesto)</summary>
    Private Sub showFinestraDiLog()
        ' Opens the bottom panel and selects tab 0 of tcLogDebug.
        visualizzaPannelloBasso(True)
        tcLogDebug.SelectedIndex = 0
    End Sub

#Region " Gestione File di Progetto e Layout "

    ''' <summary>Salvataggio impostazioni finestra</summary>
    Private Sub salvaImpostazioniFinestra(ByVal file As String)
        ' Window settings are stored inside the given file (the project path when called from
        ' salvaProgetto). The file is loaded first, so the keys are added to its current content.
        Dim Ini As New Landador.Configurazione.INI
        Ini.File = file
        Ini.LoadFile()

        Ini.Sezione = sezImpostazioniFinestra
        Ini.ScriviChiave(chSplitterV, Me.pnlSinistra.Width)
        Ini.ScriviChiave(chSplitterO, Me.pnlBasso.Height)
        Ini.ScriviChiave(chSplitterOAlta, Me.pnlAlto.Height)
        Ini.ScriviChiave(chStato, CStr(CInt(Me.WindowState)))

        ' Position and size are written only when Left is positive. A maximized window, whose Left
        ' is usually negative, or one on a monitor to the left keeps the previously stored bounds.
        If Me.Left > 0 Then
            Ini.ScriviChiave(chLeft, Me.Left)
            Ini.ScriviChiave(chTop, Me.Top)
            Ini.ScriviChiave(chWidth, Me.Width)
            Ini.ScriviChiave(chHeight, Me.Height)
        End If
        Ini.ScriviChiave(chTree, pbTree.Checked)
        Ini.ScriviChiave(chWatch, pbWatch.Checked)
        Ini.ScriviChiave(chProgetto, pbProgetto.Checked)

        Try
            ' A save failure is only logged. The caller goes on as if the settings were written.
            Ini.SaveFile()
        Catch ex As Exception
            modMain.MainLog.WriteException(ex.Message)
        End Try
    End Sub

    ''' <summary>Apertura impostazioni finestra</summary>
    Private Sub apriImpostazioniFinestra(ByVal file As String)
        Dim Ini As New Landador.Configurazione.INI
        Ini.File = file
        Ini.LoadFile()

        Ini.Sezione = sezImpostazioniFinestra

        ' A normal window falls back to its current bounds when keys are missing; any other state
        ' falls back to 50, 50, 750 x 550.
        If Me.WindowState = FormWindowState.Normal Then
            Me.SetBounds(Ini.LeggiChiave(chLeft, Me.Left), Ini.LeggiChiave(chTop, Me.Top), Ini.LeggiChiave(chWidth, Me.Width), Ini.LeggiChiave(chHeight, Me.Height))
        Else
            Me.SetBounds(Ini.LeggiChiave(chLeft, 50), Ini.LeggiChiave(chTop, 50), Ini.LeggiChiave(chWidth, 750), Ini.LeggiChiave(chHeight, 550))
        End If

        ' The state is applied after SetBounds, so the bounds become the restore bounds of a
        ' maximized window.
        Me.WindowState = CType(Ini.LeggiChiave(chStato, CInt(Me.WindowState)), FormWindowState)

        ' A stored minimized state is turned into Normal so the form does not reopen hidden.
        If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Normal

        ' Missing splitter keys give 200, 200 and 162 pixels.
        Me.pnlSinistra.Width = Ini.LeggiChiave(chSplitterV, 200)
        Me.pnlBasso.Height = Ini.LeggiChiave(chSplitterO, 200)
        Me.pnlAlto.Height = Ini.LeggiChiave(chSplitterOAlta, 162)

        visualizzaPannelloSx(Ini.LeggiChiave(chTree, True))
        visualizzaPannelloBasso(Ini.LeggiChiave(chWatch, True))
        visualizzaPannelloAlto(Ini.LeggiChiave(chProgetto, True))

        With modMain.PlcTWS.Opzioni
            ' The Ethernet and serial check marks are kept mutually exclusive, both derived from
            ' ZprogIsEthernet.
            mnuStrumentiSelEth.Checked = .ZprogIsEthernet
            mnuStrumentiSelPS.Checked = Not mnuStrumentiSelEth.Checked
        End With

        With modMain.PlcTWS
            ' TALTALIN projects are always forced to serial communication and the RTU target
            ' whenever window settings are applied.
            If .TipoProgetto = Config.TipiProgetto.TALTALIN Then
                .Opzioni.ZprogIsEthernet = False
                .Target = TWS.TargetType.Z_RTU_LIGHT
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opening without a wizard, which requires the file to already exist.
    ''' </summary>
    Private Sub apriProgetto(ByVal file As String)
        apriProgetto(file, Nothing)
    End Sub

    ''' <summary>Apre la progetto selezionato</summary>
    Private Sub apriProgetto(ByVal file As String, ByVal lFD As frmNuovoProgettoWiz)
        ' The existence check is skipped when a wizard is given; the file need not exist
        ' beforehand, and Leggi is told this through its second argument.
        If lFD Is Nothing Then
            If Not System.IO.File.Exists(file) Then
                modMain.MainLog.WriteError(TestiLoc.frmMain.FileNonTrovatoFormat(file))
                Return
            End If
        End If

        Try
            ' The log is cleared and a new TWS replaces the previous project before reading. Every
            ' failure path below sets PlcTWS back to Nothing, so no half-read project remains.
            MainLog.Cancella()
            modMain.PlcTWS = New TWS(MainLog)
            Select Case modMain.PlcTWS.Leggi(file, (Not lFD Is Nothing))
                Case TWS.ReadResults.OK
                Case TWS.ReadResults.Cancel
                    'caso poco ortodosso aggiunto per ZUP2
                    'siamo nel caso in cui non ho trouvato il progetto, ma il nome è .con e quindi posso cercare di caricarlo
                    modMain.PlcTWS = Nothing
                    Return
                ' Read errors leave details in the log, so the log window is brought up.
                Case TWS.ReadResults.Exception, TWS.ReadResults.Errors
                    modMain.PlcTWS = Nothing
                    showFinestraDiLog()
                    Return
            End Select

            If Not lFD Is Nothing Then
                With modMain.PlcTWS
                    ' IsCodesys follows from the target.
                    .Target = lFD.Target

                    ' Integer.Parse throws on non-numeric wizard text; the outer Catch then
                    ' discards the project and shows the log. The parsed timeout in VarTWS(54) is
                    ' also copied into each serial's RequestTimeout.
                    .VarTWS(54) = Integer.Parse(lFD.txtTimeout.Text)
                    'eventualmente se ci sono più seriali lo faccio serial per serial..(quando accadrà)
                    For Each s As TWS.SerialTWS In .Serials
                        ' Every serial gets the same baud rate from the wizard.
                        s.BaudRate = lFD.cmbBaudRate.SelectedItem
                        s.RequestTimeout = .VarTWS(54)
                    Next

                    .IndirizzoTCP = lFD.txtIndirizzoTCP.Text
                    ' The PPP address is kept equal to the TCP address.
                    .PPP.Indirizzo = .IndirizzoTCP
                    .TimeoutTCP = Integer.Parse(lFD.txtTimeoutTCP.Text)
                    .Sicurezza.User = lFD.txtUser.Text
                    .Sicurezza.Password = lFD.txtPassword.Text

                    ' RTU modules 1001 and 1002 are added only if missing. The second is added
                    ' only for the Z_RTU_FULL target.
                    If .IsRTU AndAlso .ModuloRTU1 Is Nothing Then
                        .ModuloRTU1 = .AggiungiModulo(1001, 0, 0)
                        If .IsRTU AndAlso .Target = TWS.TargetType.Z_RTU_FULL AndAlso .ModuloRTU2 Is Nothing Then
                            .ModuloRTU2 = .AggiungiModulo(1002, 0, 0)
                        End If
                    End If
                End With
            End If

            ' Asynchronous operations work on this same TWS instance; chiudiProgetto resets it to
            ' Nothing.
            Config.OperazioniAsincrone.TWS = modMain.PlcTWS

            With modMain.PlcTWS

                If .TipoProgetto = Config.TipiProgetto.VECCHIO Then
                    ' Only VECCHIO projects restore a download state, from CartellaProgetto &
                    ' FILE_VERSION. Any failure to restore, such as a missing file, starts from a
                    ' new DownloadState.
                    Dim FileStatoDownload As String = .CartellaProgetto & Config.FILE_VERSION
                    Try
                        .StatoDownload = Landador.Configurazione.UserSettingsBase.Restore(Of DownloadState)(FileStatoDownload)
                    Catch ex As Exception
                        .StatoDownload = New DownloadState
                    End Try

                End If
                'importante mettere prima di connettere i moduli..
                aggiungiPulsantiProgetto()
            End With


            'APRO I MODULI

            gestioneFSW(True)

            ' Reads the window settings that salvaImpostazioniFinestra stored in this same project
            ' file. It also relies on PlcTWS being set, since it reads and changes its options.
            apriImpostazioniFinestra(file)

            ' Set only after the whole sequence succeeded; an exception above leaves it unchanged.
            mIsProgettoAperto = True

            Me.Text = " " & App.Descrizione & " - " & file

            ' Must follow the assignment of modMain.PlcTWS, which it reads for every flag.
            abilitazioneMenu()

            MainLog.WriteInfo(TestiLoc.frmMain.ProgettoAperto)
        Catch ex As Exception
            ' Any exception discards the project and shows the log, like a failed read.
            MainLog.WriteError(ex.ToString)
            modMain.PlcTWS = Nothing
            showFinestraDiLog()
        End Try

    End Sub

    ''' <summary>Salvataggio progetto</summary>
    ''' <param name="file">Percorso progetto</param>
    Private Sub salvaProgetto(ByVal file As String)
        ' Requires an open project; PlcTWS is used without a Nothing check.
        modMain.PlcTWS.DR.SavingFile = True

        modMain.PlcTWS.Salva(file)

        ' Window settings are written after Salva, so they are added to the file as Salva left it.
        salvaImpostazioniFinestra(file)

        ' The HTML editor content is saved only for VECCHIO projects.
        If modMain.PlcTWS.TipoProgetto = Config.TipiProgetto.VECCHIO Then
            modMain.SaveHtmlEditor()
        End If
    End Sub


    ''' <summary>Chiusura del file .ZCD se già aperto</summary>
    Private Function chiudiProgetto() As Boolean
        ' Returns False when closing is refused: the HTML form is open and cannot close, or the
        ' user cancels. True means everything was released.
        Dim salva As Boolean
        If Not frmHTML Is Nothing AndAlso frmHTML.CanCloseForm Then
            frmHTML.Close()
        ElseIf Not frmHTML Is Nothing Then
            Return False
        End If
        ' Yes saves, No discards, Cancel stops before any state is touched.
        Select Case MessageBox.Show(TestiLoc.frmMain.SalvareProgetto, Res.CommonRes.ZNET_Name, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Asterisk)
            Case DialogResult.Yes : salva = True
            Case DialogResult.No : salva = False
            Case DialogResult.Cancel : Return False
        End Select

        ' An active debug connection is closed before the windows and before saving.
        If mConn.IsConnected Then chiudiDebug()
        chiudiFinestre()

        If salva Then salvaProgetto(mFileProgetto)
        gestioneFSW(False)
        ' The closed file moves to the top of the recent list, even when it was not saved.
        aggiornaFileRecenti(mFileProgetto)
        mFileProgetto = String.Empty
        ' Shared state is reset so that nothing refers to the closed project.
        MainLog.FileINI = String.Empty
        Config.OperazioniAsincrone.TWS = Nothing
        mModemConnesso = False
        mAsyncTemp = Nothing

        mIsProgettoAperto = False
        togliModuli()
        impostazioniMenuVuoto()


        ' The project object is released last, after the modules and menus are reset.
        modMain.PlcTWS = Nothing
        'ATTENZIONE.. se non c'è progetto che fare?
        'ho scelto di annullare il menu...
        modMain.MainLog.WriteInfo(TestiLoc.frmMain.ProgettoChiuso)
        Return True
    End Function

    ''' <summary>Salvataggio file recenti e dimensione finestre</summary>
    Private Sub salvaFileRecenti()

        ' Layout and recent files go to the global settings file, not to the project.
        Dim Ini As New Landador.Configurazione.INI(Config.FileImpostazioni)
        Ini.LoadFile()
        Ini.Sezione = "Impostazioni"

        Dim LayoutTB As String = SBM.GetLayout(False)
        ' The toolbar layout text is split on CRLF into keys chLayout0 to chLayout5; GetLayout
        ' must return at least six lines or lista(r) throws.
        Dim lista() As String = LayoutTB.Split(New String() {ControlChars.CrLf}, StringSplitOptions.None)
        For r As Integer = 0 To 5
            Ini.ScriviChiave(chLayout & r, lista(r))
        Next

        Ini.Sezione = sezFileRecenti

        With mnuFileProgettiRecenti.Items
            For r As Integer = 0 To .Count - 1
                If .Item(r).Visible Then
                    ' Only visible items are saved, keyed by their menu position, and Substring(3)
                    ' drops the "&n " prefix to keep the bare path.
                    Ini.ScriviChiave(chFileRec & r, .Item(r).Text.Substring(3))
                End If
            Next
        End With

        Try
            Ini.SaveFile()
        Catch ex As Exception
            modMain.MainLog.WriteException(ex.Message)
        End Try

    End Sub

    ''' <summary>Caricamento dell'ultimo progetto visualizzato</summary>
    Private Sub caricaFileRecenti()
        Dim nr As Integer
        Dim Ini As New Landador.Configurazione.INI(Config.FileImpostazioni)
        Ini.LoadFile()
        Ini.Sezione = "Impostazioni"

        'LAYOUT
        Dim ListaLayout As String = String.Empty
        For r As Integer = 0 To 5
            ' The six layout lines are joined back with a CRLF after each one, matching the split
            ' in salvaFileRecenti.
            ListaLayout &= (Ini.LeggiChiave(chLayout & r, String.Empty) & ControlChars.CrLf)
        Next


        If Not String.IsNullOrEmpty(ListaLayout) Then
            Try
                ' A layout that cannot be applied is ignored, leaving the current toolbar
                ' arrangement.
                SBM.SetLayout(ListaLayout)
            Catch ex As Exception
            End Try
        End If

        ' aggiunta 8 ottobre 2006
        ' in questo modo forzo il layout ad essere quello STABILITO IN QUESTA ROUTINE.
        Ini.ScriviChiave(chLayout, SBM.GetLayout(False))

        'FILE RECENTI
        Ini.Sezione = sezFileRecenti
        ' nr counts only files that still exist, so numbering stays contiguous. For example, with
        ' stored entries 0 and 2 existing and 1 missing, the menu shows "&1 <file0>" and "&2
        ' <file2>".
        nr = 1
        With Me.mnuFileProgettiRecenti.Items
            For r As Integer = 0 To MAX_FILE_RECENTI - 1
                Dim file As String = Ini.LeggiChiave(chFileRec & r, "")
                If file.Length > 0 AndAlso System.IO.File.Exists(file) Then
                    Dim mb As New TD.SandBar.MenuButtonItem
                    mb.Text = "&" & nr & " " & file
                    ' Each entry is wired to EventHandlerFileRecenti, which aggiornaFileRecenti
                    ' detaches when it removes items.
                    .Add("&" & nr & " " & file, EventHandlerFileRecenti)
                    nr += 1
                End If
            Next
        End With
    End Sub

    ''' <summary>Aggiunta file recenti durante la sessione di lavoro</summary>
    Private Sub aggiornaFileRecenti(ByVal NomeFile As String)
        Dim i As Integer
        With mnuFileProgettiRecenti.Items
            ' The file is inserted first as "&1 ", before looking for an older copy of it.
            Dim mb As New TD.SandBar.MenuButtonItem("&1 " & NomeFile, EventHandlerFileRecenti)
            .Insert(0, mb)
            ' After the insert, the item at index i still has its old number i, so "&i name" finds
            ' the earlier copy; only the first match is removed. Example: [&1 b, &1 a, &2 b]
            ' matches at i=2 and becomes [&1 b, &1 a].
            For i = 1 To .Count - 1
                If .Item(i).Text = "&" & i & " " & NomeFile Then
                    RemoveHandler .Item(i).Activate, EventHandlerFileRecenti
                    .RemoveAt(i)
                    Exit For
                End If
            Next

            For i = 1 To .Count - 1
                ' Renumbers from index 1 by keeping text from position 2 on, e.g. "&1 a" becomes
                ' "&2 a".
                .Item(i).Text = "&" & i + 1 & .Item(i).Text.Substring(2)
            Next

            ' When the list grows one past MAX_FILE_RECENTI, the oldest entry is dropped and its
            ' handler detached.
            If .Count = MAX_FILE_RECENTI + 1 Then
                RemoveHandler .Item(MAX_FILE_RECENTI).Activate, EventHandlerFileRecenti
                .RemoveAt(MAX_FILE_RECENTI)
            End If

        End With
    End Sub

    ''' <summary>Gestione al click di ogni singolo file nell'elenco dei recenti</summary>
    Private Sub mnuFileRecentiClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The path comes from the item text after the three-character prefix. mFileProgetto is set
        ' before opening, whether or not the open succeeds.
        mFileProgetto = DirectCast(sender, TD.SandBar.MenuItemBase).Text.Substring(3)
        apriProgetto(mFileProgetto)
    End Sub

#End Region

#Region " TREE VIEW "

    ''' <summary>
    ''' ByRef lets the caller's field receive the pane created here. The pane is created once, with
    ''' the tree docked to fill it.
    ''' </summary>
    Private Sub addNavigationPane(ByRef np As NavigationPane, ByVal tv As TreeView, ByVal nome As String, ByVal icona As ListaIconeTV)

        If np Is Nothing Then
            np = New NavigationPane
            np.Controls.Add(tv)
            tv.Dock = DockStyle.Fill
            tv.Visible = True
            nb.Controls.Add(np)
        End If
        ' Each call brings the pane to index 0 and reapplies its caption, icons and padding. Small
        ' and large icons come from the same index in the two image lists.
        nb.Controls.SetChildIndex(np, 0)
        nb.Invalidate()
        With np
            .Text = nome
            .SmallImage = IconeTV.Images(icona)
            .LargeImage = IconeTV32.Images(icona)
            .BackColor = SystemColors.Window
            .Padding = New Padding(0, 10, 0, 0)

        End With

    End Sub

    Private Sub removeNavigationPane(ByRef np As NavigationPane)
        If np Is Nothing Then Exit Sub
        ' Assumes the tree is the pane's first child. It is moved back onto the form, hidden and
        ' undocked, so it survives disposal of the pane and can be reused.
        Dim tv As TreeView = np.Controls(0)
        tv.Visible = False
        tv.Visible = False
        tv.Dock = DockStyle.None
        Me.Controls.Add(tv)
        Me.Controls.Remove(np)
        np.Dispose()
        ' Clearing the caller's reference makes the next addNavigationPane build a new pane.
        np = Nothing
        nb.Invalidate()
    End Sub

#End Region


#End Region


End Class
