''' <summary>
''' Handler signature for command completion, receiving the sender and a CommandCompletedEventArgs.
''' </summary>
Public Delegate Sub CommandCompletedEventHandler(ByVal sender As Object, ByVal e As CommandCompletedEventArgs)
