Imports System.IO.Ports

Namespace DriverIO

    ''' <summary>
    ''' Porta seriale usata da COM2: espone le linee di controllo Dtr e Rts e dice quali porte sono
    ''' libere. Il numero di porta n è "COMn" su Windows e /dev/ttyS(n-1) sugli altri sistemi.
    ''' </summary>
    Public Class RS232

#Region " Campi "

        Private ReadOnly mPort As SerialPort

#End Region

#Region " Costruttore "

        Friend Sub New(ByVal port As SerialPort)
            mPort = port
        End Sub

#End Region

#Region " Proprietà "

        Public Property Dtr() As Boolean
            Get
                Return mPort.DtrEnable
            End Get
            Set(ByVal value As Boolean)
                mPort.DtrEnable = value
            End Set
        End Property

        Public Property Rts() As Boolean
            Get
                Return mPort.RtsEnable
            End Get
            Set(ByVal value As Boolean)
                mPort.RtsEnable = value
            End Set
        End Property

#End Region

#Region " Shared "

        ''' <summary>
        ''' Nome di sistema della porta numero n (1 = prima porta).
        ''' </summary>
        Friend Shared Function PortName(ByVal n As Integer) As String
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                Return "COM" & n
            End If
            Return "/dev/ttyS" & (n - 1)
        End Function

        ''' <summary>
        ''' True se la porta numero n esiste e si può aprire (non è usata da un altro programma).
        ''' </summary>
        Public Shared Function IsPortAvailable(ByVal n As Integer) As Boolean
            If n < 1 Then Return False
            Dim nome As String = PortName(n)
            If Environment.OSVersion.Platform <> PlatformID.Win32NT AndAlso Not IO.File.Exists(nome) Then Return False
            Try
                Using sp As New SerialPort(nome)
                    sp.Open()
                    sp.Close()
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

#End Region

    End Class

End Namespace
