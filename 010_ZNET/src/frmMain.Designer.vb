Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents IconeTV As System.Windows.Forms.ImageList
    Friend WithEvents SplitterO0 As System.Windows.Forms.Splitter
    Friend WithEvents pnlAlto As System.Windows.Forms.Panel
    Friend WithEvents tcLogDebug As TD.SandDock.TabControl
    Friend WithEvents tpErrori As TD.SandDock.TabPage
    Friend WithEvents tpDebug As TD.SandDock.TabPage
    Friend WithEvents pnlConnetti As System.Windows.Forms.Panel
    Friend WithEvents lblStato As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbSeriali As System.Windows.Forms.ComboBox
    Friend WithEvents btnConnetti As System.Windows.Forms.Button
    Friend WithEvents txtRicezione As System.Windows.Forms.TextBox
    Friend WithEvents Timer1Secondo As System.Windows.Forms.Timer
#Region "Men&iuml; - Toolbar"
    Friend WithEvents SBM As TD.SandBar.SandBarManager
    Friend WithEvents leftSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents rightSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents bottomSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents topSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents mb As TD.SandBar.MenuBar

    Friend WithEvents sb As TD.SandBar.StatusBar
    Friend WithEvents sbi0 As TD.SandBar.StatusBarItem
    Friend WithEvents mnuFile As TD.SandBar.MenuBarItem
    Friend WithEvents mnuFileNuovo As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuFileApri As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuFileApriZTWS As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuFileChiudi As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuFileSalva As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuFileSalvaConNome As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuFileSalvaIsagraf As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuFileReport As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuFileAnteprima As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuFileStampa As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuFileProgettiRecenti As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuFileEsci As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuProgetto As TD.SandBar.MenuBarItem
    Friend WithEvents mnuProgettoProprietà As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuProgettoOpzioni As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuProgettoDataRecorder As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuAggiungiModulo As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuEliminaModulo As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuProgettoTrovaModuli As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuProgettoWizard As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuProgettoOccupazione As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuOnline As TD.SandBar.MenuBarItem
    Friend WithEvents mnuOnlineScaricaAll As TD.SandBar.MenuButtonItem


    Friend WithEvents mnuOnlineScarica As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuOnlineScaricaModuli As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuOnlineScaricaIsagraf As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuOnlineIndirizzo As TD.SandBar.MenuButtonItem

#End Region

End Class
