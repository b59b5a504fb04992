''' <summary>
''' ZNET.SFTP declares a delegate with the same name; qualify it by namespace.
''' </summary>
Public Delegate Sub CommandCompletedEventHandler(sender As Object, e As CommandCompletedEventArgs)
Public Delegate Sub OperationCompletedEventHandler(sender As Object, e As OperationCompletedEventArgs)
