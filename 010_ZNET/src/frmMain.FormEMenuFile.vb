' Sets up the main window's startup, shutdown, tree-view icons and the File menu that creates,
' opens, closes, saves, copies and compiles projects. Load prepares the menus, image lists and
' trees, checks the licence and opens a project passed on the command line. Every File command
' goes through apriProgetto, chiudiProgetto or salvaProgetto. mFileProgetto is the shared state:
' the open, new and save-as handlers set it, and the save and compile handlers read it, so a
' handler that opens a project must also update it. Closing asks the current window and then the
' project to close before it saves the recent-files list.
Imports System.Xml
Imports TD.Eyefinder
Imports ZNET.TestiNs.TestiLoc
Imports ZNET.Risorse
Imports ZNET.Moduli
Imports ZNET.Classi
Imports ZNET.Config
Imports ZNET.HTML
Imports ZNET.TestiNs
Imports ZNET.AppRes2
Imports Res
Imports Landador.Background
Imports Landador.Configurazione
Imports Landador.Utility
Imports Landador.Utils
Imports ZNET.Finestre
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IAggiornaModuli

    ''' <summary>
    ''' Points at mnuFileRecentiClick and is built once with the form, so every use of this field
    ''' refers to the same delegate instance.
    ''' </summary>
    Private EventHandlerFileRecenti As New EventHandler(AddressOf mnuFileRecentiClick)

#Region " Variabili private "
    ''' <summary>
    ''' Collects module buttons; mPulsanteTWS is declared separately with WithEvents, so its events
    ''' can be wired with Handles clauses.
    ''' </summary>
    Private mPulsanti As New List(Of Controlli.ButtonModulo)
    Private WithEvents mPulsanteTWS As Controlli.ButtonModulo
    Private WithEvents mHttp As New Http(Me)
    Private WithEvents mStato As New Stato
    ''' <summary>
    ''' Read by the Closing handler: when False, the window closes without asking the project or its
    ''' windows first.
    ''' </summary>
    Private mIsProgettoAperto As Boolean = False
    ''' <summary>
    ''' Path of the current project file. New, Open, Open from PLC and Save As assign it; Save, Save
    ''' As and compile derive paths from it. It is cleared when the new-project wizard is cancelled.
    ''' </summary>
    Private mFileProgetto As String = String.Empty

    Private mModemConnesso As Boolean = False

    ''' <summary>
    ''' The driver receives this form in its constructor and raises its events through WithEvents,
    ''' like mHttp above.
    ''' </summary>
    Private WithEvents mConn As New Landador.DriverIO.COM2(Me)
    Private TestiParametri As New ArrayList
    Private Operazioni As New Landador.Report.OperazStampaCollection
#End Region

#Region " Codice generato da Progettazione Windows Form "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

