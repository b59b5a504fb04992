' Drives the main window: it opens a project file with DataRecorder.Restore and wraps it in a
' Project held in Progetto. That object is mirrored in mPrj so its StateChanged event keeps the
' Online menu in step, and cambiaControllo swaps one page at a time into pnlMain. Opening goes
' through chiudiProgettoCorrente, which asks about unsaved changes and stops the licence timer,
' recording and connection before clearing the project. The unsaved flag lives in mModificato and
' is raised by text changes in the shown page. Saving records the file's write time so the watcher
' can tell the program's own saves from outside edits, which are offered for reload on the next
' activation. Window bounds, log column widths, bar layouts and recent files are restored on load
' and written back on closing, while a one-second timer refreshes the clock and, every 17th tick,
' the licence status.
Imports System.IO
Imports EVLETIX
Imports ZNET.DataRec
Imports ZNET.Risorse
Imports Landador.McLog
Imports Landador.Testi
Imports Landador.Configurazione
Imports TD.SandBar
Imports TD.SandBar.Rendering
Imports TD.SandDock
Imports TD.SandDock.Rendering
Imports Landador.Finestre
Imports Landador.Controlli

Namespace ZNET
Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public Sub New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' init runs after InitializeComponent because it sets renderers, the panel fill and the
        ' watcher filter on designer-created components, which must already exist at that point.
        init()

    End Sub

