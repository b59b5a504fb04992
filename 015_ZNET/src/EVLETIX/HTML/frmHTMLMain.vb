' Main window of the HTML page editor: it creates, opens and saves a web project of pages, shows
' the project as a tree and its pages as tabbed design documents, and uploads the generated HTML
' to a TWS. The project lives in modMain.Progetto. The tree nodes, the tab Tags (each a ctlPagina)
' and the property grid PG all point into it, and most edits end by setting Modificato, which
' keeps the " *" marks on tabs in step. Saving writes one .zPAG file per page plus
' ProgettoHTML.zHTML, and opening reads them back in the same shape. Upload builds a list of the
' generated files (HTMLVERS.ini), compares it with the one fetched from the TWS, and sends
' deletions plus changed files, or all files on request.
Imports System.IO
Imports TD.SandBar
Imports TD.SandDock
Imports Landador.Controlli
Imports Landador.Configurazione
Imports Landador.Finestre
Imports Landador.McLog
Imports Landador.Testi

Namespace EVLETIX.HTML
Public Class frmHTMLMain

    ''' <summary>
    ''' Backing field for Modificato, the unsaved-changes flag of the whole project.
    ''' </summary>
    Private mModificato As Boolean
    ''' <summary>
    ''' Declared WithEvents so its Disposed handler follows whichever control CambiaControllo
    ''' installs; reassigning the field unhooks the previous control.
    ''' </summary>
    Private WithEvents currentControl As System.Windows.Forms.Control
    ''' <summary>
    ''' Holds the same Project as modMain.Progetto, set when a project is opened and cleared when it
    ''' is closed.
    ''' </summary>
    Private mPrj As Project
    ''' <summary>
    ''' Created by scarica and then used by sincronizza for deletes, uploads and logout, so
    ''' sincronizza must run only after scarica has set it.
    ''' </summary>
    Private aSync As AsyncOp
    ''' <summary>
    ''' Subfolder of the project folder that holds the generated HTML, the upload state file and the
    ''' index.html used for preview.
    ''' </summary>
    Private Const HTML_DIR As String = "HTML"
    ''' <summary>
    ''' Last write time, as text, of the variables file last read by LeggiVariabili; while it is
    ''' empty the next read counts as a change.
    ''' </summary>
    Private mDataUltimaModificaVars As String

    ''' <summary>
    ''' Snapshot of the window saved between sessions: normal-state bounds, window state, docking
    ''' and toolbar layouts as strings, error list column widths and the start-minimized option.
    ''' </summary>
    Public Class ImpostazioniFinestra
        Public Top As Integer, Left As Integer, Height As Integer, Width As Integer
        Public WindowState As FormWindowState
        Public DockingLayout As String
        Public ToolbarLayout As String
        Public lvErroriColumnsWidths() As Integer
        Public RidottoAIcona As Boolean
    End Class

#Region " Costruttore "

    Public Sub New()
        InitializeComponent()
        If Not DesignMode Then Init()
        AddHandler Load, AddressOf frm_Load
    End Sub

    ''' <summary>
    ''' Gives the toolbar manager, the dock manager and the navigation bar the blue Office 2003
    ''' look, and gives the panel bp the same vertical gradient as the toolbars.
    ''' </summary>
    Private Sub Init()
        Dim rendBar As New TD.SandBar.Office2003Renderer
        rendBar.ColorScheme = TD.SandBar.Office2003Renderer.Office2003ColorScheme.Blue
        sbm.Renderer = rendBar
        Dim rendDock As New TD.SandDock.Rendering.Office2003Renderer
        rendDock.ColorScheme = TD.SandDock.Rendering.WindowsColorScheme.Blue
        sdm.Renderer = rendDock
        Dim rendNav As NavisightRender
        rendNav = New NavisightRender
        rendNav.ColorScheme = Divelements.Navisight.Rendering.WindowsXPColorScheme.Blue
        rendNav.BackgroundColor = rendBar.ToolBarGradientColor1
        bb.Renderer = rendNav
        bp.Blend = New BlendFill(BlendStyle.Vertical, rendBar.ToolBarGradientColor1, rendBar.ToolBarGradientColor2)
        Dim bi As ButtonItem
        ' Each main toolbar button shows the same image as the menu item it is paired with, so it
        ' takes that item's image index.
        For Each bi In tbMain.Items
            bi.ImageIndex = bi.BuddyMenu.ImageIndex
        Next
        ' Tree nodes show "Bianca" normally and "Verde" when selected; addNewPage copies these
        ' keys from the root node onto each new page node.
        IconeTV.Images.Add("Verde", Icons.Grayed_01)
        IconeTV.Images.Add("Bianca", Icons.Unchecked_02)
        tv.ImageKey = "Bianca"
        tv.SelectedImageKey = "Verde"
    End Sub
#End Region

#Region " Gestione Finestra "

    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If modMain.Progetto IsNot Nothing Then

            ' Runs on every activation, so edits made to the variables file while the window was
            ' inactive are picked up on return. The path drops the "ProgettoHTML\" folder and
            ' swaps the extension: a project file D:\X\ProgettoHTML\Y.zHTML gives D:\X\Y.var.
            ' Address, user, password and OS model are copied onto the project each time.
            Dim fileVars As String = Path.ChangeExtension(modMain.Progetto.File.Replace("ProgettoHTML\", ""), ".var")
            modMain.mVarZNET = LeggiVariabili(fileVars)
            modMain.Progetto.IndirizzoTWS = modMain.mVarZNET.IndirizzoTWS
            modMain.Progetto.NomeUtente = modMain.mVarZNET.NomeUtente
            modMain.Progetto.Password = modMain.mVarZNET.Password
            modMain.Progetto.ModelloSO = modMain.mVarZNET.ModelloOS
            ' The flag is set by LeggiVariabili only when the file's write time changed, and
            ' cleared before the rebuild so each change rebuilds the list once.
            If mVarsDaAggiornare Then
                mVarsDaAggiornare = False
                modMain.RepopulateVarsList()
            End If
        End If
    End Sub

    'Mantiene le impostazioni della form e applica le impost nell'istanza di ImpostazioniFinestra
    Public Property Impostazioni() As ZNET.HTML.ImpostazioniFinestra
        Get
            ' The bounds come from mLeft2, mTop2, mWidth2 and mHeight2, the last normal-state
            ' geometry, so a window closed while maximized still gets back its normal size next
            ' time.
            Dim imp As New ZNET.HTML.ImpostazioniFinestra
            With imp
                .Left = mLeft2 : .Top = mTop2
                .Width = mWidth2 : .Height = mHeight2
                .WindowState = Me.WindowState
                ' ReDim sizes the array to the list's column count: with 5 columns it gets indices
                ' 0 to 4, one width per column.
                ReDim .lvErroriColumnsWidths(Me.ctlLog.lvErrori.Columns.Count - 1)
                Dim i As Integer
                For i = 0 To Me.ctlLog.lvErrori.Columns.Count - 1
                    .lvErroriColumnsWidths(i) = Me.ctlLog.lvErrori.Columns(i).Width
                Next
                '
                .ToolbarLayout = Me.sbm.GetLayout(True)
                .DockingLayout = sdm.GetLayout
                .RidottoAIcona = Me.mnuStrumentiAvviaRidotto.Checked
            End With
            Return imp
        End Get
        Set(ByVal value As ZNET.HTML.ImpostazioniFinestra)
            ' Bounds are set before WindowState so a maximized window keeps a normal size to
            ' return to. Saved column widths are applied only when their count equals the list's
            ' current column count; empty layout strings leave the designer layout in place.
            With value
                Me.mnuStrumentiAvviaRidotto.Checked = .RidottoAIcona
                Me.SetBounds(.Left, .Top, .Width, .Height)
                Me.WindowState = .WindowState
                If .lvErroriColumnsWidths IsNot Nothing AndAlso Me.ctlLog.lvErrori.Columns.Count = .lvErroriColumnsWidths.Length Then
                    Dim i As Integer
                    For i = 0 To Me.ctlLog.lvErrori.Columns.Count - 1
                        Me.ctlLog.lvErrori.Columns(i).Width = .lvErroriColumnsWidths(i)
                    Next
                End If

                If .ToolbarLayout <> String.Empty Then Me.sbm.SetLayout(.ToolbarLayout)
                If .DockingLayout <> String.Empty Then Me.sdm.SetLayout(.DockingLayout)

                ' The Log menu check follows whatever state the restored docking layout gave the
                ' log pane.
                Me.mnuStrumentiLog.Checked = winLog.IsOpen
            End With
        End Set
    End Property

    Private mLeft2 As Integer, mTop2 As Integer, mWidth2 As Integer, mHeight2 As Integer
    ''' <summary>
    ''' Geometry is recorded only while the window is in the normal state, so minimizing or
    ''' maximizing keeps the last normal bounds for Impostazioni to save.
    ''' </summary>
    Private Sub Dimensioni_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Normal Then

            mLeft2 = Me.Left : mTop2 = Me.Top
            mWidth2 = Me.Width : mHeight2 = Me.Height

        End If
    End Sub

#End Region

#Region " FileRecenti "

    ''' <summary>
    ''' Nine entries keep each accelerator prefix to one digit ("&amp;1 " to "&amp;9 "), which the
    ''' Substring(3) and Substring(2) calls rely on.
    ''' </summary>
    Private Const MAX_FILE_RECENTI As Integer = 9

    Public Property FileRecenti() As ArrayList
        Get
            ' Each visible item loses its three-character prefix: "&2 C:\p\a.zHTML" gives
            ' "C:\p\a.zHTML".
            FileRecenti = New ArrayList
            With mnuFileRecenti.Items
                Dim i As Integer
                For i = 0 To .Count - 1
                    If .Item(i).Visible Then
                        FileRecenti.Add(.Item(i).Text.Substring(3))
                    End If
                Next
            End With
        End Get
        Set(ByVal value As ArrayList)

            ' Numbers come from the position in value, and empty strings are skipped while still
            ' using their number: ["a", "", "b"] gives "&1 a" and "&3 b". Items are appended to
            ' whatever the menu already holds.
            With mnuFileRecenti.Items
                Dim i As Integer
                Dim mi As MenuButtonItem
                Dim s As String
                For i = 0 To value.Count - 1
                    s = value(i).ToString
                    If s.Length > 0 Then
                        mi = New MenuButtonItem()
                        'modifico il testo per il numero progressivo
                        mi.Text = "&" & i + 1 & " " & s
                        ' Each item gets the "&N name" text and the shared click handler.
                        .Add("&" & i + 1 & " " & s, EventHandlerFileRecenti)
                    End If
                Next
            End With

        End Set
    End Property

    ''' <summary>
    ''' A single shared delegate, so RemoveHandler can detach exactly the handler every recent-file
    ''' item was given.
    ''' </summary>
    Private EventHandlerFileRecenti As New EventHandler(AddressOf Me.mnuFileRecentiClick)
    ''' <summary>
    ''' Puts NomeFile first, drops its older entry, renumbers and trims to MAX_FILE_RECENTI. With
    ''' [&amp;1 A, &amp;2 B] and B opened: the insert gives [&amp;1 B, &amp;1 A, &amp;2 B]. The
    ''' search finds "&amp;2 B" at position 2 and removes it, because after the shift an old entry
    ''' at position i carries number i. Renumbering then gives [&amp;1 B, &amp;2 A].
    ''' </summary>
    Private Sub AggiornaFileRecenti(ByVal NomeFile As String)
        With mnuFileRecenti.Items
            Dim i As Integer, mi As MenuButtonItem
            mi = New MenuButtonItem("&1 " & NomeFile, EventHandlerFileRecenti)
            .Insert(0, mi)
            For i = 1 To .Count - 1
                If .Item(i).Text = "&" & i & " " & NomeFile Then
                    ' The handler is detached before the item is dropped from the menu.
                    RemoveHandler .Item(i).Activate, EventHandlerFileRecenti
                    .RemoveAt(i) : Exit For
                End If
            Next
            For i = 1 To .Count - 1
                ' Substring(2) keeps the space and file name after the old "&N", so "&1 A" at
                ' position 1 becomes "&2 A".
                .Item(i).Text = "&" & i + 1 & .Item(i).Text.Substring(2)
            Next
            ' Only one item is added per call, so at most one entry, the tenth, has to go.
            If .Count = MAX_FILE_RECENTI + 1 Then
                RemoveHandler .Item(MAX_FILE_RECENTI).Activate, EventHandlerFileRecenti
                .RemoveAt(MAX_FILE_RECENTI)
            End If
        End With

    End Sub

    Private Sub mnuFileRecentiClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim res As MsgBoxResult 'sono defalut gli enums dei pulsanti!!!
        If Me.Modificato Then
            ' OkCancel (1) plus AbortRetryIgnore (2) is the YesNoCancel value (3), so the box
            ' shows Yes, No and Cancel: Yes saves, No goes on without saving, Cancel stops.
            res = MsgBox(TestiComuni.ProgettoModificato, MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Information)
            Select Case res
                Case MsgBoxResult.Cancel : Exit Sub
                Case MsgBoxResult.Yes : Call Me.fileSalva(True)
            End Select
        End If
        ' The file name is the clicked item's text without its "&N " prefix.
        Dim NomeFile As String = CType(sender, MenuButtonItem).Text.Substring(3)
        Try
            Me.ApriProgetto(NomeFile)
        Catch ex As Exception
        Finally
            ' The flag is cleared even when opening throws, since the exception is swallowed here.
            Me.Modificato = False
        End Try
    End Sub

#End Region

#Region " Gestione Menu "

#Region " Barra dei Menu "


#Region " Menu File "

    Private Sub mnuFileNuovo_Activate(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.fileNuovo()
    End Sub

    Private Sub mnuFileApri_Activate(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.fileApri()
    End Sub

    Private Sub mnuFileSalva_Activate(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFileSalva.Activate
        Call Me.fileSalva(True)
    End Sub

    ''' <summary>
    ''' Saves the whole web project, as File > Salva does; the configurator calls it when it saves.
    ''' </summary>
    Public Sub Salva()
        fileSalva(True)
    End Sub

    Private Sub mnuFileSalvaPagina_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFileSalvaPagina.Activate
        ' Saves only the active page, then drops the last two characters (" *") from its tab title
        ' and clears its modified flag; the project-level flag is left as it was.
        fileSalva(False)
        If Not sdm.ActiveTabbedDocument Is Nothing AndAlso Not sdm.ActiveTabbedDocument.Tag Is Nothing Then
            ' Only a tab flagged modified carries the " *" suffix that Modificato adds, so the
            ' trim is applied only then.
            If CType(sdm.ActiveTabbedDocument.Tag, ctlPagina).Modificata = True Then
                With sdm.ActiveTabbedDocument
                    .Text = .Text.Substring(0, .Text.Length - 2)
                End With
                CType(sdm.ActiveTabbedDocument.Tag, ctlPagina).Modificata = False
            End If
        End If
    End Sub

    Private Sub mnuFileEsci_Activate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileEsci.Activate
        Me.fileEsci()
    End Sub

    ' **********************************************************************
    ' fileNuovo
    ' **********************************************************************

    'Commenti:  posso eseguire questo codice in due fasi:
    '   1- chiudo il progetto corrente
    '   2- apro la dialog e ottengo il path del progetto partendo da
    '       quello impostato come default (IS)
    ' *****************************************************

    Private Sub fileNuovo()
        ' Loops until a project exists or the user gives up. With a project open it offers to
        ' save, closes it and goes round again. With none it shows frmNuovoProgetto. An existing
        ' target folder shows a warning and the dialog opens again.
        Dim f As New frmNuovoProgetto
        Dim risposta As MsgBoxResult
        While True

            If modMain.Progetto Is Nothing Then
                With f
                    If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                        'creo un nuovo progetto
                        Dim p As New Project
                        'salvo il nome del file compreso il path
                        If Not Directory.Exists(.txtDirProgetti.Text + "\" + .txtNomeProgetto.Text) Then
                            Directory.CreateDirectory(.txtDirProgetti.Text + "\" + .txtNomeProgetto.Text)
                            p.File = .txtDirProgetti.Text + "\" + .txtNomeProgetto.Text + "\" + .txtNomeProgetto.Text + Res.CommonRes.WebEditorEXT 'salvo il file in sottocartella, aggiungo estensione
                            p.Nome = .txtNomeProgetto.Text
                            p.IndirizzoTWS = .txtIndirizzoTWS.Text
                            p.NomeUtente = .txtNomeUtente.Text
                            p.Password = .txtPassword.Text
                            'passo l'ogget progetto all'applicazione
                            modMain.Progetto = p
                            ' Leftover tabs and tree nodes are cleared before the single root node
                            ' is added. Modificato is set so the new, still unwritten project asks
                            ' to be saved.
                            tv.Nodes.Clear()
                            Dim d As TabbedDocument
                            For Each d In Me.sdm.Documents
                                d.Close()
                            Next d
                            ' The root node's Tag is the Project, which AbilitaContextMenu, rename
                            ' and proprieta_Activate test by type.
                            tv.Nodes.Add(p.Nome).Tag = p
                            tv.Nodes(0).ImageIndex = 0
                            Me.Modificato = True
                            'apro la finestra per il progetto
                            Me.dwForm.Open()
                            'aggiorno il contextMenu della treeView
                            Me.mb.SetSandBarMenu(Me.tv, Me.CtxtMnuBarTV)
                            Exit While
                        Else
                            MsgBox(Testi.ProgettoEsistente, MsgBoxStyle.Exclamation, "ERROR!")
                        End If
                    Else
                        Exit While
                    End If
                End With

            Else

                If Me.Modificato Then
                    ' Same Yes/No/Cancel prompt as on the recent-files menu; Cancel leaves the
                    ' current project open and ends the whole command.
                    risposta = MsgBox(TestiComuni.ProgettoModificato, MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Information, Landador.Configurazione.App.Descrizione)
                    Select Case risposta
                        Case MsgBoxResult.Cancel : Exit Sub
                        Case MsgBoxResult.Yes : Call Me.fileSalva(True)
                    End Select
                End If
                Call ChiudiProgettoCorrente()

            End If
        End While
        ' The HTML commands follow whether a project now exists; the Cancel exit above returns
        ' without reaching this.
        Me.abilitaHTML(modMain.Progetto IsNot Nothing)
    End Sub

    ' *****************************************************************************
    ' fileApri
    '
    ' Mostra dialog per aprire un progetto esistente.
    ' Richiede al database di caricare il progetto.
    ' *****************************************************************************

    Private Sub fileApri()
        Dim f As OpenFileDialog
        Dim risposta As MsgBoxResult
        ' The current project is closed before the file dialog opens, so cancelling the dialog
        ' leaves no project loaded.
        If Not modMain.Progetto Is Nothing Then
            If Modificato Then
                risposta = MsgBox(TestiComuni.ProgettoModificato, MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Information, Landador.Configurazione.App.Descrizione)
                Select Case risposta
                    Case MsgBoxResult.Cancel : Exit Sub
                    Case MsgBoxResult.Yes : Call Me.fileSalva(True)
                End Select
            End If
            ChiudiProgettoCorrente()
        End If
        'apro file di progetto "NomeFileProgetto:ProgettoXML"
        f = New OpenFileDialog()
        ' Only files with the editor's project extension are listed, starting in the configured
        ' projects folder.
        f.Filter = Landador.Testi.TestiComuni.Progetto + " " + Res.CommonRes.WebEditorName + " (*" + Res.CommonRes.WebEditorEXT + ")|*" + Res.CommonRes.WebEditorEXT
        f.FilterIndex = 1
        f.RestoreDirectory = True
        f.CheckFileExists = True
        f.InitialDirectory = modMain.Setting.CartellaProgetti
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.ApriProgetto(f.FileName)
            Me.abilitaHTML(True)
        End If
    End Sub

    ' ******************************************************************
    ' fileSalva
    '
    ' In base al tipo salva il file instanze di oggetto progetto e 
    ' di oggetto pagina selezionata.
    '
    ' Argomenti: True = salva tutto il progetto
    '            False = salva solo la pagina attiva nel TabControl
    ' ******************************************************************
    Private Sub fileSalva(ByVal tutto As Boolean)
        ' Saving the project works in two phases. Existing .zHTML and .zPAG files are renamed with
        ' a trailing "~", then the new files are written, and only after that are the "~" copies
        ' deleted. An exception while writing therefore leaves the previous files next to the new
        ' ones.
        If tutto Then
            'salvo la classe progetto
            If Not modMain.Progetto Is Nothing Then
                Dim p As New ProgettoS
                Dim f As String
                ' Leftover "~" files from an earlier interrupted save are removed first, because
                ' File.Move fails when its target already exists.
                For Each f In Directory.GetFiles(modMain.Progetto.Cartella, "*.*~")
                    If f.EndsWith("~") Then File.Delete(f)
                Next
                For Each f In Directory.GetFiles(modMain.Progetto.Cartella)
                    If (f.EndsWith(".zHTML") OrElse f.EndsWith(".zPAG")) Then
                        File.Move(f, f & "~")
                    End If
                Next
                'Salva le pagine e il progetto
                For Each pag As Page In modMain.Progetto.Pagine
                    Dim paginaS As New PaginaS
                    paginaS.Nome = pag.Nome
                    p.Pagine.Add(paginaS)
                    pag.Save(modMain.Progetto.Cartella + paginaS.Nome + ".zPAG")
                Next
                ' Address, menu option, user, password, home page and local address are copied
                ' from the live project into the serializable ProgettoS.
                p.IndirizzoTWS = modMain.Progetto.IndirizzoTWS
                p.Menu = modMain.Progetto.WithMenu
                p.User = modMain.Progetto.NomeUtente
                p.Pssw = modMain.Progetto.Password
                p.Home = modMain.Progetto.HomePage
                p.IndirizzoLocaleTWS = modMain.Progetto.IndirizzoLocaleTWS
                p.Save(modMain.Progetto.Cartella + "ProgettoHTML.zHTML")
                Modificato = False
                ' The backups are removed only once every page and the project file have been
                ' written.
                For Each f In Directory.GetFiles(modMain.Progetto.Cartella)
                    If f.EndsWith(".zHTML~") Or f.EndsWith(".zPAG~") Then
                        File.Delete(f)
                    End If
                Next f
            End If
        Else
            'salvo la classe della pagina attiva
            If Not sdm.ActiveTabbedDocument Is Nothing AndAlso Not sdm.ActiveTabbedDocument.Tag Is Nothing Then
                ' Only the active tab's page is written, to <project folder><name>.zPAG; the
                ' project file and the other pages are left as they are.
                Dim p As Page = CType(sdm.ActiveTabbedDocument.Tag, ctlPagina).Pagina 'variabile di comodo

                If File.Exists(p.Nome + ".zPAG") Then
                    File.Move(p.Nome, p.Nome & ".zPAG~")
                End If
                Dim paginaS As New PaginaS
                paginaS.Nome = p.Nome
                p.Save(modMain.Progetto.Cartella + paginaS.Nome + ".zPAG")
                If File.Exists(p.Nome + ".zPAG~") Then
                    File.Delete(p.Nome & "~")
                End If
            End If
        End If
    End Sub

    Private Sub fileEsci()
        Me.Close()
    End Sub

#End Region


#Region " Menu Strumenti "

    Private Sub mnuStrumentiOpzioni_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuStrumentiOpzioni.Activate
        ' The options dialog edits the shared logger, whose settings are copied into Setting when
        ' the form closes.
        Dim f As New frmOpzioniLog(modMain.Logger)
        f.ShowDialog()
    End Sub

    Private Sub mnuStrumentiLog_Activate(ByVal sender As Object, ByVal e As EventArgs) Handles mnuStrumentiLog.Activate
        ' The check flips first and the pane opens or closes to match it; winLog_Closing clears
        ' the check when the pane is closed from its own caption.
        mnuStrumentiLog.Checked = Not mnuStrumentiLog.Checked
        If mnuStrumentiLog.Checked Then
            winLog.Open()
        Else
            winLog.Close()
        End If
    End Sub
    Private Sub mnuStrumentiAvviaRidotto_Activate(ByVal sender As Object, ByVal e As EventArgs) Handles mnuStrumentiAvviaRidotto.Activate
        ' Only the check changes here; Impostazioni saves it as RidottoAIcona for the next start.
        Me.mnuStrumentiAvviaRidotto.Checked = Not Me.mnuStrumentiAvviaRidotto.Checked
    End Sub

    Private Sub mnuStrumentiGriglia_Activate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStrumentiGriglia.Activate

        ' The dialog starts from the current grid size, which changes only when the dialog returns
        ' OK.
        Dim f As New frmOpzioniGriglia(modMain.DimensioneGriglia)
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'la griglia è salvata nelle impostazioni utente
            modMain.DimensioneGriglia = f.GridSize
        End If
    End Sub

#End Region


#Region " Menu Help "

    Private Sub mnuHelpAbout_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Activate
        Dim f As New frmAbout
        With f
            .LogoImage = Res.CommonRes.LogoAboutWebEditor
            .Web = Res.CommonRes.CompanyWEB
            .Email = Res.CommonRes.CompanyEmail
            .BorderStyleImage = System.Windows.Forms.BorderStyle.None
            .ApplicationName = Res.CommonRes.WebEditorName
            Dim BuildBeta As String = String.Empty
            ' A build number above zero marks a beta: build 3 appends " (Beta 3)" to the formatted
            ' version.
            If Landador.Configurazione.App.Build > 0 Then
                BuildBeta = " (Beta " + CStr(Landador.Configurazione.App.Build) + ")"
            End If
            .Version = Landador.Configurazione.App.VersioneFormattata + BuildBeta
            .Company = Res.CommonRes.CompanyName
            .Copyright = Res.CommonRes.CompanyCopyright
            .ByLandador = True
            .ShowDialog(Me)
        End With
    End Sub

    Private Sub mnuHelpGuida_Activate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpGuida.Activate
        ' The help topic is the form's Tag, taken as text.
        modMain.HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
    End Sub

#End Region

#End Region

#End Region

#Region " Eventi Form "

    '  *********************************************************
    '  CanCloseForm
    ' 
    ' La funzione verifica se l'utente vuole salvare
    ' prima di uscire dall'applicazione.
    '
    '  *********************************************************

    Public Function CanCloseForm() As Boolean
        ' Returns False when the user cancels. No discards the changes by clearing every page
        ' tab's modified flag and the project flag, so later prompts do not repeat. Yes saves the
        ' whole project and disposes every tab. With no unsaved changes it returns True at once.
        If Me.Modificato Then
            ' The window is brought forward first so the prompt appears over it.
            Me.Activate()
            Select Case MsgBox(TestiComuni.ProgettoModificato, MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Information, Landador.Configurazione.App.Descrizione)
                Case MsgBoxResult.Cancel : Return False
                Case MsgBoxResult.No
                    Dim p As TabbedDocument
                    For Each p In Me.sdm.Documents
                        If Not p.Tag Is Nothing Then
                            CType(p.Tag, ctlPagina).Modificata = False
                        End If
                    Next
                    Me.Modificato = False
                    Return True
                Case MsgBoxResult.Yes : Me.fileSalva(True)
                    Dim p As TabbedDocument
                    For Each p In Me.sdm.Documents
                        p.Dispose()
                    Next
                    Return True
            End Select
        Else
            Return True
        End If
        Return False
    End Function

    Private Sub frmMain_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The project is closed before Impostazioni is read, so the saved docking layout holds no
        ' page tabs. Logger settings, window settings, recent files and grid size then go into
        ' Setting, which is written to <settings folder><editor name>.ini. If the prompt is
        ' cancelled, the close is cancelled too.
        If Me.CanCloseForm Then
            Me.ChiudiProgettoCorrente()
            'salvo le impostazioni su file
            modMain.Setting.SettingsLog = modMain.Logger.Impostazioni
            'salvo la configurazione della geometria della finestra, il lavout del docking e della toolbar
            modMain.Setting.SettingsFinestra = Me.Impostazioni
            modMain.Setting.FileRecenti = Me.FileRecenti
            modMain.Setting.GridSize = modMain.DimensioneGriglia
            modMain.Setting.Save(modMain.CartellaImpostazioni + Res.CommonRes.WebEditorName + ".ini")
            ' Errors while disposing the logger are ignored so the form still closes.
            Try
                modMain.Logger.Dispose()
            Catch ex As Exception
            End Try
        Else
            e.Cancel = True
        End If
    End Sub

#End Region

#Region " Gestione Progetto "

    Public Property Modificato() As Boolean
        Get
            Return mModificato
        End Get
        Set(ByVal Value As Boolean)
            ' True marks only the active page tab: its ctlPagina is flagged and " *" is appended
            ' once. False unmarks every page tab ending in " *" by cutting those two characters.
            ' Tabs without a Tag, such as the preview, are never touched.
            mModificato = Value
            If Value Then 'il valore è TRUE
                If Not sdm.ActiveTabbedDocument Is Nothing AndAlso Not sdm.ActiveTabbedDocument.Tag Is Nothing Then
                    CType(sdm.ActiveTabbedDocument.Tag, ctlPagina).Modificata = Value
                    If Not sdm.ActiveTabbedDocument.Text.EndsWith(" *") Then
                        sdm.ActiveTabbedDocument.Text += " *"
                    End If
                End If
            Else
                For Each d As TabbedDocument In sdm.Documents
                    If Not d.Tag Is Nothing AndAlso d.Text.EndsWith(" *") Then
                        d.Text = d.Text.Substring(0, d.Text.Length - 2)
                        CType(d.Tag, ctlPagina).Modificata = False
                    End If
                Next
            End If
            ' In both cases a trailing " *" is removed from the form title; this property never
            ' adds one there.
            If Me.Text.EndsWith(" *") Then Me.Text = Me.Text.Remove(Me.Text.Length - 2, 2)
            Me.Refresh()
        End Set
    End Property

    ' *********************************************************
    ' Apre il progetto passato come argomento
    ' NomeFile =  Nome del file del progetto
    ' *********************************************************

    Public Sub ApriProgetto(ByVal NomeFile As String)
        Dim NomeCartella As String
        ' The wait cursor is put back in Finally whatever happens below.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The current project is dropped before the file is checked, so a missing file leaves
            ' no project open.
            If Me.ChiudiProgettoCorrente Then
                If File.Exists(NomeFile) Then
                    Dim prj As New Project
                    ' From here modMain.Progetto is the new, still empty Project; if loading
                    ' throws, the catch logs the error and the partly filled project stays
                    ' current.
                    modMain.Progetto = prj
                    NomeCartella = Path.GetDirectoryName(NomeFile) 'restituisce il percorso completo
                    'se manca il \ alla fine del nome della cartella lo aggiungo
                    If NomeCartella.Chars(NomeCartella.Length - 1) <> Path.DirectorySeparatorChar Then NomeCartella &= Path.DirectorySeparatorChar
                    'carico il progetto in memoria, convertendolo in variabile Progetto
                    prj.File = NomeFile 'memorizzo nell'objProj nome completo
                    ' The project name is the folder above "ProgettoHTML":
                    ' "C:\P\Impianto\ProgettoHTML\" becomes "C:\P\Impianto", and the text after
                    ' the last backslash, "Impianto", is the name.
                    Dim nome As String = NomeCartella.Replace("\ProgettoHTML\", "")
                    prj.Nome = nome.Substring(nome.LastIndexOf("\"c) + 1)
                    'creo istanza di ProgettoS per poi popolare variabile di progetto
                    Dim prjSerialized As New ProgettoS
                    'creo istanza di Progetto
                    prjSerialized = ProgettoS.Restore(NomeFile)
                    Dim pagina As PaginaS
                    ' Each page listed by name is loaded from <folder><name>.zPAG; a page that
                    ' fails to load is logged and left out, and the rest still load.
                    For Each pagina In prjSerialized.Pagine
                        Try
                            Dim page As Page = UserSettingsBase.Restore(Of Page)(NomeCartella + pagina.Nome + ".zPAG")
                            prj.Pagine.Add(page)
                        Catch ex As Exception
                            modMain.Logger.Scrivi(ex.Message, TipoLog.Errore)
                        End Try
                    Next
                    ' Home page, addresses, menu option and credentials come from the saved
                    ' project file.
                    prj.HomePage = prjSerialized.Home
                    prj.IndirizzoTWS = prjSerialized.IndirizzoTWS
                    prj.WithMenu = prjSerialized.Menu
                    prj.NomeUtente = prjSerialized.User
                    prj.Password = prjSerialized.Pssw
                    prj.IndirizzoLocaleTWS = prjSerialized.IndirizzoLocaleTWS
                    mPrj = modMain.Progetto
                    ' The tree, context menu, recent files, title and HTML commands are all set
                    ' from the loaded project. Modificato is cleared near the end so loading
                    ' itself leaves no unsaved mark.
                    tv.Nodes.Clear()
                    Me.caricaProgetto(tv, prj)
                    tv.ExpandAll()
                    Me.mb.SetSandBarMenu(Me.tv, Me.CtxtMnuBarTV)
                    Me.AggiornaFileRecenti(NomeFile)
                    ' Title: a leading space, the application description, " - " and the full
                    ' project file path.
                    Me.Text = " " & Landador.Configurazione.App.Descrizione & " - " & prj.File
                    Me.Modificato = False
                    Me.dwForm.Open()
                    Me.abilitaHTML(True)
                    modMain.Logger.Scrivi(Testi.ProgettoAperto, TipoLog.Informazione)
                Else
                    Me.Text = " " & Landador.Configurazione.App.Descrizione
                    ' A missing file is logged with its name and the title loses its path; the
                    ' project stays closed.
                    modMain.Logger.Scrivi(Testi.FileNonEsisteFormat(NomeFile), TipoLog.Errore)
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            modMain.Logger.Scrivi(ex.Message, TipoLog.Errore)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Adds the project as root node 0 and one child per page, each node's Tag holding its object.
    ''' Callers clear the tree first, since the rest of the form reads the root as Nodes(0).
    ''' </summary>
    Private Function caricaProgetto(ByRef tv As TreeView, ByVal progetto As Project) As Integer
        tv.Nodes.Add(progetto.Nome)
        tv.Nodes(0).Tag = progetto
        If progetto.Pagine.Count > 0 Then
            Dim pagina As Page
            For Each pagina In progetto.Pagine
                Dim n As TreeNode = tv.Nodes(0).Nodes.Add(pagina.Nome)
                n.Tag = pagina
            Next
        End If
    End Function

    ''' <summary>
    ''' Closes all tabs and drops the project without asking; callers ask about unsaved changes
    ''' first. The tree is emptied and the commands that need a project are disabled until one is
    ''' loaded. Always returns True.
    ''' </summary>
    Private Function ChiudiProgettoCorrente() As Boolean
        Dim p As TabbedDocument
        For Each p In sdm.Documents
            p.Close()
        Next
        Me.Modificato = False
        modMain.Progetto = Nothing
        PG.SelectedObject = Nothing
        mPrj = Nothing
        tv.Nodes.Clear()
        btnAggiungiPagina.Enabled = False
        Me.abilitaHTML(False)
        Return True
    End Function
#End Region

#Region " Gestione Pannello "

    '*********************************************************
    'Campo di appoggio per l'evento Timer che gestisce l'orologio
    'del pannello
    '*********************************************************

    Private Sub Timer1Secondo_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1Secondo.Tick
        ' Refreshes the status bar clock and date on each tick, in the current culture's formats.
        sbOra.Text = Now.ToLongTimeString
        sbData.Text = Now.ToShortDateString
    End Sub

    Private Sub winLog_Closing(ByVal sender As Object, ByVal e As TD.SandDock.DockControlClosingEventArgs) Handles winLog.Closing
        ' Keeps the Log menu check false when the pane is closed from its own caption.
        mnuStrumentiLog.Checked = False
    End Sub

#End Region

#Region " HTML "

    Private Sub CambiaControllo(ByVal c As Control)
        ' Puts c in front, filling its container, and disposes the previous control only after c
        ' is showing. Because currentControl is WithEvents, reassigning it moves the Disposed
        ' handler to c. Disposing the old control therefore does not fire currentControl_Disposed,
        ' so the buttons are cleared explicitly.
        c.Dock = DockStyle.Fill
        Dim tmp As Control = currentControl
        currentControl = c
        c.BringToFront()
        c.Show()
        If Not tmp Is Nothing Then tmp.Dispose()
        Me.DeselezionaButtons()
    End Sub

    Private Sub DeselezionaButtons()
        Dim b As Divelements.Navisight.NavigationButton
        For Each b In bb.Buttons
            b.Checked = False
        Next
    End Sub

    Private Sub currentControl_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles currentControl.Disposed
        ' Clears the navigation buttons when the current control is disposed from elsewhere.
        Me.DeselezionaButtons()
    End Sub

    Private Sub mnuScarica_Activate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuScarica.Activate
        scarica(False)
    End Sub

    Private Sub mnuScaricaAll_Activate(ByVal sender As Object, ByVal e As EventArgs) Handles mnuScaricaAll.Activate
        scarica(True)
    End Sub

    Private Sub scarica(ByVal all As Boolean)
        ' Upload flow: the active page is saved and an empty home page needs confirmation. HTML is
        ' generated, the local file list is built and the remote one fetched, then sincronizza
        ' works out deletes and uploads. all = True sends every local file, not just changed ones.
        fileSalva(False)
        If modMain.Progetto.HomePage = "" Then
            If MsgBox(LocRes.NessunaHomePagedefinita + vbNewLine + LocRes.Continuare, MsgBoxStyle.YesNo, LocRes.ATTENZIONE) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        ' GeneraHTML's result gates the rest; when it returns False nothing is uploaded.
        If modMain.Progetto.GeneraHTML Then 'se il progetto è generato verifica se c'è qualcosa in TWS
            Dim DownConfigAttuale As DownloadState
            Dim DownConfigRemota As DownloadState
            DownConfigAttuale = Me.creaVERS("HTMLVERS.ini")
            DownConfigRemota = Nothing
            ' A new AsyncOp for this run, kept in aSync for sincronizza.
            aSync = New AsyncOp(Me, modMain.Progetto, modMain.Logger)
            aSync.BeginConfigFromTWS()
            ' An error or cancel during the fetch stops the upload here.
            If aSync.ErrorOrCancel Then Exit Sub
            ' No remote config means nothing was uploaded yet, so an empty DownloadState leads
            ' sincronizza to upload every local file. A password error is logged and stops the
            ' run.
            Select Case aSync.DownloadConfigResult
                Case AsyncOp.DownloadConfigEnum.ConfigNonPresente
                    DownConfigRemota = New DownloadState()
                Case AsyncOp.DownloadConfigEnum.ErrPassword
                    modMain.Logger.Scrivi(Testi.ErrorePassword, TipoLog.Errore)
                    Exit Sub
                Case AsyncOp.DownloadConfigEnum.OK
                    ' Path.GetTempPath ends with a separator, so the downloaded file name is
                    ' appended directly.
                    DownConfigRemota = UserSettingsBase.Restore(Of DownloadState)(Path.GetTempPath & "HTMLVERS.ini") 'altrimenti faccio il restore del file scaricato
            End Select
            Me.sincronizza(DownConfigAttuale, DownConfigRemota, all)
        End If
    End Sub

    Private Function creaVERS(ByVal nomeFile As String) As DownloadState
        ' Describes the generated files so they can be compared with the copy on the TWS. HTML is
        ' generated first if its folder is missing. The state records the project name, the
        ' project file's last write time and, for each file, a FileState with its name and time
        ' that UpdateFromFile then fills from the full path.
        If Not Directory.Exists(modMain.Progetto.Cartella + HTML_DIR) Then modMain.Progetto.GeneraHTML() 'controllo che ci sia la cartella con l'HTML
        Dim Download As New DownloadState(nomeFile)
        Download.NomeProgetto = modMain.Progetto.Nome
        Download.DataCreazione = Directory.GetLastWriteTime(modMain.Progetto.File)
        Dim files() As String = Directory.GetFiles(modMain.Progetto.Cartella + HTML_DIR)
        For Each FileName As String In files
            ' Files whose extension contains "ini" are skipped, which keeps this state file, saved
            ' into the same folder, out of its own list.
            If Not Path.GetExtension(FileName).Contains("ini") Then
                Dim nome As String = Path.GetFileName(FileName)
                Dim afileState As New FileState(nome, Directory.GetLastWriteTime(FileName))
                Download.StatoFiles.Add(afileState)
                afileState.UpdateFromFile(FileName)
            End If
        Next
        ' Saved as HTML\<nomeFile> next to the files it describes; the returned object is the one
        ' compared below.
        Download.Save(modMain.Progetto.Cartella + "HTML\" + nomeFile)
        Return Download
    End Function

    Private Sub sincronizza(ByVal versAttuale As DownloadState, ByVal versRemota As DownloadState, ByVal all As Boolean)
        ' A remote state for the same project with a later creation time means the TWS holds
        ' something newer than this project file, so overwriting needs confirmation. Cancel logs
        ' the stop and logs out.
        If versAttuale.NomeProgetto = versRemota.NomeProgetto AndAlso Date.Compare(versAttuale.DataCreazione, versRemota.DataCreazione) < 0 Then
            Dim f As New frmOverwrite(frmOverwrite.TipoEnum.Avviso)
            If f.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                modMain.Logger.Scrivi("Upload interrotto dall'utente!", TipoLog.Avviso)
                aSync.Logout()
                Exit Sub
            End If
        End If
        ' Example: local {a.html code 1, b.html code 2}, remote {a.html code 1, c.html}. c.html
        ' goes to the delete list and b.html to the upload list; with all = True both a.html and
        ' b.html are uploaded. With an empty remote list every local file is uploaded and nothing
        ' is deleted.
        Dim filesDaCancellare As New ArrayList
        Dim filesDiversi As New ArrayList
        If versRemota.StatoFiles.Count > 0 Then 'cerco di capire se in remoto non c'era nulla
            Dim fileRemoto As FileState
            For Each fileRemoto In versRemota.StatoFiles 'cerco di capire quale file c'erano in remoto ma non ci sono in locale
                If Not versAttuale.StatoFiles.Exist(fileRemoto.NomeFile) Then
                    filesDaCancellare.Add(fileRemoto.NomeFile)
                End If
            Next
            Dim fileLocale As FileState
            For Each fileLocale In versAttuale.StatoFiles 'cerco file da trasferire e file da controllare
                If versRemota.StatoFiles.Exist(fileLocale.NomeFile) Then
                    ' OrElse skips the code comparison when all is True.
                    If all OrElse (fileLocale.Codice <> versRemota.StatoFiles(fileLocale.NomeFile).Codice) Then
                        filesDiversi.Add(fileLocale.NomeFile)
                    End If
                Else
                    filesDiversi.Add(fileLocale.NomeFile)
                End If
            Next

        Else
            Dim fileLocale As FileState
            For Each fileLocale In versAttuale.StatoFiles
                filesDiversi.Add(fileLocale.NomeFile)
            Next
        End If
        'attuare le operazioni di eliminazione alle quali modifiche
        If filesDaCancellare.Count > 0 Then
            aSync.BeginDelete(filesDaCancellare)
            If aSync.ErrorOrCancel Then Exit Sub
            Select Case aSync.DeleteResult
                Case AsyncOp.DeleteProgettoEnum.ErrPassword
                    modMain.Logger.Scrivi(Testi.ErrorePassword, TipoLog.Errore)
                    Exit Sub
            End Select
        End If
        ' Upload results are only logged; the run ends the same way in each case.
        If filesDiversi.Count > 0 Then
            aSync.BeginCopyToTWS(filesDiversi)
            If aSync.ErrorOrCancel Then Exit Sub
            Select Case aSync.UploadResult
                Case AsyncOp.UploadProgettoEnum.ErrPassword
                    modMain.Logger.Scrivi(Testi.ErrorePassword, TipoLog.Errore)
                Case AsyncOp.UploadProgettoEnum.ErrUpload
                    modMain.Logger.Scrivi(Testi.ErroreUpload, TipoLog.Errore)
                Case AsyncOp.UploadProgettoEnum.OK
                    modMain.Logger.Scrivi(Testi.TrasferimentoOK, TipoLog.Informazione)
            End Select
        End If
    End Sub

    Private Sub HTMLbuild_Activate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HTMLbuild.Activate
        ' The button stays disabled while building. The project is saved, every file in the HTML
        ' folder is deleted (files that cannot be deleted are skipped) and the HTML is generated
        ' from scratch.
        btnGeneraHTML.Enabled = False
        Me.fileSalva(True)
        If Directory.Exists(modMain.Progetto.Cartella + HTML_DIR) Then 'cancello tutti i file nella cartella HTML
            For Each nomeFile As String In Directory.GetFiles(modMain.Progetto.Cartella + HTML_DIR)
                Try : File.Delete(nomeFile)
                Catch ex As Exception
                End Try
            Next
        End If
        modMain.Progetto.GeneraHTML()
        btnGeneraHTML.Enabled = True
    End Sub

    Private Sub addPage_Activate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addPage.Activate
        ' From the toolbar button, whose sender is a ButtonItem, the root is selected first; from
        ' the tree's context menu the node the user clicked stays selected.
        If Not sender Is Nothing AndAlso sender.GetType() Is GetType(ButtonItem) Then
            tv.SelectedNode = tv.Nodes(0)  'selezione il nodo 0 nel caso sia stato chiamato da ToolBar
        End If
        addNewPage()
        tv.ExpandAll()
    End Sub

    Private Sub addNewPage()
        ' Reopens the name dialog until the name is unused or the user cancels. The first page of
        ' a project becomes the home page and is named in HomePage.
        Dim f As New frmNuova(My.Resources.Page.h) 'istanzio la classe Nuova con immagine
        While True
            If f.ShowDialog = DialogResult.OK Then 'il nome esiste?
                Dim esiste As Boolean = False
                For Each pagina As Page In modMain.Progetto.Pagine 'la pagina già esiste ?
                    If pagina.Nome = f.Nome Then
                        esiste = True : Exit For
                    End If
                Next
                If esiste Then
                    MsgBox(Testi.PaginaEsistente, MsgBoxStyle.Exclamation, "ERROR!")
                Else
                    'aggiungo la nuova pagina al progetto
                    Dim isHome As Boolean = modMain.Progetto.Pagine.Count = 0
                    ' Pagine.Add returns the new page's index, which i uses for the steps that
                    ' follow.
                    Dim i As Integer = modMain.Progetto.Pagine.Add(New Page(f.Tipo))
                    modMain.Progetto.Pagine(i).Nome = f.Nome
                    modMain.Progetto.Pagine(i).IsHome = isHome
                    If isHome Then modMain.Progetto.HomePage = modMain.Progetto.Pagine(i).Nome 'cambio HomePage in Progetto
                    'aggiungo la nuova pagina alla TreeView
                    Dim newNode As TreeNode = tv.Nodes(0).Nodes.Add(f.Nome)
                    ' The new node takes the root's image keys and becomes the selected node,
                    ' which apriPagina then opens.
                    newNode.SelectedImageKey = tv.Nodes(0).SelectedImageKey 'imposta immagine in SelectedImageList di TreeView
                    newNode.ImageKey = tv.Nodes(0).ImageKey
                    newNode.Tag = modMain.Progetto.Pagine(i) 'assegno Tag al nodo
                    tv.SelectedNode = newNode
                    'imposto il progetto come modificato
                    Me.Modificato = True
                    Exit While
                End If
            Else
                Exit Sub
            End If ' fine if sulla conferma del form
        End While
        'apro della pagina
        Me.apriPagina(CType(tv.SelectedNode.Tag, Page))
        f.Dispose()
    End Sub

    Private Sub rinomina_Activate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rinomina.Activate
        ' AggiornaSDB then retitles the open page tabs from their page names when the grid shows a
        ' page.
        Me.rename()
        Me.AggiornaSDB()
    End Sub


    Private Sub rename()
        ' Page names must be unique across the project. The page being renamed is excluded by
        ' reference, so keeping the same name is allowed, and a clash shows a message and leaves
        ' the name unchanged. A project rename has no such check. Only the Tag object and the node
        ' text change; page files take the new name at the next full save.
        Dim oldNode As TreeNode = tv.SelectedNode
        Dim f As New frmRinomina(tv.SelectedNode.Text)
        If f.ShowDialog() = DialogResult.OK Then 'controllo nome esistente
            If oldNode.Tag.GetType() Is GetType(Page) Then
                For Each pagina As Page In modMain.Progetto.Pagine 'verifico se la pagina esiste
                    If pagina.Nome = f.Nome And pagina IsNot CType(tv.SelectedNode.Tag, Page) Then
                        MsgBox(Testi.PaginaEsistente, MsgBoxStyle.Exclamation, "ERROR!") : Exit Sub
                    End If
                Next
                CType(oldNode.Tag, Page).Nome = f.Nome 'dopo il controllo cambio il nome della pagina
                oldNode.Text = f.Nome 'modifico il nome del TreeNode
                Me.Modificato = True 'impongo il progetto come modificato
            ElseIf oldNode.Tag.GetType Is GetType(Project) Then 'Progetto
                CType(oldNode.Tag, Project).Nome = f.Nome
                oldNode.Text = f.Nome
                Me.Modificato = True
            End If
        End If
        f.Dispose()
    End Sub

    Private Sub proprieta_Activate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proprieta.Activate
        ' The project is always editable. A page can be edited only once it has been opened in a
        ' tab, because apriPagina sets IsOpen; otherwise the grid is disabled. The properties pane
        ' is then opened and shown.
        If Me.tv.SelectedNode.Tag.GetType() Is GetType(Project) Then
            'focus e abilitazione in modo da avere impostazione delle variabili
            PG.SelectedObject = tv.SelectedNode.Tag
            PG.Enabled = True
        Else
            PG.SelectedObject = tv.SelectedNode.Tag
            'devo verificare se la pagina selezionata era già stata aperta
            If CType(tv.SelectedNode.Tag, Page).IsOpen Then
                PG.Enabled = True
            Else
                PG.Enabled = False
            End If
        End If
        PG.Refresh()
        PG.Focus()
        'visualizzo la finestra delle proprietà
        prop.Open()
        prop.Show()
    End Sub


    Private Sub apriPage_Activate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles apriPage.Activate
        apriPagina(CType(Me.tv.SelectedNode.Tag, Page))
    End Sub


    'di possibile utilizzo esterno modesto
    Friend Function apriPagina(ByVal pagina As Page) As ctlPagina
        ' The page used is the one on the tree's selected node; every caller here passes that same
        ' page. An open tab is found by its title with any " *" removed, so tab titles must stay
        ' equal to page names.
        PG.Enabled = True
        Dim f As TabbedDocument
        Dim s As String
        For Each f In sdm.Documents
            s = f.Text.Replace(" *", "")
            'controllo che pagina sia già aperta gestendo il caso di pagina modificata
            If CType(tv.SelectedNode.Tag, Page).Nome = s Then
                f.Activate()
                Return CType(f.Tag, ctlPagina)
            End If
        Next
        ' A new tab hosts a ctlPagina at (8, 8) that holds the page, the tab and the grid. The
        ' tab's Tag is set to it, which is how the rest of the form maps a tab to its page; the
        ' toolboxes are pointed at it as well.
        f = New TabbedDocument
        Dim ctlPagDoc As New ctlPagina(CType(tv.SelectedNode.Tag, Page), f, PG)
        With ctlPagDoc
            .Location = New System.Drawing.Point(8, 8)
            .Anchor = AnchorStyles.Top Or AnchorStyles.Left
        End With
        f.Text = ctlPagDoc.Pagina.Nome
        f.AutoScroll = True
        f.AutoScrollMargin = New System.Drawing.Size(20, 20)
        f.Manager = Me.sdm
        f.Tag = ctlPagDoc
        f.Controls.Add(ctlPagDoc)
        f.Open(WindowOpenMethod.OnScreenActivate)
        f.Activate()
        ' IsOpen lets proprieta_Activate enable the grid for this page.
        ctlPagDoc.Pagina.IsOpen = True
        Me.tbAvanzati.CtlContainer = ctlPagDoc
        Me.tbBase.CtlContainer = ctlPagDoc
        Return ctlPagDoc
    End Function

    Private Sub mnuRimuoviPag_Activate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRimuoviPag.Activate
        Me.RimuoviPagina(CType(tv.SelectedNode.Tag, Page))
    End Sub

    Private Sub RimuoviPagina(ByVal p As Page)
        If Not modMain.Progetto Is Nothing Then
            modMain.Progetto.Pagine.Remove(p)
            ' The node removed is the selected one, the node mnuRimuoviPag_Activate took the page
            ' from.
            Me.tv.SelectedNode.Remove()
            ' The project is marked modified and IsHome moves to the first remaining page whether
            ' or not the removed page is open; its tab, if any, is then disposed. A preview tab has
            ' no Tag.
            Me.Modificato = True
            If p.IsHome Then
                If modMain.Progetto.Pagine.Count > 0 Then
                    modMain.Progetto.Pagine.Item(0).IsHome = True
                Else
                    modMain.Progetto.HomePage = String.Empty
                End If
            End If
            Dim od As TabbedDocument
            For Each od In sdm.Documents
                ' apriPagina reuses an existing tab for a page, so the search stops at the first
                ' tab showing it.
                If od.Tag IsNot Nothing AndAlso CType(od.Tag, ctlPagina).Pagina Is p Then
                    od.Dispose()
                    Exit Sub
                End If
            Next
        End If
    End Sub

    Private Sub mnuAnteprima_Activate(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAnteprima.Activate
        ' Preview saves everything first and needs a home page. When GeneraHTML succeeds,
        ' index.html in the HTML folder is opened with newWindow = True, so it appears in a
        ' separate browser window rather than in a tab.
        fileSalva(True)
        If Not modMain.Progetto Is Nothing Then
            If modMain.Progetto.HomePage <> "" Then
                If modMain.Progetto.GeneraHTML Then
                    Dim wb As New System.Windows.Forms.WebBrowser()
                    wb.Navigate(modMain.Progetto.Cartella + HTML_DIR + "\index.html", True)
                End If
            Else
                MsgBox(Testi.NOHomePage, MsgBoxStyle.Critical, Nothing)
            End If
        End If
    End Sub


#End Region


#Region " Gestione Toolbar e ContextMenu "

    ' ****************************************************************************************************
    ' La procedura imposta le proprietà attivabilità per i comandi del menu contestuale in base
    ' agli elementi nella TreeView.
    ' 
    ' Il menu cambia a seconda che sia selezionato il progetto o una pagina nella treeView
    '
    ' ****************************************************************************************************

    Private Sub AbilitaContextMenu()
        ' Starts with every item visible, then hides by node type. A page hides item 1; a project
        ' hides items 0, 2 and 3, and only for a project does item 4 start a group. With no node
        ' under the mouse every item is hidden. The add-page button is disabled first and
        ' re-enabled for both node types.
        Dim n As TreeNode = Me.tv.SelectedNode
        If Not n Is Nothing Then
            For Each m As MenuButtonItem In CtxtMnuBarTV.Items 'forza per il menutBarItem di Pagina la visibilità
                m.Visible = True
            Next
            btnAggiungiPagina.Enabled = False

            If n.Tag.GetType Is GetType(Page) Then 'Pagina
                CType(CtxtMnuBarTV.Items.Item(1), ToolbarItemBase).Visible = False 'Aggiungi Pagina
                CType(CtxtMnuBarTV.Items.Item(4), ToolbarItemBase).BeginGroup = False
                btnAggiungiPagina.Enabled = True

            ElseIf n.Tag.GetType Is GetType(Project) Then 'Progetto
                CType(CtxtMnuBarTV.Items.Item(0), ToolbarItemBase).Visible = False 'apriPage
                CType(CtxtMnuBarTV.Items.Item(2), ToolbarItemBase).Visible = False 'rimuovi pagina
                CType(CtxtMnuBarTV.Items.Item(3), ToolbarItemBase).Visible = False 'rinomina
                CType(CtxtMnuBarTV.Items.Item(4), ToolbarItemBase).BeginGroup = True
                btnAggiungiPagina.Enabled = True

            End If
        Else
            For Each m As MenuButtonItem In CtxtMnuBarTV.Items
                m.Visible = False
            Next
        End If
    End Sub

    'attiva o meno le toolbar in relazione al tipo di oggetto selezionato
    Public Sub AbilitaTb()
        'disabilito le voci del menu di ordinamento
        mnuOrdina.Items(0).Enabled = False
        mnuOrdina.Items(1).Enabled = False
        btnElimina.Enabled = False
        btnProprieta.Enabled = False
        If Not sdm Is Nothing AndAlso Not sdm.ActiveTabbedDocument.Tag Is Nothing AndAlso sdm.ActiveTabbedDocument.Tag.GetType Is GetType(ctlPagina) _
            AndAlso (CType(sdm.ActiveTabbedDocument.Tag, ctlPagina).Pagina.Tipo = TipoPagina.ConGrafico Or CType(sdm.ActiveTabbedDocument.Tag, ctlPagina).Pagina.Tipo = TipoPagina.Vuota) Then
            Dim selUI As SelectionUIOverlay = CType(Me.sdm.ActiveTabbedDocument.Tag, ctlPagina).Overlay
            If selUI.SelectedControl IsNot Nothing Then
                If selUI.SelectedControl.GetType IsNot GetType(ctlPagina) Then
                    mnuOrdina.Items(0).Enabled = True
                    mnuOrdina.Items(1).Enabled = True
                    btnElimina.Enabled = True
                    btnCopia.Enabled = True
                    btnIncolla.Enabled = True
                    btnProprieta.Enabled = True
                Else
                    mnuOrdina.Items(0).Enabled = False
                    mnuOrdina.Items(1).Enabled = False
                    btnElimina.Enabled = False
                    btnCopia.Enabled = False
                    btnIncolla.Enabled = True
                    btnProprieta.Enabled = False
                End If
            Else
                mnuOrdina.Items(0).Enabled = False
                mnuOrdina.Items(1).Enabled = False
                btnElimina.Enabled = False
                btnCopia.Enabled = False
                btnIncolla.Enabled = False
            End If
            selUI = Nothing
        End If
    End Sub

    Private Sub abilitaHTML(ByVal value As Boolean)
        ' The upload, full upload, build and preview commands are enabled together, and each of
        ' them needs a project.
        btnScarica.Enabled = value
        btnScaricaAll.Enabled = value
        btnGeneraHTML.Enabled = value
        btnAnteprima.Enabled = value
    End Sub

#End Region

#Region " Grid "
    Private Sub tv_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
        Me.AbilitaContextMenu()
    End Sub


    Private Sub tv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tv.DoubleClick
        ' A double click on empty space finds no node selected (tv_MouseDown).
        If Me.tv.SelectedNode IsNot Nothing AndAlso Me.tv.SelectedNode.Tag.GetType() Is GetType(Page) Then
            apriPagina(CType(tv.SelectedNode.Tag, Page))
        End If
    End Sub

    Private Sub tv_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tv.MouseDown
        ' Any mouse button selects the node under the pointer, or none over empty space, before
        ' the context menu is rebuilt, so a right click acts on the node it hit.
        tv.SelectedNode = tv.GetNodeAt(New Point(e.X, e.Y))
        Me.AbilitaContextMenu()
    End Sub

    Private Sub PG_PropertyValueChanged(ByVal s As Object, ByVal e As PropertyValueChangedEventArgs) Handles PG.PropertyValueChanged

        ' For a page, HomePage is cleared and then set to the first page still marked IsHome. When
        ' the edited page is the home page, the other pages lose the flag: with A as home and B's
        ' IsHome set, A's flag is cleared and HomePage becomes "B". The tree is then rebuilt to
        ' show any new name.
        If PG.SelectedObject.GetType Is GetType(Page) Then
            modMain.Progetto.HomePage = "" : Dim pagina As Page
            For Each pagina In modMain.Progetto.Pagine
                ' The duplicate check skips the edited page itself, which is not always the active
                ' tab's (a page chosen in the tree). On a clash the name is restored from the page's
                ' tree node, which still holds the old name because AggiornaTV rebuilds the tree
                ' only after this loop.
                If pagina.Nome = CType(PG.SelectedObject, Page).Nome And pagina IsNot PG.SelectedObject Then
                    MsgBox(Testi.PaginaEsistente, MsgBoxStyle.Exclamation, "ERROR!")
                    For Each n As TreeNode In tv.Nodes(0).Nodes
                        If n.Tag Is PG.SelectedObject Then CType(PG.SelectedObject, Page).Nome = n.Text
                    Next
                    PG.Refresh()
                    Exit For
                ElseIf CType(PG.SelectedObject, Page).IsHome And pagina IsNot PG.SelectedObject Then
                    pagina.IsHome = False
                End If
            Next
            For Each pagina In modMain.Progetto.Pagine
                If pagina.IsHome Then
                    modMain.Progetto.HomePage = pagina.Nome
                    Exit For
                End If
            Next
            AggiornaTV()
            ' The edited page is redrawn in its own tab, which need not be the active one; a page
            ' open in no tab has nothing to redraw.
            For Each t As TabbedDocument In sdm.Documents
                If t.Tag IsNot Nothing AndAlso CType(t.Tag, ctlPagina).Pagina Is PG.SelectedObject Then
                    ' A webcam page is not redrawn; its size is copied from its control and the
                    ' grid refreshed to show it.
                    If CType(t.Tag, ctlPagina).Pagina.Tipo() = TipoPagina.Webcam Then
                        'smuovi il controllo webcam
                        CType(t.Tag, ctlPagina).Pagina.Width = CType(t.Tag, ctlPagina).Width
                        CType(t.Tag, ctlPagina).Pagina.Height = CType(t.Tag, ctlPagina).Height
                        PG.Refresh()
                    Else
                        CType(t.Tag, ctlPagina).Aggiorna()
                    End If
                End If
            Next
        ElseIf PG.SelectedObject.GetType Is GetType(Project) Then
            ' For the project, tabs without a Tag (the preview) are retitled and the tree is
            ' rebuilt.
            For Each p As TabbedDocument In sdm.Documents
                If p.Tag Is Nothing Then
                    p.Text = Testi.Anteprima
                End If
            Next
            Me.AggiornaTV()
        Else
            ' Otherwise the grid shows a control's object. Every control on the active page other
            ' than a PictureBox is treated as a ctlBase, and the one holding the edited object
            ' redraws itself.
            Dim c As System.Windows.Forms.Control
            For Each c In CType(sdm.ActiveTabbedDocument.Tag, ctlPagina).Controls
                If c.GetType Is GetType(System.Windows.Forms.PictureBox) Then
                    'do nothing
                Else
                    With CType(c, ctlBase)
                        If .mJObject Is PG.SelectedObject Then .RefreshCtl()
                    End With
                End If
            Next
        End If
        ' Retitling the tabs drops their " *", and Modificato then puts the mark back on the
        ' active tab.
        Me.AggiornaSDB()
        Me.Modificato = True

    End Sub

    Private Sub AggiornaTV()
        ' Rebuilds the tree from modMain.Progetto; the previous selection is lost and every node
        ' is expanded.
        tv.Nodes.Clear()
        Me.caricaProgetto(tv, modMain.Progetto)
        tv.ExpandAll()
    End Sub


#End Region

#Region " SandDock "

    Private Sub AggiornaSDB()
        ' Acts only when the grid shows a page: every tab whose title does not start with "[" is
        ' retitled with its page's name, which also drops any " *" mark.
        If Not PG.SelectedObject Is Nothing Then
            If PG.SelectedObject.GetType() Is GetType(Page) Then
                For Each t As TabbedDocument In Me.sdm.Documents
                    If t.Text.Chars(0) <> "["c Then
                        t.Text = CType(t.Tag, ctlPagina).Pagina.Nome
                        t.Refresh()
                    End If
                Next
            ElseIf PG.SelectedObject.GetType.BaseType Is GetType(ObjectBase) Then
                'do nothing
            End If
        End If
    End Sub

    Private Sub sdm_ActiveTabbedDocumentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sdm.ActiveTabbedDocumentChanged

        ' A tab with no Tag is the preview: HTML is regenerated, the grid is cleared, the
        ' toolboxes are disabled, and a WebBrowser in the tab reloads index.html.
        If Not Me.sdm.ActiveTabbedDocument Is Nothing Then
            If Me.sdm.ActiveTabbedDocument.Tag Is Nothing Then
                modMain.Progetto.GeneraHTML()
                PG.SelectedObject = Nothing
                tbBase.Enabled = False
                tbAvanzati.Enabled = False
                If Me.sdm.ActiveTabbedDocument.Controls.Count > 0 AndAlso Me.sdm.ActiveTabbedDocument.Controls(0).GetType Is GetType(System.Windows.Forms.WebBrowser) Then
                    CType(Me.sdm.ActiveTabbedDocument.Controls(0), System.Windows.Forms.WebBrowser).Navigate(modMain.Progetto.Cartella + HTML_DIR + "\index.html")
                    Me.AbilitaTb()
                End If
            Else 'tagNonVuoto/DocumentoNonVuoto
                ' A page tab enables the toolboxes for Vuota pages only and clears the overlay's
                ' selection. It then hands its ctlPagina to the grid, which
                ' PG_SelectedObjectsChanged turns into the Page.
                tbBase.Enabled = ToolbarEnabled(CType(Me.sdm.ActiveTabbedDocument.Tag, ctlPagina).Pagina.Tipo)
                tbAvanzati.Enabled = ToolbarEnabled(CType(Me.sdm.ActiveTabbedDocument.Tag, ctlPagina).Pagina.Tipo)
                CType(Me.sdm.ActiveTabbedDocument.Tag, ctlPagina).Overlay.SelectControl(Nothing, False)
                PG.SelectedObject = Me.sdm.ActiveTabbedDocument.Tag
                Me.AbilitaTb() 'abilito toolBar in base al tipo pagina
            End If
        Else
            PG.SelectedObject = Nothing
        End If
    End Sub

    Private Function ToolbarEnabled(ByVal tipo As TipoPagina) As Boolean
        ' Only the Vuota page type enables the toolboxes; every other type disables them.
        Return tipo = TipoPagina.Vuota
    End Function

    Private Sub PG_SelectedObjectsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PG.SelectedObjectsChanged
        ' The grid does not keep a control: a ctlPagina is replaced by its Page and any other
        ' object by its ctlBase's JObject. The reassignment raises this event again, and an object
        ' that is neither kind fails the cast, which is caught, and stays selected.
        If Not PG.SelectedObject Is Nothing Then
            Try
                If PG.SelectedObject.GetType Is GetType(ctlPagina) Then
                    PG.SelectedObject = CType(PG.SelectedObject, ctlPagina).Pagina
                Else
                    PG.SelectedObject = CType(PG.SelectedObject, ctlBase).JObject
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub sdm_DockControlClosing(ByVal sender As Object, ByVal e As TD.SandDock.DockControlClosingEventArgs) Handles sdm.DockControlClosing
        ' Acts on the active tab. A modified page asks Yes/No/Cancel: Yes saves that page, Cancel
        ' keeps the tab open. No replaces the in-memory page with a fresh copy from its file at
        ' the same list position and rebuilds the tree, dropping unsaved edits.
        If Not Me.sdm.ActiveTabbedDocument Is Nothing Then

            If Not Me.sdm.ActiveTabbedDocument.Tag Is Nothing AndAlso CType(Me.sdm.ActiveTabbedDocument.Tag, ctlPagina).Modificata = True Then
                Select Case MsgBox(Testi.PaginaModificata, MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Information, Landador.Configurazione.App.Descrizione)
                    Case MsgBoxResult.No
                        Dim pagina As Page = CType(Me.sdm.ActiveTabbedDocument.Tag, ctlPagina).Pagina
                        ' With no file to reload from, the page keeps its in-memory edits and the
                        ' tab still closes.
                        If File.Exists(pagina.File) Then 'devo ricaricare il file XML e sovrascrivere la variabile passata
                            Dim index As Integer = modMain.Progetto.Pagine.IndexOf(pagina)
                            If index = -1 Then Exit Sub
                            modMain.Progetto.Pagine.RemoveAt(index)
                            modMain.Progetto.Pagine.Insert(index, UserSettingsBase.Restore(Of Page)(pagina.File))
                            Me.AggiornaTV()
                            Exit Sub
                        End If
                    Case MsgBoxResult.Yes 'SALVO?
                        Me.fileSalva(False)
                    Case MsgBoxResult.Cancel : e.Cancel = True ' resta come è ma annullo evento
                End Select
            End If
            ' The count still includes the tab being closed, so the toolboxes turn off when it is
            ' the last one.
            If Me.sdm.Documents.Length <= 1 Then
                tbBase.Enabled = False
                tbAvanzati.Enabled = False
            End If
        End If
    End Sub

#End Region

#Region " Gestione menu contestuali Copia Incolla Taglia "

    Private Sub mnuCopia_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopia.Activate
        ' Copy works on the active page's overlay and leaves the project unmodified; paste and
        ' delete below set Modificato.
        If Me.sdm.ActiveTabbedDocument Is Nothing OrElse Me.sdm.ActiveTabbedDocument.Tag Is Nothing Then Exit Sub
        CType(Me.sdm.ActiveTabbedDocument.Tag, ctlPagina).Overlay.Copy()
    End Sub

    Private Sub mnuIncolla_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuIncolla.Activate
        If Me.sdm.ActiveTabbedDocument Is Nothing OrElse Me.sdm.ActiveTabbedDocument.Tag Is Nothing Then Exit Sub
        CType(Me.sdm.ActiveTabbedDocument.Tag, ctlPagina).Overlay.Paste()
        Me.Modificato = True
    End Sub

    Private Sub mnuCancella_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCancella.Activate
        If Me.sdm.ActiveTabbedDocument Is Nothing OrElse Me.sdm.ActiveTabbedDocument.Tag Is Nothing Then Exit Sub
        CType(Me.sdm.ActiveTabbedDocument.Tag, ctlPagina).Overlay.Delete()
        Me.Modificato = True
    End Sub

#End Region


#Region " Copia e incolla varabili "

    Private Sub btnProprieta_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProprieta.Activate
        ' For a selected control other than the page itself, opens that control's variable
        ' selection.
        If Not Me.sdm.ActiveTabbedDocument Is Nothing AndAlso Not Me.sdm.ActiveTabbedDocument.Tag Is Nothing AndAlso CType(Me.sdm.ActiveTabbedDocument.Tag, ctlPagina).Overlay.SelectedControl.GetType IsNot GetType(ctlPagina) Then
            CType(CType(Me.sdm.ActiveTabbedDocument.Tag, ctlPagina).Overlay.SelectedControl, ctlBase).SelezioneVariabili()
        End If
    End Sub

#End Region

#Region " Gestione ordinamento "

    Private Sub PortaSu_Activate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortaSu.Activate
        Dim ctlPag As ctlPagina = CType(Me.sdm.ActiveTabbedDocument.Tag, ctlPagina)
        ' The control and then the overlay are brought to the front, keeping the selection overlay
        ' above the moved control; Metodi.zOrder repeats the move in the page model, True meaning
        ' to the front.
        ctlPag.Overlay.SelectedControl.BringToFront()
        ctlPag.Overlay.BringToFront()
        Metodi.zOrder(ctlPag.Pagina, CType(ctlPag.Overlay.SelectedControl, ctlBase).JObject, True)
        ctlPag = Nothing
    End Sub

    Private Sub PortaGiu_Activate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortaGiu.Activate
        Dim ctlPag As ctlPagina = CType(Me.sdm.ActiveTabbedDocument.Tag, ctlPagina)
        ' Same as PortaSu but to the back, with False passed to zOrder; the overlay still goes to
        ' the front so it stays above every control.
        ctlPag.Overlay.SelectedControl.SendToBack()
        ctlPag.Overlay.BringToFront()
        Metodi.zOrder(ctlPag.Pagina, CType(ctlPag.Overlay.SelectedControl, ctlBase).JObject, False)
        ctlPag = Nothing
    End Sub

#End Region

    '******************************
    '** Funzioni delle variabili **
    '******************************
    Private mVarsDaAggiornare As Boolean = False
    Private Function LeggiVariabili(ByVal f As String) As DatiZNET
        ' Reads the variables file as XML into a DatiZNET. The write time is compared as text with
        ' the one from the previous read; a new time, or the first read, sets mVarsDaAggiornare
        ' for frmMain_Activated. The stream is closed in Finally on every path.
        Dim cambiato As Boolean = False
        If File.Exists(f) Then
            ' When the time text matches, the file is unchanged and only its content is read
            ' again.
            If mDataUltimaModificaVars <> String.Empty AndAlso mDataUltimaModificaVars = File.GetLastWriteTime(f).ToString Then
                'non fa nulla
            Else
                mDataUltimaModificaVars = File.GetLastWriteTime(f).ToString
                mVarsDaAggiornare = True
                cambiato = True
            End If
            Dim objStreamReader As System.IO.FileStream = System.IO.File.OpenRead(f)
            Dim sr As New System.Xml.Serialization.XmlSerializer(GetType(DatiZNET))
            Try
                Dim blockFile(CInt(objStreamReader.Length)) As Byte
                objStreamReader.Read(blockFile, 0, CInt(objStreamReader.Length))
                Dim memStream As New MemoryStream(blockFile)
                memStream.Position = 0
                ' The bytes are deserialized from a memory copy, so the file itself is read only
                ' once before it is closed.
                Return CType(sr.Deserialize(memStream), DatiZNET)
            Catch ex As Exception
                ' A file that fails to deserialize is replaced by an empty DatiZNET, and reported
                ' only on the read that found it changed: closing the message box activates the
                ' form again, which rereads the same file. A missing file also gives an empty
                ' one, without setting the update flag.
                If cambiato Then MsgBox(Testi.ImpossibileDeserializzare + vbNewLine + ex.ToString)
                Return New DatiZNET
            Finally
                objStreamReader.Close()
            End Try
        Else
            Return New DatiZNET
        End If
    End Function

End Class
End Namespace
