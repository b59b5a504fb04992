' This part of frmMain runs the toolbar and menu commands that start external programs through
' avviaApplicazione, and it keeps the project's DR file in step with outside edits. A
' FileSystemWatcher sets PlcTWS.DR.FileModificato, and frmMain_Activated rereads the file the next
' time the form gets focus. It opens at most one web editor form, refreshes the tree when the
' modem connects or disconnects, and moves modules to and from Codesys. Module import compares the
' module count before and after the Codesys operation to decide whether to remove or add entries.
Imports Landador.Utility.Sistema
Imports Landador.Configurazione
Imports ZNET.ModuliNS
Imports ZNET.TestiNs.TestiLoc
Imports ZNET.HTML

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IAggiornaModuli

    ''' <summary>
    ''' Every value is set explicitly from 0 to 17, so anything that stores or indexes by these
    ''' integers depends on the numbers staying as written.
    ''' </summary>
    Private Enum ElencoFinestre As Integer
        Variables = 0
        Variabili = 1
        VariabiliLog = 2
        VariabiliIEC = 3
        Telecontrollo = 4
        Allarmi = 5
        AllarmiStd = 6
        TWS = 7
        VarConf = 8
        VariabiliPLC = 9
        FunzioniAutomazione = 10
        RotazionePompe = 11
        UdM = 12
        Canali = 13
        CanaliCalcolati = 14
        ComandiSMS = 15
        StatiSMS = 16
        DRAllarmi = 17
    End Enum

    ''' <summary>
    ''' The first block takes implicit consecutive values from INI = 0 to DR_Passa = 27.
    ''' </summary>
    Private Enum ListaIconeTV
        INI
        Cartella
        Hardware
        OPCServer
        Movicon
        IsaGraf
        AllarmeLogo
        AllarmiEventi
        CPU
        Automazione
        Telecontrollo
        ComandiSMS
        StatiSMS
        IO
        LogDati
        VariabiliIO
        Variabili
        VariabiliPLC
        VariabiliTrend
        VarsINI
        uRTU_DownloadDati
        uRTU_ModemON
        uRTU_ModemOFF
        DR_Canali
        DR_CanaliCalcolati
        DR_RiepilogoAllarmi
        DR_UdM
        DR_Passa
        ' Names the trees use for the icons above.
        SO2 = Hardware
        ''' <summary>
        ''' Each alias has the same value as its target, for example Modulo = IO = 13. Calling
        ''' ToString on such a value is not guaranteed to return the alias name.
        ''' </summary>
        Modulo = IO
        VarConf = VarsINI
        VarsPlcINI = VariabiliPLC
        VarsLog = LogDati
        Allarmi = AllarmeLogo
        AllarmiPreimpostati = AllarmiEventi
        Funzioni = Automazione
        CMD = CPU
        Toro = DR_Canali
        Calcio = DR_CanaliCalcolati
        LupoBlu = DR_UdM
        Maiale = DR_Passa
    End Enum


    ''' <summary>
    ''' LAST equals 9, which is the number of members before it.
    ''' </summary>
    Private Enum OpzStampa
        DettagliTWS
        DettagliModuli
        Variabili
        FileTWSINI
        FilePLCINI
        FileVARSINI
        FilePASSINI
        FileOPC
        FileIsaGraf
        LAST
    End Enum


#Region " Variabili private "

#End Region


