Imports Landador.Configurazione

Partial Public Class ClsCostanti
    Inherits UserSettingsBase

    ''' <summary>
    ''' Leaves every field at its default, so the arrays and TWS stay Nothing until they are
    ''' assigned or restored.
    ''' </summary>
    Sub New()

    End Sub

    ''' <summary>
    ''' Only passes the file path to the base constructor and sets no field of its own.
    ''' </summary>
    Sub New(ByVal File As String)
        MyBase.New(File)
    End Sub

    ''' <summary>
    ''' These overloads only fix the type argument of the base Restore, for a file, a stream or the
    ''' default source.
    ''' </summary>
    Overloads Shared Function Restore(ByVal file As String) As ClsCostanti
        Return UserSettingsBase.Restore(Of ClsCostanti)(file)
    End Function

    Overloads Shared Function Restore(ByVal stream As System.IO.Stream) As ClsCostanti
        Return UserSettingsBase.Restore(Of ClsCostanti)(stream)
    End Function

    Overloads Shared Function Restore() As ClsCostanti
        Return UserSettingsBase.Restore(Of ClsCostanti)()
    End Function

    ''' <summary>
    ''' All the arrays below start as Nothing, so code must check them before indexing.
    ''' </summary>
    Public FileLogDati() As String
    Public TWS As clsTws
    Public IngressiAnalogici() As Config.IngAnalogici
    Public Parity() As String
    Public LunghezzaDati() As Integer
    Public StopBit() As Integer

    Partial Public Class clsTws
        Enum ParametersTWS
            RequestTimeout
            RequestNtry
            Delay
        End Enum
        Public ScanRate As Integer
        Public ScanRateOnError As Integer

        Public IndirizzoTCP As String
        Public TimeoutTCP As Integer

        ''' <summary>
        ''' Each entry holds an integer default with Min and Max bounds, but no code here checks
        ''' that the default lies between them.
        ''' </summary>
        Public Parametro() As clsParametri
    End Class

    Public Class clsParametri
        Public Nome As String
        ''' <summary>
        ''' The brackets are needed because Default is a Visual Basic keyword.
        ''' </summary>
        Public [Default] As Integer
        Public Min As Integer
        Public Max As Integer
    End Class
End Class
