' Holds the per-user settings kept between runs: a Settings object built on UserSettingsBase that
' carries the recent files, the log settings and an ImpostazioniFinestra with the main window's
' bounds, state, docking and toolbar layouts and error-list column widths. Members marked
' XmlIgnore stay out of XML serialization, so the language and the projects folder are set by
' startup code on each run instead.
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.IO
Imports Landador.Configurazione
Imports System.Xml.Serialization

Namespace ZNET
Public Class Settings
    Inherits UserSettingsBase

#Region " Proprieta "
    ''' <summary>
    ''' Italian by default; startup overwrites it with the language file's value right after the
    ''' settings are restored.
    ''' </summary>
    Private mLanguage As Languages = Languages.Italiano

    ''' <summary>
    ''' Not initialized here, so it stays Nothing unless assigned or filled by deserialization.
    ''' </summary>
    Private mFileRecenti As List(Of String)

    Public SettingsLog As Landador.McLog.ImpostazioniLog

    Private mSettingsFinestra As ImpostazioniFinestra

    ''' <summary>Cartella di lavoro</summary>
    <XmlIgnore()> _
    Public CartellaProgetti As String = DefaultCartellaProgetti

    <XmlIgnore()> _
    Public Shared DefaultCartellaProgetti As String = App.Directory & "Progetti"
#End Region

    '== Costruttore senza parametri per la deserializzazione
    Public Sub New()
    End Sub

    '== Costruttore (deve avere gli stessi parametri di UserSettingsBase)
    Public Sub New(ByVal File As String)
        MyBase.New(File)
    End Sub

#Region "Proprietà"
    <XmlIgnore()> _
    Public Property Language() As Languages
        Get
            Return mLanguage
        End Get
        Set(ByVal value As Languages)
            mLanguage = value
        End Set
    End Property

    Public Property FileRecenti() As System.Collections.Generic.List(Of String)
        Get
            Return mFileRecenti
        End Get
        Set(ByVal value As System.Collections.Generic.List(Of String))
            mFileRecenti = value
        End Set
    End Property

    Public Property SettingsFinestra() As ImpostazioniFinestra
        Get
            Return mSettingsFinestra
        End Get
        Set(ByVal value As ImpostazioniFinestra)
            mSettingsFinestra = value
        End Set
    End Property
#End Region

End Class

Public Class ImpostazioniFinestra
    Public Left, Top, Width, Height As Integer
    Public WindowState As FormWindowState
    Public DockingLayout As String
    Public ToolbarLayout As String
    Public lvErroriColumnsWidths() As Integer
    Public RidottoAIcona As Boolean
End Class
End Namespace
