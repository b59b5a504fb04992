' Declares the state of the application's main window: designer-created panels, splitters, a list
' view, SandBar menu items, context menus and toolbar buttons, plus the form's own fields. String
' constants name a settings section for window position, size, splitter and pane settings, and a
' second section for recent-file and layout entries. Other fields keep the module copied and the
' module selected, the selected tree node, the current child form, five navigation panes, a report
' document and an FTP client. Handlers and methods that use these fields live in other parts of
' this partial class, which also implements IAggiornaModuli.
#Region " Option "
#Region " Debug "
#Const MONITOR_MEMORIA = False
#Const RETI_DIST = True
#End Region
Option Strict On
Option Explicit On
#End Region
#Region " Import "
Imports Landador.DriverIO
Imports ZNET.Comunicazione
Imports DriverZTWS
Imports System.IO
Imports ZNET.Moduli
Imports ZNET.Moduli.Base
Imports ZNET.Moduli.Report
Imports System.Collections.Generic
Imports TD.SandDock
Imports TD.Eyefinder
Imports TD.SandBar
Imports Landador.Utility
Imports Landador.Report
Imports ZNET.HTML
#End Region

Partial Public Class frmMain
  Inherits System.Windows.Forms.Form
  Implements ZNET.IAggiornaModuli

#Region " Windows Form Designer generated code "

  'Form overrides dispose to clean up the component list.
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
	   ' Managed components are released only on an explicit Dispose call, where disposing is
	   ' True; on the finalizer path they may already be finalized, so they are skipped.
	   If disposing Then
		    ' components stays Nothing when the designer created no non-visual components, so the
		    ' check avoids a NullReferenceException.
		    If Not (components Is Nothing) Then
			     components.Dispose()
		    End If
	   End If
	   ' The base call runs whether or not disposing is True, so the form's own window resources
	   ' are always released.
	   MyBase.Dispose(disposing)
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer
  ''' <summary>
  ''' WithEvents lets Handles clauses in the other parts of this partial class attach to these
  ''' controls' events without explicit AddHandler calls.
  ''' </summary>
  Friend WithEvents pnlSinistra As System.Windows.Forms.Panel
  Friend WithEvents SplitterV1 As System.Windows.Forms.Splitter
  Friend WithEvents SplitterO1 As System.Windows.Forms.Splitter
  Friend WithEvents pnlBasso As System.Windows.Forms.Panel
  Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
  Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
  Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
  Friend WithEvents lv As System.Windows.Forms.ListView
  Friend WithEvents mnuOnlineDataOra As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuOnlineDownloadAvanzato As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuOnlineTWS As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuOnlineStatoTWS As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuOnlineStartTWS As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuOnlineStopTWS As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuOnlineRestartTWS As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuOnlineResetTWS As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuOnlinePLC As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuOnlineStatoPLC As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuOnlineStatoStart As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuOnlineStatoStop As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuOnlineStatoRestart As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuStrumenti As TD.SandBar.MenuBarItem
  Friend WithEvents mnuStrumentiOpzioniLog As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuStrumentiParCOM As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuStrumentiTerminalDebug As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuStrumentiFinestraDiLog As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuStrumentiSelPS As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuStrumentiSelEth As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuStrumentiRete As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuAiuto As TD.SandBar.MenuBarItem
  Friend WithEvents mnuAiutoGuida As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuAiutoAbout As TD.SandBar.MenuButtonItem
  ''' <summary>
  ''' The three ContextMenuBarItem fields are separate popup menus; the Sposta, Copia and Incolla
  ''' items below are also designer-declared and are wired through Handles like the rest.
  ''' </summary>
  Friend WithEvents cmAggiungi As TD.SandBar.ContextMenuBarItem
  Friend WithEvents cmLog As TD.SandBar.ContextMenuBarItem
  Friend WithEvents mnuCmLogCancella As TD.SandBar.MenuButtonItem
  Friend WithEvents cmElimina As TD.SandBar.ContextMenuBarItem
  Friend WithEvents mnuSpostaAvanti As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuSpostaIndietro As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuCopiaConfigurazione As TD.SandBar.MenuButtonItem
  Friend WithEvents mnuIncollaConfigurazione As TD.SandBar.MenuButtonItem
  Friend WithEvents tbMain As TD.SandBar.ToolBar
  Friend WithEvents pbNuovo As TD.SandBar.ButtonItem
  Friend WithEvents pbApri As TD.SandBar.ButtonItem
  Friend WithEvents pbSalva As TD.SandBar.ButtonItem
  Friend WithEvents pbSalvaIsagraf As TD.SandBar.ButtonItem
  Friend WithEvents pbCompila As TD.SandBar.ButtonItem
  Friend WithEvents pbChiudi As TD.SandBar.ButtonItem
  Friend WithEvents pbTree As TD.SandBar.ButtonItem
  Friend WithEvents pbWatch As TD.SandBar.ButtonItem
  Friend WithEvents pbProgetto As TD.SandBar.ButtonItem
  Friend WithEvents pbOPCServer As TD.SandBar.ButtonItem

