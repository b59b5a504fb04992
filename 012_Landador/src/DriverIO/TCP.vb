Imports System.ComponentModel
Imports System.Net.Sockets

Namespace DriverIO

    ''' <summary>
    ''' Collegamento TCP (TcpClient), per Modbus TCP. La porta seriale e i suoi parametri di Connect
    ''' non sono usati.
    ''' </summary>
    Public Class TCP
        Inherits ConnectionBase

#Region " Campi "

        ''' <summary>
        ''' Set together with mStream by ConnectSync and cleared together by Disconnect; Nothing
        ''' means no connection.
        ''' </summary>
        Private mClient As TcpClient
        Private mStream As NetworkStream

#End Region

#Region " Costruttori "

        ''' <summary>
        ''' Gli eventi vengono generati sul thread di target (Nothing: sul thread di lavoro).
        ''' </summary>
        Public Sub New(ByVal target As ISynchronizeInvoke)
            MyBase.New(target)
        End Sub

#End Region

#Region " Proprietà "

        Public Overrides ReadOnly Property IsConnected() As Boolean
            Get
                ' False before the first ConnectSync and after Disconnect; otherwise follows
                ' TcpClient.Connected.
                Return mClient IsNot Nothing AndAlso mClient.Connected
            End Get
        End Property

        Public Overrides ReadOnly Property InBufferCount() As Integer
            Get
                If Not IsConnected Then Return 0
                ' Bytes already received and not yet read.
                Return mClient.Available
            End Get
        End Property

#End Region

#Region " Metodi "

        Public Overrides Sub ConnectSync(ByVal tcpAddress As String, ByVal tcpPort As Integer, ByVal comPort As Integer, ByVal baudRate As Integer, ByVal dataBits As Integer, ByVal stopBits As StopBitEnum, ByVal parity As Integer)
            ' Any earlier connection is closed first, so calling ConnectSync again replaces it.
            Disconnect()
            Dim c As New TcpClient()
            ' The first-byte timeout also bounds the connect.
            Dim ar As IAsyncResult = c.BeginConnect(tcpAddress, tcpPort, Nothing, Nothing)
            ' The wait is at least one second: with ReadTotalTimeout 500 it waits 1000 ms, with
            ' 3000 it waits 3000 ms.
            If Not ar.AsyncWaitHandle.WaitOne(Math.Max(ReadTotalTimeout, 1000)) Then
                c.Close()
                Throw New IOTimeoutException("Timeout di connessione a " & tcpAddress & ":" & tcpPort)
            End If
            ' A refused or failed connect surfaces here as an exception, and mClient stays
            ' Nothing.
            c.EndConnect(ar)
            ' Disables Nagle buffering so each short request frame is sent at once.
            c.NoDelay = True
            mClient = c
            mStream = c.GetStream()
        End Sub

        Public Overrides Sub Disconnect()
            If mClient IsNot Nothing Then
                mClient.Close()
                mClient = Nothing
                mStream = Nothing
            End If
        End Sub

        Public Overrides Sub ClearInputBuffer()
            Dim buffer(4095) As Byte
            Do While IsConnected AndAlso mClient.Available > 0
                ' Never asks for more than Available, so each Read returns without waiting; the
                ' loop ends once nothing is pending.
                mStream.Read(buffer, 0, Math.Min(buffer.Length, mClient.Available))
            Loop
        End Sub

        Protected Overrides Sub WriteBytes(ByVal bytes As Byte())
            mStream.Write(bytes, 0, bytes.Length)
        End Sub

        Protected Overrides Function ReadAvailable(ByVal buffer As Byte(), ByVal timeoutMs As Integer) As Integer
            Dim c As TcpClient = mClient
            If c Is Nothing Then Throw New IO.IOException("Connessione chiusa")
            ' Poll takes microseconds: 200 ms becomes 200000. Returning 0 means no byte arrived
            ' within the timeout.
            If Not c.Client.Poll(timeoutMs * 1000, SelectMode.SelectRead) Then Return 0
            ' Readable with nothing to read means the other side closed the connection.
            If c.Available = 0 Then
                ' The connection is dropped before throwing, so IsConnected turns False for
                ' callers.
                Disconnect()
                Throw New IO.IOException("Connessione chiusa dal dispositivo")
            End If
            ' Reads at most what is pending and what fits in buffer; returns the count read.
            Return mStream.Read(buffer, 0, Math.Min(c.Available, buffer.Length))
        End Function

#End Region

    End Class

End Namespace
