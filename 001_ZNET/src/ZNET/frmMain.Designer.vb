Namespace ZNET
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.sbm = New TD.SandBar.SandBarManager(Me.components)
        Me.leftSandBarDock = New TD.SandBar.ToolBarContainer
        Me.rightSandBarDock = New TD.SandBar.ToolBarContainer
        Me.bottomSandBarDock = New TD.SandBar.ToolBarContainer
        Me.topSandBarDock = New TD.SandBar.ToolBarContainer
        Me.mb = New TD.SandBar.MenuBar
        Me.mnuFile = New TD.SandBar.MenuBarItem
        Me.mnuFileApri = New TD.SandBar.MenuButtonItem
        Me.mnuFileSalva = New TD.SandBar.MenuButtonItem
        Me.mnuFileRecenti = New TD.SandBar.MenuButtonItem
        Me.mnuFileEsci = New TD.SandBar.MenuButtonItem
        Me.mnuVisualizza = New TD.SandBar.MenuBarItem
        Me.mnuVisualizzaImpGen = New TD.SandBar.MenuButtonItem
        Me.mnuVisualizzaScheduler = New TD.SandBar.MenuButtonItem
        Me.mnuVisualizzaGruppiCanali = New TD.SandBar.MenuButtonItem
        Me.mnuVisualizzaDisplay = New TD.SandBar.MenuButtonItem
        Me.mnuVisualizzaGrafico = New TD.SandBar.MenuButtonItem
        Me.mnuVisualizzaReport = New TD.SandBar.MenuButtonItem
        Me.mnuVisualizzaLicenza = New TD.SandBar.MenuButtonItem
        Me.mnuOnline = New TD.SandBar.MenuBarItem
        Me.mnuOnlineConnetti = New TD.SandBar.MenuButtonItem
        Me.mnuOnlineDisconnetti = New TD.SandBar.MenuButtonItem
        Me.mnuOnlinePlay = New TD.SandBar.MenuButtonItem
        Me.mnuOnlinePause = New TD.SandBar.MenuButtonItem
        Me.mnuOnlineStop = New TD.SandBar.MenuButtonItem
        Me.mnuOnlineResetOutput = New TD.SandBar.MenuButtonItem
        Me.mnuStrumenti = New TD.SandBar.MenuBarItem
        Me.mnuStrumentiOpzioni = New TD.SandBar.MenuButtonItem
        Me.mnuStrumentiAvviaRidotto = New TD.SandBar.MenuButtonItem
        Me.mnuStrumentiLog = New TD.SandBar.MenuButtonItem
        Me.mnuStrumentiLicense = New TD.SandBar.MenuButtonItem
        Me.mnuHelp = New TD.SandBar.MenuBarItem
        Me.mnuHelpHelp = New TD.SandBar.MenuButtonItem
        Me.mnuHelpAbout = New TD.SandBar.MenuButtonItem
        Me.tbOnline = New TD.SandBar.ToolBar
        Me.biConnetti = New TD.SandBar.ButtonItem
        Me.biDisconnetti = New TD.SandBar.ButtonItem
        Me.biPlay = New TD.SandBar.ButtonItem
        Me.biPause = New TD.SandBar.ButtonItem
        Me.biStop = New TD.SandBar.ButtonItem
        Me.biResetOutput = New TD.SandBar.ButtonItem
        Me.bb = New Divelements.Navisight.ButtonBar
        Me.nbImpostazioniGenerali = New Divelements.Navisight.NavigationButton
        Me.nbScheduler = New Divelements.Navisight.NavigationButton
        Me.nbGruppiCanali = New Divelements.Navisight.NavigationButton
        Me.nbDisplay = New Divelements.Navisight.NavigationButton
        Me.nbGrafico = New Divelements.Navisight.NavigationButton
        Me.nbReport = New Divelements.Navisight.NavigationButton
        Me.nbLicenza = New Divelements.Navisight.NavigationButton
        Me.tbMain = New TD.SandBar.ToolBar
        Me.biApri = New TD.SandBar.ButtonItem
        Me.biSalva = New TD.SandBar.ButtonItem
        Me.biEsci = New TD.SandBar.ButtonItem
        Me.biHelp = New TD.SandBar.ButtonItem
        Me.sb = New TD.SandBar.StatusBar
        Me.sbLicenza = New TD.SandBar.StatusBarItem
        Me.sbData = New TD.SandBar.StatusBarItem
        Me.sbOra = New TD.SandBar.StatusBarItem
        Me.sdm = New TD.SandDock.SandDockManager
        Me.winLog = New TD.SandDock.DockableWindow
        Me.ctlLog = New ZNET.ctlLog
        Me.DockContainer1 = New TD.SandDock.DockContainer
        Me.NI = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.pnlMain = New Landador.Controlli.BlendPanel
        Me.Timer1Secondo = New System.Windows.Forms.Timer(Me.components)
        Me.IconeStato = New System.Windows.Forms.ImageList(Me.components)
        Me.dwForm = New TD.SandDock.DockableWindow
        Me.DockContainer2 = New TD.SandDock.DockContainer
        Me.TimerLicenza = New System.Windows.Forms.Timer(Me.components)
        Me.fsw = New System.IO.FileSystemWatcher
        Me.DrImageList = New ZNET.Controlli.DrImageList
        Me.topSandBarDock.SuspendLayout()
        Me.winLog.SuspendLayout()
        Me.DockContainer1.SuspendLayout()
        Me.dwForm.SuspendLayout()
        Me.DockContainer2.SuspendLayout()
        CType(Me.fsw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sbm
        '
        Me.sbm.OwnerForm = Me
        '
        'leftSandBarDock
        '
        resources.ApplyResources(Me.leftSandBarDock, "leftSandBarDock")
        Me.leftSandBarDock.Guid = New System.Guid("ac2a2c4e-823e-4078-a388-9a8accb38df3")
        Me.leftSandBarDock.Manager = Me.sbm
        Me.leftSandBarDock.Name = "leftSandBarDock"
        '
        'rightSandBarDock
        '
        resources.ApplyResources(Me.rightSandBarDock, "rightSandBarDock")
        Me.rightSandBarDock.Guid = New System.Guid("84ba070b-bd29-4c6a-852b-b473e52604f3")
        Me.rightSandBarDock.Manager = Me.sbm
        Me.rightSandBarDock.Name = "rightSandBarDock"
        '
        'bottomSandBarDock
        '
        resources.ApplyResources(Me.bottomSandBarDock, "bottomSandBarDock")
        Me.bottomSandBarDock.Guid = New System.Guid("6d322244-acce-4160-af51-3fb456bf07f0")
        Me.bottomSandBarDock.Manager = Me.sbm
        Me.bottomSandBarDock.Name = "bottomSandBarDock"
        '
        'topSandBarDock
        '
        resources.ApplyResources(Me.topSandBarDock, "topSandBarDock")
        Me.topSandBarDock.Controls.Add(Me.mb)
        Me.topSandBarDock.Controls.Add(Me.tbMain)
        Me.topSandBarDock.Controls.Add(Me.tbOnline)
        Me.topSandBarDock.Guid = New System.Guid("f12cffae-4bfa-4781-833a-59b0ac2922ca")
        Me.topSandBarDock.Manager = Me.sbm
        Me.topSandBarDock.Name = "topSandBarDock"
        '
        'mb
        '
        resources.ApplyResources(Me.mb, "mb")
        Me.mb.AllowVerticalDock = False
        Me.mb.Guid = New System.Guid("b8c9c3d4-9d39-4a9f-a1e2-d214e853786c")
        Me.DrImageList.SetImageList(Me.mb, CType(resources.GetObject("mb.ImageList"), Boolean))
        Me.mb.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuFile, Me.mnuVisualizza, Me.mnuOnline, Me.mnuStrumenti, Me.mnuHelp})
        Me.mb.Name = "mb"
        Me.mb.OwnerForm = Me
        '
        'mnuFile
        '
        Me.mnuFile.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuFileApri, Me.mnuFileSalva, Me.mnuFileRecenti, Me.mnuFileEsci})
        resources.ApplyResources(Me.mnuFile, "mnuFile")
        '
        'mnuFileApri
        '
        Me.mnuFileApri.ImageIndex = 1
        resources.ApplyResources(Me.mnuFileApri, "mnuFileApri")
        '
        'mnuFileSalva
        '
        Me.mnuFileSalva.Enabled = False
        Me.mnuFileSalva.ImageIndex = 2
        resources.ApplyResources(Me.mnuFileSalva, "mnuFileSalva")
        '
        'mnuFileRecenti
        '
        Me.mnuFileRecenti.BeginGroup = True
        resources.ApplyResources(Me.mnuFileRecenti, "mnuFileRecenti")
        '
        'mnuFileEsci
        '
        Me.mnuFileEsci.BeginGroup = True
        Me.mnuFileEsci.ImageIndex = 13
        resources.ApplyResources(Me.mnuFileEsci, "mnuFileEsci")
        '
        'mnuVisualizza
        '
        Me.mnuVisualizza.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuVisualizzaImpGen, Me.mnuVisualizzaScheduler, Me.mnuVisualizzaGruppiCanali, Me.mnuVisualizzaDisplay, Me.mnuVisualizzaGrafico, Me.mnuVisualizzaReport, Me.mnuVisualizzaLicenza})
        resources.ApplyResources(Me.mnuVisualizza, "mnuVisualizza")
        Me.mnuVisualizza.Visible = False
        '
        'mnuVisualizzaImpGen
        '
        Me.mnuVisualizzaImpGen.Image = CType(resources.GetObject("mnuVisualizzaImpGen.Image"), System.Drawing.Image)
        Me.mnuVisualizzaImpGen.ImageIndex = 30
        resources.ApplyResources(Me.mnuVisualizzaImpGen, "mnuVisualizzaImpGen")
        '
        'mnuVisualizzaScheduler
        '
        Me.mnuVisualizzaScheduler.ImageIndex = 56
        resources.ApplyResources(Me.mnuVisualizzaScheduler, "mnuVisualizzaScheduler")
        '
        'mnuVisualizzaGruppiCanali
        '
        Me.mnuVisualizzaGruppiCanali.Image = CType(resources.GetObject("mnuVisualizzaGruppiCanali.Image"), System.Drawing.Image)
        Me.mnuVisualizzaGruppiCanali.ImageIndex = 47
        resources.ApplyResources(Me.mnuVisualizzaGruppiCanali, "mnuVisualizzaGruppiCanali")
        '
        'mnuVisualizzaDisplay
        '
        Me.mnuVisualizzaDisplay.Image = CType(resources.GetObject("mnuVisualizzaDisplay.Image"), System.Drawing.Image)
        Me.mnuVisualizzaDisplay.ImageIndex = 48
        resources.ApplyResources(Me.mnuVisualizzaDisplay, "mnuVisualizzaDisplay")
        '
        'mnuVisualizzaGrafico
        '
        Me.mnuVisualizzaGrafico.Image = CType(resources.GetObject("mnuVisualizzaGrafico.Image"), System.Drawing.Image)
        Me.mnuVisualizzaGrafico.ImageIndex = 49
        resources.ApplyResources(Me.mnuVisualizzaGrafico, "mnuVisualizzaGrafico")
        '
        'mnuVisualizzaReport
        '
        Me.mnuVisualizzaReport.ImageIndex = 51
        resources.ApplyResources(Me.mnuVisualizzaReport, "mnuVisualizzaReport")
        '
        'mnuVisualizzaLicenza
        '
        Me.mnuVisualizzaLicenza.BeginGroup = True
        Me.mnuVisualizzaLicenza.ImageIndex = 50
        resources.ApplyResources(Me.mnuVisualizzaLicenza, "mnuVisualizzaLicenza")
        '
        'mnuOnline
        '
        Me.mnuOnline.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuOnlineConnetti, Me.mnuOnlineDisconnetti, Me.mnuOnlinePlay, Me.mnuOnlinePause, Me.mnuOnlineStop, Me.mnuOnlineResetOutput})
        resources.ApplyResources(Me.mnuOnline, "mnuOnline")
        '
        'mnuOnlineConnetti
        '
        Me.mnuOnlineConnetti.Enabled = False
        Me.mnuOnlineConnetti.ImageIndex = 36
        resources.ApplyResources(Me.mnuOnlineConnetti, "mnuOnlineConnetti")
        '
        'mnuOnlineDisconnetti
        '
        Me.mnuOnlineDisconnetti.Enabled = False
        Me.mnuOnlineDisconnetti.ImageIndex = 37
        resources.ApplyResources(Me.mnuOnlineDisconnetti, "mnuOnlineDisconnetti")
        '
        'mnuOnlinePlay
        '
        Me.mnuOnlinePlay.BeginGroup = True
        Me.mnuOnlinePlay.Enabled = False
        Me.mnuOnlinePlay.ImageIndex = 43
        resources.ApplyResources(Me.mnuOnlinePlay, "mnuOnlinePlay")
        '
        'mnuOnlinePause
        '
        Me.mnuOnlinePause.Enabled = False
        Me.mnuOnlinePause.Icon = CType(resources.GetObject("mnuOnlinePause.Icon"), System.Drawing.Icon)
        Me.mnuOnlinePause.ImageIndex = 44
        resources.ApplyResources(Me.mnuOnlinePause, "mnuOnlinePause")
        '
        'mnuOnlineStop
        '
        Me.mnuOnlineStop.Enabled = False
        Me.mnuOnlineStop.ImageIndex = 45
        resources.ApplyResources(Me.mnuOnlineStop, "mnuOnlineStop")
        '
        'mnuOnlineResetOutput
        '
        Me.mnuOnlineResetOutput.BeginGroup = True
        Me.mnuOnlineResetOutput.Enabled = False
        resources.ApplyResources(Me.mnuOnlineResetOutput, "mnuOnlineResetOutput")
        '
        'mnuStrumenti
        '
        Me.mnuStrumenti.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuStrumentiOpzioni, Me.mnuStrumentiAvviaRidotto, Me.mnuStrumentiLog, Me.mnuStrumentiLicense})
        Me.mnuStrumenti.MdiWindowList = True
        resources.ApplyResources(Me.mnuStrumenti, "mnuStrumenti")
        '
        'mnuStrumentiOpzioni
        '
        resources.ApplyResources(Me.mnuStrumentiOpzioni, "mnuStrumentiOpzioni")
        '
        'mnuStrumentiAvviaRidotto
        '
        resources.ApplyResources(Me.mnuStrumentiAvviaRidotto, "mnuStrumentiAvviaRidotto")
        Me.mnuStrumentiAvviaRidotto.Visible = False
        '
        'mnuStrumentiLog
        '
        Me.mnuStrumentiLog.BeginGroup = True
        resources.ApplyResources(Me.mnuStrumentiLog, "mnuStrumentiLog")
        '
        'mnuStrumentiLicense
        '
        Me.mnuStrumentiLicense.BeginGroup = True
        resources.ApplyResources(Me.mnuStrumentiLicense, "mnuStrumentiLicense")
        '
        'mnuHelp
        '
        Me.mnuHelp.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuHelpHelp, Me.mnuHelpAbout})
        resources.ApplyResources(Me.mnuHelp, "mnuHelp")
        '
        'mnuHelpHelp
        '
        Me.mnuHelpHelp.ImageIndex = 11
        resources.ApplyResources(Me.mnuHelpHelp, "mnuHelpHelp")
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.BeginGroup = True
        Me.mnuHelpAbout.ImageIndex = 46
        resources.ApplyResources(Me.mnuHelpAbout, "mnuHelpAbout")
        '
        'tbOnline
        '
        resources.ApplyResources(Me.tbOnline, "tbOnline")
        Me.tbOnline.DockLine = 2
        Me.tbOnline.DrawActionsButton = False
        Me.tbOnline.Guid = New System.Guid("35ad9673-bc8e-4207-b4bc-f5ed9763d873")
        Me.DrImageList.SetImageList(Me.tbOnline, CType(resources.GetObject("tbOnline.ImageList"), Boolean))
        Me.tbOnline.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.biConnetti, Me.biDisconnetti, Me.biPlay, Me.biPause, Me.biStop, Me.biResetOutput})
        Me.tbOnline.Name = "tbOnline"
        Me.mb.SetSandBarMenu(Me.tbOnline, Me.mnuOnline)
        '
        'biConnetti
        '
        Me.biConnetti.BuddyMenu = Me.mnuOnlineConnetti
        Me.biConnetti.Enabled = False
        Me.biConnetti.ImageIndex = 36
        resources.ApplyResources(Me.biConnetti, "biConnetti")
        '
        'biDisconnetti
        '
        Me.biDisconnetti.BuddyMenu = Me.mnuOnlineDisconnetti
        Me.biDisconnetti.Enabled = False
        Me.biDisconnetti.ImageIndex = 37
        resources.ApplyResources(Me.biDisconnetti, "biDisconnetti")
        '
        'biPlay
        '
        Me.biPlay.BeginGroup = True
        Me.biPlay.BuddyMenu = Me.mnuOnlinePlay
        Me.biPlay.Enabled = False
        Me.biPlay.ImageIndex = 43
        resources.ApplyResources(Me.biPlay, "biPlay")
        '
        'biPause
        '
        Me.biPause.BuddyMenu = Me.mnuOnlinePause
        Me.biPause.Enabled = False
        Me.biPause.Icon = CType(resources.GetObject("biPause.Icon"), System.Drawing.Icon)
        Me.biPause.ImageIndex = 44
        resources.ApplyResources(Me.biPause, "biPause")
        '
        'biStop
        '
        Me.biStop.BuddyMenu = Me.mnuOnlineStop
        Me.biStop.Enabled = False
        Me.biStop.ImageIndex = 45
        resources.ApplyResources(Me.biStop, "biStop")
        '
        'biResetOutput
        '
        Me.biResetOutput.BeginGroup = True
        Me.biResetOutput.BuddyMenu = Me.mnuOnlineResetOutput
        Me.biResetOutput.Enabled = False
        resources.ApplyResources(Me.biResetOutput, "biResetOutput")
        '
        'bb
        '
        resources.ApplyResources(Me.bb, "bb")
        Me.bb.BackColor = System.Drawing.SystemColors.Control
        Me.bb.Buttons.AddRange(New Divelements.Navisight.NavigationButton() {Me.nbImpostazioniGenerali, Me.nbScheduler, Me.nbGruppiCanali, Me.nbDisplay, Me.nbGrafico, Me.nbReport, Me.nbLicenza})
        Me.bb.ButtonSpacing = 2
        Me.bb.Name = "bb"
        Me.mb.SetSandBarMenu(Me.bb, Me.mnuVisualizza)
        '
        'nbImpostazioniGenerali
        '
        Me.nbImpostazioniGenerali.Image = CType(resources.GetObject("nbImpostazioniGenerali.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.nbImpostazioniGenerali, "nbImpostazioniGenerali")
        '
        'nbScheduler
        '
        Me.nbScheduler.Image = CType(resources.GetObject("nbScheduler.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.nbScheduler, "nbScheduler")
        '
        'nbGruppiCanali
        '
        Me.nbGruppiCanali.Image = CType(resources.GetObject("nbGruppiCanali.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.nbGruppiCanali, "nbGruppiCanali")
        '
        'nbDisplay
        '
        Me.nbDisplay.Image = CType(resources.GetObject("nbDisplay.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.nbDisplay, "nbDisplay")
        '
        'nbGrafico
        '
        Me.nbGrafico.Image = CType(resources.GetObject("nbGrafico.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.nbGrafico, "nbGrafico")
        '
        'nbReport
        '
        Me.nbReport.Image = CType(resources.GetObject("nbReport.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.nbReport, "nbReport")
        '
        'nbLicenza
        '
        Me.nbLicenza.Image = CType(resources.GetObject("nbLicenza.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.nbLicenza, "nbLicenza")
        '
        'tbMain
        '
        resources.ApplyResources(Me.tbMain, "tbMain")
        Me.tbMain.DockLine = 1
        Me.tbMain.DrawActionsButton = False
        Me.tbMain.Guid = New System.Guid("421fa0ea-c53e-4414-8300-6492f5ef2410")
        Me.DrImageList.SetImageList(Me.tbMain, CType(resources.GetObject("tbMain.ImageList"), Boolean))
        Me.tbMain.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.biApri, Me.biSalva, Me.biEsci, Me.biHelp})
        Me.tbMain.Name = "tbMain"
        '
        'biApri
        '
        Me.biApri.BuddyMenu = Me.mnuFileApri
        Me.biApri.ImageIndex = 1
        resources.ApplyResources(Me.biApri, "biApri")
        '
        'biSalva
        '
        Me.biSalva.BuddyMenu = Me.mnuFileSalva
        Me.biSalva.Enabled = False
        Me.biSalva.ImageIndex = 2
        resources.ApplyResources(Me.biSalva, "biSalva")
        '
        'biEsci
        '
        Me.biEsci.BeginGroup = True
        Me.biEsci.BuddyMenu = Me.mnuFileEsci
        Me.biEsci.ImageIndex = 13
        resources.ApplyResources(Me.biEsci, "biEsci")
        '
        'biHelp
        '
        Me.biHelp.BuddyMenu = Me.mnuHelpHelp
        Me.biHelp.ImageIndex = 11
        resources.ApplyResources(Me.biHelp, "biHelp")
        '
        'sb
        '
        resources.ApplyResources(Me.sb, "sb")
        Me.sb.AllowRightToLeft = True
        Me.sb.Guid = New System.Guid("2d4df0e7-9c04-4df6-8a4c-c37bb4471e84")
        Me.DrImageList.SetImageList(Me.sb, CType(resources.GetObject("sb.ImageList"), Boolean))
        Me.sb.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.sbLicenza, Me.sbData, Me.sbOra})
        Me.sb.Name = "sb"
        Me.sb.OwnerForm = Me
        Me.sb.TextAlign = TD.SandBar.ToolBarTextAlign.AlignBeforeGrip
        '
        'sbLicenza
        '
        Me.sbLicenza.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbLicenza.ForeColor = System.Drawing.Color.Red
        Me.sbLicenza.ItemImportance = TD.SandBar.ItemImportance.Required
        Me.sbLicenza.Stretch = True
        resources.ApplyResources(Me.sbLicenza, "sbLicenza")
        '
        'sbData
        '
        resources.ApplyResources(Me.sbData, "sbData")
        '
        'sbOra
        '
        resources.ApplyResources(Me.sbOra, "sbOra")
        '
        'sdm
        '
        Me.sdm.DockSystemContainer = Me
        Me.sdm.OwnerForm = Me
        '
        'winLog
        '
        resources.ApplyResources(Me.winLog, "winLog")
        Me.winLog.Controls.Add(Me.ctlLog)
        Me.winLog.Guid = New System.Guid("d164bd70-2bb4-4480-92e5-e5c25399b03d")
        Me.winLog.Name = "winLog"
        Me.winLog.ShowOptions = False
        Me.winLog.TabImage = CType(resources.GetObject("winLog.TabImage"), System.Drawing.Image)
        '
        'ctlLog
        '
        resources.ApplyResources(Me.ctlLog, "ctlLog")
        Me.ctlLog.Name = "ctlLog"
        '
        'DockContainer1
        '
        resources.ApplyResources(Me.DockContainer1, "DockContainer1")
        Me.DockContainer1.Controls.Add(Me.winLog)
        Me.DockContainer1.LayoutSystem = New TD.SandDock.SplitLayoutSystem(736, 187, System.Windows.Forms.Orientation.Vertical, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(736, 187, New TD.SandDock.DockControl() {Me.winLog}, Me.winLog)})
        Me.DockContainer1.Manager = Me.sdm
        Me.DockContainer1.Name = "DockContainer1"
        '
        'NI
        '
        resources.ApplyResources(Me.NI, "NI")
        '
        'pnlMain
        '
        resources.ApplyResources(Me.pnlMain, "pnlMain")
        Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMain.Name = "pnlMain"
        '
        'Timer1Secondo
        '
        Me.Timer1Secondo.Enabled = True
        Me.Timer1Secondo.Interval = 1000
        '
        'IconeStato
        '
        Me.IconeStato.ImageStream = CType(resources.GetObject("IconeStato.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconeStato.TransparentColor = System.Drawing.Color.Transparent
        Me.IconeStato.Images.SetKeyName(0, "")
        Me.IconeStato.Images.SetKeyName(1, "")
        Me.IconeStato.Images.SetKeyName(2, "")
        Me.IconeStato.Images.SetKeyName(3, "")
        Me.IconeStato.Images.SetKeyName(4, "")
        Me.IconeStato.Images.SetKeyName(5, "")
        '
        'dwForm
        '
        resources.ApplyResources(Me.dwForm, "dwForm")
        Me.dwForm.AllowClose = False
        Me.dwForm.Controls.Add(Me.bb)
        Me.dwForm.Guid = New System.Guid("5a8ae7e7-b3fe-4926-b22b-3d6b17565264")
        Me.dwForm.Name = "dwForm"
        Me.dwForm.ShowOptions = False
        '
        'DockContainer2
        '
        resources.ApplyResources(Me.DockContainer2, "DockContainer2")
        Me.DockContainer2.Controls.Add(Me.dwForm)
        Me.DockContainer2.LayoutSystem = New TD.SandDock.SplitLayoutSystem(108, 263, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(108, 263, New TD.SandDock.DockControl() {Me.dwForm}, Me.dwForm)})
        Me.DockContainer2.Manager = Me.sdm
        Me.DockContainer2.Name = "DockContainer2"
        '
        'TimerLicenza
        '
        Me.TimerLicenza.Interval = 1000
        '
        'fsw
        '
        Me.fsw.EnableRaisingEvents = True
        Me.fsw.SynchronizingObject = Me
        '
        'frmMain
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.DockContainer2)
        Me.Controls.Add(Me.DockContainer1)
        Me.Controls.Add(Me.leftSandBarDock)
        Me.Controls.Add(Me.rightSandBarDock)
        Me.Controls.Add(Me.bottomSandBarDock)
        Me.Controls.Add(Me.topSandBarDock)
        Me.Controls.Add(Me.sb)
        Me.Name = "frmMain"
        Me.Tag = "Guida/index.htm"
        Me.topSandBarDock.ResumeLayout(False)
        Me.winLog.ResumeLayout(False)
        Me.DockContainer1.ResumeLayout(False)
        Me.dwForm.ResumeLayout(False)
        Me.DockContainer2.ResumeLayout(False)
        CType(Me.fsw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents sbm As TD.SandBar.SandBarManager
    Friend WithEvents leftSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents rightSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents bottomSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents topSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents sdm As TD.SandDock.SandDockManager
    Friend WithEvents ctlLog As ctlLog
    Friend WithEvents DockContainer1 As TD.SandDock.DockContainer
    Friend WithEvents mb As TD.SandBar.MenuBar
    Friend WithEvents tbMain As TD.SandBar.ToolBar
    Friend WithEvents sb As TD.SandBar.StatusBar
    Friend WithEvents mnuFile As TD.SandBar.MenuBarItem
    Friend WithEvents mnuStrumenti As TD.SandBar.MenuBarItem
    Friend WithEvents mnuHelp As TD.SandBar.MenuBarItem
    Friend WithEvents mnuFileApri As TD.SandBar.MenuButtonItem
    Friend WithEvents biApri As TD.SandBar.ButtonItem
    Friend WithEvents biSalva As TD.SandBar.ButtonItem
    Friend WithEvents mnuFileRecenti As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuFileEsci As TD.SandBar.MenuButtonItem
    Friend WithEvents biEsci As TD.SandBar.ButtonItem
    Friend WithEvents mnuFileSalva As TD.SandBar.MenuButtonItem
    Friend WithEvents NI As System.Windows.Forms.NotifyIcon
    Friend WithEvents mnuHelpAbout As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuStrumentiLog As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuStrumentiOpzioni As TD.SandBar.MenuButtonItem
    Friend WithEvents winLog As TD.SandDock.DockableWindow
    Friend WithEvents pnlMain As Landador.Controlli.BlendPanel
    Friend WithEvents mnuStrumentiAvviaRidotto As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuOnline As TD.SandBar.MenuBarItem
    Friend WithEvents mnuOnlineConnetti As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuOnlineDisconnetti As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuOnlinePlay As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuOnlinePause As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuOnlineStop As TD.SandBar.MenuButtonItem
    Friend WithEvents tbOnline As TD.SandBar.ToolBar
    Friend WithEvents biConnetti As TD.SandBar.ButtonItem
    Friend WithEvents biDisconnetti As TD.SandBar.ButtonItem
    Friend WithEvents biPlay As TD.SandBar.ButtonItem
    Friend WithEvents biPause As TD.SandBar.ButtonItem
    Friend WithEvents biStop As TD.SandBar.ButtonItem
    Friend WithEvents Timer1Secondo As System.Windows.Forms.Timer
    Friend WithEvents sbOra As TD.SandBar.StatusBarItem
    Friend WithEvents sbData As TD.SandBar.StatusBarItem
    Friend WithEvents sbLicenza As TD.SandBar.StatusBarItem
    Friend WithEvents IconeStato As System.Windows.Forms.ImageList
    Friend WithEvents dwForm As TD.SandDock.DockableWindow
    Friend WithEvents bb As Divelements.Navisight.ButtonBar
    Friend WithEvents nbImpostazioniGenerali As Divelements.Navisight.NavigationButton
    Friend WithEvents nbGruppiCanali As Divelements.Navisight.NavigationButton
    Friend WithEvents nbDisplay As Divelements.Navisight.NavigationButton
    Friend WithEvents nbGrafico As Divelements.Navisight.NavigationButton
    Friend WithEvents DockContainer2 As TD.SandDock.DockContainer
    Friend WithEvents mnuVisualizza As TD.SandBar.MenuBarItem
    Friend WithEvents mnuVisualizzaImpGen As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuVisualizzaGruppiCanali As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuVisualizzaDisplay As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuHelpHelp As TD.SandBar.MenuButtonItem
    Friend WithEvents biHelp As TD.SandBar.ButtonItem
    Friend WithEvents mnuStrumentiLicense As TD.SandBar.MenuButtonItem
    Friend WithEvents TimerLicenza As System.Windows.Forms.Timer
    Friend WithEvents nbLicenza As Divelements.Navisight.NavigationButton
    Friend WithEvents mnuVisualizzaLicenza As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuOnlineResetOutput As TD.SandBar.MenuButtonItem
    Friend WithEvents biResetOutput As TD.SandBar.ButtonItem
    Friend WithEvents nbReport As Divelements.Navisight.NavigationButton
    Friend WithEvents mnuVisualizzaReport As TD.SandBar.MenuButtonItem
    Friend WithEvents DrImageList As ZNET.Controlli.DrImageList
    Friend WithEvents nbScheduler As Divelements.Navisight.NavigationButton
    Friend WithEvents mnuVisualizzaScheduler As TD.SandBar.MenuButtonItem
    Friend WithEvents fsw As System.IO.FileSystemWatcher
    Friend WithEvents mnuVisualizzaGrafico As TD.SandBar.MenuButtonItem

End Class
End Namespace
