' Represents one pen of a trend chart: a link to a data channel plus display options such as
' colour, scale, offset and secondary axis. Most properties that come from the channel fall back
' to fixed values when no channel is set. The Setting property converts between this live object
' and the saved PenSettings. It resolves the channel by name through the owning TrendControl,
' which is why the constructor needs that control.
Imports Landador.Extensions

Namespace EVLETIX
Public Class Penna

    Sub New(ByVal trendControl As TrendControl)
        mTrendControl = trendControl
    End Sub
    ''' <summary>
    ''' Reading builds a new PenSettings snapshot each time, with the colour stored as an ARGB
    ''' integer, so changes made to the returned object do not reach the pen.
    ''' </summary>
    Public Property Setting As PenSettings

        Get
            Return New PenSettings() With _
                {
                    .Colore = Colore.ToArgb(),
                    .CanaleSelezionato = Canale,
                    .Selected = Checked,
                    .Scale = mRange,
                    .Offset = mZeroValue,
                    .Axis2 = mAxis2
                }
        End Get

        Set(value As PenSettings)
            With value
                Colore = Color.FromArgb(.Colore)
                ' The channel must be resolved before Checked is assigned, because the Checked
                ' setter reads Canale, which comes from mChannel.
                mChannel = mTrendControl.getChannelFromName(.CanaleSelezionato)
                Checked = .Selected
                mRange = .Scale
                mZeroValue = .Offset
                mAxis2 = .Axis2
            End With
        End Set
    End Property

    Public ReadOnly Property Channel As Channel
        Get
            Return mChannel
        End Get
    End Property

    Public ReadOnly Property EndScale As Double
        Get
            ' Without a channel, the pen reports a scale of 0 to 100.
            If mChannel Is Nothing Then Return 100
            Return mChannel.EndScale
        End Get
    End Property

    Public ReadOnly Property BeginScale As Double
        Get
            If mChannel Is Nothing Then Return 0
            Return mChannel.BeginningScale
        End Get
    End Property

    Public ReadOnly Property UdM As String
        Get
            If mChannel Is Nothing Then Return String.Empty
            Return mChannel.UdM
        End Get
    End Property

    Public ReadOnly Property Description As String
        Get
            If mChannel Is Nothing Then Return String.Empty
            Return mChannel.Description
        End Get
    End Property

    Public Property CursorValue As Double
        Get
            Return mCursorValue
        End Get
        Set(ByVal value As Double)
            mCursorValue = value
        End Set

    End Property

    Public Property SecondoAsse As Boolean
        Get
            Return mAxis2
        End Get
        Set(ByVal value As Boolean)
            mAxis2 = value
        End Set
    End Property

    Public ReadOnly Property Canale As String
        Get
            If mChannel Is Nothing Then Return String.Empty
            Return mChannel.Name
        End Get
    End Property

    Public Property Checked As Boolean
        Get
            Return mChecked
        End Get
        Set(ByVal value As Boolean)
            ' Only a True value is filtered: it is kept only when IsNotEmptyOrWhiteSpace holds for
            ' the channel name, and with no channel Canale returns String.Empty. False is stored
            ' as it is.
            If value Then
                mChecked = Canale.IsNotEmptyOrWhiteSpace()
            Else
                mChecked = value
            End If
        End Set
    End Property

    Public Property Colore As Color = Color.Red
    Public Property Average As Double
    Public Property Max As Double
    Public Property Min As Double

    ''' <summary>
    ''' Range and ZeroValue share their fields with Setting, which saves them as Scale and Offset.
    ''' </summary>
    Public Property Range As Double
        Get
            Return mRange
        End Get
        Set(ByVal value As Double)
            mRange = value
        End Set
    End Property

    Public Property ZeroValue As Double
        Get
            Return mZeroValue
        End Get
        Set(ByVal value As Double)
            mZeroValue = value
        End Set
    End Property

    Public ValoriReali() As Double
    Public ValoriNormalizzati() As Double

    Public Serie As C1.Win.C1Chart.ChartDataSeries

    Private mTrendControl As TrendControl
    Private mChannel As Channel
    Private mChecked As Boolean
    Private mAxis2 As Boolean
    Private mCursorValue As Double
    Private mMin As Double
    Private mMax As Double
    Private mAverage As Double
    Private mZeroValue As Double = 0
    Private mRange As Double = 100
    Public Property ValoreFinale As Double
    Public Property ValoreIniziale As Double
    ''' <summary>
    ''' Sets the channel directly, without the name lookup that Setting performs.
    ''' </summary>
    Public Sub SetCanale(ByVal canale As Channel)
        mChannel = canale
    End Sub

    ''' <summary>
    ''' Returns the channel name, which is empty when no channel is set.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Canale
    End Function
End Class
End Namespace
