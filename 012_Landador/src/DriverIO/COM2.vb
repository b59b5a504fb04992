Imports System.ComponentModel
Imports System.IO.Ports

Namespace DriverIO

    ''' <summary>
    ''' Collegamento su porta seriale (System.IO.Ports), per Modbus RTU e per il modem.
    ''' </summary>
    Public Class COM2
        Inherits ConnectionBase

#Region " Campi "

        Private ReadOnly mPort As New SerialPort()
        Private ReadOnly mRS As New RS232(mPort)
        Private mWriteTimeout As Integer = 5000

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
                Return mPort.IsOpen
            End Get
        End Property

        Public Overrides ReadOnly Property InBufferCount() As Integer
            Get
                If Not mPort.IsOpen Then Return 0
                Return mPort.BytesToRead
            End Get
        End Property

        ''' <summary>
        ''' Linee di controllo (Dtr, Rts) della porta.
        ''' </summary>
        Public ReadOnly Property RS() As RS232
            Get
                Return mRS
            End Get
        End Property

#End Region

#Region " Metodi "

        ''' <summary>
        ''' Imposta i timeout con il significato dei COMMTIMEOUTS di Windows: readInterval è la pausa
        ''' che chiude una risposta, readTotalConst l'attesa del primo byte e writeConst il limite di
        ''' una scrittura (i moltiplicatori per byte non sono usati).
        ''' </summary>
        Public Sub SetTimeouts(ByVal readInterval As Integer, ByVal readTotalMult As Integer, ByVal readTotalConst As Integer, ByVal writeMult As Integer, ByVal writeConst As Integer)
            ReadIntervalTimeout = readInterval
            SetTimeout(readTotalConst)
            If writeConst > 0 Then mWriteTimeout = writeConst
            If mPort.IsOpen Then mPort.WriteTimeout = mWriteTimeout
        End Sub

        Public Overrides Sub ConnectSync(ByVal tcpAddress As String, ByVal tcpPort As Integer, ByVal comPort As Integer, ByVal baudRate As Integer, ByVal dataBits As Integer, ByVal stopBits As StopBitEnum, ByVal parity As Integer)
            If mPort.IsOpen Then mPort.Close()
            mPort.PortName = RS232.PortName(comPort)
            mPort.BaudRate = baudRate
            mPort.DataBits = dataBits
            Select Case stopBits
                Case StopBitEnum.Two
                    mPort.StopBits = IO.Ports.StopBits.Two
                Case StopBitEnum.OnePointFive
                    mPort.StopBits = IO.Ports.StopBits.OnePointFive
                Case Else
                    mPort.StopBits = IO.Ports.StopBits.One
            End Select
            ' 0 none, 1 odd, 2 even, as the callers' ParityEnum and System.IO.Ports.Parity.
            mPort.Parity = CType(parity, IO.Ports.Parity)
            mPort.Handshake = Handshake.None
            mPort.WriteTimeout = mWriteTimeout
            mPort.Open()
        End Sub

        Public Overrides Sub Disconnect()
            If mPort.IsOpen Then mPort.Close()
        End Sub

        Public Overrides Sub ClearInputBuffer()
            If mPort.IsOpen Then mPort.DiscardInBuffer()
        End Sub

        Protected Overrides Sub WriteBytes(ByVal bytes As Byte())
            mPort.Write(bytes, 0, bytes.Length)
        End Sub

        Protected Overrides Function ReadAvailable(ByVal buffer As Byte(), ByVal timeoutMs As Integer) As Integer
            Dim limite As Date = Now.AddMilliseconds(timeoutMs)
            Do
                If Not mPort.IsOpen Then Throw New IO.IOException("Porta chiusa")
                Dim n As Integer = mPort.BytesToRead
                If n > 0 Then Return mPort.Read(buffer, 0, Math.Min(n, buffer.Length))
                If Now >= limite Then Return 0
                Threading.Thread.Sleep(2)
            Loop
        End Function

#End Region

    End Class

End Namespace
