Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Local FTP server for the tests: Debian's python3-pyftpdlib on 127.0.0.1, a free port and a
''' temporary root folder, user "test" with password "segreta" and write rights.
''' </summary>
Public Class FtpServerFixture
    Implements IDisposable

    Public Const Utente As String = "test"
    Public Const Password As String = "segreta"

    Private ReadOnly mProcesso As Process

    Public ReadOnly Property Porta As Integer
    Public ReadOnly Property Radice As String

    Public Sub New()
        ' A unique root folder per fixture, so runs do not share or overwrite each other's files.
        Radice = Path.Combine(Path.GetTempPath(), "ftpld6_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Radice)
        ' Port 0 lets the system choose a free port. The listener is stopped at once so pyftpdlib
        ' can bind the same port.
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Porta = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        ' Uses the absolute path when that file exists, otherwise relies on the search path.
        Dim python As String = If(File.Exists("/usr/bin/python3"), "/usr/bin/python3", "python3")
        ' -w grants write rights and -d sets the root folder. The tests read that folder directly
        ' to check uploads.
        Dim psi As New ProcessStartInfo(python, String.Format("-m pyftpdlib -i 127.0.0.1 -p {0} -d ""{1}"" -w -u {2} -P {3}", Porta, Radice, Utente, Password))
        psi.UseShellExecute = False
        psi.RedirectStandardError = True
        psi.RedirectStandardOutput = True
        mProcesso = Process.Start(psi)
        ' Both streams are read asynchronously, so a full output pipe cannot stall the server.
        mProcesso.BeginErrorReadLine()
        mProcesso.BeginOutputReadLine()
        ' Ready once the port accepts connections.
        Dim limite As Date = Now.AddSeconds(15)
        ' Tries to connect every 100 ms and returns on the first success. It throws once the
        ' process has exited or 15 seconds have passed.
        Do
            Try
                Using c As New TcpClient()
                    c.Connect(IPAddress.Loopback, Porta)
                    Return
                End Using
            Catch ex As SocketException
                If mProcesso.HasExited OrElse Now > limite Then Throw New InvalidOperationException("pyftpdlib non avviato (apt-get install python3-pyftpdlib)", ex)
                Threading.Thread.Sleep(100)
            End Try
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            ' Kill and WaitForExit throw InvalidOperationException for a process that is already
            ' gone. Catching it lets cleanup go on to the folder.
            If Not mProcesso.HasExited Then mProcesso.Kill()
            mProcesso.WaitForExit(5000)
        Catch ex As InvalidOperationException
        End Try
        Try
            ' A failed delete is ignored so teardown never fails a run.
            Directory.Delete(Radice, True)
        Catch ex As IOException
        End Try
    End Sub
End Class
