Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IAggiornaModuli


#Region " Windows Form Designer generated code "

    'NOTA: la procedura che segue è richiesta da Windows Form Designer
    'Può essere modificata in Windows Form Designer. 
    'Non modificarla all'interno dell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.pnlAlto = New System.Windows.Forms.Panel
        Me.SplitterO0 = New System.Windows.Forms.Splitter
        Me.pnlSinistra = New System.Windows.Forms.Panel
        Me.nb = New TD.Eyefinder.NavigationBar
        Me.npHW = New TD.Eyefinder.NavigationPane
        Me.tvHW = New System.Windows.Forms.TreeView
        Me.IconeTV = New System.Windows.Forms.ImageList(Me.components)
        Me.SplitterV1 = New System.Windows.Forms.Splitter
        Me.pnlBasso = New System.Windows.Forms.Panel
        Me.tcLogDebug = New TD.SandDock.TabControl
        Me.tpErrori = New TD.SandDock.TabPage
        Me.lv = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.tpDebug = New TD.SandDock.TabPage
        Me.txtRicezione = New System.Windows.Forms.TextBox
        Me.pnlConnetti = New System.Windows.Forms.Panel
        Me.lblStato = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbSeriali = New System.Windows.Forms.ComboBox
        Me.btnConnetti = New System.Windows.Forms.Button
        Me.SplitterO1 = New System.Windows.Forms.Splitter
        Me.Timer1Secondo = New System.Windows.Forms.Timer(Me.components)
        Me.SBM = New TD.SandBar.SandBarManager(Me.components)
        Me.leftSandBarDock = New TD.SandBar.ToolBarContainer
        Me.rightSandBarDock = New TD.SandBar.ToolBarContainer
        Me.bottomSandBarDock = New TD.SandBar.ToolBarContainer
        Me.topSandBarDock = New TD.SandBar.ToolBarContainer
        Me.mb = New TD.SandBar.MenuBar
        Me.cmAggiungi = New TD.SandBar.ContextMenuBarItem
        Me.cmLog = New TD.SandBar.ContextMenuBarItem
        Me.mnuCmLogCancella = New TD.SandBar.MenuButtonItem
        Me.mnuFile = New TD.SandBar.MenuBarItem
        Me.mnuFileNuovo = New TD.SandBar.MenuButtonItem
        Me.mnuFileApri = New TD.SandBar.MenuButtonItem
        Me.mnuFileApriZTWS = New TD.SandBar.MenuButtonItem
        Me.mnuFileChiudi = New TD.SandBar.MenuButtonItem
        Me.mnuFileSalva = New TD.SandBar.MenuButtonItem
        Me.mnuFileSalvaConNome = New TD.SandBar.MenuButtonItem
        Me.mnuFileSalvaIsagraf = New TD.SandBar.MenuButtonItem
        Me.mnuFileCompilaIsagraf = New TD.SandBar.MenuButtonItem
        Me.mnuFileMovicon = New TD.SandBar.MenuButtonItem
        Me.mnuFileReport = New TD.SandBar.MenuButtonItem
        Me.mnuFileAnteprima = New TD.SandBar.MenuButtonItem
        Me.mnuFileStampa = New TD.SandBar.MenuButtonItem
        Me.mnuFileProgettiRecenti = New TD.SandBar.MenuButtonItem
        Me.mnuFileEsci = New TD.SandBar.MenuButtonItem
        Me.mnuProgetto = New TD.SandBar.MenuBarItem
        Me.mnuProgettoProprietà = New TD.SandBar.MenuButtonItem
        Me.mnuProgettoOpzioni = New TD.SandBar.MenuButtonItem
        Me.mnuProgettoDataRecorder = New TD.SandBar.MenuButtonItem
        Me.mnuProgettoWebEditor = New TD.SandBar.MenuButtonItem
        Me.mnuAggiungiMaster = New TD.SandBar.MenuButtonItem
        Me.mnuEliminaMaster = New TD.SandBar.MenuButtonItem
        Me.mnuAggiungiModulo = New TD.SandBar.MenuButtonItem
        Me.mnuAggiungiModuloD = New TD.SandBar.MenuButtonItem
        Me.mnuAggiungiModuloA = New TD.SandBar.MenuButtonItem
        Me.mnuAggiungiModuloI = New TD.SandBar.MenuButtonItem
        Me.mnuAggiungiModuloOld = New TD.SandBar.MenuButtonItem
        Me.mnuEliminaModulo = New TD.SandBar.MenuButtonItem
        Me.mnuProgettoTrovaModuli = New TD.SandBar.MenuButtonItem
        Me.mnuProgettoWizard = New TD.SandBar.MenuButtonItem
        Me.mnuProgettoOccupazione = New TD.SandBar.MenuButtonItem
        Me.mnuOnline = New TD.SandBar.MenuBarItem
        Me.mnuOnlineScaricaAll = New TD.SandBar.MenuButtonItem
        Me.mnuOnlineScarica = New TD.SandBar.MenuButtonItem
        Me.mnuOnlineScaricaModuli = New TD.SandBar.MenuButtonItem
        Me.mnuOnlineScaricaIsagraf = New TD.SandBar.MenuButtonItem
        Me.mnuOnlineScaricaZIP = New TD.SandBar.MenuButtonItem
        Me.mnuOnlineOpenIsagraf = New TD.SandBar.MenuButtonItem
        Me.mnuOnlineDebugIsagraf = New TD.SandBar.MenuButtonItem
        Me.mnuOnlineIndirizzo = New TD.SandBar.MenuButtonItem
        Me.mnuOnlineDataOra = New TD.SandBar.MenuButtonItem
        Me.mnuOnlineDownloadAvanzato = New TD.SandBar.MenuButtonItem
        Me.mnuOnlineTWS = New TD.SandBar.MenuButtonItem
        Me.mnuOnlineStatoTWS = New TD.SandBar.MenuButtonItem
        Me.mnuOnlineStartTWS = New TD.SandBar.MenuButtonItem
        Me.mnuOnlineStopTWS = New TD.SandBar.MenuButtonItem
        Me.mnuOnlineRestartTWS = New TD.SandBar.MenuButtonItem
        Me.mnuOnlineResetTWS = New TD.SandBar.MenuButtonItem
        Me.mnuOnlinePLC = New TD.SandBar.MenuButtonItem
        Me.mnuOnlineStatoPLC = New TD.SandBar.MenuButtonItem
        Me.mnuOnlineStatoStart = New TD.SandBar.MenuButtonItem
        Me.mnuOnlineStatoStop = New TD.SandBar.MenuButtonItem
        Me.mnuOnlineStatoRestart = New TD.SandBar.MenuButtonItem
        Me.mnuStrumenti = New TD.SandBar.MenuBarItem
        Me.mnuStrumentiOpzioniLog = New TD.SandBar.MenuButtonItem
        Me.mnuStrumentiParCOM = New TD.SandBar.MenuButtonItem
        Me.mnuStrumentiParModem = New TD.SandBar.MenuButtonItem
        Me.mnuStrumentiTerminalDebug = New TD.SandBar.MenuButtonItem
        Me.mnuStrumentiFinestraDiLog = New TD.SandBar.MenuButtonItem
        Me.mnuStrumentiSelPS = New TD.SandBar.MenuButtonItem
        Me.mnuStrumentiSelEth = New TD.SandBar.MenuButtonItem
        Me.mnuStrumentiRete = New TD.SandBar.MenuButtonItem
        Me.mnuAiuto = New TD.SandBar.MenuBarItem
        Me.mnuAiutoGuida = New TD.SandBar.MenuButtonItem
        Me.mnuAiutoLicenza = New TD.SandBar.MenuButtonItem
        Me.mnuAiutoUpdate = New TD.SandBar.MenuButtonItem
        Me.mnuAiutoAbout = New TD.SandBar.MenuButtonItem
        Me.cmElimina = New TD.SandBar.ContextMenuBarItem
        Me.mnuSpostaAvanti = New TD.SandBar.MenuButtonItem
        Me.mnuSpostaIndietro = New TD.SandBar.MenuButtonItem
        Me.mnuCopiaConfigurazione = New TD.SandBar.MenuButtonItem
        Me.mnuIncollaConfigurazione = New TD.SandBar.MenuButtonItem
        Me.tbMain = New TD.SandBar.ToolBar
        Me.pbNuovo = New TD.SandBar.ButtonItem
        Me.pbApri = New TD.SandBar.ButtonItem
        Me.pbSalva = New TD.SandBar.ButtonItem
        Me.pbSalvaIsagraf = New TD.SandBar.ButtonItem
        Me.pbCreaMovicon = New TD.SandBar.ButtonItem
        Me.pbCompila = New TD.SandBar.ButtonItem
        Me.pbApriProgettoIsagraf = New TD.SandBar.ButtonItem
        Me.pbDebugProgettoIsagraf = New TD.SandBar.ButtonItem
        Me.pbChiudi = New TD.SandBar.ButtonItem
        Me.pbTree = New TD.SandBar.ButtonItem
        Me.pbWatch = New TD.SandBar.ButtonItem
        Me.pbProgetto = New TD.SandBar.ButtonItem
        Me.pbDownload = New TD.SandBar.ButtonItem
        Me.pbToCodesys = New TD.SandBar.ButtonItem
        Me.pbFromCodesys = New TD.SandBar.ButtonItem
        Me.pbCodesysProject = New TD.SandBar.ButtonItem
        Me.pbDownloadIsa = New TD.SandBar.ButtonItem
        Me.pbEsci = New TD.SandBar.ButtonItem
        Me.pbGuida = New TD.SandBar.ButtonItem
        Me.tbApplicationsToolbar = New TD.SandBar.ToolBar
        Me.pbDataRecorder = New TD.SandBar.ButtonItem
        Me.pbWebEditor = New TD.SandBar.ButtonItem
        Me.pbTrendViewer = New TD.SandBar.ButtonItem
        Me.pbOPCServer = New TD.SandBar.ButtonItem
        Me.pbOPCServerIO = New TD.SandBar.ButtonItem
        Me.pbMovicon = New TD.SandBar.ButtonItem
        Me.pbIsaGraf = New TD.SandBar.ButtonItem
        Me.pbCodesys = New TD.SandBar.ButtonItem
        Me.sb = New TD.SandBar.StatusBar
        Me.sbi0 = New TD.SandBar.StatusBarItem
        Me.sbiData = New TD.SandBar.StatusBarItem
        Me.sbiOra = New TD.SandBar.StatusBarItem
        Me.tvDR = New System.Windows.Forms.TreeView
        Me.IconeTV32 = New System.Windows.Forms.ImageList(Me.components)
        Me.tvVariabili = New System.Windows.Forms.TreeView
        Me.tvTelecontrollo = New System.Windows.Forms.TreeView
        Me.tvFunzioni = New System.Windows.Forms.TreeView
        Me.tvFile = New System.Windows.Forms.TreeView
        Me.fsw = New System.IO.FileSystemWatcher
        Me.MyImageList1 = New ZNET.Controlli.MyImageList
        Me.pnlSinistra.SuspendLayout()
        Me.nb.SuspendLayout()
        Me.npHW.SuspendLayout()
        Me.pnlBasso.SuspendLayout()
        Me.tcLogDebug.SuspendLayout()
        Me.tpErrori.SuspendLayout()
        Me.tpDebug.SuspendLayout()
        Me.pnlConnetti.SuspendLayout()
        Me.topSandBarDock.SuspendLayout()
        CType(Me.fsw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlAlto
        '
        resources.ApplyResources(Me.pnlAlto, "pnlAlto")
        Me.pnlAlto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlAlto.Name = "pnlAlto"
        Me.mb.SetSandBarMenu(Me.pnlAlto, Me.cmAggiungi)
        '
        'SplitterO0
        '
        resources.ApplyResources(Me.SplitterO0, "SplitterO0")
        Me.SplitterO0.Name = "SplitterO0"
        Me.SplitterO0.TabStop = False
        '
        'pnlSinistra
        '
        Me.pnlSinistra.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSinistra.Controls.Add(Me.nb)
        resources.ApplyResources(Me.pnlSinistra, "pnlSinistra")
        Me.pnlSinistra.Name = "pnlSinistra"
        '
        'nb
        '
        Me.nb.Controls.Add(Me.npHW)
        Me.nb.Cursor = System.Windows.Forms.Cursors.SizeNS
        resources.ApplyResources(Me.nb, "nb")
        Me.nb.DrawActionsButton = False
        Me.nb.HeaderFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nb.MinimumSize = New System.Drawing.Size(150, 0)
        Me.nb.Name = "nb"
        Me.nb.PaneFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.nb.SelectedPane = Me.npHW
        Me.nb.ShowPanes = 1
        '
        'npHW
        '
        Me.npHW.Controls.Add(Me.tvHW)
        resources.ApplyResources(Me.npHW, "npHW")
        Me.npHW.Name = "npHW"
        '
        'tvHW
        '
        Me.tvHW.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.tvHW, "tvHW")
        Me.tvHW.HideSelection = False
        Me.tvHW.ImageList = Me.IconeTV
        Me.tvHW.ItemHeight = 20
        Me.tvHW.Name = "tvHW"
        Me.tvHW.Nodes.AddRange(New System.Windows.Forms.TreeNode() {CType(resources.GetObject("tvHW.Nodes"), System.Windows.Forms.TreeNode)})
        Me.tvHW.ShowLines = False
        '
        'IconeTV
        '
        Me.IconeTV.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        resources.ApplyResources(Me.IconeTV, "IconeTV")
        Me.IconeTV.TransparentColor = System.Drawing.Color.Transparent
        '
        'SplitterV1
        '
        resources.ApplyResources(Me.SplitterV1, "SplitterV1")
        Me.SplitterV1.Name = "SplitterV1"
        Me.SplitterV1.TabStop = False
        '
        'pnlBasso
        '
        Me.pnlBasso.BackColor = System.Drawing.SystemColors.Control
        Me.pnlBasso.Controls.Add(Me.tcLogDebug)
        resources.ApplyResources(Me.pnlBasso, "pnlBasso")
        Me.pnlBasso.Name = "pnlBasso"
        '
        'tcLogDebug
        '
        Me.tcLogDebug.BorderStyle = TD.SandDock.Rendering.BorderStyle.None
        Me.tcLogDebug.Controls.Add(Me.tpErrori)
        Me.tcLogDebug.Controls.Add(Me.tpDebug)
        resources.ApplyResources(Me.tcLogDebug, "tcLogDebug")
        Me.tcLogDebug.Name = "tcLogDebug"
        Me.tcLogDebug.Renderer = New TD.SandDock.Rendering.WhidbeyRenderer
        Me.tcLogDebug.TabLayout = TD.SandDock.TabLayout.JustifyFixed
        '
        'tpErrori
        '
        Me.tpErrori.Controls.Add(Me.lv)
        resources.ApplyResources(Me.tpErrori, "tpErrori")
        Me.tpErrori.Name = "tpErrori"
        '
        'lv
        '
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        resources.ApplyResources(Me.lv, "lv")
        Me.lv.FullRowSelect = True
        Me.lv.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv.HideSelection = False
        Me.lv.Name = "lv"
        Me.mb.SetSandBarMenu(Me.lv, Me.cmLog)
        Me.lv.UseCompatibleStateImageBehavior = False
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'tpDebug
        '
        Me.tpDebug.Controls.Add(Me.txtRicezione)
        Me.tpDebug.Controls.Add(Me.pnlConnetti)
        resources.ApplyResources(Me.tpDebug, "tpDebug")
        Me.tpDebug.Name = "tpDebug"
        '
        'txtRicezione
        '
        resources.ApplyResources(Me.txtRicezione, "txtRicezione")
        Me.txtRicezione.Name = "txtRicezione"
        '
        'pnlConnetti
        '
        Me.pnlConnetti.Controls.Add(Me.lblStato)
        Me.pnlConnetti.Controls.Add(Me.Label1)
        Me.pnlConnetti.Controls.Add(Me.cmbSeriali)
        Me.pnlConnetti.Controls.Add(Me.btnConnetti)
        resources.ApplyResources(Me.pnlConnetti, "pnlConnetti")
        Me.pnlConnetti.Name = "pnlConnetti"
        '
        'lblStato
        '
        resources.ApplyResources(Me.lblStato, "lblStato")
        Me.lblStato.Name = "lblStato"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'cmbSeriali
        '
        Me.cmbSeriali.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbSeriali, "cmbSeriali")
        Me.cmbSeriali.Name = "cmbSeriali"
        '
        'btnConnetti
        '
        resources.ApplyResources(Me.btnConnetti, "btnConnetti")
        Me.btnConnetti.Name = "btnConnetti"
        '
        'SplitterO1
        '
        resources.ApplyResources(Me.SplitterO1, "SplitterO1")
        Me.SplitterO1.Name = "SplitterO1"
        Me.SplitterO1.TabStop = False
        '
        'Timer1Secondo
        '
        Me.Timer1Secondo.Interval = 1000
        '
        'SBM
        '
        Me.SBM.OwnerForm = Me
        '
        'leftSandBarDock
        '
        Me.leftSandBarDock.Guid = New System.Guid("1101d516-529e-4f68-9fd6-e31e6bc72e56")
        resources.ApplyResources(Me.leftSandBarDock, "leftSandBarDock")
        Me.leftSandBarDock.Manager = Me.SBM
        Me.leftSandBarDock.Name = "leftSandBarDock"
        '
        'rightSandBarDock
        '
        Me.rightSandBarDock.Guid = New System.Guid("62cd0e17-1aef-4f36-8726-3e2458434736")
        resources.ApplyResources(Me.rightSandBarDock, "rightSandBarDock")
        Me.rightSandBarDock.Manager = Me.SBM
        Me.rightSandBarDock.Name = "rightSandBarDock"
        '
        'bottomSandBarDock
        '
        Me.bottomSandBarDock.Guid = New System.Guid("ad4448cc-52bc-4d0e-ad29-8df7d20695fb")
        resources.ApplyResources(Me.bottomSandBarDock, "bottomSandBarDock")
        Me.bottomSandBarDock.Manager = Me.SBM
        Me.bottomSandBarDock.Name = "bottomSandBarDock"
        '
        'topSandBarDock
        '
        Me.topSandBarDock.Controls.Add(Me.mb)
        Me.topSandBarDock.Controls.Add(Me.tbMain)
        Me.topSandBarDock.Controls.Add(Me.tbApplicationsToolbar)
        resources.ApplyResources(Me.topSandBarDock, "topSandBarDock")
        Me.topSandBarDock.Guid = New System.Guid("2611b4a9-4c0d-4c35-82eb-ae69949da7f1")
        Me.topSandBarDock.Manager = Me.SBM
        Me.topSandBarDock.Name = "topSandBarDock"
        '
        'mb
        '
        Me.mb.AllowVerticalDock = False
        Me.mb.Guid = New System.Guid("a3a9bf2a-abcd-40ed-ad53-5118f3241a0d")
        Me.MyImageList1.SetImageList(Me.mb, CBool(resources.GetObject("mb.ImageList")))
        Me.mb.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuFile, Me.mnuProgetto, Me.mnuOnline, Me.mnuStrumenti, Me.mnuAiuto, Me.cmAggiungi, Me.cmLog, Me.cmElimina})
        resources.ApplyResources(Me.mb, "mb")
        Me.mb.Movable = False
        Me.mb.Name = "mb"
        Me.mb.OwnerForm = Me
        Me.mb.Stretch = False
        '
        'cmAggiungi
        '
        resources.ApplyResources(Me.cmAggiungi, "cmAggiungi")
        '
        'cmLog
        '
        Me.cmLog.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuCmLogCancella})
        resources.ApplyResources(Me.cmLog, "cmLog")
        '
        'mnuCmLogCancella
        '
        Me.mnuCmLogCancella.ImageIndex = 9
        resources.ApplyResources(Me.mnuCmLogCancella, "mnuCmLogCancella")
        '
        'mnuFile
        '
        Me.mnuFile.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuFileNuovo, Me.mnuFileApri, Me.mnuFileApriZTWS, Me.mnuFileChiudi, Me.mnuFileSalva, Me.mnuFileSalvaConNome, Me.mnuFileSalvaIsagraf, Me.mnuFileCompilaIsagraf, Me.mnuFileMovicon, Me.mnuFileReport, Me.mnuFileAnteprima, Me.mnuFileStampa, Me.mnuFileProgettiRecenti, Me.mnuFileEsci})
        resources.ApplyResources(Me.mnuFile, "mnuFile")
        '
        'mnuFileNuovo
        '
        Me.mnuFileNuovo.ImageIndex = 0
        resources.ApplyResources(Me.mnuFileNuovo, "mnuFileNuovo")
        '
        'mnuFileApri
        '
        Me.mnuFileApri.ImageIndex = 1
        resources.ApplyResources(Me.mnuFileApri, "mnuFileApri")
        '
        'mnuFileApriZTWS
        '
        resources.ApplyResources(Me.mnuFileApriZTWS, "mnuFileApriZTWS")
        '
        'mnuFileChiudi
        '
        Me.mnuFileChiudi.ImageIndex = 18
        resources.ApplyResources(Me.mnuFileChiudi, "mnuFileChiudi")
        '
        'mnuFileSalva
        '
        Me.mnuFileSalva.ImageIndex = 2
        resources.ApplyResources(Me.mnuFileSalva, "mnuFileSalva")
        '
        'mnuFileSalvaConNome
        '
        Me.mnuFileSalvaConNome.ImageIndex = 4
        resources.ApplyResources(Me.mnuFileSalvaConNome, "mnuFileSalvaConNome")
        '
        'mnuFileSalvaIsagraf
        '
        Me.mnuFileSalvaIsagraf.ImageIndex = 30
        resources.ApplyResources(Me.mnuFileSalvaIsagraf, "mnuFileSalvaIsagraf")
        '
        'mnuFileCompilaIsagraf
        '
        Me.mnuFileCompilaIsagraf.ImageIndex = 36
        resources.ApplyResources(Me.mnuFileCompilaIsagraf, "mnuFileCompilaIsagraf")
        '
        'mnuFileMovicon
        '
        Me.mnuFileMovicon.ImageIndex = 29
        resources.ApplyResources(Me.mnuFileMovicon, "mnuFileMovicon")
        '
        'mnuFileReport
        '
        Me.mnuFileReport.BeginGroup = True
        resources.ApplyResources(Me.mnuFileReport, "mnuFileReport")
        '
        'mnuFileAnteprima
        '
        Me.mnuFileAnteprima.ImageIndex = 39
        resources.ApplyResources(Me.mnuFileAnteprima, "mnuFileAnteprima")
        '
        'mnuFileStampa
        '
        Me.mnuFileStampa.ImageIndex = 40
        resources.ApplyResources(Me.mnuFileStampa, "mnuFileStampa")
        '
        'mnuFileProgettiRecenti
        '
        Me.mnuFileProgettiRecenti.BeginGroup = True
        resources.ApplyResources(Me.mnuFileProgettiRecenti, "mnuFileProgettiRecenti")
        '
        'mnuFileEsci
        '
        Me.mnuFileEsci.BeginGroup = True
        Me.mnuFileEsci.ImageIndex = 8
        resources.ApplyResources(Me.mnuFileEsci, "mnuFileEsci")
        '
        'mnuProgetto
        '
        Me.mnuProgetto.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuProgettoProprietà, Me.mnuProgettoOpzioni, Me.mnuProgettoDataRecorder, Me.mnuProgettoWebEditor, Me.mnuAggiungiMaster, Me.mnuEliminaMaster, Me.mnuAggiungiModulo, Me.mnuEliminaModulo, Me.mnuProgettoTrovaModuli, Me.mnuProgettoWizard, Me.mnuProgettoOccupazione})
        resources.ApplyResources(Me.mnuProgetto, "mnuProgetto")
        '
        'mnuProgettoProprietà
        '
        Me.mnuProgettoProprietà.ImageIndex = 41
        resources.ApplyResources(Me.mnuProgettoProprietà, "mnuProgettoProprietà")
        '
        'mnuProgettoOpzioni
        '
        Me.mnuProgettoOpzioni.ImageIndex = 45
        resources.ApplyResources(Me.mnuProgettoOpzioni, "mnuProgettoOpzioni")
        '
        'mnuProgettoDataRecorder
        '
        Me.mnuProgettoDataRecorder.ImageIndex = 33
        resources.ApplyResources(Me.mnuProgettoDataRecorder, "mnuProgettoDataRecorder")
        '
        'mnuProgettoWebEditor
        '
        Me.mnuProgettoWebEditor.ImageIndex = 34
        resources.ApplyResources(Me.mnuProgettoWebEditor, "mnuProgettoWebEditor")
        '
        'mnuAggiungiMaster
        '
        Me.mnuAggiungiMaster.BeginGroup = True
        Me.mnuAggiungiMaster.ImageIndex = 42
        resources.ApplyResources(Me.mnuAggiungiMaster, "mnuAggiungiMaster")
        '
        'mnuEliminaMaster
        '
        Me.mnuEliminaMaster.Enabled = False
        Me.mnuEliminaMaster.ImageIndex = 43
        resources.ApplyResources(Me.mnuEliminaMaster, "mnuEliminaMaster")
        '
        'mnuAggiungiModulo
        '
        Me.mnuAggiungiModulo.BeginGroup = True
        Me.mnuAggiungiModulo.ImageIndex = 42
        Me.mnuAggiungiModulo.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuAggiungiModuloD, Me.mnuAggiungiModuloA, Me.mnuAggiungiModuloI, Me.mnuAggiungiModuloOld})
        resources.ApplyResources(Me.mnuAggiungiModulo, "mnuAggiungiModulo")
        '
        'mnuAggiungiModuloD
        '
        resources.ApplyResources(Me.mnuAggiungiModuloD, "mnuAggiungiModuloD")
        '
        'mnuAggiungiModuloA
        '
        resources.ApplyResources(Me.mnuAggiungiModuloA, "mnuAggiungiModuloA")
        '
        'mnuAggiungiModuloI
        '
        resources.ApplyResources(Me.mnuAggiungiModuloI, "mnuAggiungiModuloI")
        '
        'mnuAggiungiModuloOld
        '
        resources.ApplyResources(Me.mnuAggiungiModuloOld, "mnuAggiungiModuloOld")
        '
        'mnuEliminaModulo
        '
        Me.mnuEliminaModulo.ImageIndex = 43
        resources.ApplyResources(Me.mnuEliminaModulo, "mnuEliminaModulo")
        '
        'mnuProgettoTrovaModuli
        '
        Me.mnuProgettoTrovaModuli.BeginGroup = True
        Me.mnuProgettoTrovaModuli.ImageIndex = 20
        resources.ApplyResources(Me.mnuProgettoTrovaModuli, "mnuProgettoTrovaModuli")
        '
        'mnuProgettoWizard
        '
        Me.mnuProgettoWizard.ImageIndex = 44
        resources.ApplyResources(Me.mnuProgettoWizard, "mnuProgettoWizard")
        '
        'mnuProgettoOccupazione
        '
        Me.mnuProgettoOccupazione.BeginGroup = True
        resources.ApplyResources(Me.mnuProgettoOccupazione, "mnuProgettoOccupazione")
        '
        'mnuOnline
        '
        Me.mnuOnline.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuOnlineScaricaAll, Me.mnuOnlineScarica, Me.mnuOnlineScaricaModuli, Me.mnuOnlineScaricaIsagraf, Me.mnuOnlineScaricaZIP, Me.mnuOnlineOpenIsagraf, Me.mnuOnlineDebugIsagraf, Me.mnuOnlineIndirizzo, Me.mnuOnlineDataOra, Me.mnuOnlineDownloadAvanzato, Me.mnuOnlineTWS, Me.mnuOnlinePLC})
        resources.ApplyResources(Me.mnuOnline, "mnuOnline")
        '
        'mnuOnlineScaricaAll
        '
        Me.mnuOnlineScaricaAll.ImageIndex = 37
        resources.ApplyResources(Me.mnuOnlineScaricaAll, "mnuOnlineScaricaAll")
        '
        'mnuOnlineScarica
        '
        resources.ApplyResources(Me.mnuOnlineScarica, "mnuOnlineScarica")
        '
        'mnuOnlineScaricaModuli
        '
        resources.ApplyResources(Me.mnuOnlineScaricaModuli, "mnuOnlineScaricaModuli")
        '
        'mnuOnlineScaricaIsagraf
        '
        Me.mnuOnlineScaricaIsagraf.ImageIndex = 31
        resources.ApplyResources(Me.mnuOnlineScaricaIsagraf, "mnuOnlineScaricaIsagraf")
        '
        'mnuOnlineScaricaZIP
        '
        Me.mnuOnlineScaricaZIP.ImageIndex = 53
        resources.ApplyResources(Me.mnuOnlineScaricaZIP, "mnuOnlineScaricaZIP")
        '
        'mnuOnlineOpenIsagraf
        '
        Me.mnuOnlineOpenIsagraf.BeginGroup = True
        Me.mnuOnlineOpenIsagraf.ImageIndex = 46
        resources.ApplyResources(Me.mnuOnlineOpenIsagraf, "mnuOnlineOpenIsagraf")
        '
        'mnuOnlineDebugIsagraf
        '
        Me.mnuOnlineDebugIsagraf.ImageIndex = 47
        resources.ApplyResources(Me.mnuOnlineDebugIsagraf, "mnuOnlineDebugIsagraf")
        '
        'mnuOnlineIndirizzo
        '
        Me.mnuOnlineIndirizzo.BeginGroup = True
        resources.ApplyResources(Me.mnuOnlineIndirizzo, "mnuOnlineIndirizzo")
        '
        'mnuOnlineDataOra
        '
        resources.ApplyResources(Me.mnuOnlineDataOra, "mnuOnlineDataOra")
        '
        'mnuOnlineDownloadAvanzato
        '
        resources.ApplyResources(Me.mnuOnlineDownloadAvanzato, "mnuOnlineDownloadAvanzato")
        '
        'mnuOnlineTWS
        '
        Me.mnuOnlineTWS.BeginGroup = True
        Me.mnuOnlineTWS.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuOnlineStatoTWS, Me.mnuOnlineStartTWS, Me.mnuOnlineStopTWS, Me.mnuOnlineRestartTWS, Me.mnuOnlineResetTWS})
        resources.ApplyResources(Me.mnuOnlineTWS, "mnuOnlineTWS")
        '
        'mnuOnlineStatoTWS
        '
        resources.ApplyResources(Me.mnuOnlineStatoTWS, "mnuOnlineStatoTWS")
        '
        'mnuOnlineStartTWS
        '
        Me.mnuOnlineStartTWS.BeginGroup = True
        resources.ApplyResources(Me.mnuOnlineStartTWS, "mnuOnlineStartTWS")
        '
        'mnuOnlineStopTWS
        '
        resources.ApplyResources(Me.mnuOnlineStopTWS, "mnuOnlineStopTWS")
        '
        'mnuOnlineRestartTWS
        '
        resources.ApplyResources(Me.mnuOnlineRestartTWS, "mnuOnlineRestartTWS")
        '
        'mnuOnlineResetTWS
        '
        resources.ApplyResources(Me.mnuOnlineResetTWS, "mnuOnlineResetTWS")
        '
        'mnuOnlinePLC
        '
        Me.mnuOnlinePLC.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuOnlineStatoPLC, Me.mnuOnlineStatoStart, Me.mnuOnlineStatoStop, Me.mnuOnlineStatoRestart})
        resources.ApplyResources(Me.mnuOnlinePLC, "mnuOnlinePLC")
        '
        'mnuOnlineStatoPLC
        '
        resources.ApplyResources(Me.mnuOnlineStatoPLC, "mnuOnlineStatoPLC")
        '
        'mnuOnlineStatoStart
        '
        Me.mnuOnlineStatoStart.BeginGroup = True
        resources.ApplyResources(Me.mnuOnlineStatoStart, "mnuOnlineStatoStart")
        '
        'mnuOnlineStatoStop
        '
        resources.ApplyResources(Me.mnuOnlineStatoStop, "mnuOnlineStatoStop")
        '
        'mnuOnlineStatoRestart
        '
        resources.ApplyResources(Me.mnuOnlineStatoRestart, "mnuOnlineStatoRestart")
        '
        'mnuStrumenti
        '
        Me.mnuStrumenti.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuStrumentiOpzioniLog, Me.mnuStrumentiParCOM, Me.mnuStrumentiParModem, Me.mnuStrumentiTerminalDebug, Me.mnuStrumentiFinestraDiLog, Me.mnuStrumentiSelPS, Me.mnuStrumentiSelEth, Me.mnuStrumentiRete})
        resources.ApplyResources(Me.mnuStrumenti, "mnuStrumenti")
        '
        'mnuStrumentiOpzioniLog
        '
        resources.ApplyResources(Me.mnuStrumentiOpzioniLog, "mnuStrumentiOpzioniLog")
        '
        'mnuStrumentiParCOM
        '
        resources.ApplyResources(Me.mnuStrumentiParCOM, "mnuStrumentiParCOM")
        '
        'mnuStrumentiParModem
        '
        resources.ApplyResources(Me.mnuStrumentiParModem, "mnuStrumentiParModem")
        '
        'mnuStrumentiTerminalDebug
        '
        resources.ApplyResources(Me.mnuStrumentiTerminalDebug, "mnuStrumentiTerminalDebug")
        '
        'mnuStrumentiFinestraDiLog
        '
        resources.ApplyResources(Me.mnuStrumentiFinestraDiLog, "mnuStrumentiFinestraDiLog")
        '
        'mnuStrumentiSelPS
        '
        Me.mnuStrumentiSelPS.BeginGroup = True
        resources.ApplyResources(Me.mnuStrumentiSelPS, "mnuStrumentiSelPS")
        '
        'mnuStrumentiSelEth
        '
        Me.mnuStrumentiSelEth.Checked = True
        resources.ApplyResources(Me.mnuStrumentiSelEth, "mnuStrumentiSelEth")
        '
        'mnuStrumentiRete
        '
        Me.mnuStrumentiRete.BeginGroup = True
        resources.ApplyResources(Me.mnuStrumentiRete, "mnuStrumentiRete")
        '
        'mnuAiuto
        '
        Me.mnuAiuto.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuAiutoGuida, Me.mnuAiutoLicenza, Me.mnuAiutoUpdate, Me.mnuAiutoAbout})
        resources.ApplyResources(Me.mnuAiuto, "mnuAiuto")
        '
        'mnuAiutoGuida
        '
        Me.mnuAiutoGuida.ImageIndex = 7
        resources.ApplyResources(Me.mnuAiutoGuida, "mnuAiutoGuida")
        '
        'mnuAiutoLicenza
        '
        Me.mnuAiutoLicenza.BeginGroup = True
        resources.ApplyResources(Me.mnuAiutoLicenza, "mnuAiutoLicenza")
        '
        'mnuAiutoUpdate
        '
        resources.ApplyResources(Me.mnuAiutoUpdate, "mnuAiutoUpdate")
        '
        'mnuAiutoAbout
        '
        Me.mnuAiutoAbout.ImageIndex = 35
        resources.ApplyResources(Me.mnuAiutoAbout, "mnuAiutoAbout")
        '
        'cmElimina
        '
        Me.cmElimina.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuSpostaAvanti, Me.mnuSpostaIndietro, Me.mnuCopiaConfigurazione, Me.mnuIncollaConfigurazione})
        resources.ApplyResources(Me.cmElimina, "cmElimina")
        '
        'mnuSpostaAvanti
        '
        Me.mnuSpostaAvanti.ImageIndex = 15
        resources.ApplyResources(Me.mnuSpostaAvanti, "mnuSpostaAvanti")
        '
        'mnuSpostaIndietro
        '
        Me.mnuSpostaIndietro.ImageIndex = 14
        resources.ApplyResources(Me.mnuSpostaIndietro, "mnuSpostaIndietro")
        '
        'mnuCopiaConfigurazione
        '
        Me.mnuCopiaConfigurazione.BeginGroup = True
        Me.mnuCopiaConfigurazione.ImageIndex = 38
        resources.ApplyResources(Me.mnuCopiaConfigurazione, "mnuCopiaConfigurazione")
        '
        'mnuIncollaConfigurazione
        '
        Me.mnuIncollaConfigurazione.ImageIndex = 6
        resources.ApplyResources(Me.mnuIncollaConfigurazione, "mnuIncollaConfigurazione")
        '
        'tbMain
        '
        Me.tbMain.AddRemoveButtonsVisible = False
        Me.tbMain.DockLine = 1
        Me.tbMain.DrawActionsButton = False
        Me.tbMain.Guid = New System.Guid("4ba83f0b-b510-4b66-8cf2-17abff576d4c")
        Me.MyImageList1.SetImageList(Me.tbMain, CBool(resources.GetObject("tbMain.ImageList")))
        Me.tbMain.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.pbNuovo, Me.pbApri, Me.pbSalva, Me.pbSalvaIsagraf, Me.pbCreaMovicon, Me.pbCompila, Me.pbApriProgettoIsagraf, Me.pbDebugProgettoIsagraf, Me.pbChiudi, Me.pbTree, Me.pbWatch, Me.pbProgetto, Me.pbDownload, Me.pbToCodesys, Me.pbFromCodesys, Me.pbCodesysProject, Me.pbDownloadIsa, Me.pbEsci, Me.pbGuida})
        resources.ApplyResources(Me.tbMain, "tbMain")
        Me.tbMain.Name = "tbMain"
        '
        'pbNuovo
        '
        Me.pbNuovo.BeginGroup = True
        Me.pbNuovo.BuddyMenu = Me.mnuFileNuovo
        Me.pbNuovo.ImageIndex = 0
        resources.ApplyResources(Me.pbNuovo, "pbNuovo")
        '
        'pbApri
        '
        Me.pbApri.BuddyMenu = Me.mnuFileApri
        Me.pbApri.ImageIndex = 1
        resources.ApplyResources(Me.pbApri, "pbApri")
        '
        'pbSalva
        '
        Me.pbSalva.BuddyMenu = Me.mnuFileSalva
        Me.pbSalva.ImageIndex = 2
        resources.ApplyResources(Me.pbSalva, "pbSalva")
        '
        'pbSalvaIsagraf
        '
        Me.pbSalvaIsagraf.BuddyMenu = Me.mnuFileSalvaIsagraf
        Me.pbSalvaIsagraf.ImageIndex = 30
        resources.ApplyResources(Me.pbSalvaIsagraf, "pbSalvaIsagraf")
        '
        'pbCreaMovicon
        '
        Me.pbCreaMovicon.BuddyMenu = Me.mnuFileMovicon
        Me.pbCreaMovicon.ImageIndex = 29
        resources.ApplyResources(Me.pbCreaMovicon, "pbCreaMovicon")
        '
        'pbCompila
        '
        Me.pbCompila.BuddyMenu = Me.mnuFileCompilaIsagraf
        Me.pbCompila.ImageIndex = 36
        resources.ApplyResources(Me.pbCompila, "pbCompila")
        '
        'pbApriProgettoIsagraf
        '
        Me.pbApriProgettoIsagraf.BuddyMenu = Me.mnuOnlineOpenIsagraf
        Me.pbApriProgettoIsagraf.ImageIndex = 46
        resources.ApplyResources(Me.pbApriProgettoIsagraf, "pbApriProgettoIsagraf")
        '
        'pbDebugProgettoIsagraf
        '
        Me.pbDebugProgettoIsagraf.BuddyMenu = Me.mnuOnlineDebugIsagraf
        Me.pbDebugProgettoIsagraf.ImageIndex = 47
        resources.ApplyResources(Me.pbDebugProgettoIsagraf, "pbDebugProgettoIsagraf")
        '
        'pbChiudi
        '
        Me.pbChiudi.BuddyMenu = Me.mnuFileChiudi
        Me.pbChiudi.ImageIndex = 18
        resources.ApplyResources(Me.pbChiudi, "pbChiudi")
        '
        'pbTree
        '
        Me.pbTree.AutoToggle = TD.SandBar.AutoToggleType.Check
        Me.pbTree.BeginGroup = True
        Me.pbTree.ImageIndex = 26
        resources.ApplyResources(Me.pbTree, "pbTree")
        '
        'pbWatch
        '
        Me.pbWatch.AutoToggle = TD.SandBar.AutoToggleType.Check
        Me.pbWatch.ImageIndex = 25
        resources.ApplyResources(Me.pbWatch, "pbWatch")
        '
        'pbProgetto
        '
        Me.pbProgetto.AutoToggle = TD.SandBar.AutoToggleType.Check
        Me.pbProgetto.ImageIndex = 24
        resources.ApplyResources(Me.pbProgetto, "pbProgetto")
        '
        'pbDownload
        '
        Me.pbDownload.BeginGroup = True
        Me.pbDownload.BuddyMenu = Me.mnuOnlineScaricaAll
        Me.pbDownload.ImageIndex = 37
        resources.ApplyResources(Me.pbDownload, "pbDownload")
        '
        'pbToCodesys
        '
        Me.pbToCodesys.BeginGroup = True
        Me.pbToCodesys.Image = CType(resources.GetObject("pbToCodesys.Image"), System.Drawing.Image)
        '
        'pbFromCodesys
        '
        Me.pbFromCodesys.BeginGroup = True
        Me.pbFromCodesys.Image = CType(resources.GetObject("pbFromCodesys.Image"), System.Drawing.Image)
        Me.pbFromCodesys.Stretch = True
        '
        'pbCodesysProject
        '
        Me.pbCodesysProject.ImageIndex = 55
        resources.ApplyResources(Me.pbCodesysProject, "pbCodesysProject")
        '
        'pbDownloadIsa
        '
        Me.pbDownloadIsa.ImageIndex = 31
        resources.ApplyResources(Me.pbDownloadIsa, "pbDownloadIsa")
        '
        'pbEsci
        '
        Me.pbEsci.BeginGroup = True
        Me.pbEsci.BuddyMenu = Me.mnuFileEsci
        Me.pbEsci.ImageIndex = 8
        resources.ApplyResources(Me.pbEsci, "pbEsci")
        '
        'pbGuida
        '
        Me.pbGuida.BuddyMenu = Me.mnuAiutoGuida
        Me.pbGuida.ImageIndex = 7
        resources.ApplyResources(Me.pbGuida, "pbGuida")
        '
        'tbApplicationsToolbar
        '
        Me.tbApplicationsToolbar.AddRemoveButtonsVisible = False
        Me.tbApplicationsToolbar.DockLine = 2
        Me.tbApplicationsToolbar.DrawActionsButton = False
        Me.tbApplicationsToolbar.Guid = New System.Guid("7b7f1aa9-2422-42b6-ac98-0188808a91a9")
        Me.MyImageList1.SetImageList(Me.tbApplicationsToolbar, CBool(resources.GetObject("tbApplicationsToolbar.ImageList")))
        Me.tbApplicationsToolbar.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.pbDataRecorder, Me.pbWebEditor, Me.pbTrendViewer, Me.pbOPCServer, Me.pbOPCServerIO, Me.pbMovicon, Me.pbIsaGraf, Me.pbCodesys})
        resources.ApplyResources(Me.tbApplicationsToolbar, "tbApplicationsToolbar")
        Me.tbApplicationsToolbar.Name = "tbApplicationsToolbar"
        Me.tbApplicationsToolbar.TextAlign = TD.SandBar.ToolBarTextAlign.Right
        '
        'pbDataRecorder
        '
        Me.pbDataRecorder.ImageIndex = 33
        resources.ApplyResources(Me.pbDataRecorder, "pbDataRecorder")
        '
        'pbWebEditor
        '
        Me.pbWebEditor.BuddyMenu = Me.mnuProgettoWebEditor
        Me.pbWebEditor.ImageIndex = 34
        resources.ApplyResources(Me.pbWebEditor, "pbWebEditor")
        '
        'pbTrendViewer
        '
        Me.pbTrendViewer.ImageIndex = 54
        resources.ApplyResources(Me.pbTrendViewer, "pbTrendViewer")
        '
        'pbOPCServer
        '
        Me.pbOPCServer.ImageIndex = 32
        resources.ApplyResources(Me.pbOPCServer, "pbOPCServer")
        '
        'pbOPCServerIO
        '
        Me.pbOPCServerIO.ImageIndex = 52
        resources.ApplyResources(Me.pbOPCServerIO, "pbOPCServerIO")
        '
        'pbMovicon
        '
        Me.pbMovicon.BeginGroup = True
        Me.pbMovicon.ImageIndex = 29
        resources.ApplyResources(Me.pbMovicon, "pbMovicon")
        '
        'pbIsaGraf
        '
        Me.pbIsaGraf.ImageIndex = 28
        resources.ApplyResources(Me.pbIsaGraf, "pbIsaGraf")
        '
        'pbCodesys
        '
        Me.pbCodesys.ImageIndex = 55
        resources.ApplyResources(Me.pbCodesys, "pbCodesys")
        '
        'sb
        '
        resources.ApplyResources(Me.sb, "sb")
        Me.sb.Guid = New System.Guid("2dfdbd06-83ba-466e-b86b-63d6d7dd8c6c")
        Me.sb.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.sbi0, Me.sbiData, Me.sbiOra})
        Me.sb.Name = "sb"
        Me.sb.OwnerForm = Me
        '
        'sbi0
        '
        Me.sbi0.Stretch = True
        resources.ApplyResources(Me.sbi0, "sbi0")
        '
        'sbiData
        '
        Me.sbiData.MinimumSize = 50
        resources.ApplyResources(Me.sbiData, "sbiData")
        '
        'sbiOra
        '
        Me.sbiOra.MinimumSize = 50
        resources.ApplyResources(Me.sbiOra, "sbiOra")
        '
        'tvDR
        '
        Me.tvDR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvDR.HideSelection = False
        resources.ApplyResources(Me.tvDR, "tvDR")
        Me.tvDR.ImageList = Me.IconeTV32
        Me.tvDR.ItemHeight = 20
        Me.tvDR.Name = "tvDR"
        Me.tvDR.ShowLines = False
        '
        'IconeTV32
        '
        Me.IconeTV32.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        resources.ApplyResources(Me.IconeTV32, "IconeTV32")
        Me.IconeTV32.TransparentColor = System.Drawing.Color.Transparent
        '
        'tvVariabili
        '
        Me.tvVariabili.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvVariabili.HideSelection = False
        resources.ApplyResources(Me.tvVariabili, "tvVariabili")
        Me.tvVariabili.ImageList = Me.IconeTV32
        Me.tvVariabili.ItemHeight = 48
        Me.tvVariabili.Name = "tvVariabili"
        Me.tvVariabili.ShowLines = False
        '
        'tvTelecontrollo
        '
        Me.tvTelecontrollo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvTelecontrollo.HideSelection = False
        resources.ApplyResources(Me.tvTelecontrollo, "tvTelecontrollo")
        Me.tvTelecontrollo.ImageList = Me.IconeTV32
        Me.tvTelecontrollo.ItemHeight = 16
        Me.tvTelecontrollo.Name = "tvTelecontrollo"
        Me.tvTelecontrollo.ShowLines = False
        '
        'tvFunzioni
        '
        Me.tvFunzioni.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvFunzioni.HideSelection = False
        resources.ApplyResources(Me.tvFunzioni, "tvFunzioni")
        Me.tvFunzioni.ImageList = Me.IconeTV32
        Me.tvFunzioni.ItemHeight = 16
        Me.tvFunzioni.Name = "tvFunzioni"
        Me.tvFunzioni.ShowLines = False
        '
        'tvFile
        '
        Me.tvFile.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvFile.HideSelection = False
        resources.ApplyResources(Me.tvFile, "tvFile")
        Me.tvFile.ImageList = Me.IconeTV
        Me.tvFile.ItemHeight = 16
        Me.tvFile.Name = "tvFile"
        Me.tvFile.ShowLines = False
        '
        'fsw
        '
        Me.fsw.EnableRaisingEvents = True
        Me.fsw.SynchronizingObject = Me
        '
        '$this
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tvVariabili)
        Me.Controls.Add(Me.tvFile)
        Me.Controls.Add(Me.tvFunzioni)
        Me.Controls.Add(Me.tvTelecontrollo)
        Me.Controls.Add(Me.tvDR)
        Me.Controls.Add(Me.SplitterO1)
        Me.Controls.Add(Me.pnlBasso)
        Me.Controls.Add(Me.SplitterV1)
        Me.Controls.Add(Me.pnlSinistra)
        Me.Controls.Add(Me.SplitterO0)
        Me.Controls.Add(Me.pnlAlto)
        Me.Controls.Add(Me.leftSandBarDock)
        Me.Controls.Add(Me.rightSandBarDock)
        Me.Controls.Add(Me.bottomSandBarDock)
        Me.Controls.Add(Me.topSandBarDock)
        Me.Controls.Add(Me.sb)
        Me.IsMdiContainer = True
        Me.Name = "frmMain"
        Me.Tag = "Guida/index.htm"
        Me.pnlSinistra.ResumeLayout(False)
        Me.nb.ResumeLayout(False)
        Me.npHW.ResumeLayout(False)
        Me.pnlBasso.ResumeLayout(False)
        Me.tcLogDebug.ResumeLayout(False)
        Me.tpErrori.ResumeLayout(False)
        Me.tpDebug.ResumeLayout(False)
        Me.tpDebug.PerformLayout()
        Me.pnlConnetti.ResumeLayout(False)
        Me.topSandBarDock.ResumeLayout(False)
        CType(Me.fsw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