#Region "Proprieta'"

    ''' <summary>
    ''' The page currently shown in pnlMain. Being WithEvents, its TextChanged marks the project
    ''' modified and its Disposed clears the navigation selection. Reassigning it moves both
    ''' handlers to the new page.
    ''' </summary>
    Private WithEvents currentControl As Control

    ''' <summary>
    ''' Same object as Progetto, held WithEvents only so that StateChanged reaches
    ''' mPrj_StateChanged. It is set and cleared together with Progetto in apriProgetto and
    ''' chiudiProgettoCorrente.
    ''' </summary>
    Private WithEvents mPrj As Project
    ''' <summary>
    ''' Snapshot of the window for the settings file. Bounds come from the mLeft2 to mHeight2 cache
    ''' rather than the live form, so a window closed while maximized still saves its normal-size
    ''' bounds.
    ''' </summary>
    Public Property Impostazioni() As ImpostazioniFinestra
        Get
            Dim t As New ImpostazioniFinestra()

            With t
                .Left = mLeft2
                .Top = mTop2
                .Width = mWidth2
                .Height = mHeight2
                .WindowState = Me.WindowState

                ' The array is sized to the current column count, and the setter restores widths
                ' only when that count still matches.
                ReDim .lvErroriColumnsWidths(Me.ctlLog.lvErrori.Columns.Count - 1)

                For i As Integer = 0 To Me.ctlLog.lvErrori.Columns.Count - 1
                    .lvErroriColumnsWidths(i) = Me.ctlLog.lvErrori.Columns(i).Width
                Next

                .ToolbarLayout = sbm.GetLayout(True)
                .DockingLayout = sdm.GetLayout()

                .RidottoAIcona = mnuStrumentiAvviaRidotto.Checked
            End With

            Return t
        End Get
        Set(ByVal Value As ImpostazioniFinestra)
            ' Bounds are applied before WindowState, so a window saved as maximized still has the
            ' right normal bounds to return to. An empty layout string leaves the designer layout
            ' untouched.
            With Value
                Me.mnuStrumentiAvviaRidotto.Checked = .RidottoAIcona

                SetBounds(.Left, .Top, .Width, .Height)
                Me.WindowState = .WindowState

                ' A saved array of a different length is ignored entirely rather than applied in
                ' part; for example, three saved widths against four columns restores none.
                If Not .lvErroriColumnsWidths Is Nothing AndAlso Me.ctlLog.lvErrori.Columns.Count = .lvErroriColumnsWidths.Length Then
                    For i As Integer = 0 To Me.ctlLog.lvErrori.Columns.Count - 1
                        Me.ctlLog.lvErrori.Columns(i).Width = .lvErroriColumnsWidths(i)
                    Next
                End If

                If .ToolbarLayout <> String.Empty Then
                    sbm.SetLayout(.ToolbarLayout)
                End If

                If .DockingLayout <> String.Empty Then
                    sdm.SetLayout(.DockingLayout)
                End If

                ' The menu bar is shown whatever layout was restored, and the Log menu check is
                ' synced to whether the log window ended up open.
                Me.mb.Visible = True
                Me.mnuStrumentiLog.Checked = winLog.IsOpen
            End With


        End Set
    End Property

    ''' <summary>
    ''' Last bounds seen while the window was in Normal state. Dimensioni_Resize only updates them
    ''' in that state, so minimizing or maximizing leaves them at the pre-change size.
    ''' </summary>
    Private mLeft2 As Integer
    Private mTop2 As Integer
    Private mWidth2 As Integer
    Private mHeight2 As Integer
    Private Sub Dimensioni_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If Me.WindowState = FormWindowState.Normal Then
            mLeft2 = Me.Left
            mTop2 = Me.Top
            mWidth2 = Me.Width
            mHeight2 = Me.Height
        End If
    End Sub

    ''' <summary>
    ''' Limit enforced by aggiornaFileRecenti. Keeping it at nine keeps each '&amp;n ' prefix three
    ''' characters long, which every Substring(3) on item text relies on; '&amp;10 ' would leave a
    ''' stray space in the path.
    ''' </summary>
    Private Const MAX_FILE_RECENTI As Int32 = 9

    ''' <summary>
    ''' One shared delegate instance, so RemoveHandler can detach exactly the handler attached to
    ''' each item.
    ''' </summary>
    Private EventHandlerFileRecenti As New EventHandler(AddressOf mnuFileRecentiClick)
    ''' <summary>
    ''' The getter returns paths in menu order by dropping the three-character prefix of each
    ''' visible item; for example, '&amp;2 plant' yields 'plant'.
    ''' </summary>
    Public Property FileRecenti() As List(Of String)
        Get
            Dim i As Int32
            Dim files As New List(Of String)
            With Me.mnuFileRecenti.Items
                For i = 0 To .Count - 1
                    If .Item(i).Visible Then
                        files.Add(.Item(i).Text.Substring(3))
                    End If
                Next
            End With
            Return files
        End Get
        Set(ByVal Value As List(Of String))
            With Me.mnuFileRecenti.Items
                ' Entries are appended after whatever the menu already holds; the setter does not
                ' clear it first.
                For i As Int32 = 0 To Value.Count - 1
                    Dim fileName As String = Value.Item(i).ToString
                    ' Empty names and files that no longer exist are skipped. The number shown
                    ' comes from how many entries were added, so the numbering has no gaps.
                    If fileName.Length > 0 AndAlso File.Exists(fileName) Then
                        Dim mbi As New MenuButtonItem()
                        mbi.Text = "&" & (.Count + 1) & " " & fileName
                        ' With two items already present, the next one added reads '&3 name'.
                        .Add("&" & (.Count + 1) & " " & fileName, EventHandlerFileRecenti)
                    End If
                Next
            End With
        End Set
    End Property

    ''' <summary>
    ''' Moves nomeFile to the top of the list. It inserts '&amp;1 nomeFile' at index 0, removes an
    ''' older entry for the same file, renumbers the rest and trims the list to MAX_FILE_RECENTI.
    ''' </summary>
    Private Sub aggiornaFileRecenti(ByVal nomeFile As String)
        Dim i As Int32
        With Me.mnuFileRecenti.Items
            Dim mbiNew As New MenuButtonItem("&1 " & nomeFile, EventHandlerFileRecenti)
            .Insert(0, mbiNew)

            ' After the insert, each older item sits one index below its old position but still
            ' carries its old number, so item i reads '&i ...'. A file that was third, '&3 name',
            ' is now at index 3 and matches when i is 3.
            For i = 1 To .Count - 1
                If .Item(i).Text = "&" & i & " " & nomeFile Then
                    ' The shared handler is detached before the item is removed, so the removed
                    ' item no longer references it.
                    RemoveHandler .Item(i).Activate, EventHandlerFileRecenti
                    .RemoveAt(i)
                    Exit For
                End If
            Next

            ' Replaces the two-character '&n' while keeping the space and path, so index 1 becomes
            ' '&2 ...'. Index 0 is skipped because it already reads '&1'.
            For i = 1 To .Count - 1
                .Item(i).Text = "&" & (i + 1) & .Item(i).Text.Substring(2)
            Next
            ' Only one item was inserted, so the list can be at most one over the limit here. With
            ' ten items, the one at index 9 is dropped.
            If .Count = MAX_FILE_RECENTI + 1 Then
                RemoveHandler .Item(MAX_FILE_RECENTI).Activate, EventHandlerFileRecenti
                .RemoveAt(MAX_FILE_RECENTI)
            End If
        End With
    End Sub

    ''' <summary>
    ''' The click first asks about unsaved changes. Choosing No clears the flag so that
    ''' chiudiProgettoCorrente, reached through apriProgetto, does not ask a second time, and Cancel
    ''' keeps the current project.
    ''' </summary>
    Private Sub mnuFileRecentiClick(ByVal sender As Object, ByVal e As EventArgs)
        If Modificato Then
            Select Case MsgBox(TestiComuni.ProgettoModificato, MsgBoxStyle.Information + MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    fileSalva()
                Case MsgBoxResult.No
                    mModificato = False
            End Select
        End If
        ' The path is recovered from the clicked item's text by skipping the '&n ' prefix.
        Dim nomeFile As String = CType(sender, MenuButtonItem).Text.Substring(3)
        ' apriProgetto already catches and logs its own errors, and the modified flag is cleared
        ' whatever the outcome.
        Try
            apriProgetto(nomeFile)
        Catch ex As Exception
        Finally
            Modificato = False
        End Try
    End Sub

#End Region

#Region "Gestione MDI"

    Private Sub init()
        TimerLicenza.Interval = 300500
        sbm.Renderer = Render
        Dim dr As New TD.SandDock.Rendering.Office2003Renderer
        dr.ColorScheme = CType(2, TD.SandDock.Rendering.WindowsColorScheme)
        sdm.Renderer = dr
        Dim nr As New NavisightRender()
        nr.ColorScheme = CType(2, Divelements.Navisight.Rendering.WindowsXPColorScheme)
        nr.BackgroundColor = Render.ToolBarGradientColor1
        bb.Renderer = nr

        With pnlMain
            .Dock = DockStyle.Fill
            .Blend = New BlendFill(BlendStyle.Horizontal, Render.ToolBarGradientColor2, Render.ToolBarGradientColor1)
        End With
        ' The watcher reports only files with the project extension; its Path is set for each
        ' project in apriProgetto.
        fsw.Filter = "*" & AssemblyVersion.ProjectExtension
    End Sub

    Private Sub mnuFileApri_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFileApri.Activate
        fileApri()
    End Sub

    Private Sub mnuFileSalva_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFileSalva.Activate
        fileSalva()
    End Sub

    Private Sub mnuFileEsci_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFileEsci.Activate
        fileEsci()
    End Sub

    ''' <summary>
    ''' The dialog offers only files with the project extension and starts in the configured
    ''' projects folder. Cancelling leaves the current project open, because apriProgetto runs only
    ''' on OK.
    ''' </summary>
    Private Sub fileApri()
        Dim ofd As New OpenFileDialog
        With ofd
            .Filter = TestiComuni.Progetto & " " & AssemblyVersion.ProjectExtension & " (*" & AssemblyVersion.ProjectExtension & ")|*" & AssemblyVersion.ProjectExtension
            .FilterIndex = 1
            .RestoreDirectory = True
            .CheckFileExists = True
            .InitialDirectory = Setting.CartellaProgetti

            If .ShowDialog() = DialogResult.OK Then
                apriProgetto(.FileName)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Write time of the project file after the program's own last save. fsw_Changed compares
    ''' against it to tell outside edits from the program's saves.
    ''' </summary>
    Private mUltimoSalvataggio As Date

    ''' <summary>
    ''' SavingFile is raised before Save so the Changed event caused by this write is not taken for
    ''' an outside edit, and fsw_Changed resets it afterwards. Without a project, nothing happens.
    ''' </summary>
    Private Sub fileSalva()
        If Not Progetto Is Nothing Then
            Progetto.DR.SavingFile = True
            Progetto.DR.Save()
            mUltimoSalvataggio = File.GetLastWriteTime(Progetto.DR.File)
            Modificato = False
        End If
    End Sub

    Private Sub fileEsci()
        Close()
    End Sub

    Private Sub mnuStrumentiOpzioni_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuStrumentiOpzioni.Activate
        ' A form shown with ShowDialog is hidden rather than disposed when closed, so it is
        ' disposed explicitly after use.
        Dim f As New frmOpzioniLog(Logger)
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub mnuStrumentiLog_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuStrumentiLog.Activate
        ' The check is flipped first and the log window is then opened or closed to match.
        ' winLog_Closing unchecks it when the window closes by any other route.
        mnuStrumentiLog.Checked = Not mnuStrumentiLog.Checked

        If mnuStrumentiLog.Checked Then
            winLog.Open()
        Else
            winLog.Close()

        End If
    End Sub

    Private Sub mnuStrumentiAvviaRidotto_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuStrumentiAvviaRidotto.Activate
        ' Only the check changes here; Impostazioni saves it as RidottoAIcona.
        mnuStrumentiAvviaRidotto.Checked = Not mnuStrumentiAvviaRidotto.Checked
    End Sub

    Private Sub mnuStrumentiLicense_Activate(ByVal sender As Object, ByVal e As EventArgs) Handles mnuStrumentiLicense.Activate
        Dim r As New ZNET.frmRegMx
        r.ShowDialog(Me)
    End Sub

    Private Sub mnuOnlineConnetti_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOnlineConnetti.Activate
        ' Connects, starts the licence timer and, when LicenzaOK passes, reports PuntiApp to
        ' mProc. The wait cursor covers the whole sequence.
        Cursor = Cursors.WaitCursor
        Progetto.Connetti()
        TimerLicenza.Start()
        If LicenzaOK() Then mProc.Update(PuntiApp)
        Cursor = Cursors.Default
    End Sub
    Private Sub mnuOnlineDisconnetti_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOnlineDisconnetti.Activate
        ' Reverse of connecting: the licence timer is stopped and usage is reported as 0 before
        ' recording stops and the project disconnects.
        TimerLicenza.Stop()
        mProc.Update(0)
        With Progetto
            .StopRecording()
            .Disconnetti()
        End With
    End Sub
    Private Sub mnuOnlinePlay_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOnlinePlay.Activate
        ' Play has three outcomes. A disconnected project is connected, the licence timer starts
        ' and recording begins; a paused one resumes by clearing Pause; a connected, unpaused one
        ' starts recording.
        Cursor = Cursors.WaitCursor
        With Progetto
            If .Stato = StatoEnum.Disconnesso Then
                .Connetti()
                TimerLicenza.Start()
                .StartRecording()
                If LicenzaOK() Then mProc.Update(PuntiApp)
            Else
                If .Pause Then
                    .Pause = False
                Else
                    .StartRecording()
                End If
            End If
        End With
        Cursor = Cursors.Default
    End Sub

    Private Sub mnuOnlinePause_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOnlinePause.Activate
        Progetto.Pause = True
    End Sub
    Private Sub mnuOnlineStop_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOnlineStop.Activate
        Progetto.StopRecording()
    End Sub
    Private Sub mnuOnlineResetOutput_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOnlineResetOutput.Activate
        Progetto.ResetOutput()
    End Sub

    Private Sub mnuHelpHelp_Activate(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHelpHelp.Activate
        ' The help topic comes from the Tag of the page in pnlMain, or of the form when no page is
        ' shown, so that Tag must be set because ToString is called on it.
        If currentControl Is Nothing Then
            HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
        Else
            HTMLHelp.VisualizzaTopic(currentControl.Tag.ToString, Nothing)
        End If

    End Sub
    Private Sub mnuHelpAbout_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Activate
        Dim f As frmAbout
        f = New frmAbout()
        With f
            ' The form is widened by 100 pixels. The version gets ' (Beta n)' when App.Build is
            ' above 0; for example, build 3 appends ' (Beta 3)'.
            .Size = New Size(.Size.Width + 100, .Size.Height)
            .LogoImage = Res.CommonRes.LogoAboutDataRecorder
            .BorderStyleImage = BorderStyle.None
            .Web = Res.CommonRes.CompanyWEB
            .Email = Res.CommonRes.CompanyEmail
            .ApplicationName = App.Descrizione
            Dim betaVer As String = String.Empty
            If App.Build > 0 Then betaVer = " (Beta " & App.Build & ")"
            .Version = App.VersioneFormattata & betaVer
            .Company = App.Azienda
            .Copyright = App.Copyright
            .ByLandador = True
            .ShowDialog(Me)
        End With
        f.Dispose()

    End Sub
    ''' <summary>
    ''' Startup order: icons and titles, then saved window settings and recent files, then the log
    ''' autoscroll option. The project view and View menu stay hidden until a project is opened, and
    ''' a file passed on the command line is opened last.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconDataRecorder
        Me.NI.Icon = Me.Icon
        Me.NI.Text = App.Descrizione
        mnuHelpAbout.Text += App.Descrizione & " ..."
        Me.Text = " " & App.Descrizione


        ' Errors while applying saved settings are ignored, so a damaged settings entry does not
        ' stop the window from loading.
        Try
            If Not setting.SettingsFinestra Is Nothing Then
                Me.Impostazioni = setting.SettingsFinestra
            End If
            Me.FileRecenti = setting.FileRecenti
        Catch ex As Exception
        End Try

        ctlLog.mnuCMAutoscroll.Checked = Logger.Autoscroll

        Me.dwForm.Close()
        Me.mnuVisualizza.Visible = False

        ' Element 0 is the program path, so a length above one means a file path was passed;
        ' opening errors are logged rather than shown.
        If Environment.GetCommandLineArgs.Length > 1 Then
            Try
                Dim nomeFile As String = Environment.GetCommandLineArgs()(1)
                apriProgetto(nomeFile)
            Catch ex As Exception
                Logger.WriteError(ex.Message)
            End Try
        End If
    End Sub

    Private Sub frm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Cancel in the prompt sets e.Cancel and leaves everything as it is. No clears the flag so
        ' chiudiProgettoCorrente does not prompt again, and both Yes and No go on to close the
        ' project and save settings.
        If Modificato Then
            Select Case MsgBox(TestiComuni.ProgettoModificato, MsgBoxStyle.Information + MsgBoxStyle.YesNoCancel, App.Descrizione)
                Case MsgBoxResult.Cancel
                    e.Cancel = True
                    Exit Sub
                Case MsgBoxResult.Yes
                    fileSalva()
                Case MsgBoxResult.No
                    mModificato = False
            End Select
        End If
        chiudiProgettoCorrente()

        ' Settings are read from Logger and from the form before Logger is disposed, and the
        ' folder is written last.
        setting.SettingsLog = Logger.Impostazioni
        setting.SettingsFinestra = Me.Impostazioni
        setting.FileRecenti = Me.FileRecenti
        setting.Save(FileImpostazioni)
        Try
            Logger.Dispose()
        Catch ex As Exception

        End Try

        WriteProjectFolder()
    End Sub
#End Region

#Region "Procedure di gestione progetti"
    ''' <summary>
    ''' Setting the flag enables or disables Save and strips a trailing ' *' from the title. Adding
    ''' the marker is left to currentControl_TextChanged, which sets the flag first and then
    ''' appends.
    ''' </summary>
    Public Property Modificato() As Boolean
        Get
            Return mModificato
        End Get
        Set(ByVal Value As Boolean)
            mModificato = Value
            mnuFileSalva.Enabled = Value
            If Me.Text.EndsWith(" *") Then
                Me.Text = Me.Text.Remove(Me.Text.Length - 2, 2)
            End If

        End Set
    End Property
    Private mModificato As Boolean
    ''' <summary>
    ''' Returns False only when the user cancels. Yes saves before returning True, No returns True
    ''' without saving, and with no pending changes it returns True without asking.
    ''' </summary>
    Private Function checkModificato() As Boolean
        If Modificato Then

            Select Case MsgBox(TestiComuni.ProgettoModificato, vbInformation + vbYesNoCancel)
                Case MsgBoxResult.Cancel
                    Return False
                Case MsgBoxResult.Yes
                    fileSalva()
                Case MsgBoxResult.No
            End Select
        End If
        Return True
    End Function


    ''' <summary>
    ''' Loading happens only after chiudiProgettoCorrente succeeds, so a cancelled prompt leaves the
    ''' current project open. A missing file logs an error and resets the title, leaving no project
    ''' loaded, because the old one was already closed.
    ''' </summary>
    Private Sub apriProgetto(ByVal nomeFile As String)
        Me.Cursor = Cursors.WaitCursor
        Try
            If chiudiProgettoCorrente() Then
                If File.Exists(nomeFile) Then
                    Dim dr As DataRecorder = DataRecorder.Restore(nomeFile)
                    Progetto = New Project(dr, Me)
                    ' mPrj must reference the same object as Progetto so that its StateChanged
                    ' events update the Online menu.
                    mPrj = Progetto
                    ' Opening also moves the file to the top of the recent list.
                    aggiornaFileRecenti(nomeFile)
                    Text = " " & App.Descrizione & " - " & Progetto.DR.File
                    Modificato = False
                    mnuVisualizza.Visible = True
                    dwForm.Open()
                    statoPulsantiOnline()
                    Logger.Scrivi(Risorse.Testi.ProgettoAperto, TipoLog.Messaggio)
                    ' Closing disposed the previous page, whose Disposed handler unchecked every
                    ' navigation button. The Checked guard therefore does not skip this call, and
                    ' the general page is built as the starting view.
                    mnuVisualizzaImpGen_Activate(Nothing, Nothing)
                    ' The watcher then follows the project's folder, filtered by extension in
                    ' init.
                    fsw.Path = Path.GetDirectoryName(nomeFile)
                    fsw.EnableRaisingEvents = True


                Else
                    Me.Text = " " & App.Descrizione

                    Logger.Scrivi(Risorse.Testi.FileNonEsistenteFormat(nomeFile), TipoLog.Errore)
                End If 'File.Exists
            End If
        Catch ex As Exception
            Logger.WriteError(ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Returns False and changes nothing when the user cancels the unsaved-changes prompt.
    ''' Otherwise it hides the project view, disposes the shown pages, stops the licence timer,
    ''' scheduler, usage count, recording and connection, turns off the watcher and disables the
    ''' Online menu.
    ''' </summary>
    Private Function chiudiProgettoCorrente() As Boolean
        If checkModificato() Then
            dwForm.Close()
            mnuVisualizza.Visible = False
            For Each c As Control In pnlMain.Controls
                c.Dispose()
            Next
            If Not Progetto Is Nothing Then
                TimerLicenza.Stop()
                Progetto.SchedulerStarted = False
                mProc.Update(0)
                Progetto.StopRecording()
                Progetto.Disconnetti()
            End If

            fsw.EnableRaisingEvents = False
            ' Progetto and mPrj are cleared before statoPulsantiOnline, so the Online items take
            ' the state for no project.
            Progetto = Nothing
            mPrj = Nothing
            statoPulsantiOnline()
            Return True
        Else
            Return False
        End If
    End Function


    Private Sub currentControl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles currentControl.TextChanged
        ' Any text change in the shown page marks the project modified. The guard keeps ' *' from
        ' being appended again on later changes.
        If Not Modificato Then
            Modificato = True
            Me.Text += " *"
        End If
    End Sub
#End Region

#Region "Gestione Minimizzazione"
    Private Sub Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Minimizing hides the form; any other state is kept in StatoFinestra so NI_DoubleClick
        ' can restore it.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Hide()
        Else
            StatoFinestra = Me.WindowState
        End If
    End Sub

    Private StatoFinestra As FormWindowState
    Private Sub NI_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NI.DoubleClick
        ' Show comes before WindowState is set, so the form reappears in its last Normal or
        ' Maximized state.
        Me.Show()
        Me.WindowState = StatoFinestra
    End Sub
#End Region

#Region "Gestione Ora e Verifica Licenza"
    Private Sub Timer1Secondo_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1Secondo.Tick
        Me.sbOra.Text = Now.ToLongTimeString
        Me.sbData.Text = Now.ToShortDateString
        ' Counter keeps its value across ticks. It climbs from 0 to 16 over sixteen ticks, and the
        ' check runs on the tick where it is already 16, so the licence is evaluated every 17th
        ' tick.
        Static Counter As Int32 = 0
        If Counter > 15 Then
            Dim ok As Boolean = LicenzaOK()
            Counter = 0
            ' Status text appears only for a non-demo project whose licence check failed. When
            ' lm.IsLicenced is False the not-found text is shown; otherwise the text depends on
            ' the MultiClient option and on whether mProc.UsedPoints is above zero.
            If Not Progetto Is Nothing AndAlso Progetto.DR.DemoMode = False AndAlso Not ok Then
                If lm.IsLicenced Then
                    If LicenzaOpzioneOK(LicenzaTipoOpzione.MultiClient) Then
                        Me.sbLicenza.Text = Risorse.Testi.LicenzaDemo & Risorse.Testi.LicenzaCanali
                    ElseIf mProc.UsedPoints > 0 Then
                        Me.sbLicenza.Text = Risorse.Testi.LicenzaDemo & Risorse.Testi.LicenzaSingleInstance
                    Else
                        Me.sbLicenza.Text = Risorse.Testi.LicenzaDemo & Risorse.Testi.LicenzaCanali
                    End If
                Else
                    Me.sbLicenza.Text = Risorse.Testi.LicenzaDemo & Risorse.Testi.LicenzaNonTrovata
                End If 'IsLicenced
            Else
                Me.sbLicenza.Text = String.Empty
            End If
            ' Usage is reported as PuntiApp only while a non-demo, licensed project is connected;
            ' otherwise it is reset to 0.
            If Not Progetto Is Nothing AndAlso Progetto.DR.DemoMode = False AndAlso ok AndAlso Progetto.Stato <> StatoEnum.Disconnesso Then
                mProc.Update(PuntiApp)
            Else
                mProc.Update(0)
            End If
        Else
            Counter += 1
        End If

    End Sub

    Private Sub winLog_Closing(ByVal sender As Object, ByVal e As TD.SandDock.DockControlClosingEventArgs) Handles winLog.Closing
        ' Keeps the Log menu check in step whenever the log window closes.
        mnuStrumentiLog.Checked = False
    End Sub
#End Region

#Region "Gestione Schedulatori"
    ''' <summary>
    ''' Enables the Online items to match the project state. Disconnected allows Connect and Play;
    ''' connected but not recording allows Disconnect and Play; recording enables Stop and Reset,
    ''' with Play and Pause swapped by the Pause flag. Without a project, every Online item is
    ''' disabled.
    ''' </summary>
    Private Sub statoPulsantiOnline()
        If Progetto Is Nothing Then
            For Each mi As MenuButtonItem In mnuOnline.Items
                mi.Enabled = False
            Next
        Else
            If Progetto.Stato = StatoEnum.Disconnesso Then
                Me.mnuOnlineConnetti.Enabled = True
                Me.mnuOnlineDisconnetti.Enabled = False
                Me.mnuOnlinePlay.Enabled = True
                Me.mnuOnlineStop.Enabled = False
                Me.mnuOnlinePause.Enabled = False
                Me.mnuOnlineResetOutput.Enabled = False
            Else
                Me.mnuOnlineConnetti.Enabled = False
                Me.mnuOnlineDisconnetti.Enabled = True
                If Progetto.Recording Then

                    Me.mnuOnlineStop.Enabled = True
                    Me.mnuOnlineResetOutput.Enabled = True
                    If Progetto.Pause Then
                        Me.mnuOnlinePlay.Enabled = True
                        Me.mnuOnlinePause.Enabled = False
                    Else
                        Me.mnuOnlinePlay.Enabled = False
                        Me.mnuOnlinePause.Enabled = True
                    End If
                Else
                    Me.mnuOnlinePlay.Enabled = True
                    Me.mnuOnlineStop.Enabled = False
                    Me.mnuOnlinePause.Enabled = False
                    Me.mnuOnlineResetOutput.Enabled = False
                End If
            End If
            ' The general page is editable only while disconnected and with the scheduler not
            ' started. The match is on the exact type, so subclasses of ctlGenerale are not
            ' affected.
            If Not currentControl Is Nothing AndAlso currentControl.GetType.Equals(GetType(ctlGenerale)) Then
                Dim ctlGenerale As ctlGenerale = CType(currentControl, ctlGenerale)
                ctlGenerale.EditEnabled = Progetto.Stato = StatoEnum.Disconnesso AndAlso Not Progetto.SchedulerStarted
            End If
        End If
    End Sub

    Private Sub mPrj_StateChanged(ByVal sender As Object, ByVal e As StateChangedEventArgs) Handles mPrj.StateChanged
        statoPulsantiOnline()
    End Sub

    Private Sub cambiaControllo(ByVal c As Control)
        ' The font is cloned so the page gets its own instance rather than sharing the panel's.
        c.Font = CType(pnlMain.Font.Clone, System.Drawing.Font)
        c.Location = New Point(2000, 2000)
        c.Dock = DockStyle.Fill
        pnlMain.Controls.Add(c)
        ' Reassigning the WithEvents field moves the Disposed handler to the new page before the
        ' old one is disposed. Disposing the old page therefore leaves currentControl alone, so
        ' the buttons are unchecked explicitly and the caller checks its own afterwards.
        Dim oldForm As Control = currentControl
        currentControl = c
        deselezionaButtons()
        If Not oldForm Is Nothing Then
            oldForm.Dispose()
            oldForm = Nothing
        End If
    End Sub

    Private Sub deselezionaButtons()
        For Each nb As Divelements.Navisight.NavigationButton In bb.Buttons
            nb.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Each navigation button shares its handler with its View menu twin. The Checked guard keeps a
    ''' click on the page already shown from rebuilding it.
    ''' </summary>
    Private Sub mnuVisualizzaImpGen_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles nbImpostazioniGenerali.Activate, mnuVisualizzaImpGen.Activate
        If Not nbImpostazioniGenerali.Checked Then
            Dim ctl As New ctlGenerale
            ctl.DR2Ctl(Progetto)
            cambiaControllo(ctl)
            nbImpostazioniGenerali.Checked = True
        End If
    End Sub

    Private Sub mnuVisualizzaScheduler_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles nbScheduler.Activate, mnuVisualizzaScheduler.Activate
        If Not nbScheduler.Checked Then
            Dim ctl As New ctlSchedulatore
            ctl.DR2Ctl(Progetto)
            cambiaControllo(ctl)
            nbScheduler.Checked = True
        End If
    End Sub
    Private Sub mnuVisualizzaDisplay_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles nbDisplay.Activate, mnuVisualizzaDisplay.Activate
        If Not nbDisplay.Checked Then
            Dim ctl As New ctlDisplay()
            ctl.Init(Progetto)
            cambiaControllo(ctl)
            nbDisplay.Checked = True
        End If
    End Sub

    Private Sub mnuVisualizzaGrafico_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles nbGrafico.Activate, mnuVisualizzaGrafico.Activate
        If Not nbGrafico.Checked Then
            Dim ctl As New ctlGraph()
            ctl.Init(Progetto)
            cambiaControllo(ctl)
            nbGrafico.Checked = True
        End If
    End Sub

    Private Sub mnuVisualizzaLicenza_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles nbLicenza.Activate, mnuVisualizzaLicenza.Activate
        If Not nbLicenza.Checked Then
            ' The licence page is built without being given the project.
            Dim ctl As New ctlLicenza
            cambiaControllo(ctl)
            nbLicenza.Checked = True
        End If
    End Sub
    Private Sub mnuVisualizzaReport_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles nbReport.Activate, mnuVisualizzaReport.Activate
        If Not nbReport.Checked Then
            Dim ctl As New ctlReport
            ctl.DR2Ctl(Progetto)
            cambiaControllo(ctl)
            nbReport.Checked = True
        End If
    End Sub


    Private Sub mnuVisualizzaGruppiCanali_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles nbGruppiCanali.Activate, mnuVisualizzaGruppiCanali.Activate
        If Not nbGruppiCanali.Checked Then
            Dim ctl As New ctlPagine
            ' The channel groups page receives only Progetto.DR.Tabelle rather than the whole
            ' project.
            ctl.Init(Progetto.DR.Tabelle)
            cambiaControllo(ctl)
            nbGruppiCanali.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Fires only for the page held in the field, for example when chiudiProgettoCorrente disposes
    ''' pnlMain's controls; it unchecks the buttons and forgets the page.
    ''' </summary>
    Private Sub currentControl_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles currentControl.Disposed
        deselezionaButtons()
        currentControl = Nothing

    End Sub

    Private Sub TimerLicenza_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerLicenza.Tick
        ' A non-demo project whose licence check fails stops recording and disconnects, and the
        ' timer halts; projects in demo mode keep running.
        If Not Progetto.DR.DemoMode AndAlso Not LicenzaOK() Then
            TimerLicenza.Stop()
            Logger.Scrivi("Demo time elapsed!", TipoLog.Avviso)
            With Progetto
                .StopRecording()
                .Disconnetti()
            End With

        End If
    End Sub

    Private Sub fsw_Changed(ByVal sender As System.Object, ByVal e As System.IO.FileSystemEventArgs) Handles fsw.Changed
        If Progetto Is Nothing Then Exit Sub

        With Progetto
            ' An outside change is flagged only when no save is in progress, the project is
            ' disconnected, the event is for the project file itself and its write time differs
            ' from mUltimoSalvataggio. Any other event clears the flag.
            If Not .DR.SavingFile AndAlso .Stato = StatoEnum.Disconnesso AndAlso .DR.File = e.FullPath AndAlso File.GetLastWriteTime(e.FullPath) <> mUltimoSalvataggio Then
                .DR.FileModificato = True
            Else
                .DR.FileModificato = False
            End If
            ' SavingFile is reset on every event, so it absorbs only the first event after a save,
            ' and later events rely on the write-time comparison.
            .DR.SavingFile = False
        End With
    End Sub

    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
        If Progetto Is Nothing Then Exit Sub
        ' The reload prompt waits until the window is activated. The flag is cleared before asking
        ' so the prompt is not repeated, and Yes drops unsaved changes by clearing mModificato so
        ' apriProgetto reopens without asking.
        Progetto.DR.SavingFile = False

        If Progetto.DR.FileModificato Then
            Progetto.DR.FileModificato = False
            If MsgBox(Risorse.Testi.RicaricaProgetto, vbYesNo, App.Descrizione) = MsgBoxResult.Yes Then
                mModificato = False
                apriProgetto(Progetto.DR.File)
            End If
        End If
    End Sub
#End Region

End Class
End Namespace
