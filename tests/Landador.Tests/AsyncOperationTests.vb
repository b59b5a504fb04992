Imports System.ComponentModel
Imports System.Threading
Imports Xunit

''' <summary>
''' The background operation every device, FTP and HTTP job runs on: it completes, fails or is
''' cancelled, exactly one of the three, and its events go through the Target.
''' </summary>
Public Class AsyncOperationTests

    ''' <summary>An operation whose DoWork does what the test asks.</summary>
    Private Class Prova
        Inherits Landador.Background.AsyncOperation

        ''' <summary>
        ''' Body that DoWork runs. It must be assigned before Avvia, because DoWork calls it
        ''' directly.
        ''' </summary>
        Public Lavoro As Action(Of Prova)

        ''' <summary>
        ''' The target is optional. The fail and cancel tests construct without one.
        ''' </summary>
        Public Sub New(Optional ByVal target As ISynchronizeInvoke = Nothing)
            MyBase.New(target)
        End Sub

        ''' <summary>
        ''' Avvia, Registra and Conferma only expose the protected Start, OnLog and
        ''' AcknowledgeCancel to the tests.
        ''' </summary>
        Public Sub Avvia()
            Start()
        End Sub

        Public Sub Registra(ByVal msg As String)
            OnLog(msg)
        End Sub

        Public Sub Conferma()
            AcknowledgeCancel()
        End Sub

        ''' <summary>
        ''' Runs apart from the caller: in the cancel test, the test thread keeps calling the
        ''' operation while this body is still looping.
        ''' </summary>
        Protected Overrides Sub DoWork()
            Lavoro(Me)
        End Sub
    End Class

    ''' <summary>A target that runs each invocation on its own thread and counts them.</summary>
    Private Class Bersaglio
        Implements ISynchronizeInvoke
        ''' <summary>
        ''' Incremented with Interlocked because BeginInvoke can be reached from different threads
        ''' at once.
        ''' </summary>
        Public Chiamate As Integer
        ''' <summary>
        ''' Each call runs the delegate on a new thread and returns Nothing. Marshalled events
        ''' therefore arrive asynchronously, in no fixed order relative to one another.
        ''' </summary>
        Public Function BeginInvoke(ByVal method As [Delegate], ByVal args() As Object) As IAsyncResult Implements ISynchronizeInvoke.BeginInvoke
            Interlocked.Increment(Chiamate)
            Dim t As New Thread(Sub() method.DynamicInvoke(args))
            t.Start()
            Return Nothing
        End Function
        Public Function EndInvoke(ByVal result As IAsyncResult) As Object Implements ISynchronizeInvoke.EndInvoke
            Return Nothing
        End Function
        Public Function Invoke(ByVal method As [Delegate], ByVal args() As Object) As Object Implements ISynchronizeInvoke.Invoke
            Return method.DynamicInvoke(args)
        End Function
        ''' <summary>
        ''' Always True, reporting that every call needs to go through this target.
        ''' </summary>
        Public ReadOnly Property InvokeRequired As Boolean Implements ISynchronizeInvoke.InvokeRequired
            Get
                Return True
            End Get
        End Property
    End Class

    ''' <summary>Runs the operation and returns which of the three end events came.</summary>
    Private Shared Function esegui(ByVal op As Prova, Optional ByVal dopoAvvio As Action = Nothing) As String
        ' Whichever end handler fires stores its name in fine and releases the wait.
        Dim fine As String = Nothing
        ' A manual-reset event keeps its signal, so a Set that happens before WaitOne is not lost.
        Dim segnale As New ManualResetEvent(False)
        AddHandler op.Completed, Sub(s, e)
                                     fine = "Completed"
                                     segnale.Set()
                                 End Sub
        AddHandler op.Cancelled, Sub(s, e)
                                     fine = "Cancelled"
                                     segnale.Set()
                                 End Sub
        AddHandler op.Failed, Sub(s, e)
                                  fine = "Failed: " & e.Exception.Message
                                  segnale.Set()
                              End Sub
        ' The handlers are attached before Avvia, so an operation that ends at once still reports
        ' its end.
        op.Avvia()
        ' dopoAvvio runs on the test thread while the operation is in progress, for example to
        ' request cancellation.
        If dopoAvvio IsNot Nothing Then dopoAvvio()
        ' If no end event arrives within 10 seconds the test fails rather than waiting forever.
        Assert.True(segnale.WaitOne(10000), "no end event")
        Return fine
    End Function

    <Fact>
    Public Sub Completes_ThroughTheTarget_AndCanRunAgain()
        Dim target As New Bersaglio()
        Dim op As New Prova(target) With {.Lavoro = Sub(p) p.Registra("passo")}
        Dim messaggi As New List(Of String)
        AddHandler op.Log, Sub(s, e)
                               SyncLock messaggi
                                   messaggi.Add(e.Message)
                               End SyncLock
                           End Sub
        Assert.Equal("Completed", esegui(op))
        Assert.False(op.IsRunning)
        Assert.True(op.IsDone)
        ' Log and Completed both went through the target.
        Assert.True(target.Chiamate >= 2)
        ' Log goes through the target on its own thread, so the message can land after Completed.
        ' The test waits up to 5 seconds for it.
        SpinWait.SpinUntil(Function() messaggi.Count = 1, 5000)
        Assert.Equal("passo", messaggi(0))
        ' A second run on the same object completes again: a finished operation may be restarted,
        ' unlike a running one.
        Assert.Equal("Completed", esegui(op))
    End Sub

    <Fact>
    Public Sub Stato_ShowTorna_QuandoUnAltroThreadChiudePrimaCheLaFinestraSiVeda()
        ' the operation ends on its own thread before its caller opens the wait window
        Dim tornato As New ManualResetEvent(False)
        ' Stato lives on an STA thread, like a UI thread. Close runs on another thread and is
        ' joined, so it has fully finished before Show is called.
        Dim ui As New Thread(Sub()
                                 Dim stato As New Landador.Background.Stato()
                                 Dim fine As New Thread(AddressOf stato.Close)
                                 fine.Start()
                                 fine.Join()
                                 ' Show must return even though Close came first. Otherwise
                                 ' tornato is never set and the wait below fails.
                                 stato.Show("Attendere", Landador.Background.WindowOptions.WaitDialog)
                                 tornato.Set()
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ' A background thread, so a Show that never returns does not keep the test process alive.
        ui.IsBackground = True
        ui.Start()
        Assert.True(tornato.WaitOne(10000), "Show did not return")
    End Sub

    <Fact>
    Public Sub Fails_WhenDoWorkThrows()
        ' The IOException thrown in DoWork ends the operation with Failed, and its message arrives
        ' through e.Exception.
        Dim op As New Prova With {.Lavoro = Sub(p) Throw New IO.IOException("porta chiusa")}
        Assert.Equal("Failed: porta chiusa", esegui(op))
        Assert.False(op.IsRunning)
    End Sub

    <Fact>
    Public Sub IsCancelled_WhenDoWorkAcknowledgesTheRequest_AndRefusesASecondStart()
        ' Set by DoWork once it is running, so the checks in dopoAvvio see an operation in
        ' progress.
        Dim inCorso As New ManualResetEvent(False)
        Dim op As New Prova()
        op.Lavoro = Sub(p)
                        inCorso.Set()
                        ' Cooperative cancel: DoWork polls CancelRequested, then calls
                        ' AcknowledgeCancel. The end event is then Cancelled rather than
                        ' Completed.
                        While Not p.CancelRequested
                            Thread.Sleep(5)
                        End While
                        p.Conferma()
                    End Sub
        Dim risultato As String = esegui(op, Sub()
                                                 Assert.True(inCorso.WaitOne(10000))
                                                 Assert.True(op.IsRunning)
                                                 ' Starting again while the operation runs throws
                                                 ' AlreadyRunningException and does not disturb the
                                                 ' run.
                                                 Assert.Throws(Of Landador.Background.AlreadyRunningException)(Sub() op.Avvia())
                                                 ' Cancel only raises the request. The loop in Lavoro
                                                 ' sees it and confirms.
                                                 op.Cancel()
                                             End Sub)
        Assert.Equal("Cancelled", risultato)
        Assert.False(op.IsRunning)
    End Sub

End Class
