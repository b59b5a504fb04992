Imports System.IO

''' <summary>
''' The CPU stand-in (stubs/tws-device) started for a test on 127.0.0.1, over a folder of its own that is the
''' device's file system; Dispose stops it.
''' </summary>
Friend Class DispositivoTWS
    Implements IDisposable

    Private mProcesso As Process

    Public ReadOnly Radice As String = Path.Combine(Path.GetTempPath(), "tws_" & Guid.NewGuid.ToString("N"))
    Public ReadOnly PortaHttp As Integer
    Public ReadOnly PortaFtp As Integer
    Public ReadOnly PortaSftp As Integer

    ''' <param name="opzioni">the stand-in's options, e.g. "--http 0 --ftp 0 --utente user:123456" (with "--sftp 0", its SFTP side too).</param>
    Public Sub New(ByVal opzioni As String)
        Directory.CreateDirectory(Radice)
        Dim psi As New ProcessStartInfo("/usr/bin/python3", """" & percorsoStub() & """ """ & Radice & """ " & opzioni & " --durata 300")
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        mProcesso = Process.Start(psi)
        For Each r As String In If(opzioni.Contains("--sftp"), {"http", "ftp", "sftp"}, {"http", "ftp"})
            Dim riga = mProcesso.StandardOutput.ReadLineAsync()
            If Not riga.Wait(10000) OrElse riga.Result Is Nothing Then Throw New Exception("the CPU stand-in did not start")
            Dim porta As Integer = Integer.Parse(riga.Result.Substring(riga.Result.LastIndexOf(":"c) + 1))
            If r = "http" Then PortaHttp = porta Else If r = "ftp" Then PortaFtp = porta Else PortaSftp = porta
        Next
    End Sub

    Friend Shared Function percorsoStub() As String
        Dim d As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do While d IsNot Nothing
            Dim p As String = Path.Combine(d.FullName, "stubs", "tws-device", "tws_device.py")
            If File.Exists(p) Then Return p
            d = d.Parent
        Loop
        Throw New FileNotFoundException("tws_device.py")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not mProcesso.HasExited Then mProcesso.Kill()
        mProcesso.WaitForExit()
    End Sub

End Class
