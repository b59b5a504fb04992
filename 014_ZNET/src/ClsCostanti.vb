' Holds the application settings as public fields: PPP command strings, file-logger lists, a
' nested serial/TCP node description, analog input setup and lists of serial option values.
' Loading goes through the Landador UserSettingsBase, and each Restore overload returns the result
' already typed as ClsCostanti.
Imports System.IO
Imports Landador.CSV_Utility
Imports Landador


''' <summary>
''' Application settings, saved and loaded through the Landador library's UserSettingsBase.
''' </summary>
Public Class ClsCostanti
    Inherits Landador.Configurazione.UserSettingsBase
#Region "Variabili Generali"
#Region "PPP"
    Public StrPPPDisconnect As String
    Public StrPPPInit As String
#End Region

#Region "  FileLogger"
    Public FileLogDati() As String
    Public ExtDaCancellare() As String
#End Region
#Region "TWS"
    Public TWS As clsTws
#Region "TWS"
    ''' <summary>
    ''' One node's connection settings, covering both serial line parameters and a TCP address with
    ''' timeout. Delay and each Parametro entry carry their own name, default and bounds.
    ''' </summary>
    Public Class clsTws

        Public Node As Integer

        Public ProjectCode As Integer
        Public Serial As Integer
        Public Channel As Integer
        Public Baud_Rate As Integer
        Public Parity As String
        Public Lenght As Integer
        Public StopBit As Integer
        Public Half_Duplex As String
        Public ScanRate As Integer
        Public IndirizzoTCP As String
        Public TimeoutTCP As Integer
        Public ProfilerFlags As Integer

        Public Delay As clsParametri

        Public Parametro() As clsParametri

    End Class
    ''' <summary>
    ''' A named integer setting with a default and Min/Max bounds; nothing in this class enforces
    ''' the bounds.
    ''' </summary>
    Public Class clsParametri

        Public Nome As String
        Public [Default] As Integer
        Public Min As Integer
        Public Max As Integer

    End Class
#End Region
#End Region
#End Region

#Region "Variabili Globali"

    Public IngressiAnalogici() As Config.IngAnalogici
#End Region


#Region "Definizione"
    ''' <summary>
    ''' Arrays of serial option values, kept apart from the single values that clsTws holds for its
    ''' node.
    ''' </summary>
    Public Parity() As String
    Public LunghezzaDati() As Integer
    Public StopBit() As Integer
    Public HalfDuplex() As String
#End Region

#Region "SERIALIZZAZIONE"
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Hands the file path to the base settings class.
    ''' </summary>
    Public Sub New(ByVal File As String)
        MyBase.New(File)
    End Sub

    ''' <summary>
    ''' Shadows the base Restore so callers receive a ClsCostanti directly. Each overload delegates
    ''' to the generic base method for a file, a stream or the default source, then casts the
    ''' result.
    ''' </summary>
    Public Shared Shadows Function Restore(ByVal file As String) As ClsCostanti
        Return CType(Landador.Configurazione.UserSettingsBase.Restore(Of ClsCostanti)(file), ClsCostanti)
    End Function
    Public Shared Shadows Function Restore(ByVal stream As Stream) As ClsCostanti
        Return CType(Landador.Configurazione.UserSettingsBase.Restore(Of ClsCostanti)(stream), ClsCostanti)
    End Function
    Public Shared Shadows Function Restore() As ClsCostanti
        Return CType(Landador.Configurazione.UserSettingsBase.Restore(Of ClsCostanti)(), ClsCostanti)
    End Function
#End Region

End Class
