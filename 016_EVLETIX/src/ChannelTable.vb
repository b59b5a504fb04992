''' <summary>
''' Holds a channel name, a table name and a flag for whether the channel is digital. The
''' constructor sets all three together, and each property can later read or replace one of them
''' independently, with no validation and no derived values.
''' </summary>
Public Class ChannelTable
    Private mChannelName As String
    Private mTable As String
    Private mIsDigital As Boolean
    Public Sub New(ByVal channel As String, ByVal table As String, ByVal isDigital As Boolean)
        mChannelName = channel
        mTable = table
        mIsDigital = isDigital
    End Sub

    Public Property IsDigital() As Boolean
        Get
            Return mIsDigital
        End Get
        Set(ByVal value As Boolean)
            mIsDigital = value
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

    Public Property ChannelName() As String
        Get
            Return mChannelName
        End Get
        Set(ByVal value As String)
            mChannelName = value
        End Set
    End Property

End Class
