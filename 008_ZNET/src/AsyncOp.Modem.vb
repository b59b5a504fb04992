''' <summary>
''' Modem connection events of the older version's operations (the older main window shows the uRTU
''' modem state in its tree).
''' </summary>
Partial Public Class AsyncOp

#Region "Eventi"

    Public Event ModemDisconnected As EventHandler
    Protected Sub OnModemDisconnected()
        If Me.Target Is Nothing Then
            RaiseEvent ModemDisconnected(Me, EventArgs.Empty)
        Else
            ' With a synchronizing target, the event is posted asynchronously to the target's
            ' thread instead of being raised on the worker thread.
            Me.Target.BeginInvoke(ModemDisconnectedEvent, New Object() {Me, EventArgs.Empty})
        End If
    End Sub

    Public Event ModemConnected As EventHandler
    Protected Sub OnModemConnected()
        If Me.Target Is Nothing Then
            RaiseEvent ModemConnected(Me, EventArgs.Empty)
        Else
            Me.Target.BeginInvoke(ModemConnectedEvent, New Object() {Me, EventArgs.Empty})
        End If
    End Sub

#End Region

End Class