#Region " Menu e ToolBar "

    Private Sub pbProgetto_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbProgetto.Activate
        ' The toolbar button's checked state decides whether the top panel is shown or hidden.
        visualizzaPannelloAlto(pbProgetto.Checked)
    End Sub

    Private Sub pbDownloadIsa_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbDownloadIsa.Activate
        scaricaIsagraf()
    End Sub

    Private Sub pbOPCServer_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbOPCServer.Activate
        avviaApplicazione(Res.CommonRes.OPCServerFileName, Config.PathProgrammi(Config.PathProg.OPCServer), "", "")
    End Sub

    Private Sub pbOPCServerIO_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbOPCServerIO.Activate
        avviaApplicazione(Res.CommonRes.OPCServerIOFileName, Config.PathProgrammi(Config.PathProg.OPCServerIO), "", "")
    End Sub

    Private Sub pbTrendViewer_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbTrendViewer.Activate
        ' Only TrendViewer is skipped when its configured path is empty. The other tools are
        ' passed to avviaApplicazione whatever their path.
        If Not String.IsNullOrEmpty(Config.PathProgrammi(Config.PathProg.TrendViewer)) Then
            avviaApplicazione("TrendViewer", Config.PathProgrammi(Config.PathProg.TrendViewer), "", "")
        End If
    End Sub

    Private Sub pbIsaGraf_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbIsaGraf.Activate
        avviaApplicazione("wspm1edt", Config.PathProgrammi(Config.PathProg.IsaGraf), "", "")
    End Sub

    Private Sub pbMovicon_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbMovicon.Activate
        avviaApplicazione("MOVICON", Config.PathProgrammi(Config.PathProg.Movicon), "", "")
    End Sub

    Private Sub pbDataRecorder_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbDataRecorder.Activate
        avviaDR()
    End Sub

    Private Sub pbCodesys_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbCodesys.Activate
        avviaApplicazione("Codesys", Config.PathCodesys, "", "")
    End Sub

