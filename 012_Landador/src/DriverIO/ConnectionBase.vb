Imports System.ComponentModel
Imports System.Threading

Namespace DriverIO

    ''' <summary>
    ''' Base di ogni collegamento (seriale o TCP) del driver Modbus. Le chiamate *Sync bloccano il
    ''' chiamante; Connect, SendAndReceive e Receive lavorano su un thread a parte e riportano l'esito
    ''' con gli eventi Connected, DataReceived, TimeOut ed Error, sul thread del target quando ne è
    ''' stato dato uno.
    ''' </summary>
    ''' <remarks>
    ''' Una risposta è fatta dai byte che arrivano entro il timeout (SetTimeout, ReadTotalTimeout) per il primo byte,
    ''' più quelli che seguono senza una pausa più lunga di ReadIntervalTimeout.
    ''' </remarks>
    Public MustInherit Class ConnectionBase
        Implements IDisposable

#Region " Campi "

        Private mTarget As ISynchronizeInvoke
        Private mTimeout As Integer = 1000
        Private mReadIntervalTimeout As Integer = 50
        Private ReadOnly mLock As New Object

#End Region

#Region " Eventi "

        Public Event Connected As EventHandler
        Public Event [Error] As EventHandler(Of MsgEventArgs)
        Public Event TimeOut As EventHandler
        Public Event DataReceived As EventHandler(Of DataEventArgs)

#End Region

#Region " Costruttori "

        ''' <summary>
        ''' Gli eventi vengono generati sul thread di target (di solito il form).
        ''' </summary>
        Protected Sub New(ByVal target As ISynchronizeInvoke)
            mTarget = target
        End Sub

#End Region

#Region " Proprietà "

        ''' <summary>
        ''' Millisecondi di attesa del primo byte di una risposta.
        ''' </summary>
        Protected ReadOnly Property ReadTotalTimeout() As Integer
            Get
                Return mTimeout
            End Get
        End Property

        ''' <summary>
        ''' Millisecondi di silenzio dopo i quali la risposta è considerata completa.
        ''' </summary>
        Public Property ReadIntervalTimeout() As Integer
            Get
                Return mReadIntervalTimeout
            End Get
            Set(ByVal value As Integer)
                If value < 1 Then value = 1
                mReadIntervalTimeout = value
            End Set
        End Property

        Public MustOverride ReadOnly Property IsConnected() As Boolean

        ''' <summary>
        ''' Byte già arrivati e non ancora letti.
        ''' </summary>
        Public MustOverride ReadOnly Property InBufferCount() As Integer

#End Region

#Region " Metodi da implementare "

        ''' <summary>
        ''' Apre il collegamento; un errore viene sollevato come eccezione.
        ''' </summary>
        Public MustOverride Sub ConnectSync(ByVal tcpAddress As String, ByVal tcpPort As Integer, ByVal comPort As Integer, ByVal baudRate As Integer, ByVal dataBits As Integer, ByVal stopBits As StopBitEnum, ByVal parity As Integer)

        Public MustOverride Sub Disconnect()

        ''' <summary>
        ''' Scarta i byte ricevuti e non ancora letti.
        ''' </summary>
        Public MustOverride Sub ClearInputBuffer()

        Protected MustOverride Sub WriteBytes(ByVal bytes As Byte())

        ''' <summary>
        ''' Legge i byte disponibili, aspettando al massimo timeoutMs che ne arrivi almeno uno.
        ''' Restituisce 0 se non arriva nulla.
        ''' </summary>
        Protected MustOverride Function ReadAvailable(ByVal buffer As Byte(), ByVal timeoutMs As Integer) As Integer

#End Region

