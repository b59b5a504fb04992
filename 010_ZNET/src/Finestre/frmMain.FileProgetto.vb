Imports Landador.Win32
Imports Landador.Extensions
Imports TD.Win

Namespace Finestre
Partial Public Class frmMain
    Inherits Form
    Implements IAggiornaModuli

    'Pulsanti dei Moduli

    'Navigation Panes laterali

    'Sezione di impostazioni per i file recenti

#Region "Apertura del progetto e inizializzazione"

    ''' <summary>
    ''' A non-null lFD means a new project from the wizard. The file-existence check is then
    ''' skipped, and the target comes from the wizard instead of the Minirtu default.
    ''' </summary>
    Private Sub apriProgetto(ByVal file As String, Optional ByVal lFD As frmNuovoProgettoWiz = Nothing)

        Dim lTipoTarget As TWS.TargetType = TWS.TargetType.Z_MINIRTU 'Default: Minirtu
        If lFD Is Nothing Then
            If Not IO.File.Exists(file) Then
                MainLog.WriteError(TestiNs.TestiLoc.frmMain.FileNonTrovato.FormatWith(file))
                Exit Sub
            End If
        Else
            lTipoTarget = lFD.Target
        End If

        Try

            ' The log is cleared first, so after a failure ShowFinestraDiLog shows only messages
            ' from this open.
            MainLog.Cancella()

            'Crea il nuovo progetto
            PlcTWS = New TWS(MainLog)

            'Apre il progetto
            Select Case (PlcTWS.Leggi(file, lFD IsNot Nothing, lTipoTarget))
                ' An aborted read discards the project without showing the log. The read errors
                ' below do show it.
                Case TWS.ReadResults.Cancel
                    PlcTWS = Nothing
                    Exit Sub
                Case TWS.ReadResults.Exception,
                     TWS.ReadResults.Errors
                    PlcTWS = Nothing
                    ShowFinestraDiLog()
                    Exit Sub
            End Select

            'Se il progetto è nuovo setta i valori di default nelle impostazioni.
            If lFD IsNot Nothing Then

                Dim lTWS = PlcTWS
                lTWS.Target = lFD.Target

                ' A non-numeric wizard field throws here, after the file is read. The Catch below
                ' then discards the whole project.
                Dim lTimeout As Integer = Integer.Parse(lFD.txtTimeout.Text)

                'Assegna il baudrate e il timeout delle seriali durante la creazione del nuovo progetto.
                For Each s As TWS.SerialTWS In lTWS.Serials
                    ' Every serial port gets the same baud rate and timeout from the wizard.
                    s.BaudRate = CInt(lFD.cmbBaudRate.SelectedItem)
                    s.RequestTimeout = lTimeout
                Next

                lTWS.IndirizzoTCP = lFD.txtIndirizzoTCP.Text
                ' The connection address starts out equal to the configured TCP address.
                lTWS.ConnIndirizzoTCP = lTWS.IndirizzoTCP
                lTWS.TimeoutTCP = Integer.Parse(lFD.txtTimeoutTCP.Text)

            End If

            'Assegna il progetto a cui operare
            Config.OperazioniAsincrone.TWS = PlcTWS

            'Inserisce i moduli
            aggiungiPulsantiProgetto()

            'Inserisce la finestra "sottostante" per le impostazioni.
            apriImpostazioniFinestra(file)

            ' This is set only after modules and settings are in place. An exception earlier
            ' leaves the project marked as not open.
            mIsProgettoAperto = True
            abilitazioneMenu()

            MainLog.WriteInfo(TestiNs.TestiLoc.frmMain.ProgettoAperto)

            'Cattura le eccezioni lanciate Dal costruttore del TWS
        Catch ex As Exception
            MainLog.WriteError(ex.ToString)
            'rimuove il riferimento al Plc TWS
            PlcTWS = Nothing

            'riabilita la barra degli strumenti
            ShowFinestraDiLog()
        End Try

        ' The early Exit Sub paths (missing file, aborted or failed read) leave this method
        ' without reaching SetText, so the title is not refreshed on those paths.
        SetText()

    End Sub

    Public Sub SetText()
        ' Builds e.g. " Descrizione - file.prj*" for a modified project, or " Descrizione -
        ' <version text>" when no project is loaded.
        Dim lText As String = " " & Landador.Configurazione.App.Descrizione
        If (PlcTWS Is Nothing) = False Then
            lText &= " - " & PlcTWS.FileProgetto
            If PlcTWS.Modificato Then
                lText &= "*"
            End If
        Else
            lText &= " - " & Dratefen.Testi.TestiCommon.VersioneZNET.FormatWith(Impostazioni.GetZnetDratefenVersion())
        End If

        Me.Text = lText
    End Sub