#End Region

    ''' <summary>
    ''' Saves the current project and logs that step before launching DR. The executable path joins
    ''' App.Directory directly to the file name, so App.Directory must end with a separator. The DR
    ''' file path is wrapped in quotes so that a path with spaces stays a single argument.
    ''' </summary>
    Private Sub avviaDR()

        salvaProgetto(mFileProgetto)
        MainLog.WriteInfo(TestiNs.TestiLoc.frmMain.ProgettoSalvato)

        avviaApplicazione("DR", App.Directory + Res.CommonRes.DRFileName + ".exe", """" + PlcTWS.DR.File + """", "")

    End Sub

#Region " File ShreadWatcher per monitor DR "

    ''' <summary>
    ''' Sets the watched folder only when enabling. Disabling just stops events and leaves the path
    ''' unchanged. The watcher covers the whole folder, so fsw_Changed has to filter by file name.
    ''' </summary>
    Private Sub gestioneFSW(ByVal abilitato As Boolean)

        If abilitato Then

            '**** Percorso cartella monitorata 
            fsw.Path = System.IO.Path.GetDirectoryName(PlcTWS.DR.File)

        End If

        '**** Abilito il fsw
        fsw.EnableRaisingEvents = abilitato

    End Sub

    Private Sub fsw_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles fsw.Changed


        ' A change event can arrive while no project is loaded.
        If PlcTWS Is Nothing Then Exit Sub

        With PlcTWS.DR
            ' Only a change to the DR file itself, outside one of this program's own saves, marks
            ' it modified. Events on other files in the watched folder are ignored.
            If .File <> e.FullPath Then Exit Sub

            ' A change that arrives while SavingFile is set counts as this program's own write.
            ' SavingFile is cleared after the first matching event.
            If .SavingFile Then
                .FileModificato = False
            Else
                .FileModificato = True
            End If

            .SavingFile = False
        End With

    End Sub

    ''' <summary>
    ''' The DR reload is deferred to the moment the form is reactivated. SavingFile is cleared on
    ''' every activation.
    ''' </summary>
    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        If PlcTWS Is Nothing Then Exit Sub

        With PlcTWS.DR
            .SavingFile = False

            If .FileModificato Then
                '**** Reset del FileModificato
                .FileModificato = False

                If chiudiFinCorrente() Then Exit Sub

                '**** Lettura file DR
                PlcTWS.ReadDR()
            End If
        End With

    End Sub

#End Region


#Region " Editor Web "

    ''' <summary>
    ''' Clearing the reference makes the next menu command create a new editor instead of activating
    ''' a disposed form.
    ''' </summary>
    Private Sub frmHTML_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles frmHTML.Disposed
        '**** Annullo il riferimento
        frmHTML = Nothing
    End Sub

    Private Sub mnuProgettoWebEditor_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuProgettoWebEditor.Activate

        ' Keeps a single editor instance: it is created on first use and brought to the front
        ' afterwards.
        If frmHTML Is Nothing Then
            frmHTML = Startup.GetHTLMForm(PlcTWS.CartellaProgetto)
            frmHTML.Show()
        Else
            frmHTML.Activate()
        End If

    End Sub

#End Region

#Region " AsyncTemp "

    Private Sub mAsyncTemp_ModemConnected(ByVal sender As Object, ByVal e As System.EventArgs) Handles mAsyncTemp.ModemConnected
        ' The flag is set before AggiornaTV so that the tree refresh sees the new modem state.
        mModemConnesso = True
        AggiornaTV()
    End Sub

    Private Sub mAsyncTemp_ModemDisconnected(ByVal sender As Object, ByVal e As System.EventArgs) Handles mAsyncTemp.ModemDisconnected
        mModemConnesso = False
        AggiornaTV()
    End Sub

#End Region

#Region " Import da Codesys "

    ''' <summary>
    ''' Order of steps: close the current window, stopping if chiudiFinCorrente returns True. Then
    ''' close any Codesys window that shows this project's file, show this form, and run the export.
    ''' Finally reopen Codesys with the project file and folder.
    ''' </summary>
    Private Sub pbToCodesys_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbToCodesys.Activate

        If chiudiFinCorrente() Then Exit Sub

        Dim fileName As String = IO.Path.GetFileName(PlcTWS.FileProgettoCodesys)
        terminaApplicazione("Codesys", fileName)

        Show()

        Config.OperazioniAsincrone.BeginToCodesys()

        Dim pathName As String = IO.Path.GetDirectoryName(mFileProgetto)
        avviaApplicazione("Codesys", Config.PathCodesys, fileName, pathName)
    End Sub

    Private Sub pbFromCodesys_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbFromCodesys.Activate

        If chiudiFinCorrente() Then Exit Sub

        ' The module list is refreshed from the count change alone. From 5 to 3 modules, the first
        ' loop calls EliminaModulo twice and the second loop does not run. From 5 to 7, only the
        ' second loop runs and it adds Moduli(5) and Moduli(6). This relies on new modules being
        ' appended at the end.
        Dim startIndex As Integer = PlcTWS.Moduli.Count()

        Config.OperazioniAsincrone.BeginFromCodesys()

        For i = 0 To startIndex - PlcTWS.Moduli.Count() - 1
            EliminaModulo()
        Next

        For i = 0 To PlcTWS.Moduli.Count() - startIndex - 1
            AggiungiModulo(PlcTWS.Moduli(startIndex + i))
        Next

        AggiornaModuli()

    End Sub


    ''' <summary>
    ''' Opens the Codesys project directly, with no export and without closing a running instance.
    ''' </summary>
    Private Sub pbCodesysProject_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbCodesysProject.Activate

        Dim fileName As String = IO.Path.GetFileName(PlcTWS.FileProgettoCodesys)
        Dim pathName As String = IO.Path.GetDirectoryName(mFileProgetto)
        avviaApplicazione("Codesys", Config.PathCodesys, fileName, pathName)

    End Sub

    ''' <summary>
    ''' Returns True for the first process named nome whose window title contains arguments with
    ''' quotes removed. It brings that window forward and asks it to close, and still returns True
    ''' if those calls throw. It returns False when the lookup fails, when no title matches, or when
    ''' arguments is empty.
    ''' </summary>
    Private Function terminaApplicazione(ByVal nome As String, ByVal arguments As String) As Boolean

        Dim currProcessArray() As System.Diagnostics.Process

        'se ci sono processi avviati
        Try
            currProcessArray = System.Diagnostics.Process.GetProcessesByName(nome)
        Catch ex As Exception
            MainLog.WriteError(ex.Message)
            Return False
        End Try
        If currProcessArray.Length > 0 AndAlso Not String.IsNullOrEmpty(arguments) Then

            'ottiene l'eventuale processo d'interesse
            Dim currIdProc As Process
            Dim processTitle As String = arguments.Replace("""", "")
            For Each currIdProc In currProcessArray
                If currIdProc.MainWindowTitle.Contains(processTitle) Then
                    'se il processo contiene il Nome Box specificato
                    Try
                        AppActivate(currIdProc.Id)
                        ' CloseMainWindow only sends a close request, so the program may still be
                        ' running when this returns.
                        currIdProc.CloseMainWindow()
                    Catch ex As Exception
                        MainLog.WriteError(ex.Message)
                    End Try
                    Return True
                End If
            Next
        End If

        Return False
    End Function

#End Region

End Class
