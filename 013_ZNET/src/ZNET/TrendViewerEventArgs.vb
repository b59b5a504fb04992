' Defines the selectable languages, Italiano = 0 through Spanish = 4, and the handler signatures
' for operation-completed and command-completed events.
Namespace ZNET
Public Enum Languages
    Italiano
    English
    German
    French
    Spanish
End Enum
Public Delegate Sub OperationCompletedEventHandler(ByVal sender As Object, ByVal e As OperationCompletedEventArgs)
Public Delegate Sub CommandCompletedEventHandler(ByVal sender As Object, ByVal e As CommandCompletedEventArgs)
End Namespace
