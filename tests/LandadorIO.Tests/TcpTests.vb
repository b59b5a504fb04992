Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Landador.DriverIO
Imports Xunit

Public Class TcpTests

    ''' <summary>
    ''' Local device stand-in: answers each request with "OK:" and the bytes received, or stays
    ''' silent when the request is "muto".
    ''' </summary>
    Private Shared Function avviaEco(ByRef porta As Integer) As TcpListener
        ' Port 0 lets the system pick a free port. The chosen port is read back and returned
        ' through porta.
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        porta = CType(l.LocalEndpoint, IPEndPoint).Port
        Dim t As New Thread(Sub()
                                Try
                                    ' Accepts a single client, so each test connection needs its
                                    ' own listener.
                                    Using c As TcpClient = l.AcceptTcpClient(), s As NetworkStream = c.GetStream()
                                        Dim b(255) As Byte
                                        Do
                                            ' Reads up to 256 bytes and treats each read as one
                                            ' whole request.
                                            Dim n As Integer = s.Read(b, 0, b.Length)
                                            ' A read of 0 bytes means the client closed the
                                            ' connection.
                                            If n = 0 Then Exit Do
                                            Dim richiesta As String = Text.Encoding.ASCII.GetString(b, 0, n)
                                            ' "muto" gets no answer, so the client's wait runs
                                            ' out.
                                            If richiesta = "muto" Then Continue Do
                                            Dim r As Byte() = Text.Encoding.ASCII.GetBytes("OK:" & richiesta)
                                            ' Sent in two pieces: the reader must join them into one answer.
                                            s.Write(r, 0, 3)
                                            ' The pause keeps the two writes apart, so "OK:" and
                                            ' the rest arrive in separate reads.
                                            Thread.Sleep(10)
                                            s.Write(r, 3, r.Length - 3)
                                        Loop
                                    End Using
                                Catch ex As Exception
                                End Try
                            End Sub)
        ' As a background thread, it does not keep the test process alive after the test ends.
        t.IsBackground = True
        t.Start()
        Return l
    End Function

    <Fact>
    Public Sub SyncSendReceive_JoinsAnswerAndTimesOut()
        Dim porta As Integer
        Dim l As TcpListener = avviaEco(porta)
        Try
            Dim conn As New TCP(Nothing)
            ' Allows 1000 ms for the first exchange.
            conn.SetTimeout(1000)
            conn.ConnectSync("127.0.0.1", porta, 0, 0, 0, StopBitEnum.One, 0)
            Assert.True(conn.IsConnected)
            ' The expected answer is "OK:01030000": the echo's prefix plus the 8 request bytes,
            ' joined from the two pieces.
            Dim risposta As Byte() = conn.SendAndReceiveSync(Text.Encoding.ASCII.GetBytes("01030000"))
            Assert.Equal("OK:01030000", Text.Encoding.ASCII.GetString(risposta))
            ' A shorter wait makes the silent request fail quickly.
            conn.SetTimeout(200)
            Assert.Throws(Of IOTimeoutException)(Function() conn.SendAndReceiveSync(Text.Encoding.ASCII.GetBytes("muto")))
            conn.Disconnect()
            Assert.False(conn.IsConnected)
        Finally
            l.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub AsyncConnectAndSendAndReceive_RaiseEvents()
        Dim porta As Integer
        Dim l As TcpListener = avviaEco(porta)
        Try
            Dim conn As New TCP(Nothing)
            ' Events are raised on other threads, so each flag is waited on with a 5000 ms limit;
            ' Wait returns False if the flag is never set.
            Dim connesso As New ManualResetEventSlim()
            Dim dati As New ManualResetEventSlim()
            Dim timeout As New ManualResetEventSlim()
            Dim ricevuto As String = Nothing
            AddHandler conn.Connected, Sub(s, e) connesso.Set()
            AddHandler conn.DataReceived, Sub(s, e)
                                              ricevuto = e.Message
                                              dati.Set()
                                          End Sub
            AddHandler conn.TimeOut, Sub(s, e) timeout.Set()
            conn.SetTimeout(300)
            conn.Connect("127.0.0.1", porta, 0, 0, 0, StopBitEnum.One, 0)
            Assert.True(connesso.Wait(5000))
            conn.SendAndReceive(Text.Encoding.ASCII.GetBytes("ciao"))
            Assert.True(dati.Wait(5000))
            Assert.Equal("OK:ciao", ricevuto)
            ' The silent request triggers the TimeOut event after the 300 ms timeout.
            conn.SendAndReceive(Text.Encoding.ASCII.GetBytes("muto"))
            Assert.True(timeout.Wait(5000))
            conn.Disconnect()
        Finally
            ' Stopping the listener frees the port, which the last part then uses as one nobody
            ' listens on.
            l.Stop()
        End Try

        ' Nobody listens on the port any more: the connect ends with Error.
        Dim errore As String = Nothing
        Dim fallito As New ManualResetEventSlim()
        Dim c2 As New TCP(Nothing)
        AddHandler c2.Error, Sub(s, e)
                                 errore = e.Message
                                 fallito.Set()
                             End Sub
        ' Uses the same port after its listener stopped. The connect fails and raises Error with a
        ' non-empty message.
        c2.Connect("127.0.0.1", porta, 0, 0, 0, StopBitEnum.One, 0)
        Assert.True(fallito.Wait(5000))
        Assert.False(String.IsNullOrEmpty(errore))
    End Sub
End Class
