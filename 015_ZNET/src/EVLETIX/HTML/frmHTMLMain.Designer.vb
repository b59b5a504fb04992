Namespace EVLETIX.HTML
Partial Public Class frmHTMLMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents tbAvanzati As ZToolBarAvanzato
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
    Friend WithEvents biSalva As TD.SandBar.ButtonItem
    Friend WithEvents mnuFileRecenti As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuFileEsci As TD.SandBar.MenuButtonItem
    Friend WithEvents biEsci As TD.SandBar.ButtonItem
    Friend WithEvents mnuFileSalva As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuHelpAbout As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuStrumentiLog As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuStrumentiOpzioni As TD.SandBar.MenuButtonItem
    Friend WithEvents winLog As TD.SandDock.DockableWindow
    Friend WithEvents mnuStrumentiAvviaRidotto As TD.SandBar.MenuButtonItem
    Friend WithEvents Timer1Secondo As System.Windows.Forms.Timer
    Friend WithEvents sbOra As TD.SandBar.StatusBarItem
    Friend WithEvents sbData As TD.SandBar.StatusBarItem
    Friend WithEvents StatusBarItem2 As TD.SandBar.StatusBarItem
    Friend WithEvents bb As Divelements.Navisight.ButtonBar
    Friend WithEvents tv As System.Windows.Forms.TreeView
    Friend WithEvents DockContainer3 As TD.SandDock.DockContainer
    Friend WithEvents DockContainer2 As TD.SandDock.DockContainer
    Friend WithEvents dwForm As TD.SandDock.DockableWindow
    Friend WithEvents CtxtMnuBarTV As TD.SandBar.ContextMenuBarItem
    Friend WithEvents addPage As TD.SandBar.MenuButtonItem
    Friend WithEvents rinomina As TD.SandBar.MenuButtonItem
    Friend WithEvents proprieta As TD.SandBar.MenuButtonItem
    Friend WithEvents prop As TD.SandDock.DockableWindow
    Friend WithEvents strumenti As TD.SandDock.DockableWindow
    Friend WithEvents PG As System.Windows.Forms.PropertyGrid
    Friend WithEvents apriPage As TD.SandBar.MenuButtonItem
    Friend WithEvents tbOrdine As TD.SandBar.ToolBar
    Friend WithEvents btnGiu As TD.SandBar.ButtonItem
    Friend WithEvents btnSu As TD.SandBar.ButtonItem
    Friend WithEvents PortaSu As TD.SandBar.MenuButtonItem
    Friend WithEvents PortaGiu As TD.SandBar.MenuButtonItem
    Friend WithEvents HTMLbuild As TD.SandBar.MenuButtonItem
    Friend WithEvents tbGenerazione As TD.SandBar.ToolBar
    Friend WithEvents btnGeneraHTML As TD.SandBar.ButtonItem
    Friend WithEvents btnAnteprima As TD.SandBar.ButtonItem
    Friend WithEvents mnuAnteprima As TD.SandBar.MenuButtonItem
    Friend WithEvents btnScarica As TD.SandBar.ButtonItem
    Friend WithEvents mnuScarica As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuOrdina As TD.SandBar.ContextMenuBarItem
    Friend WithEvents tbBase As toolBarBase
    Friend WithEvents btnElimina As TD.SandBar.ButtonItem
    Friend WithEvents mnuFileSalvaPagina As TD.SandBar.MenuButtonItem
    Friend WithEvents btnSalvaPagina As TD.SandBar.ButtonItem
    Friend WithEvents btnProprieta As TD.SandBar.ButtonItem
    Friend WithEvents bp As Landador.Controlli.BlendPanel
    Friend WithEvents mnuScaricaAll As TD.SandBar.MenuButtonItem
    Friend WithEvents btnScaricaAll As TD.SandBar.ButtonItem
    Friend WithEvents mnuStrumentiGriglia As TD.SandBar.MenuButtonItem
    Friend WithEvents btnAggiungiPagina As TD.SandBar.ButtonItem
    Friend WithEvents mnuHelpGuida As TD.SandBar.MenuButtonItem
    Friend WithEvents pbGuida As TD.SandBar.ButtonItem
    Friend WithEvents tbCopia As TD.SandBar.ToolBar
    Friend WithEvents btnCopia As TD.SandBar.ButtonItem
    Friend WithEvents btnIncolla As TD.SandBar.ButtonItem
    Friend WithEvents mnuCopia As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuIncolla As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuCancella As TD.SandBar.MenuButtonItem
    Friend WithEvents MyImageList1 As EVLETIX.HTML.Controlli.MyImageList
    Friend WithEvents IconeTV As System.Windows.Forms.ImageList
    Friend WithEvents tpStrumenti As Landador.Controlli.TaskPane
    Friend WithEvents tfOggBase As Landador.Controlli.TaskFrame
    Friend WithEvents tfOggAvanzati As Landador.Controlli.TaskFrame
    Friend WithEvents mnuRimuoviPag As TD.SandBar.MenuButtonItem

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHTMLMain))
        Me.sbm = New TD.SandBar.SandBarManager(Me.components)
        Me.leftSandBarDock = New TD.SandBar.ToolBarContainer
        Me.rightSandBarDock = New TD.SandBar.ToolBarContainer
        Me.bottomSandBarDock = New TD.SandBar.ToolBarContainer
        Me.topSandBarDock = New TD.SandBar.ToolBarContainer
        Me.mb = New TD.SandBar.MenuBar
        Me.mnuFile = New TD.SandBar.MenuBarItem
        Me.mnuFileSalvaPagina = New TD.SandBar.MenuButtonItem
        Me.mnuFileSalva = New TD.SandBar.MenuButtonItem
        Me.mnuFileRecenti = New TD.SandBar.MenuButtonItem
        Me.mnuFileEsci = New TD.SandBar.MenuButtonItem
        Me.mnuStrumenti = New TD.SandBar.MenuBarItem
        Me.mnuStrumentiOpzioni = New TD.SandBar.MenuButtonItem
        Me.mnuStrumentiAvviaRidotto = New TD.SandBar.MenuButtonItem
        Me.mnuStrumentiLog = New TD.SandBar.MenuButtonItem
        Me.mnuStrumentiGriglia = New TD.SandBar.MenuButtonItem
        Me.mnuHelp = New TD.SandBar.MenuBarItem
        Me.mnuHelpGuida = New TD.SandBar.MenuButtonItem
        Me.mnuHelpAbout = New TD.SandBar.MenuButtonItem
        Me.CtxtMnuBarTV = New TD.SandBar.ContextMenuBarItem
        Me.apriPage = New TD.SandBar.MenuButtonItem
        Me.addPage = New TD.SandBar.MenuButtonItem
        Me.mnuRimuoviPag = New TD.SandBar.MenuButtonItem
        Me.rinomina = New TD.SandBar.MenuButtonItem
        Me.proprieta = New TD.SandBar.MenuButtonItem
        Me.mnuOrdina = New TD.SandBar.ContextMenuBarItem
        Me.PortaSu = New TD.SandBar.MenuButtonItem
        Me.PortaGiu = New TD.SandBar.MenuButtonItem
        Me.HTMLbuild = New TD.SandBar.MenuButtonItem
        Me.mnuAnteprima = New TD.SandBar.MenuButtonItem
        Me.mnuScarica = New TD.SandBar.MenuButtonItem
        Me.mnuScaricaAll = New TD.SandBar.MenuButtonItem
        Me.mnuCopia = New TD.SandBar.MenuButtonItem
        Me.mnuIncolla = New TD.SandBar.MenuButtonItem
        Me.mnuCancella = New TD.SandBar.MenuButtonItem
        Me.tbMain = New TD.SandBar.ToolBar
        Me.btnSalvaPagina = New TD.SandBar.ButtonItem
        Me.biSalva = New TD.SandBar.ButtonItem
        Me.biEsci = New TD.SandBar.ButtonItem
        Me.pbGuida = New TD.SandBar.ButtonItem
        Me.tbOrdine = New TD.SandBar.ToolBar
        Me.btnSu = New TD.SandBar.ButtonItem
        Me.btnGiu = New TD.SandBar.ButtonItem
        Me.btnProprieta = New TD.SandBar.ButtonItem
        Me.btnAggiungiPagina = New TD.SandBar.ButtonItem
        Me.tbGenerazione = New TD.SandBar.ToolBar
        Me.btnAnteprima = New TD.SandBar.ButtonItem
        Me.btnGeneraHTML = New TD.SandBar.ButtonItem
        Me.btnScarica = New TD.SandBar.ButtonItem
        Me.btnScaricaAll = New TD.SandBar.ButtonItem
        Me.tbCopia = New TD.SandBar.ToolBar
        Me.btnCopia = New TD.SandBar.ButtonItem
        Me.btnIncolla = New TD.SandBar.ButtonItem
        Me.btnElimina = New TD.SandBar.ButtonItem
        Me.bb = New Divelements.Navisight.ButtonBar
        Me.sb = New TD.SandBar.StatusBar
        Me.StatusBarItem2 = New TD.SandBar.StatusBarItem
        Me.sbData = New TD.SandBar.StatusBarItem
        Me.sbOra = New TD.SandBar.StatusBarItem
        Me.sdm = New TD.SandDock.SandDockManager
        Me.winLog = New TD.SandDock.DockableWindow
        Me.ctlLog = New ZNET.HTML.ctlLog
        Me.DockContainer1 = New TD.SandDock.DockContainer
        Me.Timer1Secondo = New System.Windows.Forms.Timer(Me.components)
        Me.dwForm = New TD.SandDock.DockableWindow
        Me.tv = New System.Windows.Forms.TreeView
        Me.IconeTV = New System.Windows.Forms.ImageList(Me.components)
        Me.DockContainer3 = New TD.SandDock.DockContainer
        Me.prop = New TD.SandDock.DockableWindow
        Me.PG = New System.Windows.Forms.PropertyGrid
        Me.strumenti = New TD.SandDock.DockableWindow
        Me.tpStrumenti = New Landador.Controlli.TaskPane
        Me.tfOggBase = New Landador.Controlli.TaskFrame
        Me.tbBase = New ZNET.HTML.toolBarBase
        Me.tfOggAvanzati = New Landador.Controlli.TaskFrame
        Me.tbAvanzati = New ZNET.HTML.ZToolBarAvanzato
        Me.DockContainer2 = New TD.SandDock.DockContainer
        Me.bp = New Landador.Controlli.BlendPanel
        Me.MyImageList1 = New EVLETIX.HTML.Controlli.MyImageList
        Me.topSandBarDock.SuspendLayout()
        Me.winLog.SuspendLayout()
        Me.DockContainer1.SuspendLayout()
        Me.dwForm.SuspendLayout()
        Me.DockContainer3.SuspendLayout()
        Me.prop.SuspendLayout()
        Me.strumenti.SuspendLayout()
        Me.tpStrumenti.SuspendLayout()
        Me.tfOggBase.SuspendLayout()
        Me.tfOggAvanzati.SuspendLayout()
        Me.DockContainer2.SuspendLayout()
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
        Me.topSandBarDock.Controls.Add(Me.mb)
        Me.topSandBarDock.Controls.Add(Me.tbMain)
        Me.topSandBarDock.Controls.Add(Me.tbOrdine)
        Me.topSandBarDock.Controls.Add(Me.tbGenerazione)
        Me.topSandBarDock.Controls.Add(Me.tbCopia)
        resources.ApplyResources(Me.topSandBarDock, "topSandBarDock")
        Me.topSandBarDock.Guid = New System.Guid("f12cffae-4bfa-4781-833a-59b0ac2922ca")
        Me.topSandBarDock.Manager = Me.sbm
        Me.topSandBarDock.Name = "topSandBarDock"
        '
        'mb
        '
        Me.mb.Guid = New System.Guid("b8c9c3d4-9d39-4a9f-a1e2-d214e853786c")
        Me.MyImageList1.SetImageList(Me.mb, CType(resources.GetObject("mb.ImageList"), Boolean))
        Me.mb.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuFile, Me.mnuStrumenti, Me.mnuHelp, Me.CtxtMnuBarTV, Me.mnuOrdina})
        resources.ApplyResources(Me.mb, "mb")
        Me.mb.Name = "mb"
        Me.mb.OwnerForm = Me
        '
        'mnuFile
        '
        Me.mnuFile.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuFileSalvaPagina, Me.mnuFileSalva, Me.mnuFileRecenti, Me.mnuFileEsci})
        resources.ApplyResources(Me.mnuFile, "mnuFile")
        '
        'mnuFileSalvaPagina
        '
        Me.mnuFileSalvaPagina.ImageIndex = 2
        resources.ApplyResources(Me.mnuFileSalvaPagina, "mnuFileSalvaPagina")
        '
        'mnuFileSalva
        '
        Me.mnuFileSalva.ImageIndex = 3
        resources.ApplyResources(Me.mnuFileSalva, "mnuFileSalva")
        '
        'mnuFileRecenti
        '
        Me.mnuFileRecenti.BeginGroup = True
        resources.ApplyResources(Me.mnuFileRecenti, "mnuFileRecenti")
        Me.mnuFileRecenti.Visible = False
        '
        'mnuFileEsci
        '
        Me.mnuFileEsci.BeginGroup = True
        Me.mnuFileEsci.ImageIndex = 8
        resources.ApplyResources(Me.mnuFileEsci, "mnuFileEsci")
        '
        'mnuStrumenti
        '
        Me.mnuStrumenti.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuStrumentiOpzioni, Me.mnuStrumentiAvviaRidotto, Me.mnuStrumentiLog, Me.mnuStrumentiGriglia})
        Me.mnuStrumenti.MdiWindowList = True
        resources.ApplyResources(Me.mnuStrumenti, "mnuStrumenti")
        '
        'mnuStrumentiOpzioni
        '
        Me.mnuStrumentiOpzioni.ImageIndex = 34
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
        Me.mnuStrumentiLog.ImageIndex = 11
        resources.ApplyResources(Me.mnuStrumentiLog, "mnuStrumentiLog")
        '
        'mnuStrumentiGriglia
        '
        Me.mnuStrumentiGriglia.BeginGroup = True
        resources.ApplyResources(Me.mnuStrumentiGriglia, "mnuStrumentiGriglia")
        '
        'mnuHelp
        '
        Me.mnuHelp.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuHelpGuida, Me.mnuHelpAbout})
        resources.ApplyResources(Me.mnuHelp, "mnuHelp")
        '
        'mnuHelpGuida
        '
        Me.mnuHelpGuida.ImageIndex = 7
        resources.ApplyResources(Me.mnuHelpGuida, "mnuHelpGuida")
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.BeginGroup = True
        Me.mnuHelpAbout.ImageIndex = 31
        resources.ApplyResources(Me.mnuHelpAbout, "mnuHelpAbout")
        '
        'CtxtMnuBarTV
        '
        Me.CtxtMnuBarTV.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.apriPage, Me.addPage, Me.mnuRimuoviPag, Me.rinomina, Me.proprieta})
        '
        'apriPage
        '
        Me.apriPage.Icon = CType(resources.GetObject("apriPage.Icon"), System.Drawing.Icon)
        resources.ApplyResources(Me.apriPage, "apriPage")
        '
        'addPage
        '
        Me.addPage.BeginGroup = True
        Me.addPage.Icon = CType(resources.GetObject("addPage.Icon"), System.Drawing.Icon)
        Me.addPage.ImageIndex = 26
        resources.ApplyResources(Me.addPage, "addPage")
        '
        'mnuRimuoviPag
        '
        Me.mnuRimuoviPag.Icon = CType(resources.GetObject("mnuRimuoviPag.Icon"), System.Drawing.Icon)
        resources.ApplyResources(Me.mnuRimuoviPag, "mnuRimuoviPag")
        '
        'rinomina
        '
        Me.rinomina.BeginGroup = True
        Me.rinomina.Icon = CType(resources.GetObject("rinomina.Icon"), System.Drawing.Icon)
        resources.ApplyResources(Me.rinomina, "rinomina")
        '
        'proprieta
        '
        Me.proprieta.Icon = CType(resources.GetObject("proprieta.Icon"), System.Drawing.Icon)
        resources.ApplyResources(Me.proprieta, "proprieta")
        '
        'mnuOrdina
        '
        Me.mnuOrdina.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.PortaSu, Me.PortaGiu, Me.HTMLbuild, Me.mnuAnteprima, Me.mnuScarica, Me.mnuScaricaAll, Me.mnuCopia, Me.mnuIncolla, Me.mnuCancella})
        '
        'PortaSu
        '
        resources.ApplyResources(Me.PortaSu, "PortaSu")
        '
        'PortaGiu
        '
        resources.ApplyResources(Me.PortaGiu, "PortaGiu")
        '
        'HTMLbuild
        '
        resources.ApplyResources(Me.HTMLbuild, "HTMLbuild")
        '
        'mnuAnteprima
        '
        resources.ApplyResources(Me.mnuAnteprima, "mnuAnteprima")
        '
        'mnuScarica
        '
        resources.ApplyResources(Me.mnuScarica, "mnuScarica")
        '
        'mnuScaricaAll
        '
        resources.ApplyResources(Me.mnuScaricaAll, "mnuScaricaAll")
        '
        'mnuCopia
        '
        resources.ApplyResources(Me.mnuCopia, "mnuCopia")
        '
        'mnuIncolla
        '
        resources.ApplyResources(Me.mnuIncolla, "mnuIncolla")
        '
        'mnuCancella
        '
        resources.ApplyResources(Me.mnuCancella, "mnuCancella")
        '
        'tbMain
        '
        Me.tbMain.DockLine = 1
        Me.tbMain.DrawActionsButton = False
        Me.tbMain.Guid = New System.Guid("421fa0ea-c53e-4414-8300-6492f5ef2410")
        Me.MyImageList1.SetImageList(Me.tbMain, CType(resources.GetObject("tbMain.ImageList"), Boolean))
        Me.tbMain.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.btnSalvaPagina, Me.biSalva, Me.biEsci, Me.pbGuida})
        resources.ApplyResources(Me.tbMain, "tbMain")
        Me.tbMain.Name = "tbMain"
        '
        'btnSalvaPagina
        '
        Me.btnSalvaPagina.BuddyMenu = Me.mnuFileSalvaPagina
        Me.btnSalvaPagina.ImageIndex = 2
        '
        'biSalva
        '
        Me.biSalva.BuddyMenu = Me.mnuFileSalva
        Me.biSalva.ImageIndex = 3
        resources.ApplyResources(Me.biSalva, "biSalva")
        '
        'biEsci
        '
        Me.biEsci.BeginGroup = True
        Me.biEsci.BuddyMenu = Me.mnuFileEsci
        Me.biEsci.ImageIndex = 8
        resources.ApplyResources(Me.biEsci, "biEsci")
        '
        'pbGuida
        '
        Me.pbGuida.BuddyMenu = Me.mnuHelpGuida
        Me.pbGuida.ImageIndex = 7
        resources.ApplyResources(Me.pbGuida, "pbGuida")
        '
        'tbOrdine
        '
        Me.tbOrdine.DockLine = 3
        Me.tbOrdine.DrawActionsButton = False
        Me.tbOrdine.Guid = New System.Guid("21bfe9fc-bbba-4040-8eee-53351498121d")
        Me.MyImageList1.SetImageList(Me.tbOrdine, CType(resources.GetObject("tbOrdine.ImageList"), Boolean))
        Me.tbOrdine.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.btnSu, Me.btnGiu, Me.btnProprieta, Me.btnAggiungiPagina})
        resources.ApplyResources(Me.tbOrdine, "tbOrdine")
        Me.tbOrdine.Name = "tbOrdine"
        '
        'btnSu
        '
        Me.btnSu.BuddyMenu = Me.PortaSu
        Me.btnSu.Enabled = False
        Me.btnSu.ImageIndex = 25
        resources.ApplyResources(Me.btnSu, "btnSu")
        '
        'btnGiu
        '
        Me.btnGiu.BuddyMenu = Me.PortaGiu
        Me.btnGiu.Enabled = False
        Me.btnGiu.ImageIndex = 26
        resources.ApplyResources(Me.btnGiu, "btnGiu")
        '
        'btnProprieta
        '
        Me.btnProprieta.BeginGroup = True
        Me.btnProprieta.Enabled = False
        Me.btnProprieta.ImageIndex = 27
        resources.ApplyResources(Me.btnProprieta, "btnProprieta")
        '
        'btnAggiungiPagina
        '
        Me.btnAggiungiPagina.BeginGroup = True
        Me.btnAggiungiPagina.BuddyMenu = Me.addPage
        Me.btnAggiungiPagina.Enabled = False
        Me.btnAggiungiPagina.ImageIndex = 0
        '
        'tbGenerazione
        '
        Me.tbGenerazione.DockLine = 4
        Me.tbGenerazione.DrawActionsButton = False
        Me.tbGenerazione.Guid = New System.Guid("835e47aa-fdee-4da3-b644-2d77e5f6e4ae")
        Me.MyImageList1.SetImageList(Me.tbGenerazione, CType(resources.GetObject("tbGenerazione.ImageList"), Boolean))
        Me.tbGenerazione.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.btnAnteprima, Me.btnGeneraHTML, Me.btnScarica, Me.btnScaricaAll})
        resources.ApplyResources(Me.tbGenerazione, "tbGenerazione")
        Me.tbGenerazione.Name = "tbGenerazione"
        '
        'btnAnteprima
        '
        Me.btnAnteprima.BuddyMenu = Me.mnuAnteprima
        Me.btnAnteprima.Enabled = False
        Me.btnAnteprima.ImageIndex = 28
        resources.ApplyResources(Me.btnAnteprima, "btnAnteprima")
        '
        'btnGeneraHTML
        '
        Me.btnGeneraHTML.BuddyMenu = Me.HTMLbuild
        Me.btnGeneraHTML.Enabled = False
        Me.btnGeneraHTML.ImageIndex = 30
        resources.ApplyResources(Me.btnGeneraHTML, "btnGeneraHTML")
        '
        'btnScarica
        '
        Me.btnScarica.BuddyMenu = Me.mnuScarica
        Me.btnScarica.Enabled = False
        Me.btnScarica.ImageIndex = 29
        resources.ApplyResources(Me.btnScarica, "btnScarica")
        '
        'btnScaricaAll
        '
        Me.btnScaricaAll.BuddyMenu = Me.mnuScaricaAll
        Me.btnScaricaAll.Enabled = False
        Me.btnScaricaAll.ImageIndex = 33
        resources.ApplyResources(Me.btnScaricaAll, "btnScaricaAll")
        '
        'tbCopia
        '
        Me.tbCopia.Closable = False
        Me.tbCopia.DockLine = 5
        Me.tbCopia.DrawActionsButton = False
        Me.tbCopia.Guid = New System.Guid("2d68d10c-de06-4924-b5a8-68b564be6606")
        Me.MyImageList1.SetImageList(Me.tbCopia, CType(resources.GetObject("tbCopia.ImageList"), Boolean))
        Me.tbCopia.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.btnCopia, Me.btnIncolla, Me.btnElimina})
        resources.ApplyResources(Me.tbCopia, "tbCopia")
        Me.tbCopia.Name = "tbCopia"
        Me.tbCopia.Resizable = False
        '
        'btnCopia
        '
        Me.btnCopia.BuddyMenu = Me.mnuCopia
        Me.btnCopia.Enabled = False
        Me.btnCopia.ImageIndex = 24
        '
        'btnIncolla
        '
        Me.btnIncolla.BuddyMenu = Me.mnuIncolla
        Me.btnIncolla.Enabled = False
        Me.btnIncolla.ImageIndex = 6
        '
        'btnElimina
        '
        Me.btnElimina.BeginGroup = True
        Me.btnElimina.BuddyMenu = Me.mnuCancella
        Me.btnElimina.Enabled = False
        Me.btnElimina.ImageIndex = 10
        resources.ApplyResources(Me.btnElimina, "btnElimina")
        '
        'bb
        '
        Me.bb.BackColor = System.Drawing.SystemColors.Control
        Me.bb.ButtonSpacing = 2
        resources.ApplyResources(Me.bb, "bb")
        Me.bb.Name = "bb"
        '
        'sb
        '
        CType(Me.sb, TD.SandBar.ToolBar).AllowRightToLeft = True
        resources.ApplyResources(Me.sb, "sb")
        Me.sb.Guid = New System.Guid("2d4df0e7-9c04-4df6-8a4c-c37bb4471e84")
        Me.sb.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.StatusBarItem2, Me.sbData, Me.sbOra})
        Me.sb.Name = "sb"
        Me.sb.OwnerForm = Me
        CType(Me.sb, TD.SandBar.ToolBar).TextAlign = TD.SandBar.ToolBarTextAlign.Right
        '
        'StatusBarItem2
        '
        Me.StatusBarItem2.Stretch = True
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
        Me.sdm.BorderStyle = TD.SandDock.Rendering.BorderStyle.System3DBorder
        Me.sdm.DockSystemContainer = Me
        Me.sdm.OwnerForm = Me
        Me.sdm.Renderer = New TD.SandDock.Rendering.Office2003Renderer
        '
        'winLog
        '
        Me.winLog.AllowClose = False
        Me.winLog.AllowDockBottom = False
        Me.winLog.AllowDockLeft = False
        Me.winLog.AllowDockRight = False
        Me.winLog.AllowDockTop = False
        Me.winLog.AllowFloat = False
        Me.winLog.Controls.Add(Me.ctlLog)
        Me.winLog.Guid = New System.Guid("d164bd70-2bb4-4480-92e5-e5c25399b03d")
        resources.ApplyResources(Me.winLog, "winLog")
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
        Me.DockContainer1.Controls.Add(Me.winLog)
        resources.ApplyResources(Me.DockContainer1, "DockContainer1")
        Me.DockContainer1.LayoutSystem = New TD.SandDock.SplitLayoutSystem(772, 100, System.Windows.Forms.Orientation.Vertical, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(772, 100, New TD.SandDock.DockControl() {Me.winLog}, Me.winLog)})
        Me.DockContainer1.Manager = Me.sdm
        Me.DockContainer1.Name = "DockContainer1"
        '
        'Timer1Secondo
        '
        Me.Timer1Secondo.Enabled = True
        Me.Timer1Secondo.Interval = 1000
        '
        'dwForm
        '
        Me.dwForm.AllowClose = False
        Me.dwForm.Controls.Add(Me.tv)
        Me.dwForm.Controls.Add(Me.bb)
        Me.dwForm.Guid = New System.Guid("5a8ae7e7-b3fe-4926-b22b-3d6b17565264")
        resources.ApplyResources(Me.dwForm, "dwForm")
        Me.dwForm.Name = "dwForm"
        Me.dwForm.ShowOptions = False
        '
        'tv
        '
        resources.ApplyResources(Me.tv, "tv")
        Me.tv.ImageList = Me.IconeTV
        Me.tv.Name = "tv"
        Me.tv.ShowPlusMinus = False
        Me.tv.ShowRootLines = False
        Me.tv.StateImageList = Me.IconeTV
        '
        'IconeTV
        '
        Me.IconeTV.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        resources.ApplyResources(Me.IconeTV, "IconeTV")
        Me.IconeTV.TransparentColor = System.Drawing.Color.Transparent
        '
        'DockContainer3
        '
        Me.DockContainer3.Controls.Add(Me.prop)
        Me.DockContainer3.Controls.Add(Me.strumenti)
        resources.ApplyResources(Me.DockContainer3, "DockContainer3")
        Me.DockContainer3.LayoutSystem = New TD.SandDock.SplitLayoutSystem(205, 309, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(205, 309, New TD.SandDock.DockControl() {Me.prop, Me.strumenti}, Me.strumenti)})
        Me.DockContainer3.Manager = Me.sdm
        Me.DockContainer3.Name = "DockContainer3"
        '
        'prop
        '
        Me.prop.AllowClose = False
        Me.prop.AllowDockBottom = False
        Me.prop.AllowDockTop = False
        Me.prop.Controls.Add(Me.PG)
        Me.prop.Guid = New System.Guid("38fc3f87-f4a9-4eb3-b958-4829cc038cde")
        resources.ApplyResources(Me.prop, "prop")
        Me.prop.Name = "prop"
        Me.prop.ShowOptions = False
        '
        'PG
        '
        Me.PG.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.PG, "PG")
        Me.PG.LineColor = System.Drawing.SystemColors.ScrollBar
        Me.PG.Name = "PG"
        Me.PG.ToolbarVisible = False
        '
        'strumenti
        '
        Me.strumenti.AllowClose = False
        Me.strumenti.AllowCollapse = False
        Me.strumenti.AllowDockBottom = False
        Me.strumenti.AllowDockTop = False
        Me.strumenti.BorderStyle = TD.SandDock.Rendering.BorderStyle.System3DBorder
        Me.strumenti.Controls.Add(Me.tpStrumenti)
        Me.strumenti.Guid = New System.Guid("8c788e5b-90e5-4b95-8289-bf469e326eeb")
        resources.ApplyResources(Me.strumenti, "strumenti")
        Me.strumenti.Name = "strumenti"
        Me.strumenti.ShowOptions = False
        '
        'tpStrumenti
        '
        resources.ApplyResources(Me.tpStrumenti, "tpStrumenti")
        Me.tpStrumenti.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.tpStrumenti.Controls.Add(Me.tfOggBase)
        Me.tpStrumenti.Controls.Add(Me.tfOggAvanzati)
        Me.tpStrumenti.Name = "tpStrumenti"
        '
        'tfOggBase
        '
        Me.tfOggBase.AllowDrop = True
        Me.tfOggBase.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.tfOggBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tfOggBase, "tfOggBase")
        Me.tfOggBase.Controls.Add(Me.tbBase)
        Me.tfOggBase.Name = "TaskFrame1"
        '
        'tbBase
        '
        resources.ApplyResources(Me.tbBase, "tbBase")
        Me.tbBase.BackColor = System.Drawing.SystemColors.Control
        Me.tbBase.CtlContainer = Nothing
        Me.tbBase.Name = "tbBase"
        '
        'tfOggAvanzati
        '
        Me.tfOggAvanzati.AllowDrop = True
        Me.tfOggAvanzati.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.tfOggAvanzati.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tfOggAvanzati, "tfOggAvanzati")
        Me.tfOggAvanzati.Controls.Add(Me.tbAvanzati)
        Me.tfOggAvanzati.Name = "TaskFrame2"
        '
        'tbAvanzati
        '
        Me.tbAvanzati.BackColor = System.Drawing.SystemColors.Control
        Me.tbAvanzati.CtlContainer = Nothing
        resources.ApplyResources(Me.tbAvanzati, "tbAvanzati")
        Me.tbAvanzati.Name = "tbAvanzati"
        '
        'DockContainer2
        '
        Me.DockContainer2.Controls.Add(Me.dwForm)
        resources.ApplyResources(Me.DockContainer2, "DockContainer2")
        Me.DockContainer2.LayoutSystem = New TD.SandDock.SplitLayoutSystem(100, 309, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(100, 309, New TD.SandDock.DockControl() {Me.dwForm}, Me.dwForm)})
        Me.DockContainer2.Manager = Me.sdm
        Me.DockContainer2.Name = "DockContainer2"
        '
        'bp
        '
        resources.ApplyResources(Me.bp, "bp")
        Me.bp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.bp.Name = "bp"
        '
        'frmHTMLMain
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.bp)
        Me.Controls.Add(Me.DockContainer2)
        Me.Controls.Add(Me.DockContainer3)
        Me.Controls.Add(Me.DockContainer1)
        Me.Controls.Add(Me.leftSandBarDock)
        Me.Controls.Add(Me.rightSandBarDock)
        Me.Controls.Add(Me.bottomSandBarDock)
        Me.Controls.Add(Me.topSandBarDock)
        Me.Controls.Add(Me.sb)
        Me.Name = "frmHTMLMain"
        Me.Tag = "Guida\FinestraPrinc.htm"
        Me.topSandBarDock.ResumeLayout(False)
        Me.winLog.ResumeLayout(False)
        Me.DockContainer1.ResumeLayout(False)
        Me.dwForm.ResumeLayout(False)
        Me.DockContainer3.ResumeLayout(False)
        Me.prop.ResumeLayout(False)
        Me.strumenti.ResumeLayout(False)
        Me.tpStrumenti.ResumeLayout(False)
        Me.tfOggBase.ResumeLayout(False)
        Me.tfOggBase.PerformLayout()
        Me.tfOggAvanzati.ResumeLayout(False)
        Me.DockContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
