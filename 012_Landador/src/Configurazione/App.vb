Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices

Namespace Configurazione

    ''' <summary>
    ''' Estensioni dei file che accompagnano l'eseguibile (vedi App.GetFileApp).
    ''' </summary>
    Public Enum Estensioni
        ''' <summary>Guida HTML compilata (.chm).</summary>
        HTMLHelp
        ''' <summary>Guida (.chm), come HTMLHelp.</summary>
        Help
        ''' <summary>Pagina HTML (.htm).</summary>
        htm_file
    End Enum

    ''' <summary>
    ''' Informazioni sull'applicazione in esecuzione (l'assembly di avvio): nome, versione,
    ''' azienda e cartelle.
    ''' </summary>
    Public NotInheritable Class App

        Private Sub New()
        End Sub

#Region "Assembly"
        ''' <summary>L'assembly dell'applicazione: quello di avvio, o quello che chiama Landador.</summary>
        Private Shared ReadOnly Property AsmApp() As System.Reflection.Assembly
            Get
                Dim a As System.Reflection.Assembly = System.Reflection.Assembly.GetEntryAssembly()
                If a Is Nothing Then a = System.Reflection.Assembly.GetCallingAssembly()
                Return a
            End Get
        End Property

        Private Shared ReadOnly Property Attributi() As AssemblyAttributes
            Get
                Return New AssemblyAttributes(AsmApp)
            End Get
        End Property

        ''' <summary>Nome dell'assembly (per esempio "ZNET"), usato per i file di log e impostazioni.</summary>
        Public Shared ReadOnly Property Assembly() As String
            Get
                Return AsmApp.GetName().Name
            End Get
        End Property

        ''' <summary>Nome dell'applicazione (titolo dell'assembly).</summary>
        Public Shared ReadOnly Property Nome() As String
            Get
                Return Attributi.Title
            End Get
        End Property

        ''' <summary>Descrizione dell'applicazione; se manca, il titolo.</summary>
        Public Shared ReadOnly Property Descrizione() As String
            Get
                Dim d As String = Attributi.Description
                If String.IsNullOrEmpty(d) Then d = Attributi.Title
                Return d
            End Get
        End Property

        Public Shared ReadOnly Property Azienda() As String
            Get
                Return Attributi.Company
            End Get
        End Property

        Public Shared ReadOnly Property Copyright() As String
            Get
                Return Attributi.Copyright
            End Get
        End Property

        ''' <summary>GUID dell'assembly (GuidAttribute); Guid.Empty se non è dichiarato.</summary>
        Public Shared ReadOnly Property GUID() As Guid
            Get
                Dim g() As Object = AsmApp.GetCustomAttributes(GetType(GuidAttribute), False)
                If g.Length = 0 Then Return Guid.Empty
                Return New Guid(DirectCast(g(0), GuidAttribute).Value)
            End Get
        End Property
#End Region

#Region "Versione"
        ''' <summary>Versione completa, per esempio "2.5.9.0".</summary>
        Public Shared ReadOnly Property Versione() As String
            Get
                Return AsmApp.GetName().Version.ToString()
            End Get
        End Property

        ''' <summary>Versione senza il numero di beta, per esempio "2.5.9".</summary>
        Public Shared ReadOnly Property VersioneFormattata() As String
            Get
                Return AsmApp.GetName().Version.ToString(3)
            End Get
        End Property

        Public Shared ReadOnly Property VersioneMaggiore() As Integer
            Get
                Return AsmApp.GetName().Version.Major
            End Get
        End Property

        Public Shared ReadOnly Property VersioneMinore() As Integer
            Get
                Return AsmApp.GetName().Version.Minor
            End Get
        End Property

        ''' <summary>
        ''' Numero di beta: la quarta parte della versione (0 per una versione rilasciata).
        ''' </summary>
        Public Shared ReadOnly Property Build() As Integer
            Get
                Return AsmApp.GetName().Version.Revision
            End Get
        End Property
#End Region

#Region "Cartelle"
        ''' <summary>Cartella dell'eseguibile, senza separatore finale.</summary>
        Public Shared ReadOnly Property Path() As String
            Get
                Return Directory.TrimEnd(IO.Path.DirectorySeparatorChar, IO.Path.AltDirectorySeparatorChar)
            End Get
        End Property

        ''' <summary>Cartella dell'eseguibile, con il separatore finale.</summary>
        Public Shared ReadOnly Property Directory() As String
            Get
                Dim d As String = IO.Path.GetDirectoryName(AsmApp.Location)
                If Not d.EndsWith(IO.Path.DirectorySeparatorChar) Then d &= IO.Path.DirectorySeparatorChar
                Return d
            End Get
        End Property

        ''' <summary>
        ''' File accanto all'eseguibile con lo stesso nome e l'estensione indicata.
        ''' </summary>
        Public Shared Function GetFileApp(ByVal estensione As Estensioni) As String
            Dim ext As String
            Select Case estensione
                Case Estensioni.HTMLHelp, Estensioni.Help
                    ext = ".chm"
                Case Else
                    ext = ".htm"
            End Select
            Return Directory & Assembly & ext
        End Function
#End Region

    End Class

End Namespace
