Namespace Controlli
''' <summary>
''' Dati dell'evento del mouse intercettato dall'hook globale.
''' </summary>
<DebuggerNonUserCode()> _
Public Class GHkMouseEventArgs
    Inherits MouseEventArgs
    ''' <summary>
    ''' MouseEventArgs has no Handled member of its own; this flag starts False and is only read
    ''' back by whoever raises the event.
    ''' </summary>
    Private _Handled As Boolean

    Public Sub New(ByVal button As MouseButtons, ByVal clicks As Integer, ByVal x As Integer, ByVal y As Integer, ByVal delta As Integer)
        MyBase.New(button, clicks, x, y, delta)
    End Sub

    ''' <summary>
    ''' Indica se l'evento e' stato gestito.
    ''' </summary>
    Public Property Handled() As Boolean
        Get
            Return _Handled
        End Get
        Set(ByVal value As Boolean)
            _Handled = value
        End Set
    End Property

End Class
End Namespace
