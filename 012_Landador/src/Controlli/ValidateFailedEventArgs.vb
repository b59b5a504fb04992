Namespace Controlli

    ''' <summary>
    ''' Argomenti dell'evento sollevato quando il valore di un controllo non supera la validazione.
    ''' </summary>
    Public Class ValidateFailedEventArgs
        Inherits EventArgs
    End Class

End Namespace
