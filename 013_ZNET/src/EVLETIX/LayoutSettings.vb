' Holds the per-user layout of the trend and alarm views and saves and restores it through
' UserSettingsBase. LayoutSettings is the root object restored from a file. It owns a list of
' TrendSettings, each of which owns a list of PenSettings, and it also holds one AlarmsSettings.
' RestoreOrEmpty is the lenient way in: it yields either the restored object or a new one bound to
' the given file path.
Imports Landador.Configurazione

Namespace EVLETIX
    Public Class LayoutSettings
        Inherits UserSettingsBase


        Private mTrendsSettings As New List(Of TrendSettings)

        Public Sub New()

        End Sub

        Public Sub New(ByVal file As String)
            MyBase.New(file)
        End Sub

        ''' <summary>
        ''' Shadows replaces the base Restore so that callers get a LayoutSettings instead of the
        ''' generic base result.
        ''' </summary>
        Public Shared Shadows Function Restore(ByVal file As String) As LayoutSettings
            Return UserSettingsBase.Restore(Of LayoutSettings)(file)
        End Function

        Public Shared Shadows Function Restore() As LayoutSettings
            Return UserSettingsBase.Restore(Of LayoutSettings)()
        End Function

        ''' <summary>
        ''' If the file is missing, or restoring it throws, the exception is discarded and a new
        ''' LayoutSettings carrying the same path is returned.
        ''' </summary>
        Public Shared Function RestoreOrEmpty(ByVal file As String) As LayoutSettings
            If IO.File.Exists(file) Then
                Try
                    Return UserSettingsBase.Restore(Of LayoutSettings)(file)
                Catch ex As Exception
                End Try
            End If

            Return New LayoutSettings(file)
        End Function

        Public ReadOnly Property TrendsSettings As List(Of TrendSettings)
            Get
                Return mTrendsSettings
            End Get
        End Property

        ''' <summary>
        ''' Auto-property with no initializer, so it stays Nothing until it is assigned or restored.
        ''' </summary>
        Public Property AlarmsSettings As AlarmsSettings

    End Class

    Public Class AlarmsSettings
        Public cbStartChecked As Boolean
        Public cbEndChecked As Boolean
        Public Colonna0Width As Integer
        Public Colonna1Width As Integer
        Public Colonna2Width As Integer
    End Class


    Public Class TrendSettings

        Public Sub New()

        End Sub

        Public Property Name As String
            Get
                ' A null or empty name is replaced with the default and stored, so the getter
                ' never returns an empty value.
                If String.IsNullOrEmpty(mName) Then
                    mName = "Trend Viewer"
                End If
                Return mName
            End Get
            Set(ByVal value As String)
                mName = value
            End Set
        End Property

        Private mName As String = "Trend Viewer"


        Public Property Normalizzazione As TipoNormalizzazione
        Public Property OrientamentoOrizzontale As Boolean
        Public Property ValoriAnalogici As Boolean
        Public Property ShowGraphLabel As Boolean = True
        Public Property ShowVIVF As Boolean = True

        Public Property AutoFS1 As Boolean
        Public Property AutoIS1 As Boolean
        Public Property AutoFS2 As Boolean
        Public Property AutoIS2 As Boolean
        Public Property ValueFS1 As Double
        Public Property ValueIS1 As Double
        Public Property ValueFS2 As Double
        Public Property ValueIS2 As Double
        Public Property UdM1 As String
        Public Property UdM2 As String
        Private mPens As New List(Of PenSettings)

        Public ReadOnly Property Pens As List(Of PenSettings)
            Get
                Return mPens
            End Get
        End Property

    End Class

    Public Class PenSettings
        Public Property Colore As Integer
        Public Property CanaleSelezionato As String
        Public Property Selected As Boolean
        ''' <summary>
        ''' These defaults match the starting range and zero value of Penna, so a new pen and a new
        ''' setting describe the same scale.
        ''' </summary>
        Public Property Scale As Double = 100 'default value
        Public Property Offset As Double = 0 'default value
        Public Property Axis2 As Boolean
    End Class


End Namespace
