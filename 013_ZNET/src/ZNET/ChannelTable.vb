' Holds the descriptive settings of one channel: name, description, digital flag, unit, scale
' bounds, sampling time and table name. The properties store and return their fields with no
' checks, and ToString joins three of them into one display line.
Namespace ZNET
Public Class ChannelTable
    Private mName As String
    Private mDescription As String
    Private mIsDigital As Boolean
    Private mUdM As String
    ''' <summary>
    ''' Nothing requires BeginningScale to be below EndScale, so a reversed or equal range is stored
    ''' as given.
    ''' </summary>
    Private mBeginningScale As Double
    Private mEndScale As Double
    Private mSamplingTime As Integer ''Millisecondi
    Private mTable As String

    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal value As String)
            mDescription = value
        End Set
    End Property
    Public Property IsDigital() As Boolean
        Get
            Return mIsDigital
        End Get
        Set(ByVal value As Boolean)
            mIsDigital = value
        End Set
    End Property
    Public Property UdM() As String
        Get
            Return mUdM
        End Get
        Set(ByVal value As String)
            mUdM = value
        End Set
    End Property
    Public Property BeginningScale() As Double
        Get
            Return mBeginningScale
        End Get
        Set(ByVal value As Double)
            mBeginningScale = value
        End Set
    End Property
    Public Property EndScale() As Double
        Get
            Return mEndScale
        End Get
        Set(ByVal value As Double)
            mEndScale = value
        End Set
    End Property
    Public Property SamplingTime() As Integer
        Get
            Return mSamplingTime
        End Get
        Set(ByVal value As Integer)
            mSamplingTime = value
        End Set
    End Property
    Public Property Table() As String
        Get
            Return mTable
        End Get
        Set(ByVal value As String)
            mTable = value
        End Set
    End Property

    Public Overrides Function ToString() As String
        ' For Name "T1", Table "Temp" and IsDigital True this returns "T1 - Temp - True". A
        ' Nothing string joins as empty, so an unnamed channel gives " - Temp - False".
        Return mName & " - " & mTable & " - " & CStr(mIsDigital)
    End Function
End Class
End Namespace
