Namespace Controlli

    ''' <summary>
    ''' Scatto di un SyncTimer; SignalTime è l'istante programmato dello scatto.
    ''' </summary>
    Public Class ElapsedEventArgs
        Inherits EventArgs

        Private ReadOnly mSignalTime As Date

        Public Sub New(ByVal signalTime As Date)
            mSignalTime = signalTime
        End Sub

        Public ReadOnly Property SignalTime() As Date
            Get
                Return mSignalTime
            End Get
        End Property
    End Class

End Namespace