#Region " Sincrono "

        Public Sub SetTimeout(ByVal ms As Integer)
            If ms < 1 Then ms = 1
            mTimeout = ms
        End Sub

        Public Sub SendSync(ByVal bytes As Byte())
            If Not IsConnected Then Throw New InvalidOperationException("Connessione non aperta")
            WriteBytes(bytes)
        End Sub

        ''' <summary>
        ''' Legge una risposta. Solleva IOTimeoutException se entro Timeout non arriva nulla.
        ''' </summary>
        Public Function ReceiveSync() As Byte()
            If Not IsConnected Then Throw New InvalidOperationException("Connessione non aperta")
            Dim buffer(4095) As Byte
            Dim ricevuti As New System.IO.MemoryStream
            Dim n As Integer = ReadAvailable(buffer, mTimeout)
            If n = 0 Then Throw New IOTimeoutException()
            Do While n > 0
                ricevuti.Write(buffer, 0, n)
                n = ReadAvailable(buffer, mReadIntervalTimeout)
            Loop
            Return ricevuti.ToArray()
        End Function

        Public Function SendAndReceiveSync(ByVal bytes As Byte()) As Byte()
            SyncLock mLock
                SendSync(bytes)
                Return ReceiveSync()
            End SyncLock
        End Function

#End Region

#Region " Asincrono "

        ''' <summary>
        ''' Apre il collegamento su un thread a parte; l'esito arriva con Connected o Error.
        ''' </summary>
        Public Sub Connect(ByVal tcpAddress As String, ByVal tcpPort As Integer, ByVal comPort As Integer, ByVal baudRate As Integer, ByVal dataBits As Integer, ByVal stopBits As StopBitEnum, ByVal parity As Integer)
            avvia(Sub()
                      Try
                          ConnectSync(tcpAddress, tcpPort, comPort, baudRate, dataBits, stopBits, parity)
                          OnConnected()
                      Catch ex As Exception
                          OnError(ex.Message)
                      End Try
                  End Sub)
        End Sub

        ''' <summary>
        ''' Invia i byte e attende la risposta su un thread a parte: arriva DataReceived, TimeOut o
        ''' Error.
        ''' </summary>
        Public Sub SendAndReceive(ByVal bytes As Byte())
            avvia(Sub() ricevi(bytes))
        End Sub

        ''' <summary>
        ''' Attende dati senza inviare nulla: arriva DataReceived, TimeOut o Error.
        ''' </summary>
        Public Sub Receive()
            avvia(Sub() ricevi(Nothing))
        End Sub

        Private Sub ricevi(ByVal bytes As Byte())
            Dim risposta As Byte()
            Try
                SyncLock mLock
                    If bytes IsNot Nothing Then SendSync(bytes)
                    risposta = ReceiveSync()
                End SyncLock
            Catch exTimeout As IOTimeoutException
                OnTimeOut()
                Return
            Catch ex As Exception
                ' A closed connection ends a pending read quietly.
                If IsConnected Then OnError(ex.Message)
                Return
            End Try
            OnDataReceived(risposta)
        End Sub

        Private Shared Sub avvia(ByVal lavoro As ThreadStart)
            Dim t As New Thread(lavoro)
            t.IsBackground = True
            t.Start()
        End Sub

#End Region

#Region " Generazione eventi "

        Private Sub genera(ByVal d As [Delegate], ByVal e As EventArgs)
            If d Is Nothing Then Return
            If mTarget IsNot Nothing AndAlso mTarget.InvokeRequired Then
                mTarget.BeginInvoke(d, New Object() {Me, e})
            Else
                ' Without a target the handler runs on the worker thread: an exception there
                ' would end the process, so it is traced instead.
                Try
                    d.DynamicInvoke(Me, e)
                Catch ex As System.Reflection.TargetInvocationException
                    Trace.WriteLine(ex.InnerException)
                End Try
            End If
        End Sub

        Protected Sub OnConnected()
            genera(ConnectedEvent, EventArgs.Empty)
        End Sub

        Protected Sub OnError(ByVal message As String)
            genera(ErrorEvent, New MsgEventArgs(message))
        End Sub

        Protected Sub OnTimeOut()
            genera(TimeOutEvent, EventArgs.Empty)
        End Sub

        Protected Sub OnDataReceived(ByVal bytes As Byte())
            genera(DataReceivedEvent, New DataEventArgs(bytes))
        End Sub

#End Region

#Region " IDisposable "

        Public Sub Dispose() Implements IDisposable.Dispose
            Disconnect()
        End Sub

#End Region

    End Class

End Namespace
