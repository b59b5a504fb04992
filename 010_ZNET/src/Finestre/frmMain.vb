' Holds the fields of the main window form. Controls, the status window, the HTTP helper and the
' updater are declared WithEvents so Handles clauses can attach to them. Constant keys name the
' window-settings and recent-projects sections of the settings file. A COM2 connection is built
' with the form as its argument, and the last copied and selected modules are tracked.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Threading

Imports ZNET.Helpers.Shorthand
Imports ZNET.Controlli

Imports Landador.Background
Imports Landador.McLog

Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IAggiornaModuli

    'Richiesto da Progettazione Windows Form

    Friend WithEvents tvTelecontrollo As TreeView
    Friend WithEvents miProgettoTelecontrollo As ToolStripMenuItem
    Friend WithEvents miFileCreaZip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctlLog As Landador.McLog.LoggerControl
    Friend WithEvents miTrasformaInGenerico As System.Windows.Forms.ToolStripMenuItem

    Private mNodoSelezionato As TreeNode ' Nodo del Tree corrispondente al modulo selezionato
    Private WithEvents mPulsanteTWS As ButtonModulo

    ''' <summary>
    ''' Assigning a different control to this WithEvents field moves every Handles-bound event
    ''' handler to the new control and detaches it from the old one.
    ''' </summary>
    Private WithEvents mControlloCorrente As Control

    Private WithEvents mHttp As Http

    Private Const MARGINE_PULSANTI As Integer = 5
    Private mPosizioneSplitter As Integer

    Dim npFile As TD.Eyefinder.NavigationPane
    Dim npTelecontrollo As TD.Eyefinder.NavigationPane
    Dim npFunzioni As TD.Eyefinder.NavigationPane
    Dim npVariabili As TD.Eyefinder.NavigationPane

    Private WithEvents mFrmStatoTWS As frmStatoTWS

#Region "   Impostazioni Finestra"

    ''' <summary>
    ''' Window state, position, size and the three splitter positions are each kept under their own
    ''' key within this section.
    ''' </summary>
    Private Const sezImpostazioniFinestra As String = "Impostazioni Finestra"
    Private Const chStato As String = "Stato"
    Private Const chLeft As String = "Left"
    Private Const chTop As String = "Top"
    Private Const chWidth As String = "Width"
    Private Const chHeight As String = "Height"
    Private Const chSplitterOAlta As String = "SplitterOAlta"
    Private Const chSplitterO As String = "SplitterO"
    Private Const chSplitterV As String = "SplitterV"

    Private Const chTree As String = "Tree"
    Private Const chWatch As String = "Watch"
    Private Const chProgetto As String = "Progetto"
#End Region

#Region "   Progetti Recenti"

    Private Const sezFileRecenti As String = "FileRecenti"
    Private Const chFileRec As String = "FileRec"
    ''' <summary>
    ''' Upper bound on recent-project entries kept under the FileRecenti section.
    ''' </summary>
    Private Const MAX_FILE_RECENTI As Integer = 9

#End Region

    Private WithEvents mUpdater As it.dratefen.updater.Updater
    Private Const UpdateUrl As String = "http://updates.example/Software/ZNET4/v2/znet4_ver.xml"
    ''' <summary>
    ''' Key of the settings file (section Impostazioni) that holds the update address; UpdateUrl
    ''' when it is not set.
    ''' </summary>
    Private Const chUpdateUrl As String = "UpdateUrl"
    Private Const UpdateSectionVersion As String = "/zn/version_dots"
    Private Const UpdateSectionUrl As String = "/zn/url"

    ''' <summary>
    ''' Field initializers run during construction before the constructor body, so COM2 receives
    ''' this form before its designer controls may exist.
    ''' </summary>
    Private WithEvents mConn As New Landador.DriverIO.COM2(Me)
    Private FileWriter As System.IO.StreamWriter

    Private Const ModuliUtente As String = "miModuliUtente"
    Private Const ModuliUtenteProgetto As String = "miModuliUtenteProgetto"

    ''' <summary>
    ''' Kept apart from the selected module so a copied module survives later changes of selection.
    ''' </summary>
    Private mModuloCopiato As Moduli.Modulo
    Private mModuloSelezionato As Moduli.Modulo

End Class
End Namespace
