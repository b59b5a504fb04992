Imports Landador.Utility

''' <summary>
''' Defines some sounds used throughout the application
''' </summary>
''' <remarks></remarks>
<System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)> _
Public NotInheritable Class Sounds

#Region "Private fields"

    Private Shared muted As Boolean

#End Region

#Region "Public properties"

    ''' <summary>
    ''' Enable or disable the sounds
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Property Silent() As Boolean
        Set(ByVal value As Boolean)
            muted = value
        End Set
        Get
            Return muted
        End Get
    End Property

#End Region

#Region "Public methods"

    ''' <summary>
    ''' Sounds the click sound
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub Click()
        ' A muted call returns before any resource stream is opened.
        If muted Then
            Return
        End If

        Dim clickStream As IO.Stream = EmbeddedResourceLoader.OpenResourceStream(Reflection.Assembly.GetExecutingAssembly, GetType(Sounds), "mouse_click.wav")
        ' A missing embedded wave resource means silence, not an error.
        If clickStream Is Nothing Then
            Return
        End If

        ' Background mode returns at once and the click plays while the caller continues.
        My.Computer.Audio.Play(clickStream, AudioPlayMode.Background)
    End Sub

#End Region

End Class
