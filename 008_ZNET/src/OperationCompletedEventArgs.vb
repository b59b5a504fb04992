''' <summary>
''' ZNET.SFTP declares a delegate with the same name; qualify it by namespace.
''' </summary>
Public Delegate Sub CommandCompletedEventHandler(sender As Object, e As CommandCompletedEventArgs)
Public Delegate Sub OperationCompletedEventHandler(sender As Object, e As OperationCompletedEventArgs)

''' <summary>Result text of an Http command (status read or TWS/PLC control), raised by Http.CommandCompleted.</summary>
Public Class CommandCompletedEventArgs
    Inherits EventArgs

    Private mResult As String

    Public Sub New(ByVal result As String)
        mResult = result
    End Sub

    Public ReadOnly Property Result() As String
        Get
            Return mResult
        End Get
    End Property
End Class

''' <summary>Operation an Http client has completed, raised by Http.OperationCompleted.</summary>
Public Class OperationCompletedEventArgs
    Inherits EventArgs

    Private mOperation As Http.Operazione

    Public Sub New(ByVal op As Http.Operazione)
        mOperation = op
    End Sub

    Public ReadOnly Property Operation() As Http.Operazione
        Get
            Return mOperation
        End Get
    End Property
End Class