#End Region

    Private Sub salvaProgetto(ByVal file As String)

        PlcTWS.Salva(file)
        'Salva automaticamente le impostazioni.
        salvaImpostazioniFinestra(file)
        ' A save that failed is in the log already and leaves the project modified.
        If Not PlcTWS.Modificato Then MainLog.WriteInfo(TestiNs.TestiLoc.frmMain.ProgettoSalvato)

    End Sub

    ''' <summary>
    ''' Returns False when the user cancels the save prompt, with nothing closed at that point, or
    ''' when the save fails, with the editor windows closed and the project still open. Returns True after the project is released and the menus are reset.
    ''' </summary>
    Private Function chiudiProgetto() As Boolean


        'Nasconde la finestra di stato TWS prima di chiudere il progetto.
        'In questo modo la disconnessione è istantanea
        If mFrmStatoTWS IsNot Nothing Then mFrmStatoTWS.Close()

        Dim daSalvare As Boolean = False

        ' An unmodified project closes without asking and is not saved.
        If PlcTWS.Modificato = True Then
            Dim ris As DialogResult = MessageBox.Show(TestiNs.TestiLoc.frmMain.SalvareProgetto, Res.CommonRes.ZNET_Name, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
            Select Case ris
                Case DialogResult.Yes
                    daSalvare = True
                Case DialogResult.No
                    daSalvare = False
                Case DialogResult.Cancel
                    Return False
            End Select
        End If

        If mConn.IsConnected Then chiudiDebug()

        chiudiFinestre()

        ' The save happens after the editor windows are closed and before PlcTWS is released.
        If daSalvare Then salvaProgetto(mFileProgetto)
        ' A save that failed leaves the project modified, and it stays open, as after Cancel.
        If daSalvare AndAlso PlcTWS.Modificato Then Return False

        ' This must run before mFileProgetto is cleared, since it adds that name to the recent
        ' list.
        aggiornaFileRecenti(mFileProgetto)
        mFileProgetto = String.Empty

        MainLog.FileINI = String.Empty

        'Disaccoppiamento
        Config.OperazioniAsincrone.TWS = Nothing
        mIsProgettoAperto = False

        togliModuli()
        'Rimuove la collegamento al file.

        PlcTWS = Nothing

        'Aggiorna lo stato dei menu e della barra
        'We can possibly simply call: "menuAggiornamento". Because all
        'the state of the buttons are based on: mIsProgettoAperto.
        'Ok, we do this also to localize all the code here.
        impostazioniMenuVuoto()

        MainLog.WriteInfo(TestiNs.TestiLoc.frmMain.ProgettoChiuso)

        'Ok
        Return True

    End Function

#Region "Gestione dei file recenti"


    ''' <summary>
    ''' Key i holds the entry at position i with its "&amp;n " prefix stripped. Substring(3) depends
    ''' on the number being a single digit, which aggiornaFileRecenti ensures. For example, "&amp;3
    ''' a.prj" is saved as "a.prj" under FileRec2.
    ''' </summary>
    Private Sub salvaFileRecenti()

        Dim ini As New Landador.Configurazione.INI(Config.FileImpostazioni)

        ini.LoadFile()

        ini.Sezione = "Impostazioni"
        ini.Sezione = sezFileRecenti


        For i As Integer = 0 To miFileProgettiRecenti.DropDownItems.Count - 1
            ini.ScriviChiave(chFileRec & i, miFileProgettiRecenti.DropDownItems(i).Text.Substring(3))
        Next

        'Prova a salvare (ignora eventuali errori, in quanto la finestra è già chiusa)
        Try
            ini.SaveFile()
        Catch ex As Exception
            MainLog.WriteException(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reads FileRec0 to FileRec8 and skips empty keys and files that no longer exist. The
    ''' remaining entries are numbered from 1 with no gaps: if only FileRec4 exists, it becomes
    ''' "&amp;1".
    ''' </summary>
    Private Sub caricaFileRecenti()

        Dim ini As New Landador.Configurazione.INI(Config.FileImpostazioni)
        ini.LoadFile()

        ini.Sezione = "Impostazioni"
        ini.Sezione = sezFileRecenti

        Dim i As Integer
        Dim nomeFile As String
        Dim cont As Integer = 1
        For i = 0 To MAX_FILE_RECENTI - 1

            nomeFile = ini.LeggiChiave(chFileRec & i, "")

            If nomeFile.Length > 0 AndAlso IO.File.Exists(nomeFile) Then

                'Crea la voce per il menu
                Dim men As New ToolStripMenuItem
                men.Text = "&" & cont & " " & nomeFile

                'Aggiunge la voce al menu
                miFileProgettiRecenti.DropDownItems.Add("&" & cont & " " & nomeFile, Nothing, EventHandlerFileRecenti)

                cont += 1

            End If

        Next

    End Sub

    ''' <summary>
    ''' Puts NomeFile first as "&amp;1", drops the first older entry for the same file, renumbers
    ''' the rest and trims the list to at most nine entries. Before this call the list holds at most
    ''' nine entries, each with a one-digit number.
    ''' </summary>
    Private Sub aggiornaFileRecenti(ByVal NomeFile As String)

        Dim i As Integer
        With miFileProgettiRecenti.DropDownItems
            'Inserisce il nuovo nome di file all'inizio dell'elenco
            Dim men As New ToolStripMenuItem("&1 " & NomeFile, Nothing, EventHandlerFileRecenti)
            .Insert(0, men)

            'Aggiorna i nomi delle voci dei menu
            'cerca una eventuale occorrenza precedente e la elimina
            For i = 1 To .Count - 1
                ' After the insert, the entry at position i carries the number i. For example, the
                ' old "&2 x" is now at index 2, so the text match finds a duplicate wherever it
                ' sits.
                If .Item(i).Text = "&" & i & " " & NomeFile Then
                    RemoveHandler .Item(i).Click, EventHandlerFileRecenti
                    .RemoveAt(i)
                    Exit For
                End If
            Next

            For i = 1 To .Count - 1
                ' Substring(2) keeps " name" and drops the old one-digit number. The entry at
                ' index 9 gets "&10" for a moment but is removed just below.
                .Item(i).Text = "&" & (i + 1) & .Item(i).Text.Substring(2)
            Next
            'Ne lascia al massimo 10
            If .Count = MAX_FILE_RECENTI + 1 Then
                RemoveHandler .Item(MAX_FILE_RECENTI).Click, EventHandlerFileRecenti
                .RemoveAt(MAX_FILE_RECENTI)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Strips the three-character "&amp;n " prefix added by the recent-file list to get the path.
    ''' </summary>
    Private Sub miFileRecentiClick(ByVal sender As Object, ByVal e As EventArgs)

        mFileProgetto = DirectCast(sender, ToolStripMenuItem).Text.Substring(3)

        apriProgetto(mFileProgetto)

    End Sub

#End Region

    ''' <summary>
    ''' ByRef stores a newly built pane in the caller's field. The tree is moved into the pane only
    ''' when the pane is created. Later calls just reorder and restyle it, so repeated calls from
    ''' AggiornaTV add no duplicate panes.
    ''' </summary>
    Private Sub addNavigationPane(ByRef np As TD.Eyefinder.NavigationPane, ByVal tv As TreeView, _
                                  nome As String, icona As ListaIconeTV)

        If np Is Nothing Then
            np = New TD.Eyefinder.NavigationPane
            np.Controls.Add(tv)
            tv.Dock = DockStyle.Fill
            tv.Visible = True
            nb.Controls.Add(np)
        End If

        'Display new page after existing ones
        nb.Controls.SetChildIndex(np, 0)
        nb.Invalidate()

        'Proprieta grafiche e il resto
        With np
            .Text = nome
            .SmallImage = IconeTV.Images(icona)
            .LargeImage = IconeTV32.Images(icona)
            .BackColor = SystemColors.Window
            .Padding = New Padding(0, 10, 0, 0)
        End With

    End Sub

    ''' <summary>
    ''' Moving the tree into the form's Controls takes it out of the pane, so disposing the pane
    ''' does not dispose the tree, which later calls can put back into a new pane. np.Controls(0)
    ''' must be the tree. ByRef clears the caller's field, so the next addNavigationPane builds a
    ''' fresh pane.
    ''' </summary>
    Private Sub removeNavigationPane(ByRef np As TD.Eyefinder.NavigationPane)

        If np IsNot Nothing Then
            With DirectCast(np.Controls(0), TreeView)
                .Visible = False
                .Visible = False
                .Dock = DockStyle.None
                Me.Controls.Add(DirectCast(np.Controls(0), TreeView))
            End With
            Me.Controls.Remove(np)
            np.Dispose()
            np = Nothing
            nb.Invalidate()
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds all side trees from PlcTWS on every call, so PlcTWS must not be Nothing. Panes are
    ''' added or removed to match the project type and options.
    ''' </summary>
    Public Sub AggiornaTV()

        abilitazioneMenu()

        With npHW
            .Text = TestiNs.TestiLoc.frmMain.ConfHW
            .SmallImage = IconeTV.Images(ListaIconeTV.ConfHW)
            .LargeImage = IconeTV32.Images(ListaIconeTV.ConfHW)
        End With

        Dim nd As TreeNode

        tvHW.Nodes.Clear()
        tvVariabili.ImageList = IconeTV32
        tvFile.ImageList = IconeTV
        tvTelecontrollo.ImageList = IconeTV32

        With PlcTWS
            'comunque più di 10 moduli in una vista icone diventa ridicolo
            If .Moduli.Count > 10 Then
                tvHW.ImageList = IconeTV
                tvHW.ItemHeight = 18
            Else
                tvHW.ImageList = IconeTV32
                tvHW.ItemHeight = 36
            End If


            Select Case .TipoProgetto

                Case Config.TipiProgetto.ZNET
                    'Aggiunge la CPU
                    nd = New TreeNode(TestiNs.TestiLoc.frmMain.CPU, ListaIconeTV.CPU, ListaIconeTV.CPU)
                    tvHW.Nodes.Add(nd)

                Case Config.TipiProgetto.ZNETIO        'RTU non supportato nelle WebServer.

            End Select

            'Moduli RS-485 (in => busRTU)
            If .IsRTU1 Then
                'Aggiunge il modulo RTU
                nd = New TreeNode(Landador.Testi.TestiComuni.Modulo + ": " + .ModuloRTU1.NomeTipo, _
                                  ListaIconeTV.Moduli, ListaIconeTV.Moduli)
                ' The -1 tag sends tvHW_DoubleClick to ModuloRTU1. The other modules carry their
                ' zero-based index into Moduli, while the label counts from 1: the third module
                ' reads "3:" and has Tag 2.
                nd.Tag = -1 'RTU1 ha un tag diverso da tutti gli altri moduli
                tvHW.Nodes.Add(nd)
            End If  'RTU1

            Dim i As Integer = 0
            For Each m As Moduli.Modulo In .Moduli
                nd = New TreeNode(Landador.Testi.TestiComuni.Modulo + " " & (i + 1) & ": " & m.StrNomeIndirizzo, _
                                  ListaIconeTV.Moduli, ListaIconeTV.Moduli)
                nd.Tag = i
                tvHW.Nodes.Add(nd)
                i += 1
            Next

            'Aggiunge le variabili
            If .TipoProgetto = Config.TipiProgetto.ZNET Then

                addNavigationPane(npVariabili, tvVariabili, Landador.Testi.TestiComuni.Variabili, _
                                  ListaIconeTV.Variabili)
                ' The variables tree is cleared only for CPU projects. For other types, its pane
                ' is removed instead.
                tvVariabili.Nodes.Clear()
                tvVariabili.ItemHeight = 36
                nd = New TreeNode(TestiNs.TestiLoc.frmMain.VariabiliIO, ListaIconeTV.VariabiliIO, ListaIconeTV.VariabiliIO)
                tvVariabili.Nodes.Add(nd)

                nd = New TreeNode(TestiNs.TestiLoc.frmMain.VariabiliPLC, ListaIconeTV.VariabiliPLC, ListaIconeTV.VariabiliPLC)
                tvVariabili.Nodes.Add(nd)

                If .IsLinux Then
                    nd = New TreeNode(TestiNs.TestiLoc.frmMain.VariabiliS7, ListaIconeTV.VariabiliS7, ListaIconeTV.VariabiliS7)
                    tvVariabili.Nodes.Add(nd)
                End If
            Else
                removeNavigationPane(npVariabili)
            End If

            addNavigationPane(npFile, tvFile, "File", ListaIconeTV.INI)
            tvFile.Nodes.Clear()


            'Serie di file
            If .IsZNET Then
                ' nd is the parent for the device file nodes below until it is reassigned to the
                ' variables group.
                nd = New TreeNode("TWS", ListaIconeTV.Serie, ListaIconeTV.Serie)
                tvFile.Nodes.Add(nd)

                If .IsTWS4_Family Then
                    'Se in configurazione: _
                    'Permettiamo l'apertura e la modifica di tutti i file di configurazione degli strumenti della famiglia
                    'TWS4

                    If .IsMiniRTU Then
                        'Setup.ini - MB.ini (Minirtu)
                        Dim tn As New TreeNode("setup.txt", ListaIconeTV.FileIniStraton, ListaIconeTV.FileIniStraton)
                        nd.Nodes.Add(tn)
                        tn = New TreeNode("mb.conf", ListaIconeTV.FileIniStraton, ListaIconeTV.FileIniStraton)
                        nd.Nodes.Add(tn)

                    Else
                        'TWS Webserver
                        Dim tn As New TreeNode("setup.txt", ListaIconeTV.FileIniStraton, ListaIconeTV.FileIniStraton)
                        nd.Nodes.Add(tn)
                        tn = New TreeNode("setupUser.txt", ListaIconeTV.FileIniStraton, ListaIconeTV.FileIniStraton)
                        nd.Nodes.Add(tn)
                        tn = New TreeNode("mb.conf", ListaIconeTV.FileIniStraton, ListaIconeTV.FileIniStraton)
                        nd.Nodes.Add(tn)

                        'Mobile Router (riutiliziamo la stessa icona dei file straton)
                        tn = New TreeNode("mobile_router.txt", ListaIconeTV.FileIniStraton, ListaIconeTV.FileIniStraton)
                        nd.Nodes.Add(tn)

                        If .Target = TWS.TargetType.Z_PASS2S_2 OrElse
                           .Target = TWS.TargetType.R_PASS_S OrElse
                           .Target = TWS.TargetType.Z_PASS2S_RT OrElse
                           .Target = TWS.TargetType.Z_TWS4_RT OrElse
                           .Target = TWS.TargetType.Z_TWS4_2 Then
                            'Configurazione degli ingressi e relè integrati nelle WebServer.
                            tn = New TreeNode("digio_conf.txt", ListaIconeTV.FileIniStraton, ListaIconeTV.FileIniStraton)
                            nd.Nodes.Add(tn)
                        End If
                        If .IsDDNS Then
                            'DDNS
                            tn = New TreeNode("ddns_conf.txt", ListaIconeTV.FileIniStraton, ListaIconeTV.FileIniStraton)
                            nd.Nodes.Add(tn)
                        End If
                    End If

                End If

                'Tws5
                If .IsTWS5 Then
                    Dim tn As New TreeNode("protocols.xml", ListaIconeTV.FileINI5, ListaIconeTV.FileINI5)
                    nd.Nodes.Add(tn)
                    tn = New TreeNode("Tags.xml", ListaIconeTV.FileINI5, ListaIconeTV.FileINI5)
                    nd.Nodes.Add(tn)
                    tn = New TreeNode("UniGateway.cfg", ListaIconeTV.FileINI5, ListaIconeTV.FileINI5)
                    nd.Nodes.Add(tn)
                    tn = New TreeNode("zGateway.cfg", ListaIconeTV.FileINI5, ListaIconeTV.FileINI5)
                    nd.Nodes.Add(tn)
                End If

                'Variabili
                nd = New TreeNode(Landador.Testi.TestiComuni.Variabili, ListaIconeTV.Variabili, ListaIconeTV.Variabili)
                tvFile.Nodes.Add(nd)

                Dim tn2 As New TreeNode("OPC_IO.INI", ListaIconeTV.FileOPC, ListaIconeTV.FileOPC)
                nd.Nodes.Add(tn2)

                If .Opzioni.IsTelecontrollo Then
                    'Telecontrollo

                    addNavigationPane(npTelecontrollo, tvTelecontrollo, TestiNs.TestiLoc.frmMain.FunzioniTelecontrollo, _
                                      ListaIconeTV.Telecontrollo)
                    tvTelecontrollo.Nodes.Clear()
                    tvTelecontrollo.ItemHeight = 36

                    nd = New TreeNode(TestiNs.TestiLoc.frmMain.ImpostazioniComuni, ListaIconeTV.Telecontr1, ListaIconeTV.Telecontr1)
                    tvTelecontrollo.Nodes.Add(nd)

                    nd = New TreeNode(TestiNs.TestiLoc.frmMain.VariabiliLog, ListaIconeTV.VarLog, ListaIconeTV.VarLog)
                    tvTelecontrollo.Nodes.Add(nd)

                    nd = New TreeNode(TestiNs.TestiLoc.frmMain.ComandiSMS, ListaIconeTV.Telecontr2, ListaIconeTV.Telecontr2)
                    tvTelecontrollo.Nodes.Add(nd)

                    nd = New TreeNode(TestiNs.TestiLoc.frmMain.StatiSMS, ListaIconeTV.Telecontr3, ListaIconeTV.Telecontr3)
                    tvTelecontrollo.Nodes.Add(nd)

                    nd = New TreeNode(TestiNs.TestiLoc.frmMain.Allarmi, ListaIconeTV.Telecontr4, ListaIconeTV.Telecontr4)
                    tvTelecontrollo.Nodes.Add(nd)

                    'Funzioni Aritmetiche
                    nd = New TreeNode(TestiNs.TestiLoc.frmMain.VariabiliCalcolate, ListaIconeTV.VariabiliPLC, ListaIconeTV.VariabiliPLC)
                    ' This node goes into the variables tree, not the telecontrol tree, so
                    ' tvVariabili_DoubleClick handles it.
                    tvVariabili.Nodes.Add(nd)

                Else
                    removeNavigationPane(npTelecontrollo)
                End If

            Else
                nd = New TreeNode(Landador.Testi.TestiComuni.Variabili, ListaIconeTV.Variabili, ListaIconeTV.Variabili)
                tvFile.Nodes.Add(nd)

                Dim tn2 As New TreeNode("OPC_IO.INI", ListaIconeTV.FileOPC, ListaIconeTV.FileOPC)
                nd.Nodes.Add(tn2)
            End If

            ' Together with tvFile_BeforeCollapse, this keeps the file tree fully expanded.
            tvFile.ExpandAll()

        End With  'PlcTWS

    End Sub

    Private Sub tvFile_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles tvFile.DoubleClick

        Dim tv As TreeView = DirectCast(sender, TreeView)
        If tv.SelectedNode Is Nothing Then Exit Sub

        Select Case tv.SelectedNode.Text
            ' These names must match the node texts built in AggiornaTV exactly. Group nodes such
            ' as "TWS" match no case and do nothing.
            Case "setup.txt", "setupUser.txt", "mobile_router.txt", "mb.conf", "digio_conf.txt", "ddns_conf.txt"
                apriFinestraINI_Straton(tv.SelectedNode.Text)
            Case "protocols.xml", "Tags.xml", "UniGateway.cfg", "zGateway.cfg"
                apriFinestraINI_Tws5(tv.SelectedNode.Text)
            Case "OPC_IO.INI"
                apriFinestraINI2(tv.SelectedNode.Text)
        End Select

    End Sub

    Private Sub tvHW_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles tvHW.DoubleClick

        Dim tv As TreeView = DirectCast(sender, TreeView)
        If tv.SelectedNode Is Nothing Then Exit Sub

        If tv.SelectedNode.Text = TestiNs.TestiLoc.frmMain.CPU Then
            apriControllo(ElencoControlli.TWS)
        ElseIf tv.SelectedNode.Text.Substring(0, 3) = "Mod" Then
            Dim lIndice As Integer = CInt(tv.SelectedNode.Tag)
            If lIndice = -1 Then
                apriFinestraModulo(PlcTWS.ModuloRTU1)
            Else
                apriFinestraModulo(PlcTWS.Moduli(lIndice))
            End If
        End If

    End Sub

    Private Sub tvVariabili_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles tvVariabili.DoubleClick

        Dim tv As TreeView = DirectCast(sender, TreeView)

        If tv.SelectedNode IsNot Nothing Then
            Select Case tv.SelectedNode.Text
                Case TestiNs.TestiLoc.frmMain.VariabiliPLC
                    apriControllo(ElencoControlli.VariabiliPLC)
                Case TestiNs.TestiLoc.frmMain.VariabiliS7
                    apriControllo(ElencoControlli.VariabiliS7)
                Case TestiNs.TestiLoc.frmMain.VariabiliIO
                    apriControllo(ElencoControlli.Variables)
                Case TestiNs.TestiLoc.frmMain.VariabiliCalcolate
                    apriControllo(ElencoControlli.VariabiliCalcolate)
            End Select
        End If

    End Sub

    Private Sub tvTelecontrollo_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles tvTelecontrollo.DoubleClick

        Dim tv As TreeView = DirectCast(sender, TreeView)

        If tv.SelectedNode IsNot Nothing Then
            Select Case tv.SelectedNode.Text
                Case TestiNs.TestiLoc.frmMain.ImpostazioniComuni
                    apriControllo(ElencoControlli.Telecontrollo)
                Case TestiNs.TestiLoc.frmMain.VariabiliLog
                    apriControllo(ElencoControlli.LogDati)
                Case TestiNs.TestiLoc.frmMain.Allarmi
                    apriControllo(ElencoControlli.Allarmi)
                Case TestiNs.TestiLoc.frmMain.ComandiSMS
                    apriControllo(ElencoControlli.ComandiSMS)
                Case TestiNs.TestiLoc.frmMain.StatiSMS
                    apriControllo(ElencoControlli.StatiSMS)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Collapsing is always cancelled so every file node stays visible.
    ''' </summary>
    Private Sub tvFile_BeforeCollapse(sender As Object, e As TreeViewCancelEventArgs) Handles tvFile.BeforeCollapse
        e.Cancel = True
    End Sub

#Region "Apertura della finestra dei file INI selezionati"

    ''' <summary>
    ''' If the file editor is already shown, this only switches to the tab named titolo. If no tab
    ''' matches, the editor is closed and rebuilt. A True result from chiudiControlloCorrente means
    ''' the current panel stays open, so nothing new is shown.
    ''' </summary>
    Private Sub apriFinestraINI_Straton(ByVal titolo As String)

        If mControlloCorrente IsNot Nothing AndAlso _
           mControlloCorrente.GetType Is GetType(ctlFileStraton) Then

            'Il controllo corrente visualizzato è il calcestruti dei file straton.
            With DirectCast(mControlloCorrente, ctlFileStraton).tc
                'Seleziona il tab corrispondente al file ini corrente	

                For i As Integer = 0 To .TabPages.Count - 1
                    If .TabPages(i).Text = titolo Then
                        .SelectedTab = .TabPages(i)
                        Exit Sub
                    End If
                Next

            End With

        End If

        'Se non chiude il controllo corrente esce
        'Non può chiudere solo dei moduli
        If chiudiControlloCorrente() = True Then Exit Sub

        Dim ctl As New ctlFileStraton
        With ctl.tc
            For i As Integer = 0 To .TabPages.Count - 1
                If .TabPages(i).Text = titolo Then
                    .SelectedTab = .TabPages(i)
                End If
            Next
        End With

        ctl.Dock = DockStyle.Fill
        pnlCentrale.Controls.Add(ctl)

        'assegna il nuovo controllo corrente
        mControlloCorrente = ctl
        ' An index of -1 matches no button, so every module button is deselected.
        aggiornaSelezionePulsanti(-1)

    End Sub

    Private Sub apriFinestraINI_Tws5(ByVal titolo As String)

        If mControlloCorrente IsNot Nothing AndAlso _
           mControlloCorrente.GetType Is GetType(ctlFileTws5) Then

            With DirectCast(mControlloCorrente, ctlFileTws5).tc
                'Seleziona il tab corrispondente al file ini corrente	

                For i As Integer = 0 To .TabPages.Count - 1
                    If .TabPages(i).Text = titolo Then
                        .SelectedTab = .TabPages(i)
                        Exit Sub
                    End If
                Next

            End With

        End If

        'Se non chiude il controllo corrente esce
        'Non può chiudere solo dei moduli
        If chiudiControlloCorrente() = True Then Exit Sub

        Dim ctl As New ctlFileTws5
        With ctl.tc
            For i As Integer = 0 To .TabPages.Count - 1
                If .TabPages(i).Text = titolo Then
                    .SelectedTab = .TabPages(i)
                End If
            Next
        End With

        ctl.Dock = DockStyle.Fill
        pnlCentrale.Controls.Add(ctl)

        'assegna il nuovo controllo corrente
        mControlloCorrente = ctl
        aggiornaSelezionePulsanti(-1)

    End Sub

    Private Sub apriFinestraINI2(ByVal titolo As String)

        If mControlloCorrente IsNot Nothing AndAlso _
           mControlloCorrente.GetType Is GetType(ctlFileIO) Then

            With DirectCast(mControlloCorrente, ctlFileIO).tc
                'Seleziona il tab corrispondente al file ini corrente	

                For i As Integer = 0 To .TabPages.Count - 1
                    If .TabPages(i).Text = titolo Then
                        .SelectedTab = .TabPages(i)
                        Exit Sub
                    End If
                Next

            End With

        End If

        'Se non chiude il controllo corrente esce
        'Non può chiudere solo dei moduli
        If chiudiControlloCorrente() = True Then Exit Sub

        Dim ctl As New ctlFileIO
        With ctl.tc
            For i As Integer = 0 To .TabPages.Count - 1
                If .TabPages(i).Text = titolo Then
                    .SelectedTab = .TabPages(i)
                End If
            Next
        End With

        ctl.Dock = DockStyle.Fill
        pnlCentrale.Controls.Add(ctl)

        'assegna il nuovo controllo corrente
        mControlloCorrente = ctl
        aggiornaSelezionePulsanti(-1)
    End Sub
#End Region

    ''' <summary>Apre la finestra specifica del modulo.</summary>
    Private Sub apriFinestraModulo(ByVal m As Moduli.Modulo)

        'Initialization
        Dim lTabIndex As Integer = -1

        ' Remembers the tab open in the current module panel, so the next module opens on the same
        ' tab if it has that many tabs.
        If TypeOf mControlloCorrente Is ctlModulo Then
            lTabIndex = DirectCast(mControlloCorrente, ctlModulo).TC.SelectedIndex
        End If

        'La finestra attuale viene chiusa automaticamente.
        If chiudiControlloCorrente() Then Exit Sub

        ' A module keeps its panel in m.Control once created. Reopening it only makes the panel
        ' visible, without restoring the tab or updating the button selection.
        If m.Control Is Nothing Then

            'Crea il controllo che rappresenta il modulo ed aggiunge al pannello delle impostazioni

            'Create the Control
            Dim ctlNew As Control = Nothing

            Select Case m.Tipo
                Case Config.TipoModulo.USER
                    ctlNew = New ctlUSERpre(PlcTWS, m)

                Case Else
                    ctlNew = New ctlModulo(PlcTWS, m, MainLog)

            End Select

            m.Control = ctlNew

            'Initialization
            ctlNew.Dock = DockStyle.Fill
            pnlCentrale.Controls.Add(ctlNew)

            'assegna il nuovo controllo corrente
            mControlloCorrente = ctlNew

            'Now, try to Set up the correct Selected Tab. 
            If TypeOf mControlloCorrente Is ctlModulo AndAlso lTabIndex >= 0 Then
                'Initialization
                With DirectCast(mControlloCorrente, ctlModulo).TC
                    If lTabIndex < .TabPages.Count Then .SelectedIndex = lTabIndex
                End With
            End If

            'Computa l'indice con l'indirizzo per il programma es.: Modulo due nasconde la RTU 1
            Dim lIndex As Integer = m.Index + 1
            If PlcTWS.IsRTU1 Then lIndex += 1

            If m.Equals(PlcTWS.ModuloRTU1) Then lIndex = 1 'MiniRTU ha una ed una sola RTU.

            aggiornaSelezionePulsanti(lIndex)

        Else
            'Mostra il modulo
            m.Control.Visible = True
            mControlloCorrente = m.Control

        End If

    End Sub

#Region "Pulsanti del modulo"

    ''' <summary>
    ''' Marks exactly the button at index as selected. An out-of-range index such as -1 clears them
    ''' all.
    ''' </summary>
    Private Sub aggiornaSelezionePulsanti(ByVal index As Integer)

        For i As Integer = 0 To mPulsanti.Count - 1
            mPulsanti(i).Selezionato = (i = index)
        Next

    End Sub

#End Region

End Class
End Namespace
