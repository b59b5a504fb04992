' Declares the handler signature taking a sender and SampleEventArgs.
Namespace ZNET

Public Delegate Sub SampleEventHandler(ByVal sender As Object, ByVal e As SampleEventArgs)

End Namespace
