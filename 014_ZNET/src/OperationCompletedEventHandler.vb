''' <summary>
''' Handler signature for operation completion, receiving the sender and an
''' OperationCompletedEventArgs.
''' </summary>
Public Delegate Sub OperationCompletedEventHandler(ByVal sender As Object, ByVal e As OperationCompletedEventArgs)