#Region " Form "

    ''' <summary>
    ''' The order matters: icons, menu state, recent files and tree layout are ready before a
    ''' command-line project is opened at the end.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1Secondo.Start()
        Me.Icon = CommonRes.IconZNET

        ' Uses &= and Replace on the designer text, so running this code twice would append the
        ' description twice.
        Me.mnuAiutoAbout.Text &= App.Descrizione & " ..."
        ' The search text includes the mnemonic ampersand, so the PLC name replaces the whole
        ' "T&WS" token and that mnemonic goes away.
        Me.mnuFileApriZTWS.Text = Me.mnuFileApriZTWS.Text.Replace("T&WS", CommonRes.PLCName)
        Me.mnuOnlineTWS.Text = Me.mnuOnlineTWS.Text.Replace("TWS", CommonRes.PLCName)
        Me.caricaIconeTV()
        Me.pbOPCServer.ToolTipText = CommonRes.OPCServerName
        Me.impostazioniMenuVuoto()
        Me.caricaFileRecenti()
        Me.impostaPaddingTV()
        ' Only files that end with the data-recorder extension are watched.
        fsw.Filter = "*" & CommonRes.ZNET_EXT_DR
        LicenzaOK()

        ' Element 0 of GetCommandLineArgs is the program path, so a length above 1 means a file
        ' was passed; only the first argument is used.
        If System.Environment.GetCommandLineArgs.Length > 1 Then
            Dim sFile As String = System.Environment.GetCommandLineArgs(1)
            ' mFileProgetto is assigned before the existence check, so it holds the argument even
            ' when no project gets opened.
            mFileProgetto = sFile
            If System.IO.File.Exists(sFile) Then
                Me.apriProgetto(sFile)
            End If
        End If

        If IsDebug Then
        End If
    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        RidimensionaChildren()
    End Sub

    ''' <summary>
    ''' The timer is stopped during the close checks and restarted on every path that cancels the
    ''' close, so it keeps running only while the form stays open.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Timer1Secondo.Stop()
        If mIsProgettoAperto Then
            ' A True result from chiudiFinCorrente means the active window refused to close. The
            ' whole close is then cancelled before the project is touched, and the recent files
            ' are not saved.
            If chiudiFinCorrente() Then
                e.Cancel = True
                Timer1Secondo.Start()
                Return
            End If
            ' chiudiProgetto returns False when the project could not be closed, for example when
            ' the user backs out, and the form then stays open.
            If Not chiudiProgetto() Then
                e.Cancel = True
            End If
        End If
        ' Runs on every path except the early return, even when e.Cancel was set just above.
        Me.salvaFileRecenti()
        If e.Cancel Then Timer1Secondo.Start()
    End Sub

    ''' <summary>
    ''' Fills both image lists with the same key/icon pairs. The keys are the names tree nodes use
    ''' to pick an image, so any key added here must go into both blocks. Clearing first means a
    ''' second call does not add duplicate keys.
    ''' </summary>
    Private Sub caricaIconeTV()
        With Me.IconeTV
            .Images.Clear()
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "INI", Global.Icons.Inifile_02)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "Cartella", Global.Icons.FolderClosed_01)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "Hardware", Global.Icons.Card_01)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "OPCServer", CommonRes.IconOPCServer)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "Movicon", IconeApp.Movicon)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "IsaGraf", IconeApp.IsaGraf)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "Allarme", Risorse.IconeTV.Allarme)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "AllarmiEventi", Risorse.IconeTV.AllarmiEventi)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "CPU", Risorse.IconeTV.CPU)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "FunzioniAutomazione", Risorse.IconeTV.FunzioniAutomazione)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "Telecontrollo", Risorse.IconeTV.Telecontrollo)
            ' ComandiSMS and StatiSMS reuse the same icon as Telecontrollo under their own keys.
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "ComandiSMS", Risorse.IconeTV.Telecontrollo)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "StatiSMS", Risorse.IconeTV.Telecontrollo)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "IO", Risorse.IconeTV.IO)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "LogDati", Risorse.IconeTV.LogDati)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "Variabili_IO", Risorse.IconeTV.Variabili_IO)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "Variabili", Risorse.IconeTV.Variabili)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "Variabili_PLC", Risorse.IconeTV.Variabili_PLC)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "Variabili_Trend", Risorse.IconeTV.Variabili_Trend)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "VarsINI", Risorse.IconeTV.VarINI)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "uRTU_Download", Global.Icons.Download_01)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "uRTU_ModemON", Global.Icons.Ras_02)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "uRTU_ModemOFF", Global.Icons.Ras_05)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "DR_Canali", Risorse.IconeTV.DR_Canali)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "DR_CanaliCalcolati", Risorse.IconeTV.DR_CanaliCalcolati)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "DR_RiepilogoAllarmi", Risorse.IconeTV.DR_RiepilogoAllarmi)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "DR_Udm", Risorse.IconeTV.DR_Udm)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV, "DR_Passa", Risorse.IconeTV.DR_Passa)
        End With
        With Me.IconeTV32
            .Images.Clear()
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "INI", Global.Icons.Inifile_02)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "Cartella", Global.Icons.FolderClosed_01)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "Hardware", Global.Icons.Card_01)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "OPCServer", CommonRes.IconOPCServer)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "Movicon", IconeApp.Movicon)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "IsaGraf", IconeApp.IsaGraf)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "Allarme", Risorse.IconeTV.Allarme)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "AllarmiEventi", Risorse.IconeTV.AllarmiEventi)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "CPU", Risorse.IconeTV.CPU)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "FunzioniAutomazione", Risorse.IconeTV.FunzioniAutomazione)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "Telecontrollo", Risorse.IconeTV.Telecontrollo)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "ComandiSMS", Risorse.IconeTV.Telecontrollo)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "StatiSMS", Risorse.IconeTV.Telecontrollo)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "IO", Risorse.IconeTV.IO)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "LogDati", Risorse.IconeTV.LogDati)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "Variabili_IO", Risorse.IconeTV.Variabili_IO)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "Variabili", Risorse.IconeTV.Variabili)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "Variabili_PLC", Risorse.IconeTV.Variabili_PLC)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "Variabili_Trend", Risorse.IconeTV.Variabili_Trend)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "VarsINI", Risorse.IconeTV.VarINI)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "uRTU_Download", Global.Icons.Download_01)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "uRTU_ModemON", Global.Icons.Ras_02)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "uRTU_ModemOFF", Global.Icons.Ras_05)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "DR_Canali", Risorse.IconeTV.DR_Canali)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "DR_CanaliCalcolati", Risorse.IconeTV.DR_CanaliCalcolati)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "DR_RiepilogoAllarmi", Risorse.IconeTV.DR_RiepilogoAllarmi)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "DR_Udm", Risorse.IconeTV.DR_Udm)
            Landador.Controlli.Drawing.GDIUtil.AddIconToImageList(Me.IconeTV32, "DR_Passa", Risorse.IconeTV.DR_Passa)
        End With
    End Sub


    ''' <summary>
    ''' The loop variable is typed NavigationPane, so every control inside nb must be a
    ''' NavigationPane, or the implicit cast throws.
    ''' </summary>
    Private Sub impostaPaddingTV()
        Dim np As NavigationPane
        For Each np In Me.nb.Controls
            np.BackColor = SystemColors.Window
            np.Padding = New Padding(0, 10, 0, 0)
        Next
        ' tvFile's height is the single source: the other trees copy it, so changing 20 here
        ' changes all six.
        Me.tvFile.ItemHeight = 20
        Me.tvFunzioni.ItemHeight = Me.tvFile.ItemHeight
        Me.tvHW.ItemHeight = Me.tvFile.ItemHeight
        Me.tvTelecontrollo.ItemHeight = Me.tvFile.ItemHeight
        Me.tvVariabili.ItemHeight = Me.tvFile.ItemHeight
        Me.tvDR.ItemHeight = Me.tvFile.ItemHeight
    End Sub


#End Region

#Region " Menu di File "

    Private Sub mnuFileEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileEsci.Activate
        Me.Close()
    End Sub

    ''' <summary>
    ''' The wizard's file name and scan choice drive the rest of this handler. When the dialog is
    ''' cancelled, the path is cleared.
    ''' </summary>
    Private Sub mnuFileNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileNuovo.Activate
        Dim fNuovo As New frmNuovoProgettoWiz(MainLog)

        If fNuovo.ShowDialog = DialogResult.OK Then
            ' The wizard itself is passed to apriProgetto. If PlcTWS is still Nothing afterwards,
            ' the handler stops there without setting the path or saving.
            Me.apriProgetto(fNuovo.FileName, fNuovo)
            If Not PlcTWS Is Nothing Then
                Me.mFileProgetto = fNuovo.FileName
                MainLog.WriteInfo(TestiNs.TestiLoc.frmMain.ProgettoCreato)
                With PlcTWS
                    ' Set before the scan dialogs run. The program's wizard offers Dratefen targets only
                    ' and no S401 master.
                    .IsTargetDratefen = True
                    Select Case .TipoProgetto
                        Case Config.TipiProgetto.TWS
                            ' The scan choice only decides which dialog opens. None opens nothing,
                            ' offline entry opens the start wizard, and bus scan opens the module
                            ' finder owned by this form.
                            Select Case fNuovo.Scansione
                                Case frmNuovoProgettoWiz.TipoScansione.Nessuna
                                    'nulla   
                                Case frmNuovoProgettoWiz.TipoScansione.InserimentoOffline
                                    Dim fStart As New frmStartWiz
                                    fStart.ShowDialog()
                                Case frmNuovoProgettoWiz.TipoScansione.ScansioneBus
                                    Dim f As New frmTrovaModuli
                                    f.ShowDialog(Me)
                            End Select
                            ' A TWS project never leaves this step with an empty Secrets list,
                            ' because one default PPP entry is added when none exists.
                            If .Secrets.Count = 0 Then
                                Dim ppp As New TWS.SecretsPPP
                                ppp.Utente = "user"
                                ppp.Password = "user"
                                ppp.Indirizzo = "192.168.90.254"
                                .Secrets.Add(ppp)
                            End If
                        Case Config.TipiProgetto.uRTU
                            If False Then
                                Try
                                    Dim mm As Moduli.Modulo
                                    mm = Config.ImpostazioniModuli.GetNewModuloMaster(Config.TipoModulo.S401s)
                                    PlcTWS.ModuloMaster = mm
                                    Me.aggiungiModuloMaster(mm)
                                Catch ex As Exception
                                    MainLog.WriteError(ex.Message)
                                End Try
                                AggiornaModuli()
                            End If

                            ' Example: OK on the serial dialog and then Cancel in the module
                            ' finder shows the serial dialog again. Cancel on the serial dialog,
                            ' or OK in the finder, ends the loop.
                            Do
                                'esco dal ciclo solo se:
                                'a) ha scelto di proseguire con scansione porte
                                'oppure
                                'b) scansione porte non fatta
                                Dim fSeriali As New frmSetCOM(PlcTWS)
                                If fSeriali.ShowDialog() = DialogResult.OK Then
                                    Dim f As New frmTrovaModuli(True)
                                    If f.ShowDialog(Me) = DialogResult.OK Then Exit Do
                                Else
                                    Exit Do
                                End If
                            Loop
                    End Select
                End With

                ' Saves the new project right away so its file exists on disk before the user
                ' makes changes.
                Me.salvaProgetto(mFileProgetto)
            End If
        Else
            mFileProgetto = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Builds one filter from all project extensions. The path is stored only after apriProgetto
    ''' returns, and only when the user confirms.
    ''' </summary>
    Private Sub mnuFileApri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileApri.Activate
        Dim dlg As New OpenFileDialog
        With dlg
            .CheckFileExists = True
            .Title = TestiNs.TestiLoc.frmMain.ApriProgetto
            .InitialDirectory = CartellaProgetti
            .FileName = String.Empty
            Dim s As String = ""
            ' Example: extensions ".a" and ".b" give "*.a;*.b;". The Substring then removes the
            ' trailing semicolon. EXT_PROGETTO must not be empty, or Substring gets a length of -1
            ' and throws.
            For i As Integer = 0 To (EXT_PROGETTO.Length - 1)
                s &= "*" & EXT_PROGETTO(i) & ";"
            Next
            s = s.Substring(0, s.Length - 1)
            ' Standard "label (patterns)|patterns" form: the same pattern list is shown in the
            ' label and used for matching.
            .Filter = Landador.Testi.TestiComuni.Progetto & " " & NOME_TIPO_PROGETTO(0) & " (" & s & ")|" & s
            .DefaultExt = EXT_PROGETTO(TipiProgetto.TWS)
            .FilterIndex = 1
            .AddExtension = True
            If .ShowDialog = DialogResult.OK Then
                Me.apriProgetto(.FileName)
                mFileProgetto = .FileName
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens the file chosen in the open-from-PLC dialog the same way as a normal open, and then
    ''' records its path.
    ''' </summary>
    Private Sub mnuFileApriZTWS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileApriZTWS.Activate
        Dim dlg As New frmApriDaZTWS
        If dlg.ShowDialog = DialogResult.OK Then
            Me.apriProgetto(dlg.FileName)
            mFileProgetto = dlg.FileName
        End If
    End Sub

    Private Sub mnuFileChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileChiudi.Activate
        ' If the active window refuses to close, the project stays open. The return value of
        ' chiudiProgetto is not used.
        If Me.chiudiFinCorrente() Then Return

        chiudiProgetto()
    End Sub

    ''' <summary>
    ''' The success message is logged right after salvaProgetto returns.
    ''' </summary>
    Private Sub mnuFileSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSalva.Activate
        salvaProgetto(mFileProgetto)
        MainLog.WriteInfo(TestiNs.TestiLoc.frmMain.ProgettoSalvato)
    End Sub

    ''' <summary>
    ''' Copies the project folder's files into a new folder named after the new project, then saves
    ''' the project there under the new name.
    ''' </summary>
    Private Sub mnuFileSalvaConNome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSalvaConNome.Activate
        Dim fDlg As New frmSalvaConNome(MainLog)
        If fDlg.ShowDialog = DialogResult.OK Then
            Dim nCorrente As String = System.IO.Path.GetFileNameWithoutExtension(Me.mFileProgetto)
            Dim nNuovo As String = System.IO.Path.GetFileNameWithoutExtension(fDlg.FileName)
            MainLog.WriteInfo(TestiNs.TestiLoc.frmMain.CopiaProgettoInCorso)
            ' Lets the form process pending messages so the log line can be drawn before the copy,
            ' which may take a while.
            Application.DoEvents()
            ' GetFiles without a pattern lists only the top level of the current project's folder;
            ' subfolders are not copied.
            Dim sFiles As String() = System.IO.Directory.GetFiles(System.IO.Path.GetDirectoryName(mFileProgetto))
            Dim sFSub As String = System.IO.Path.GetDirectoryName(fDlg.FileName) & "\" & nNuovo & "\"
            For Each sFile As String In sFiles
                ' Files whose base name equals the current project's name are skipped. For
                ' example, with project Plant, Plant.tws and Plant.bak are not copied, and
                ' salvaProgetto writes the project file under the new name instead.
                If System.IO.Path.GetFileNameWithoutExtension(sFile) = nCorrente Then
                Else
                    ' File.Copy without overwrite throws if the target file already exists, and it
                    ' also throws if the target folder is missing.
                    System.IO.File.Copy(sFile, sFSub & System.IO.Path.GetFileName(sFile))
                End If
            Next
            ' Example: chosen "C:\P\New" and current "C:\Old\Plant.tws" give "C:\P\New\New.tws".
            ' The folder matches sFSub and the old extension is kept.
            mFileProgetto = fDlg.FileName & "\" & nNuovo & System.IO.Path.GetExtension(mFileProgetto)
            salvaProgetto(mFileProgetto)
            Me.Text = " " & App.Descrizione & " - " & mFileProgetto
            MainLog.WriteInfo(TestiNs.TestiLoc.frmMain.ProgettoSalvato)
        End If
    End Sub

    ''' <summary>
    ''' The project is saved first, so SalvaFileIsagraf works from what is on disk.
    ''' </summary>
    Private Sub mnuFileSalvaIsagraf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSalvaIsagraf.Activate
        salvaProgetto(mFileProgetto)
        SalvaFileIsagraf()
    End Sub


    Private Sub mnuFileCompilaIsagraf_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFileCompilaIsagraf.Activate
        ' The configured path is lowercased so the Replace matches whatever the stored casing is;
        ' the result points at the compiler executable instead of the editor.
        Dim sPathEditor As String = Config.PathProgrammi(Config.PathProg.IsaGraf).ToLower.Replace("wspm1edt", "wsmk1edt")
        Dim sPathPrj As String = System.IO.Path.GetDirectoryName(Me.mFileProgetto)
        ' Takes the short (8.3) form of the project folder and keeps only its last segment as the
        ' project name passed in -p.
        Dim sPrjProgetto As String = System.IO.Path.GetFileName(FileUtils.GetShortFileName(sPathPrj))
        Me.avviaApplicazione("wsmk1edt", sPathEditor, "-p=" & sPrjProgetto & " -u=B", sPathPrj)
    End Sub

    ''' <summary>
    ''' Returns a new copy of the template with its Name text and DynamicSettings set. Clone on an
    ''' XmlElement copies the whole subtree, so the template can be used again unchanged for each
    ''' variable.
    ''' </summary>
    Private Function getXVar(ByVal xTemplate As XmlElement, ByVal name As String) As XmlElement
        Dim xVar As XmlElement = CType(xTemplate.Clone, XmlElement)
        ' xVar("Name") finds the first child element called Name. If there is none, this line
        ' throws.
        xVar("Name").InnerText = name
        ' For example, name "Pump1" with NomeProgetto "Plant" gives
        ' "[OPC]Dratefen.OPCServerZTWS\Plant.Pump1". The template's Name element must carry a
        ' DynamicSettings attribute, or this line throws.
        xVar("Name").Attributes("DynamicSettings").Value = "[OPC]Dratefen.OPCServerZTWS\" & PlcTWS.Opzioni.NomeProgetto & "." & name
        Return xVar
    End Function

#End Region

End Class
