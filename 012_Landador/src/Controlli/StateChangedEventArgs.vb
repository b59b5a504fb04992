' Carries a HookState value to handlers of a state-change event; it is set once in the constructor
' and can only be read back through State.
Namespace Controlli

    ''' <summary>
    ''' Argomenti dell'evento di cambio di stato.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Public Class StateChangedEventArgs
        Inherits EventArgs

        Private ReadOnly mState As HookState

        Public Sub New(ByVal hookState As HookState)
            mState = hookState
        End Sub

        Public ReadOnly Property State() As HookState
            Get
                Return mState
            End Get
        End Property

    End Class

End Namespace
