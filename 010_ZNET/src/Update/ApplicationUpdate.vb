Imports Landador.Configurazione

Namespace Update


    ''' <summary>
    ''' Holds the version record of an available update, which the base class reads from serialized
    ''' settings; frmUpdate fills it from the downloaded text and compares it with the running
    ''' application.
    ''' </summary>
    Public Class ApplicationUpdate
        Inherits UserSettingsBase

        Private mMaiorVersion As Integer
        Public Property MaiorVersion() As Integer
            Get
                Return mMaiorVersion
            End Get
            Set(ByVal Value As Integer)
                mMaiorVersion = Value
            End Set
        End Property
        Private mMinorVersion As Integer
        Public Property MinorVersion() As Integer
            Get
                Return mMinorVersion
            End Get
            Set(ByVal Value As Integer)
                mMinorVersion = Value
            End Set
        End Property
        ''' <summary>
        ''' Zero marks a release, and frmUpdate treats any other value as a beta number.
        ''' </summary>
        Private mBeta As Integer
        Public Property Beta() As Integer
            Get
                Return mBeta
            End Get
            Set(ByVal Value As Integer)
                mBeta = Value
            End Set
        End Property
        ''' <summary>
        ''' frmUpdate opens this address only if it parses as an absolute http or https address.
        ''' </summary>
        Private mUrl As String = String.Empty
        Public Property Url() As String
            Get
                Return mUrl
            End Get
            Set(ByVal Value As String)
                mUrl = Value
            End Set
        End Property

        ''' <summary>
        ''' These Shadows overloads hide the base Restore members and call its generic Restore(Of
        ''' ApplicationUpdate), so callers get this type back without a cast.
        ''' </summary>
        Public Shared Shadows Function Restore(ByVal stream As IO.Stream) As ApplicationUpdate
            Return UserSettingsBase.Restore(Of ApplicationUpdate)(stream)
        End Function

        Public Shared Shadows Function Restore(ByVal file As String) As ApplicationUpdate
            Return UserSettingsBase.Restore(Of ApplicationUpdate)(file)
        End Function


        Public Shared Shadows Function Restore() As ApplicationUpdate
            Return UserSettingsBase.Restore(Of ApplicationUpdate)()
        End Function

        Public Sub New()
            MyBase.New(False)
        End Sub

        Public Sub New(ByVal file As String)
            MyBase.New(file, False)
        End Sub

    End Class

End Namespace