#End Region

#Region " Costanti "
#Region " Registro "
#Region " Impostazioni Finestra "
  ''' <summary>
  ''' This value is the section name and the following constants are key names within it, so the
  ''' code that saves and the code that restores the window layout must use the same strings or
  ''' saved values will not be found.
  ''' </summary>
  Const sezImpostazioniFinestra As String = "Impostazioni Finestra"
  Const chStato As String = "Stato"
  Const chLeft As String = "Left"
  Const chTop As String = "Top"
  Const chWidth As String = "Width"
  Const chHeight As String = "Height"
      Const chSplitterOAlta As String = "SplitterOAlta"
      Const chSplitterO As String = "SplitterO"
      Const chSplitterV As String = "SplitterV"
      Const chTree As String = "Tree"
      Const chWatch As String = "Watch"
      Const chProgetto As String = "Progetto"
#End Region
#Region " File Recenti "
      ''' <summary>
      ''' Recent-file and layout entries are grouped under their own section, kept apart from the
      ''' window settings above.
      ''' </summary>
      Const sezFileRecenti As String = "FileRecenti"
      Const chFileRec As String = "FileRec"
      Const chLayout As String = "Layout"
      Const MAX_FILE_RECENTI As Integer = 9
#End Region
#End Region
#End Region

#Region " Membri "

      '********************************************************************
      Dim FileWriter As StreamWriter
      Dim ftp As Landador.FTP.ClientFTP

      Const MARGINE_PULSANTI As Integer = 5
  Dim mPosizioneSplitter As Integer
  ''' <summary>
  ''' Declared WithEvents so the report's events can be handled through Handles clauses; assigning a
  ''' new document moves those handlers to it.
  ''' </summary>
  Dim WithEvents report As ReportDocument

#Region " Report "
      Dim CounterOperaz As Integer
      Const MARGINE_PAG As Integer = 70
#End Region

#Region " Moduli "
      ''' <summary>
      ''' Two separate fields let a module stay copied while the selection moves to another module.
      ''' </summary>
      Dim mModuloCopiato As Moduli.Modulo
      Dim mModuloSelezionato As Moduli.Modulo
#End Region

#End Region

#Region " Proprietà "
#Region " Progetto "
#Region " File Recenti "
#End Region
#Region " Nodo "
      Dim mNodoSelezionato As System.Windows.Forms.TreeNode
#End Region
#Region " Pulsanti "
#End Region
#End Region
#Region " Form "
      ''' <summary>
      ''' Public and WithEvents, so other code can assign the current form; on reassignment VB
      ''' detaches handlers from the old form and attaches them to the new one.
      ''' </summary>
      Public WithEvents FinCorrente As Form
#End Region
#Region " Connessioni "
#End Region
#Region " Cosa voglio visualizzare "

      ''' <summary>
      ''' A single Dim declares all five panes; each stays Nothing until it is assigned.
      ''' </summary>
      Dim npDR, npFile, npTelecontrollo, npFunzioni, npVariabili As TD.Eyefinder.NavigationPane
#End Region
#End Region

#Region " eventi "
#Region " comandi di menu "

#End Region
#End Region

#Region " Variabili "
  'Web server
  Public WithEvents frmHTML As EVLETIX.HTML.frmHTMLMain

  'Dichiarazioni di thread
  Dim WithEvents mAsyncTemp As AsyncOp

#End Region

  End Class
