Imports System.IO
Imports System.Threading
Imports Landador.FTP
Imports Xunit

''' <summary>
''' xUnit builds one FtpServerFixture for the whole class, injects it into each test instance, and
''' disposes it after the last test. All tests share one server and root folder.
''' </summary>
Public Class FtpTests
    Implements IClassFixture(Of FtpServerFixture)

    Private ReadOnly mServer As FtpServerFixture

    Public Sub New(server As FtpServerFixture)
        mServer = server
    End Sub

    ''' <summary>
    ''' Each call builds a new client with its own session, in passive mode unless asked otherwise.
    ''' </summary>
    Private Function client(Optional passive As Boolean = True) As ClientFTP
        Return New ClientFTP() With {.RemoteHost = "127.0.0.1", .RemotePort = mServer.Porta, .RemoteUser = FtpServerFixture.Utente,
                                     .RemotePassword = FtpServerFixture.Password, .PassiveMode = passive}
    End Function

    ''' <summary>
    ''' A new folder per call, so the local mb.conf files of different tests never overwrite each
    ''' other. The upload keeps the name mb.conf.
    ''' </summary>
    Private Shared Function fileLocale(contenuto As String) As String
        Dim cartella As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(cartella)
        Dim f As String = Path.Combine(cartella, "mb.conf")
        File.WriteAllText(f, contenuto)
        Return f
    End Function

    <Fact>
    Public Sub UploadListDownload_InSubfolder_RoundTripsAndTracksPath()
        Dim ftp As ClientFTP = client()
        ' 4000 lines of 20 bytes, joined with vbLf, give a 79,999 byte file.
        Dim dati As String = String.Join(vbLf, Enumerable.Repeat("conf=1;valore=12345", 4000))
        Dim locale As String = fileLocale(dati)
        ' No explicit Login precedes this call; the client connects on its first command.
        ftp.CreateDirectory("config")
        ftp.ChangeDirectory("config")
        ' RemotePath follows each directory change, and ".." brings it back to "/".
        Assert.Equal("/config", ftp.RemotePath)
        ftp.UploadFile(locale)
        ' The upload is checked on the server's disk folder, not through the client.
        Assert.Equal(dati, File.ReadAllText(Path.Combine(mServer.Radice, "config", "mb.conf")))

        Dim lista As FileInfoFTP() = ftp.GetList()
        Dim voce As FileInfoFTP = lista.Single(Function(f) f.Name = "mb.conf")
        Assert.False(voce.IsDirectory)
        ' The listed size equals the local file's length, so the upload kept every byte.
        Assert.Equal(New FileInfo(locale).Length, voce.Size)

        Dim scaricato As String = locale & ".giu"
        ftp.DownloadFile("mb.conf", scaricato)
        Assert.Equal(dati, File.ReadAllText(scaricato))

        ftp.ChangeDirectory("..")
        Assert.Equal("/", ftp.RemotePath)
        Assert.Contains(ftp.GetList(), Function(f) f.Name = "config" AndAlso f.IsDirectory)
        ftp.Logout()
    End Sub

    <Fact>
    Public Sub ActiveMode_UploadAndList()
        ' Active mode: the server opens the data connection back to the client.
        Dim ftp As ClientFTP = client(passive:=False)
        Dim locale As String = fileLocale("attivo")
        ftp.UploadFile(locale)
        Assert.Contains(ftp.GetList(), Function(f) f.Name = "mb.conf")
        ftp.Logout()
    End Sub

    <Fact>
    Public Sub Errors_WrongPasswordAndMissingFiles_Throw()
        Dim sbagliato As ClientFTP = client()
        sbagliato.RemotePassword = "no"
        ' A refused login surfaces as an IOException or a subclass of it.
        Assert.ThrowsAny(Of IOException)(Sub() sbagliato.Login())
        ' The refused session is not kept: with the right password the same client logs in again.
        sbagliato.RemotePassword = FtpServerFixture.Password
        ' GetList connects and logs in by itself, now with the correct password.
        Assert.NotNull(sbagliato.GetList())
        sbagliato.Logout()

        Dim ftp As ClientFTP = client()
        ' A missing remote file, a missing remote folder and a missing local file all end in
        ' IOException.
        Assert.ThrowsAny(Of IOException)(Sub() ftp.DownloadFile("manca.txt", Path.Combine(Path.GetTempPath(), "manca.txt")))
        ' The callers (008 AsyncOp) tell the cases apart by the server's reply: "550 ..." leads the message.
        Assert.StartsWith("550 ", Assert.ThrowsAny(Of IOException)(Sub() ftp.ChangeDirectory("manca")).Message)
        Assert.ThrowsAny(Of IOException)(Sub() ftp.UploadFile(Path.Combine(Path.GetTempPath(), "non_esiste_" & Guid.NewGuid().ToString("N"))))
        ftp.Logout()
    End Sub

    <Fact>
    Public Sub BeginOperations_RaiseCompletionEventsAndFailed()
        ' Arguments: a first value of Nothing, host, starting path "/", user, password and port.
        Dim ftp As New ClientFTP(Nothing, "127.0.0.1", "/", FtpServerFixture.Utente, FtpServerFixture.Password, mServer.Porta)
        File.WriteAllText(Path.Combine(mServer.Radice, "remoto.txt"), "dal server")

        Dim fatto As New ManualResetEventSlim()
        Dim comandi As New List(Of ComandiFTP)
        Dim elenco As FileInfoFTP() = Nothing
        Dim fallito As Exception = Nothing
        ' Every handler records its result and sets the same event. This is why the Begin calls
        ' below are issued one at a time.
        AddHandler ftp.CommandCompleted, Sub(s, e)
                                             comandi.Add(e.Command)
                                             fatto.Set()
                                         End Sub
        AddHandler ftp.GetListCompleted, Sub(s, e)
                                             elenco = e.FileInfo
                                             fatto.Set()
                                         End Sub
        AddHandler ftp.Failed, Sub(s, e)
                                   fallito = e.Exception
                                   fatto.Set()
                               End Sub

        ' Waits for the end event and resets it for the next call. It then waits for IsRunning to
        ' clear, so the next Begin call does not start while this one is still finishing.
        Dim attendi = Sub()
                          Assert.True(fatto.Wait(15000))
                          fatto.Reset()
                          SpinWait.SpinUntil(Function() Not ftp.IsRunning, 5000)
                      End Sub

        ' An empty path lists the current folder.
        ftp.BeginGetList(String.Empty)
        attendi()
        Assert.Contains(elenco, Function(f) f.Name = "remoto.txt")

        Dim locale As String = Path.Combine(Path.GetTempPath(), "ld6_" & Guid.NewGuid().ToString("N") & ".txt")
        ftp.BeginDownloadFile("remoto.txt", locale)
        attendi()
        Assert.Equal(ComandiFTP.DownloadFile, comandi.Last())
        ' The older windows test the same completion under another name.
        Assert.Equal(ComandiFTP.RetrieveFile, comandi.Last())
        Assert.Equal("dal server", File.ReadAllText(locale))

        ' A missing folder ends with Failed instead of CommandCompleted.
        ftp.BeginChangeDirectory("manca")
        attendi()
        Assert.NotNull(fallito)

        ftp.BeginLogout()
        attendi()
        Assert.Equal(ComandiFTP.EseguiLogout, comandi.Last())
        ' Download avanzato closes its status window on the logout under this name.
        Assert.Equal(ComandiFTP.Delete, comandi.Last())
    End Sub
End Class
