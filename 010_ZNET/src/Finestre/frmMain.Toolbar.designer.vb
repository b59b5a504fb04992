Namespace Finestre
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents miAiutoSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miAiutoLicenza As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miAiutoUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miAiutoAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmElimina As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents miSpostaAvanti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSpostaIndietro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmEliminaSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miCopiaConfigurazione As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miIncollaConfigurazione As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsMain As System.Windows.Forms.ToolStrip
    Friend WithEvents tbNuovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbApri As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbSalva As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbChiudi As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbSep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbTree As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbWatch As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbProgetto As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbSep3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbConfigToTWS As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbSep4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbSep5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbCodesysProject As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbEsci As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbGuida As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbWebFacory As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbOPCServerIO As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbSep6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbCodesys As System.Windows.Forms.ToolStripButton
    Friend WithEvents ss As System.Windows.Forms.StatusStrip
    Friend WithEvents sl As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents slOra As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents slData As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmAggiungi As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents pnlCentrale As System.Windows.Forms.Panel
    Friend WithEvents tbStraton As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbStratonProject As System.Windows.Forms.ToolStripButton
    Friend WithEvents miOnlineCompilaProgetto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbCompilaProgetto As System.Windows.Forms.ToolStripButton
    Friend WithEvents miOnlineTwsPlcStatus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmEliminaSep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miCopia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miIncolla As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miStrumentiCopia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miStrumentiIncolla As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmEliminaSep3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miEsportaComeModulo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miProgettoParametriDiConnessione As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
