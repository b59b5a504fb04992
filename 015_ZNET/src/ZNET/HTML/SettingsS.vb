' Application settings persisted through UserSettingsBase: log settings, window placement, recent
' files and grid size are public fields saved by XML serialisation, while the fields marked
' XmlIgnore are left out and take their values from code. ImpostazioniFinestra groups the window's
' position, size, state, layout strings, column widths and minimised flag.
Imports Landador.Configurazione
Imports System.Xml.Serialization
Imports System.Windows.Forms
Imports System.Drawing

Namespace ZNET.HTML
    Public Class Settings
        Inherits UserSettingsBase

        ''' <summary>
        ''' Computed once, when the class is first used, from App.Directory; each instance's
        ''' CartellaProgetti starts from it.
        ''' </summary>
        <XmlIgnore()> Public Shared DefaultCartellaProgetti As String = App.Directory & "Progetti"

        ' Serializzati

        Public SettingsLog As Landador.McLog.ImpostazioniLog
        ''' <summary>
        ''' Neither constructor creates it, so on a new instance it is Nothing until assigned.
        ''' </summary>
        Public SettingsFinestra As ImpostazioniFinestra
        Public FileRecenti As ArrayList
        Public GridSize As Drawing.Size

        ' Non serializzati
        <XmlIgnore()> Public CartellaProgetti As String = DefaultCartellaProgetti

        Sub New()
            init()
        End Sub

        Sub New(ByVal File As String)
            MyBase.New(File)
            init()
        End Sub

        Private Sub init()

        End Sub

        Public Shared Shadows Function Restore(ByVal file As String) As Settings
            Return UserSettingsBase.Restore(Of Settings)(file)
        End Function
        Public Shared Shadows Function Restore(ByVal stream As System.IO.Stream) As Settings
            Return UserSettingsBase.Restore(Of Settings)(stream)
        End Function
        Public Shared Shadows Function Restore() As Settings
            Return UserSettingsBase.Restore(Of Settings)()
        End Function

    End Class

    ''' <summary>
    ''' Impostazioni per le finestre
    ''' </summary>
    ''' <remarks></remarks>
    Public Class ImpostazioniFinestra
        Public Left As Integer
        Public Top As Integer
        Public Width As Integer
        Public Height As Integer
        Public WindowState As FormWindowState

        Public DockingLayout As String
        Public ToolbarLayout As String

        Public lvErroriColumnsWidths As Integer()

        Public RidottoAIcona As Boolean

    End Class
End Namespace
