Namespace Finestre
Partial Class frmMain
    Inherits System.Windows.Forms.Form


    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.pnlAlto = New System.Windows.Forms.Panel()
        Me.cmAggiungi = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tvTelecontrollo = New System.Windows.Forms.TreeView()
        Me.tvVariabili = New System.Windows.Forms.TreeView()
        Me.tvFile = New System.Windows.Forms.TreeView()
        Me.IconeTV32 = New System.Windows.Forms.ImageList(Me.components)
        Me.IconeTV = New System.Windows.Forms.ImageList(Me.components)
        Me.SplitterO0 = New System.Windows.Forms.Splitter()
        Me.pnlSinistra = New System.Windows.Forms.Panel()
        Me.nb = New TD.Eyefinder.NavigationBar()
        Me.npHW = New TD.Eyefinder.NavigationPane()
        Me.tvHW = New System.Windows.Forms.TreeView()
        Me.SplitterV1 = New System.Windows.Forms.Splitter()
        Me.pnlBasso = New System.Windows.Forms.Panel()
        Me.tcLogDebug = New System.Windows.Forms.TabControl()
        Me.tpErrori = New System.Windows.Forms.TabPage()
        Me.ctlLog = New Landador.McLog.LoggerControl()
        Me.tpDebug = New System.Windows.Forms.TabPage()
        Me.txtRicezione = New System.Windows.Forms.TextBox()
        Me.pnlConnetti = New System.Windows.Forms.Panel()
        Me.lblStato = New System.Windows.Forms.Label()
        Me.lblComPort = New System.Windows.Forms.Label()
        Me.cmbSeriali = New System.Windows.Forms.ComboBox()
        Me.btnConnetti = New System.Windows.Forms.Button()
        Me.SplitterO1 = New System.Windows.Forms.Splitter()
        Me.Timer1Secondo = New System.Windows.Forms.Timer(Me.components)
        Me.fsw = New System.IO.FileSystemWatcher()
        Me.mnu = New System.Windows.Forms.MenuStrip()
        Me.miFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.miFileNuovo = New System.Windows.Forms.ToolStripMenuItem()
        Me.miFileApri = New System.Windows.Forms.ToolStripMenuItem()
        Me.miFileApriZTWS = New System.Windows.Forms.ToolStripMenuItem()
        Me.miFileChiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.miFileSalva = New System.Windows.Forms.ToolStripMenuItem()
        Me.miFileSalvaConNome = New System.Windows.Forms.ToolStripMenuItem()
        Me.miFileCreaZip = New System.Windows.Forms.ToolStripMenuItem()
        Me.miFileSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.miFileProgettiRecenti = New System.Windows.Forms.ToolStripMenuItem()
        Me.miFileSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.miFileEsci = New System.Windows.Forms.ToolStripMenuItem()
        Me.miProgetto = New System.Windows.Forms.ToolStripMenuItem()
        Me.miProgettoProprieta = New System.Windows.Forms.ToolStripMenuItem()
        Me.miProgettoOpzioni = New System.Windows.Forms.ToolStripMenuItem()
        Me.miProgettoParametriDiConnessione = New System.Windows.Forms.ToolStripMenuItem()
        Me.miProgettoWebFactory = New System.Windows.Forms.ToolStripMenuItem()
        Me.miProgettoTelecontrollo = New System.Windows.Forms.ToolStripMenuItem()
        Me.miProgettoSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.miAggiungiModulo = New System.Windows.Forms.ToolStripMenuItem()
        Me.miAggiungiModuloD = New System.Windows.Forms.ToolStripMenuItem()
        Me.miAggiungiModuloA = New System.Windows.Forms.ToolStripMenuItem()
        Me.miAggiungiModuloI = New System.Windows.Forms.ToolStripMenuItem()
        Me.miAggiungiModuloOld = New System.Windows.Forms.ToolStripMenuItem()
        Me.miEliminaModulo = New System.Windows.Forms.ToolStripMenuItem()
        Me.miProgettoSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.miProgettoTrovaModuli = New System.Windows.Forms.ToolStripMenuItem()
        Me.miProgettoWizard = New System.Windows.Forms.ToolStripMenuItem()
        Me.miProgettoSep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.miProgettoOccupazione = New System.Windows.Forms.ToolStripMenuItem()
        Me.miOnline = New System.Windows.Forms.ToolStripMenuItem()
        Me.miOnlineCompilaProgetto = New System.Windows.Forms.ToolStripMenuItem()
        Me.miOnlineConfigToTWS = New System.Windows.Forms.ToolStripMenuItem()
        Me.miOnlineScaricaModuli = New System.Windows.Forms.ToolStripMenuItem()
        Me.miOnlineUploadZipToTarget = New System.Windows.Forms.ToolStripMenuItem()
        Me.miOnlineSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.miOnlineIndirizzo = New System.Windows.Forms.ToolStripMenuItem()
        Me.miOnlineDataOra = New System.Windows.Forms.ToolStripMenuItem()
        Me.miOnlineDownloadAvanzato = New System.Windows.Forms.ToolStripMenuItem()
        Me.miOnlineSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.miOnlineTwsPlcStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.miStrumenti = New System.Windows.Forms.ToolStripMenuItem()
        Me.miStrumentiOpzioniLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.miStrumentiParCOM = New System.Windows.Forms.ToolStripMenuItem()
        Me.miStrumentiTerminalDebug = New System.Windows.Forms.ToolStripMenuItem()
        Me.miStrumentiFinestraDiLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.miStrumentiSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.miStrumentiSelPS = New System.Windows.Forms.ToolStripMenuItem()
        Me.miStrumentiSelEth = New System.Windows.Forms.ToolStripMenuItem()
        Me.miStrumentiSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.miStrumentiRete = New System.Windows.Forms.ToolStripMenuItem()
        Me.miStrumentiCopia = New System.Windows.Forms.ToolStripMenuItem()
        Me.miStrumentiIncolla = New System.Windows.Forms.ToolStripMenuItem()
        Me.miAiuto = New System.Windows.Forms.ToolStripMenuItem()
        Me.miAiutoGuida = New System.Windows.Forms.ToolStripMenuItem()
        Me.miAiutoSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.miAiutoLicenza = New System.Windows.Forms.ToolStripMenuItem()
        Me.miAiutoUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.miAiutoAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmElimina = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miSpostaAvanti = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSpostaIndietro = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmEliminaSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.miCopiaConfigurazione = New System.Windows.Forms.ToolStripMenuItem()
        Me.miIncollaConfigurazione = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmEliminaSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.miCopia = New System.Windows.Forms.ToolStripMenuItem()
        Me.miIncolla = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmEliminaSep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.miEsportaComeModulo = New System.Windows.Forms.ToolStripMenuItem()
        Me.miTrasformaInGenerico = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsMain = New System.Windows.Forms.ToolStrip()
        Me.tbNuovo = New System.Windows.Forms.ToolStripButton()
        Me.tbApri = New System.Windows.Forms.ToolStripButton()
        Me.tbSalva = New System.Windows.Forms.ToolStripButton()
        Me.tbSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbChiudi = New System.Windows.Forms.ToolStripButton()
        Me.tbSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbTree = New System.Windows.Forms.ToolStripButton()
        Me.tbWatch = New System.Windows.Forms.ToolStripButton()
        Me.tbProgetto = New System.Windows.Forms.ToolStripButton()
        Me.tbSep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbCompilaProgetto = New System.Windows.Forms.ToolStripButton()
        Me.tbConfigToTWS = New System.Windows.Forms.ToolStripButton()
        Me.tbSep4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbCodesysProject = New System.Windows.Forms.ToolStripButton()
        Me.tbStratonProject = New System.Windows.Forms.ToolStripButton()
        Me.tbSep5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbWebFacory = New System.Windows.Forms.ToolStripButton()
        Me.tbOPCServerIO = New System.Windows.Forms.ToolStripButton()
        Me.tbCodesys = New System.Windows.Forms.ToolStripButton()
        Me.tbStraton = New System.Windows.Forms.ToolStripButton()
        Me.tbSep6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbEsci = New System.Windows.Forms.ToolStripButton()
        Me.tbGuida = New System.Windows.Forms.ToolStripButton()
        Me.ss = New System.Windows.Forms.StatusStrip()
        Me.sl = New System.Windows.Forms.ToolStripStatusLabel()
        Me.slData = New System.Windows.Forms.ToolStripStatusLabel()
        Me.slOra = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pnlCentrale = New System.Windows.Forms.Panel()
        Me.ZnetImageList = New Dratefen.Controlli.ZnetImageList()
        Me.pnlAlto.SuspendLayout()
        Me.pnlSinistra.SuspendLayout()
        Me.nb.SuspendLayout()
        Me.npHW.SuspendLayout()
        Me.pnlBasso.SuspendLayout()
        Me.tcLogDebug.SuspendLayout()
        Me.tpErrori.SuspendLayout()
        Me.tpDebug.SuspendLayout()
        Me.pnlConnetti.SuspendLayout()
        CType(Me.fsw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnu.SuspendLayout()
        Me.cmElimina.SuspendLayout()
        Me.tsMain.SuspendLayout()
        Me.ss.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlAlto
        '
        resources.ApplyResources(Me.pnlAlto, "pnlAlto")
        Me.pnlAlto.BackColor = System.Drawing.SystemColors.Control
        Me.pnlAlto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlAlto.ContextMenuStrip = Me.cmAggiungi
        Me.pnlAlto.Controls.Add(Me.tvTelecontrollo)
        Me.pnlAlto.Controls.Add(Me.tvVariabili)
        Me.pnlAlto.Controls.Add(Me.tvFile)
        Me.pnlAlto.Name = "pnlAlto"
        '
        'cmAggiungi
        '
        Me.ZnetImageList.SetImageList(Me.cmAggiungi, CType(resources.GetObject("cmAggiungi.ImageList"), Boolean))
        Me.cmAggiungi.Name = "cmAggiungi"
        resources.ApplyResources(Me.cmAggiungi, "cmAggiungi")
        '
        'tvTelecontrollo
        '
        Me.tvTelecontrollo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvTelecontrollo.HideSelection = False
        resources.ApplyResources(Me.tvTelecontrollo, "tvTelecontrollo")
        Me.tvTelecontrollo.ItemHeight = 16
        Me.tvTelecontrollo.Name = "tvTelecontrollo"
        Me.tvTelecontrollo.ShowLines = False
        '
        'tvVariabili
        '
        Me.tvVariabili.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvVariabili.HideSelection = False
        resources.ApplyResources(Me.tvVariabili, "tvVariabili")
        Me.tvVariabili.ItemHeight = 48
        Me.tvVariabili.Name = "tvVariabili"
        Me.tvVariabili.ShowLines = False
        '
        'tvFile
        '
        Me.tvFile.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvFile.HideSelection = False
        resources.ApplyResources(Me.tvFile, "tvFile")
        Me.tvFile.ItemHeight = 16
        Me.tvFile.Name = "tvFile"
        Me.tvFile.ShowLines = False
        '
        'IconeTV32
        '
        Me.IconeTV32.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        resources.ApplyResources(Me.IconeTV32, "IconeTV32")
        Me.IconeTV32.TransparentColor = System.Drawing.Color.Transparent
        '
        'IconeTV
        '
        Me.IconeTV.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        resources.ApplyResources(Me.IconeTV, "IconeTV")
        Me.IconeTV.TransparentColor = System.Drawing.Color.Transparent
        '
        'SplitterO0
        '
        Me.SplitterO0.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.SplitterO0, "SplitterO0")
        Me.SplitterO0.Name = "SplitterO0"
        Me.SplitterO0.TabStop = False
        '
        'pnlSinistra
        '
        Me.pnlSinistra.BackColor = System.Drawing.SystemColors.Control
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
        Me.tvHW.ItemHeight = 20
        Me.tvHW.Name = "tvHW"
        Me.tvHW.Nodes.AddRange(New System.Windows.Forms.TreeNode() {CType(resources.GetObject("tvHW.Nodes"), System.Windows.Forms.TreeNode)})
        Me.tvHW.ShowLines = False
        '
        'SplitterV1
        '
        Me.SplitterV1.BackColor = System.Drawing.SystemColors.Control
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
        Me.tcLogDebug.Controls.Add(Me.tpErrori)
        Me.tcLogDebug.Controls.Add(Me.tpDebug)
        resources.ApplyResources(Me.tcLogDebug, "tcLogDebug")
        Me.tcLogDebug.Name = "tcLogDebug"
        Me.tcLogDebug.SelectedIndex = 0
        '
        'tpErrori
        '
        Me.tpErrori.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.tpErrori.Controls.Add(Me.ctlLog)
        resources.ApplyResources(Me.tpErrori, "tpErrori")
        Me.tpErrori.Name = "tpErrori"
        '
        'ctlLog
        '
        resources.ApplyResources(Me.ctlLog, "ctlLog")
        Me.ctlLog.Name = "ctlLog"
        Me.ctlLog.ShowAutoscroll = True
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
        Me.pnlConnetti.Controls.Add(Me.lblComPort)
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
        'lblComPort
        '
        resources.ApplyResources(Me.lblComPort, "lblComPort")
        Me.lblComPort.Name = "lblComPort"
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
        Me.SplitterO1.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.SplitterO1, "SplitterO1")
        Me.SplitterO1.Name = "SplitterO1"
        Me.SplitterO1.TabStop = False
        '
        'Timer1Secondo
        '
        Me.Timer1Secondo.Interval = 1000
        '
        'fsw
        '
        Me.fsw.EnableRaisingEvents = True
        Me.fsw.SynchronizingObject = Me
        '
        'mnu
        '
        Me.ZnetImageList.SetImageList(Me.mnu, CType(resources.GetObject("mnu.ImageList"), Boolean))
        Me.mnu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miFile, Me.miProgetto, Me.miOnline, Me.miStrumenti, Me.miAiuto})
        resources.ApplyResources(Me.mnu, "mnu")
        Me.mnu.Name = "mnu"
        '
        'miFile
        '
        Me.miFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miFileNuovo, Me.miFileApri, Me.miFileApriZTWS, Me.miFileChiudi, Me.miFileSalva, Me.miFileSalvaConNome, Me.miFileCreaZip, Me.miFileSep1, Me.miFileProgettiRecenti, Me.miFileSep2, Me.miFileEsci})
        Me.miFile.Name = "miFile"
        resources.ApplyResources(Me.miFile, "miFile")
        '
        'miFileNuovo
        '
        resources.ApplyResources(Me.miFileNuovo, "miFileNuovo")
        Me.ZnetImageList.SetImageKeyTSI(Me.miFileNuovo, resources.GetString("miFileNuovo.ImageKeyTSI"))
        Me.miFileNuovo.Name = "miFileNuovo"
        '
        'miFileApri
        '
        resources.ApplyResources(Me.miFileApri, "miFileApri")
        Me.ZnetImageList.SetImageKeyTSI(Me.miFileApri, resources.GetString("miFileApri.ImageKeyTSI"))
        Me.miFileApri.Name = "miFileApri"
        '
        'miFileApriZTWS
        '
        Me.miFileApriZTWS.Name = "miFileApriZTWS"
        resources.ApplyResources(Me.miFileApriZTWS, "miFileApriZTWS")
        '
        'miFileChiudi
        '
        resources.ApplyResources(Me.miFileChiudi, "miFileChiudi")
        Me.ZnetImageList.SetImageKeyTSI(Me.miFileChiudi, resources.GetString("miFileChiudi.ImageKeyTSI"))
        Me.miFileChiudi.Name = "miFileChiudi"
        '
        'miFileSalva
        '
        resources.ApplyResources(Me.miFileSalva, "miFileSalva")
        Me.ZnetImageList.SetImageKeyTSI(Me.miFileSalva, resources.GetString("miFileSalva.ImageKeyTSI"))
        Me.miFileSalva.Name = "miFileSalva"
        '
        'miFileSalvaConNome
        '
        resources.ApplyResources(Me.miFileSalvaConNome, "miFileSalvaConNome")
        Me.ZnetImageList.SetImageKeyTSI(Me.miFileSalvaConNome, resources.GetString("miFileSalvaConNome.ImageKeyTSI"))
        Me.miFileSalvaConNome.Name = "miFileSalvaConNome"
        '
        'miFileCreaZip
        '
        resources.ApplyResources(Me.miFileCreaZip, "miFileCreaZip")
        Me.ZnetImageList.SetImageKeyTSI(Me.miFileCreaZip, resources.GetString("miFileCreaZip.ImageKeyTSI"))
        Me.miFileCreaZip.Name = "miFileCreaZip"
        '
        'miFileSep1
        '
        Me.miFileSep1.Name = "miFileSep1"
        resources.ApplyResources(Me.miFileSep1, "miFileSep1")
        '
        'miFileProgettiRecenti
        '
        Me.miFileProgettiRecenti.Name = "miFileProgettiRecenti"
        resources.ApplyResources(Me.miFileProgettiRecenti, "miFileProgettiRecenti")
        '
        'miFileSep2
        '
        Me.miFileSep2.Name = "miFileSep2"
        resources.ApplyResources(Me.miFileSep2, "miFileSep2")
        '
        'miFileEsci
        '
        resources.ApplyResources(Me.miFileEsci, "miFileEsci")
        Me.ZnetImageList.SetImageKeyTSI(Me.miFileEsci, resources.GetString("miFileEsci.ImageKeyTSI"))
        Me.miFileEsci.Name = "miFileEsci"
        '
        'miProgetto
        '
        Me.miProgetto.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miProgettoProprieta, Me.miProgettoOpzioni, Me.miProgettoParametriDiConnessione, Me.miProgettoWebFactory, Me.miProgettoTelecontrollo, Me.miProgettoSep1, Me.miAggiungiModulo, Me.miEliminaModulo, Me.miProgettoSep2, Me.miProgettoTrovaModuli, Me.miProgettoWizard, Me.miProgettoSep3, Me.miProgettoOccupazione})
        Me.miProgetto.Name = "miProgetto"
        resources.ApplyResources(Me.miProgetto, "miProgetto")
        '
        'miProgettoProprieta
        '
        resources.ApplyResources(Me.miProgettoProprieta, "miProgettoProprieta")
        Me.ZnetImageList.SetImageKeyTSI(Me.miProgettoProprieta, resources.GetString("miProgettoProprieta.ImageKeyTSI"))
        Me.miProgettoProprieta.Name = "miProgettoProprieta"
        '
        'miProgettoOpzioni
        '
        resources.ApplyResources(Me.miProgettoOpzioni, "miProgettoOpzioni")
        Me.ZnetImageList.SetImageKeyTSI(Me.miProgettoOpzioni, resources.GetString("miProgettoOpzioni.ImageKeyTSI"))
        Me.miProgettoOpzioni.Name = "miProgettoOpzioni"
        '
        'miProgettoParametriDiConnessione
        '
        Me.miProgettoParametriDiConnessione.Name = "miProgettoParametriDiConnessione"
        resources.ApplyResources(Me.miProgettoParametriDiConnessione, "miProgettoParametriDiConnessione")
        '
        'miProgettoWebFactory
        '
        resources.ApplyResources(Me.miProgettoWebFactory, "miProgettoWebFactory")
        Me.ZnetImageList.SetImageKeyTSI(Me.miProgettoWebFactory, resources.GetString("miProgettoWebFactory.ImageKeyTSI"))
        Me.miProgettoWebFactory.Name = "miProgettoWebFactory"
        '
        'miProgettoTelecontrollo
        '
        Me.miProgettoTelecontrollo.Name = "miProgettoTelecontrollo"
        resources.ApplyResources(Me.miProgettoTelecontrollo, "miProgettoTelecontrollo")
        '
        'miProgettoSep1
        '
        Me.miProgettoSep1.Name = "miProgettoSep1"
        resources.ApplyResources(Me.miProgettoSep1, "miProgettoSep1")
        '
        'miAggiungiModulo
        '
        Me.miAggiungiModulo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miAggiungiModuloD, Me.miAggiungiModuloA, Me.miAggiungiModuloI, Me.miAggiungiModuloOld})
        resources.ApplyResources(Me.miAggiungiModulo, "miAggiungiModulo")
        Me.ZnetImageList.SetImageKeyTSI(Me.miAggiungiModulo, resources.GetString("miAggiungiModulo.ImageKeyTSI"))
        Me.miAggiungiModulo.Name = "miAggiungiModulo"
        '
        'miAggiungiModuloD
        '
        Me.miAggiungiModuloD.Name = "miAggiungiModuloD"
        resources.ApplyResources(Me.miAggiungiModuloD, "miAggiungiModuloD")
        '
        'miAggiungiModuloA
        '
        Me.miAggiungiModuloA.Name = "miAggiungiModuloA"
        resources.ApplyResources(Me.miAggiungiModuloA, "miAggiungiModuloA")
        '
        'miAggiungiModuloI
        '
        Me.miAggiungiModuloI.Name = "miAggiungiModuloI"
        resources.ApplyResources(Me.miAggiungiModuloI, "miAggiungiModuloI")
        '
        'miAggiungiModuloOld
        '
        Me.miAggiungiModuloOld.Name = "miAggiungiModuloOld"
        resources.ApplyResources(Me.miAggiungiModuloOld, "miAggiungiModuloOld")
        '
        'miEliminaModulo
        '
        resources.ApplyResources(Me.miEliminaModulo, "miEliminaModulo")
        Me.ZnetImageList.SetImageKeyTSI(Me.miEliminaModulo, resources.GetString("miEliminaModulo.ImageKeyTSI"))
        Me.miEliminaModulo.Name = "miEliminaModulo"
        '
        'miProgettoSep2
        '
        Me.miProgettoSep2.Name = "miProgettoSep2"
        resources.ApplyResources(Me.miProgettoSep2, "miProgettoSep2")
        '
        'miProgettoTrovaModuli
        '
        resources.ApplyResources(Me.miProgettoTrovaModuli, "miProgettoTrovaModuli")
        Me.ZnetImageList.SetImageKeyTSI(Me.miProgettoTrovaModuli, resources.GetString("miProgettoTrovaModuli.ImageKeyTSI"))
        Me.miProgettoTrovaModuli.Name = "miProgettoTrovaModuli"
        '
        'miProgettoWizard
        '
        resources.ApplyResources(Me.miProgettoWizard, "miProgettoWizard")
        Me.ZnetImageList.SetImageKeyTSI(Me.miProgettoWizard, resources.GetString("miProgettoWizard.ImageKeyTSI"))
        Me.miProgettoWizard.Name = "miProgettoWizard"
        '
        'miProgettoSep3
        '
        Me.miProgettoSep3.Name = "miProgettoSep3"
        resources.ApplyResources(Me.miProgettoSep3, "miProgettoSep3")
        '
        'miProgettoOccupazione
        '
        Me.miProgettoOccupazione.Name = "miProgettoOccupazione"
        resources.ApplyResources(Me.miProgettoOccupazione, "miProgettoOccupazione")
        '
        'miOnline
        '
        Me.miOnline.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miOnlineCompilaProgetto, Me.miOnlineConfigToTWS, Me.miOnlineScaricaModuli, Me.miOnlineUploadZipToTarget, Me.miOnlineSep1, Me.miOnlineIndirizzo, Me.miOnlineDataOra, Me.miOnlineDownloadAvanzato, Me.miOnlineSep2, Me.miOnlineTwsPlcStatus})
        Me.miOnline.Name = "miOnline"
        resources.ApplyResources(Me.miOnline, "miOnline")
        '
        'miOnlineCompilaProgetto
        '
        resources.ApplyResources(Me.miOnlineCompilaProgetto, "miOnlineCompilaProgetto")
        Me.ZnetImageList.SetImageKeyTSI(Me.miOnlineCompilaProgetto, resources.GetString("miOnlineCompilaProgetto.ImageKeyTSI"))
        Me.miOnlineCompilaProgetto.Name = "miOnlineCompilaProgetto"
        '
        'miOnlineConfigToTWS
        '
        resources.ApplyResources(Me.miOnlineConfigToTWS, "miOnlineConfigToTWS")
        Me.ZnetImageList.SetImageKeyTSI(Me.miOnlineConfigToTWS, resources.GetString("miOnlineConfigToTWS.ImageKeyTSI"))
        Me.miOnlineConfigToTWS.Name = "miOnlineConfigToTWS"
        '
        'miOnlineScaricaModuli
        '
        Me.miOnlineScaricaModuli.Name = "miOnlineScaricaModuli"
        resources.ApplyResources(Me.miOnlineScaricaModuli, "miOnlineScaricaModuli")
        '
        'miOnlineUploadZipToTarget
        '
        resources.ApplyResources(Me.miOnlineUploadZipToTarget, "miOnlineUploadZipToTarget")
        Me.ZnetImageList.SetImageKeyTSI(Me.miOnlineUploadZipToTarget, resources.GetString("miOnlineUploadZipToTarget.ImageKeyTSI"))
        Me.miOnlineUploadZipToTarget.Name = "miOnlineUploadZipToTarget"
        '
        'miOnlineSep1
        '
        Me.miOnlineSep1.Name = "miOnlineSep1"
        resources.ApplyResources(Me.miOnlineSep1, "miOnlineSep1")
        '
        'miOnlineIndirizzo
        '
        Me.miOnlineIndirizzo.Name = "miOnlineIndirizzo"
        resources.ApplyResources(Me.miOnlineIndirizzo, "miOnlineIndirizzo")
        '
        'miOnlineDataOra
        '
        Me.miOnlineDataOra.Name = "miOnlineDataOra"
        resources.ApplyResources(Me.miOnlineDataOra, "miOnlineDataOra")
        '
        'miOnlineDownloadAvanzato
        '
        Me.miOnlineDownloadAvanzato.Name = "miOnlineDownloadAvanzato"
        resources.ApplyResources(Me.miOnlineDownloadAvanzato, "miOnlineDownloadAvanzato")
        '
        'miOnlineSep2
        '
        Me.miOnlineSep2.Name = "miOnlineSep2"
        resources.ApplyResources(Me.miOnlineSep2, "miOnlineSep2")
        '
        'miOnlineTwsPlcStatus
        '
        Me.miOnlineTwsPlcStatus.Name = "miOnlineTwsPlcStatus"
        resources.ApplyResources(Me.miOnlineTwsPlcStatus, "miOnlineTwsPlcStatus")
        '
        'miStrumenti
        '
        Me.miStrumenti.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miStrumentiOpzioniLog, Me.miStrumentiParCOM, Me.miStrumentiTerminalDebug, Me.miStrumentiFinestraDiLog, Me.miStrumentiSep1, Me.miStrumentiSelPS, Me.miStrumentiSelEth, Me.miStrumentiSep2, Me.miStrumentiRete, Me.miStrumentiCopia, Me.miStrumentiIncolla})
        Me.miStrumenti.Name = "miStrumenti"
        resources.ApplyResources(Me.miStrumenti, "miStrumenti")
        '
        'miStrumentiOpzioniLog
        '
        Me.miStrumentiOpzioniLog.Name = "miStrumentiOpzioniLog"
        resources.ApplyResources(Me.miStrumentiOpzioniLog, "miStrumentiOpzioniLog")
        '
        'miStrumentiParCOM
        '
        Me.miStrumentiParCOM.Name = "miStrumentiParCOM"
        resources.ApplyResources(Me.miStrumentiParCOM, "miStrumentiParCOM")
        '
        'miStrumentiTerminalDebug
        '
        Me.miStrumentiTerminalDebug.Name = "miStrumentiTerminalDebug"
        resources.ApplyResources(Me.miStrumentiTerminalDebug, "miStrumentiTerminalDebug")
        '
        'miStrumentiFinestraDiLog
        '
        Me.miStrumentiFinestraDiLog.Name = "miStrumentiFinestraDiLog"
        resources.ApplyResources(Me.miStrumentiFinestraDiLog, "miStrumentiFinestraDiLog")
        '
        'miStrumentiSep1
        '
        Me.miStrumentiSep1.Name = "miStrumentiSep1"
        resources.ApplyResources(Me.miStrumentiSep1, "miStrumentiSep1")
        '
        'miStrumentiSelPS
        '
        Me.miStrumentiSelPS.Name = "miStrumentiSelPS"
        resources.ApplyResources(Me.miStrumentiSelPS, "miStrumentiSelPS")
        '
        'miStrumentiSelEth
        '
        Me.miStrumentiSelEth.Checked = True
        Me.miStrumentiSelEth.CheckState = System.Windows.Forms.CheckState.Checked
        Me.miStrumentiSelEth.Name = "miStrumentiSelEth"
        resources.ApplyResources(Me.miStrumentiSelEth, "miStrumentiSelEth")
        '
        'miStrumentiSep2
        '
        Me.miStrumentiSep2.Name = "miStrumentiSep2"
        resources.ApplyResources(Me.miStrumentiSep2, "miStrumentiSep2")
        '
        'miStrumentiRete
        '
        Me.miStrumentiRete.Name = "miStrumentiRete"
        resources.ApplyResources(Me.miStrumentiRete, "miStrumentiRete")
        '
        'miStrumentiCopia
        '
        Me.miStrumentiCopia.Name = "miStrumentiCopia"
        resources.ApplyResources(Me.miStrumentiCopia, "miStrumentiCopia")
        '
        'miStrumentiIncolla
        '
        Me.miStrumentiIncolla.Name = "miStrumentiIncolla"
        resources.ApplyResources(Me.miStrumentiIncolla, "miStrumentiIncolla")
        '
        'miAiuto
        '
        Me.miAiuto.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miAiutoGuida, Me.miAiutoSep1, Me.miAiutoLicenza, Me.miAiutoUpdate, Me.miAiutoAbout})
        Me.miAiuto.Name = "miAiuto"
        resources.ApplyResources(Me.miAiuto, "miAiuto")
        '
        'miAiutoGuida
        '
        resources.ApplyResources(Me.miAiutoGuida, "miAiutoGuida")
        Me.ZnetImageList.SetImageKeyTSI(Me.miAiutoGuida, resources.GetString("miAiutoGuida.ImageKeyTSI"))
        Me.miAiutoGuida.Name = "miAiutoGuida"
        '
        'miAiutoSep1
        '
        Me.miAiutoSep1.Name = "miAiutoSep1"
        resources.ApplyResources(Me.miAiutoSep1, "miAiutoSep1")
        '
        'miAiutoLicenza
        '
        Me.miAiutoLicenza.Name = "miAiutoLicenza"
        resources.ApplyResources(Me.miAiutoLicenza, "miAiutoLicenza")
        '
        'miAiutoUpdate
        '
        Me.miAiutoUpdate.Name = "miAiutoUpdate"
        resources.ApplyResources(Me.miAiutoUpdate, "miAiutoUpdate")
        '
        'miAiutoAbout
        '
        resources.ApplyResources(Me.miAiutoAbout, "miAiutoAbout")
        Me.ZnetImageList.SetImageKeyTSI(Me.miAiutoAbout, resources.GetString("miAiutoAbout.ImageKeyTSI"))
        Me.miAiutoAbout.Name = "miAiutoAbout"
        '
        'cmElimina
        '
        Me.ZnetImageList.SetImageList(Me.cmElimina, CType(resources.GetObject("cmElimina.ImageList"), Boolean))
        Me.cmElimina.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miSpostaAvanti, Me.miSpostaIndietro, Me.cmEliminaSep1, Me.miCopiaConfigurazione, Me.miIncollaConfigurazione, Me.cmEliminaSep2, Me.miCopia, Me.miIncolla, Me.cmEliminaSep3, Me.miEsportaComeModulo, Me.miTrasformaInGenerico})
        Me.cmElimina.Name = "cmLog"
        resources.ApplyResources(Me.cmElimina, "cmElimina")
        '
        'miSpostaAvanti
        '
        resources.ApplyResources(Me.miSpostaAvanti, "miSpostaAvanti")
        Me.ZnetImageList.SetImageKeyTSI(Me.miSpostaAvanti, resources.GetString("miSpostaAvanti.ImageKeyTSI"))
        Me.miSpostaAvanti.Name = "miSpostaAvanti"
        '
        'miSpostaIndietro
        '
        resources.ApplyResources(Me.miSpostaIndietro, "miSpostaIndietro")
        Me.ZnetImageList.SetImageKeyTSI(Me.miSpostaIndietro, resources.GetString("miSpostaIndietro.ImageKeyTSI"))
        Me.miSpostaIndietro.Name = "miSpostaIndietro"
        '
        'cmEliminaSep1
        '
        Me.cmEliminaSep1.Name = "cmEliminaSep1"
        resources.ApplyResources(Me.cmEliminaSep1, "cmEliminaSep1")
        '
        'miCopiaConfigurazione
        '
        resources.ApplyResources(Me.miCopiaConfigurazione, "miCopiaConfigurazione")
        Me.ZnetImageList.SetImageKeyTSI(Me.miCopiaConfigurazione, resources.GetString("miCopiaConfigurazione.ImageKeyTSI"))
        Me.miCopiaConfigurazione.Name = "miCopiaConfigurazione"
        '
        'miIncollaConfigurazione
        '
        resources.ApplyResources(Me.miIncollaConfigurazione, "miIncollaConfigurazione")
        Me.ZnetImageList.SetImageKeyTSI(Me.miIncollaConfigurazione, resources.GetString("miIncollaConfigurazione.ImageKeyTSI"))
        Me.miIncollaConfigurazione.Name = "miIncollaConfigurazione"
        '
        'cmEliminaSep2
        '
        Me.cmEliminaSep2.Name = "cmEliminaSep2"
        resources.ApplyResources(Me.cmEliminaSep2, "cmEliminaSep2")
        '
        'miCopia
        '
        resources.ApplyResources(Me.miCopia, "miCopia")
        Me.ZnetImageList.SetImageKeyTSI(Me.miCopia, resources.GetString("miCopia.ImageKeyTSI"))
        Me.miCopia.Name = "miCopia"
        '
        'miIncolla
        '
        resources.ApplyResources(Me.miIncolla, "miIncolla")
        Me.ZnetImageList.SetImageKeyTSI(Me.miIncolla, resources.GetString("miIncolla.ImageKeyTSI"))
        Me.miIncolla.Name = "miIncolla"
        '
        'cmEliminaSep3
        '
        Me.cmEliminaSep3.Name = "cmEliminaSep3"
        resources.ApplyResources(Me.cmEliminaSep3, "cmEliminaSep3")
        '
        'miEsportaComeModulo
        '
        resources.ApplyResources(Me.miEsportaComeModulo, "miEsportaComeModulo")
        Me.ZnetImageList.SetImageKeyTSI(Me.miEsportaComeModulo, resources.GetString("miEsportaComeModulo.ImageKeyTSI"))
        Me.miEsportaComeModulo.Name = "miEsportaComeModulo"
        '
        'miTrasformaInGenerico
        '
        Me.miTrasformaInGenerico.Name = "miTrasformaInGenerico"
        resources.ApplyResources(Me.miTrasformaInGenerico, "miTrasformaInGenerico")
        '
        'tsMain
        '
        Me.tsMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ZnetImageList.SetImageList(Me.tsMain, CType(resources.GetObject("tsMain.ImageList"), Boolean))
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbNuovo, Me.tbApri, Me.tbSalva, Me.tbSep1, Me.tbChiudi, Me.tbSep2, Me.tbTree, Me.tbWatch, Me.tbProgetto, Me.tbSep3, Me.tbCompilaProgetto, Me.tbConfigToTWS, Me.tbSep4, Me.tbCodesysProject, Me.tbStratonProject, Me.tbSep5, Me.tbWebFacory, Me.tbOPCServerIO, Me.tbCodesys, Me.tbStraton, Me.tbSep6, Me.tbEsci, Me.tbGuida})
        resources.ApplyResources(Me.tsMain, "tsMain")
        Me.tsMain.Name = "tsMain"
        '
        'tbNuovo
        '
        Me.tbNuovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tbNuovo, "tbNuovo")
        Me.ZnetImageList.SetImageKeyTSI(Me.tbNuovo, resources.GetString("tbNuovo.ImageKeyTSI"))
        Me.tbNuovo.Name = "tbNuovo"
        '
        'tbApri
        '
        Me.tbApri.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tbApri, "tbApri")
        Me.ZnetImageList.SetImageKeyTSI(Me.tbApri, resources.GetString("tbApri.ImageKeyTSI"))
        Me.tbApri.Name = "tbApri"
        '
        'tbSalva
        '
        Me.tbSalva.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tbSalva, "tbSalva")
        Me.ZnetImageList.SetImageKeyTSI(Me.tbSalva, resources.GetString("tbSalva.ImageKeyTSI"))
        Me.tbSalva.Name = "tbSalva"
        '
        'tbSep1
        '
        Me.tbSep1.Name = "tbSep1"
        resources.ApplyResources(Me.tbSep1, "tbSep1")
        '
        'tbChiudi
        '
        Me.tbChiudi.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tbChiudi, "tbChiudi")
        Me.ZnetImageList.SetImageKeyTSI(Me.tbChiudi, resources.GetString("tbChiudi.ImageKeyTSI"))
        Me.tbChiudi.Name = "tbChiudi"
        '
        'tbSep2
        '
        Me.tbSep2.Name = "tbSep2"
        resources.ApplyResources(Me.tbSep2, "tbSep2")
        '
        'tbTree
        '
        Me.tbTree.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tbTree, "tbTree")
        Me.ZnetImageList.SetImageKeyTSI(Me.tbTree, resources.GetString("tbTree.ImageKeyTSI"))
        Me.tbTree.Name = "tbTree"
        '
        'tbWatch
        '
        Me.tbWatch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tbWatch, "tbWatch")
        Me.ZnetImageList.SetImageKeyTSI(Me.tbWatch, resources.GetString("tbWatch.ImageKeyTSI"))
        Me.tbWatch.Name = "tbWatch"
        '
        'tbProgetto
        '
        Me.tbProgetto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tbProgetto, "tbProgetto")
        Me.ZnetImageList.SetImageKeyTSI(Me.tbProgetto, resources.GetString("tbProgetto.ImageKeyTSI"))
        Me.tbProgetto.Name = "tbProgetto"
        '
        'tbSep3
        '
        Me.tbSep3.Name = "tbSep3"
        resources.ApplyResources(Me.tbSep3, "tbSep3")
        '
        'tbCompilaProgetto
        '
        Me.tbCompilaProgetto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tbCompilaProgetto, "tbCompilaProgetto")
        Me.ZnetImageList.SetImageKeyTSI(Me.tbCompilaProgetto, resources.GetString("tbCompilaProgetto.ImageKeyTSI"))
        Me.tbCompilaProgetto.Name = "tbCompilaProgetto"
        '
        'tbConfigToTWS
        '
        Me.tbConfigToTWS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tbConfigToTWS, "tbConfigToTWS")
        Me.ZnetImageList.SetImageKeyTSI(Me.tbConfigToTWS, resources.GetString("tbConfigToTWS.ImageKeyTSI"))
        Me.tbConfigToTWS.Name = "tbConfigToTWS"
        '
        'tbSep4
        '
        Me.tbSep4.Name = "tbSep4"
        resources.ApplyResources(Me.tbSep4, "tbSep4")
        '
        'tbCodesysProject
        '
        Me.tbCodesysProject.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tbCodesysProject, "tbCodesysProject")
        Me.ZnetImageList.SetImageKeyTSI(Me.tbCodesysProject, resources.GetString("tbCodesysProject.ImageKeyTSI"))
        Me.tbCodesysProject.Name = "tbCodesysProject"
        '
        'tbStratonProject
        '
        Me.tbStratonProject.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tbStratonProject, "tbStratonProject")
        Me.ZnetImageList.SetImageKeyTSI(Me.tbStratonProject, resources.GetString("tbStratonProject.ImageKeyTSI"))
        Me.tbStratonProject.Name = "tbStratonProject"
        '
        'tbSep5
        '
        Me.tbSep5.Name = "tbSep5"
        resources.ApplyResources(Me.tbSep5, "tbSep5")
        '
        'tbWebFacory
        '
        Me.tbWebFacory.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tbWebFacory, "tbWebFacory")
        Me.ZnetImageList.SetImageKeyTSI(Me.tbWebFacory, resources.GetString("tbWebFacory.ImageKeyTSI"))
        Me.tbWebFacory.Name = "tbWebFacory"
        '
        'tbOPCServerIO
        '
        Me.tbOPCServerIO.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tbOPCServerIO, "tbOPCServerIO")
        Me.ZnetImageList.SetImageKeyTSI(Me.tbOPCServerIO, resources.GetString("tbOPCServerIO.ImageKeyTSI"))
        Me.tbOPCServerIO.Name = "tbOPCServerIO"
        '
        'tbCodesys
        '
        Me.tbCodesys.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tbCodesys, "tbCodesys")
        Me.ZnetImageList.SetImageKeyTSI(Me.tbCodesys, resources.GetString("tbCodesys.ImageKeyTSI"))
        Me.tbCodesys.Name = "tbCodesys"
        '
        'tbStraton
        '
        Me.tbStraton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tbStraton, "tbStraton")
        Me.ZnetImageList.SetImageKeyTSI(Me.tbStraton, resources.GetString("tbStraton.ImageKeyTSI"))
        Me.tbStraton.Name = "tbStraton"
        '
        'tbSep6
        '
        Me.tbSep6.Name = "tbSep6"
        resources.ApplyResources(Me.tbSep6, "tbSep6")
        '
        'tbEsci
        '
        Me.tbEsci.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tbEsci, "tbEsci")
        Me.ZnetImageList.SetImageKeyTSI(Me.tbEsci, resources.GetString("tbEsci.ImageKeyTSI"))
        Me.tbEsci.Name = "tbEsci"
        '
        'tbGuida
        '
        Me.tbGuida.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tbGuida, "tbGuida")
        Me.ZnetImageList.SetImageKeyTSI(Me.tbGuida, resources.GetString("tbGuida.ImageKeyTSI"))
        Me.tbGuida.Name = "tbGuida"
        '
        'ss
        '
        Me.ss.BackColor = System.Drawing.SystemColors.Control
        Me.ss.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.ZnetImageList.SetImageList(Me.ss, CType(resources.GetObject("ss.ImageList"), Boolean))
        Me.ss.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sl, Me.slData, Me.slOra})
        resources.ApplyResources(Me.ss, "ss")
        Me.ss.Name = "ss"
        '
        'sl
        '
        Me.sl.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.sl.Name = "sl"
        resources.ApplyResources(Me.sl, "sl")
        Me.sl.Spring = True
        '
        'slData
        '
        resources.ApplyResources(Me.slData, "slData")
        Me.slData.BackColor = System.Drawing.SystemColors.Window
        Me.slData.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.slData.Margin = New System.Windows.Forms.Padding(0, 0, -2, 2)
        Me.slData.Name = "slData"
        '
        'slOra
        '
        resources.ApplyResources(Me.slOra, "slOra")
        Me.slOra.BackColor = System.Drawing.SystemColors.Window
        Me.slOra.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.slOra.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.slOra.Name = "slOra"
        '
        'pnlCentrale
        '
        Me.pnlCentrale.BackColor = System.Drawing.SystemColors.Control
        Me.pnlCentrale.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.pnlCentrale, "pnlCentrale")
        Me.pnlCentrale.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlCentrale.Name = "pnlCentrale"
        '
        'frmMain
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.pnlCentrale)
        Me.Controls.Add(Me.SplitterO1)
        Me.Controls.Add(Me.pnlBasso)
        Me.Controls.Add(Me.SplitterV1)
        Me.Controls.Add(Me.pnlSinistra)
        Me.Controls.Add(Me.SplitterO0)
        Me.Controls.Add(Me.pnlAlto)
        Me.Controls.Add(Me.ss)
        Me.Controls.Add(Me.tsMain)
        Me.Controls.Add(Me.mnu)
        Me.MainMenuStrip = Me.mnu
        Me.Name = "frmMain"
        Me.Tag = "Guida/index.htm"
        Me.pnlAlto.ResumeLayout(False)
        Me.pnlSinistra.ResumeLayout(False)
        Me.nb.ResumeLayout(False)
        Me.npHW.ResumeLayout(False)
        Me.pnlBasso.ResumeLayout(False)
        Me.tcLogDebug.ResumeLayout(False)
        Me.tpErrori.ResumeLayout(False)
        Me.tpDebug.ResumeLayout(False)
        Me.tpDebug.PerformLayout()
        Me.pnlConnetti.ResumeLayout(False)
        CType(Me.fsw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnu.ResumeLayout(False)
        Me.mnu.PerformLayout()
        Me.cmElimina.ResumeLayout(False)
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        Me.ss.ResumeLayout(False)
        Me.ss.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
