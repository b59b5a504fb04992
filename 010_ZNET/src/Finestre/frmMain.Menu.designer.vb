Namespace Finestre
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnu As System.Windows.Forms.MenuStrip
    Friend WithEvents ZnetImageList As Dratefen.Controlli.ZnetImageList
    Friend WithEvents miFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miFileNuovo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miFileApri As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miFileApriZTWS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miFileChiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miFileSalva As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miFileSalvaConNome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miFileSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miFileProgettiRecenti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miFileSep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miFileEsci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miProgetto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miProgettoProprieta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miProgettoOpzioni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miProgettoWebFactory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miProgettoSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miAggiungiModulo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miEliminaModulo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miProgettoSep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miProgettoTrovaModuli As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miProgettoWizard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miProgettoSep3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miProgettoOccupazione As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miAggiungiModuloD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miAggiungiModuloA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miAggiungiModuloI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miAggiungiModuloOld As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miOnline As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miOnlineConfigToTWS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miOnlineScaricaModuli As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miOnlineUploadZipToTarget As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miOnlineSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miOnlineIndirizzo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miOnlineDataOra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miOnlineDownloadAvanzato As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miOnlineSep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miStrumenti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miStrumentiOpzioniLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miStrumentiParCOM As ToolStripMenuItem
    Friend WithEvents miStrumentiTerminalDebug As ToolStripMenuItem
    Friend WithEvents miStrumentiFinestraDiLog As ToolStripMenuItem
    Friend WithEvents miStrumentiSep1 As ToolStripSeparator
    Friend WithEvents miStrumentiSelPS As ToolStripMenuItem
    Friend WithEvents miStrumentiSelEth As ToolStripMenuItem
    Friend WithEvents miStrumentiSep2 As ToolStripSeparator
    Friend WithEvents miStrumentiRete As ToolStripMenuItem
    Friend WithEvents miAiuto As ToolStripMenuItem
    Friend WithEvents miAiutoGuida As ToolStripMenuItem
End Class
End Namespace
