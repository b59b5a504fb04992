' Holds one pair of strings, a parameter name and its value, set together by the constructor and
' each readable and replaceable afterward through its own property.
Imports ZNET
Namespace Global.EVLETIX
Public Class Parametro

    Private mParametro As String
    Private mValore As String

    ''' <summary>
    ''' Stores both arguments exactly as given, so Nothing or empty strings pass through unchecked.
    ''' </summary>
    Public Sub New(ByVal Par As String, ByVal Valore As String)
        mParametro = Par
        mValore = Valore
    End Sub

    Public Property Par() As String
        Get
            Return mParametro
        End Get
        Set(ByVal Value As String)
            mParametro = Value
        End Set
    End Property

    Public Property Valore() As String
        Get
            Return mValore
        End Get
        Set(ByVal Value As String)
            mValore = Value
        End Set
    End Property

End Class
End Namespace
