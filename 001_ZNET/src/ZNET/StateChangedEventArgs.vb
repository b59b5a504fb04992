' Event arguments carrying a single StatoEnum value, set once in the constructor and exposed
' read-only through Stato.
Namespace ZNET
Public Class StateChangedEventArgs
    Inherits EventArgs

    Public Sub New(ByVal s As StatoEnum)
        MyBase.New()
        mStato = s
    End Sub

    '*** Stato ed acquisizione ***
    Private mStato As StatoEnum
    Public ReadOnly Property Stato() As StatoEnum
        Get
            Return mStato
        End Get
    End Property

End Class
End Namespace
