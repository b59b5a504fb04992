Option Strict Off
Option Explicit On

Namespace ZNET
'''<summary>
'''Gestione della creazione dell'evento StateChanged
'''</summary>
Public Delegate Sub StateChangedEventHandler(ByVal sender As Object, ByVal e As StateChangedEventArgs)

End Namespace
