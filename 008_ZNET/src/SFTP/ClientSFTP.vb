' Wraps an SSH.NET SftpClient so that each remote file command can run either directly or as a
' background operation of the Landador AsyncOperation base class. Each Begin method stores its
' arguments in private fields and sets mOperazione before calling Start. DoWork reads those fields
' to run the matching direct method, and OnCompleted raises the matching event, on the Target's
' thread when a Target is set. Every direct method logs in on demand when no connection is open.
' Cancel disconnects the client, so a blocking call fails and DoWork treats that failure as a
' cancellation.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Security.Permissions
Imports System.Text.RegularExpressions
Imports Landador.Background
Imports Landador.Extensions
Imports Landador.RegularExpressions
Imports Renci.SshNet
Imports Renci.SshNet.Sftp
Imports ZNET.TestiNs

Namespace SFTP
    ''' <summary>
    ''' Holds one set of pending arguments and one mOperazione, so it can run one background
    ''' operation at a time; a Begin call made while another runs overwrites the fields the running
    ''' DoWork reads.
    ''' </summary>
    Public NotInheritable Class ClientSFTP
        Inherits Landador.Background.AsyncOperation

        ''' <summary>
        ''' The standard SSH port, used whenever a constructor is not given a port.
        ''' </summary>
        Private Const DEFAULT_SFTP_PORT As Integer = 22

        ''' <summary>
        ''' Each of these events is raised by OnCompleted from a helper that either raises it
        ''' directly or marshals it through Target.BeginInvoke.
        ''' </summary>
        Public Event GetFileSizeCompleted As GetFileSizeCompletedEventHandler
        Public Event GetListCompleted As GetListCompletedEventHandler
        Public Event CommandCompleted As CommandCompletedEventHandler
        Public Event CurrentDirectoryCompleted As MsgEventHandler

        ''' <summary>
        ''' Connection settings read by Login each time it builds a new SftpClient, so changing a
        ''' property takes effect only at the next login.
        ''' </summary>
        Private mRemoteHost As String = String.Empty
        Private mRemotePath As String = "/"
        Private mRemoteUser As String = String.Empty
        Private mRemotePassword As String = String.Empty
        Private mRemotePort As Integer = DEFAULT_SFTP_PORT

        ''' <summary>
        ''' Nothing until the first Login, and set back to Nothing by cleanup after Logout, which is
        ''' what Connected tests.
        ''' </summary>
        Private mClient As SftpClient

        Private mOperazione As Operazione
        ''' <summary>
        ''' Selects the branch in both DoWork and OnCompleted; neither has a branch for Niente or
        ''' SetBinaryMode, so those values run nothing and raise no event.
        ''' </summary>
        Private Enum Operazione
            Niente
            Login
            GetList
            GetFileSize
            SetBinaryMode
            DownloadFile
            UploadFile
            DeleteFile
            RenameFile
            CreateDirectory
            RemoveDirectory
            CurrentDirectory
            ChangeDirectory
            Logout
            ParentDirectory
        End Enum

        ''' <summary>
        ''' Milliseconds; Login converts it to the client's OperationTimeout.
        ''' </summary>
        Private mTimeout As Integer = 60 * 1000

        ''' <summary>
        ''' Arguments saved by the Begin methods for DoWork, and results (mSize, mFiles) kept for
        ''' OnCompleted to put in the event.
        ''' </summary>
        Private mFileName As String
        Private mDirName As String
        Private mNewFileName As String
        Private mLocalFileName As String
        Private mSize As Int64
        ''' <summary>
        ''' Reused by every GetList: it is cleared at the start and returned as the result, so it
        ''' always holds only the latest listing.
        ''' </summary>
        Private mFiles As New List(Of SftpFile)()

        ''' <summary>
        ''' Without a synchronizing target, completion events are raised directly by OnCompleted
        ''' rather than marshalled.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal target As ISynchronizeInvoke)
            MyBase.New(target)
        End Sub

        Public Sub New(ByVal target As ISynchronizeInvoke, ByVal remoteHost As String, ByVal remoteUser As String, ByVal remotePassword As String)
            Me.New(target, remoteHost, "/", remoteUser, remotePassword, DEFAULT_SFTP_PORT)
        End Sub

        Public Sub New(ByVal remoteHost As String, ByVal remoteUser As String, ByVal remotePassword As String)
            Me.New(remoteHost, "/", remoteUser, remotePassword, DEFAULT_SFTP_PORT)
        End Sub

        ''' <summary>
        ''' An empty or whitespace path falls back to the root "/", so Login always has a directory
        ''' to compare against the server's working directory.
        ''' </summary>
        Public Sub New(ByVal target As ISynchronizeInvoke, ByVal remoteHost As String, ByVal remotePath As String, ByVal remoteUser As String, ByVal remotePassword As String, ByVal remotePort As Integer)
            MyBase.New(target)
            Me.mRemoteHost = remoteHost
            If remotePath.IsEmptyOrWhiteSpace Then
                Me.mRemotePath = "/"
            Else
                Me.mRemotePath = remotePath
            End If
            Me.mRemoteUser = remoteUser
            Me.mRemotePassword = remotePassword
            Me.mRemotePort = remotePort
        End Sub

        ''' <summary>
        ''' Same as the overload above but with no synchronizing target, so the base class is built
        ''' with its parameterless constructor.
        ''' </summary>
        Public Sub New(ByVal remoteHost As String, ByVal remotePath As String, ByVal remoteUser As String, ByVal remotePassword As String, ByVal remotePort As Integer)
            Me.mRemoteHost = remoteHost
            If remotePath.IsEmptyOrWhiteSpace Then
                Me.mRemotePath = "/"
            Else
                Me.mRemotePath = remotePath
            End If
            Me.mRemoteUser = remoteUser
            Me.mRemotePassword = remotePassword
            Me.mRemotePort = remotePort
        End Sub

        ''' <summary>
        ''' Determina se il SFTP Client è connesso al server
        ''' </summary>
        Public ReadOnly Property Connected() As Boolean
            Get
                ' With no client yet (or after Logout), the state is reported as disconnected
                ' instead of failing on a null reference.
                If mClient Is Nothing Then
                    Return False
                Else
                    Return mClient.IsConnected
                End If
            End Get
        End Property

        Public Overloads Property RemoteHost() As String
            Get
                Return Me.mRemoteHost
            End Get
            Set(ByVal value As String)
                Me.mRemoteHost = value
            End Set
        End Property

        Public Overloads Property RemotePort() As Integer
            Get
                Return Me.mRemotePort
            End Get
            Set(ByVal value As Integer)
                Me.mRemotePort = value
            End Set
        End Property

        Public Property RemotePath() As String
            Get
                Return Me.mRemotePath
            End Get
            Set(ByVal value As String)
                Me.mRemotePath = value
            End Set
        End Property

        Public Property RemotePassword() As String
            Get
                Return Me.mRemotePassword
            End Get
            Set(ByVal value As String)
                Me.mRemotePassword = value
            End Set
        End Property

        Public Property RemoteUser() As String
            Get
                Return Me.mRemoteUser
            End Get
            Set(ByVal value As String)
                Me.mRemoteUser = value
            End Set
        End Property

        ''' <summary>
        ''' Value in milliseconds; it is applied only when Login creates the next client.
        ''' </summary>
        Public Property Timeout() As Integer
            Get
                Return Me.mTimeout
            End Get
            Set(ByVal value As Integer)
                Me.mTimeout = value
            End Set
        End Property

#Region " COMANDI SFTP "

        Public Sub BeginLogin()
            Me.mOperazione = Operazione.Login
            Me.Start()
        End Sub

        Public Sub Login()
            ' The log line is formatted from the current settings before anything else, so the
            ' attempt is recorded even if it then fails.
            Dim msg As String = TestiLoc.Http.ClientFtpLogin.FormatWith(Now.ToString("G"), mRemoteHost, mRemotePort, mRemoteUser, mRemotePath)
            OnLog(msg)
            ' Any open session is closed and disposed first, so Login always starts with a fresh
            ' SftpClient built from the current settings.
            If Connected Then Logout()

            Try
                ' Verifica che sia stato specificata un indirizzo (DNS) o un numero di IP
                Dim regex As New Regex(RegExp.GetPattern(RegExp.Patterns.IP))
                ' A literal IP address is parsed directly; any other text goes through DNS, and a
                ' lookup failure surfaces here as a SocketException before any SSH client is
                ' created.
                If regex.IsMatch(mRemoteHost) Then
                    Dim ep As New IPEndPoint(IPAddress.Parse(mRemoteHost), mRemotePort)
                Else
                    Dim ep As New IPEndPoint(Dns.GetHostEntry(mRemoteHost).AddressList(0), mRemotePort)
                End If

            Catch exsock As SocketException
                ' If the operation was cancelled meanwhile, the network error is absorbed and
                ' Login simply returns.
                If cancellazione() Then Exit Sub
                Throw exsock
            End Try

            mClient = New SftpClient(mRemoteHost, mRemotePort, mRemoteUser, mRemotePassword)
            ' TimeSpan ticks are 100 ns, so milliseconds times 10000 gives ticks; for example, the
            ' default 60000 ms becomes 600,000,000 ticks, which is 60 seconds.
            mClient.OperationTimeout = New TimeSpan(mTimeout * 10000L)
            Try
                ' If Cancel disconnects during the handshake, the resulting exception is turned
                ' into a silent return by the cancellation check below.
                mClient.Connect()
            Catch ex As Exception
                If cancellazione() Then Exit Sub
                Throw ex
            End Try

            If cancellazione() Then Exit Sub
            ' Switches to the configured path only when the server's starting directory differs;
            ' ChangeDirectory then finds the client connected and does not log in again.
            If Not mClient.WorkingDirectory = mRemotePath Then
                ChangeDirectory(mRemotePath)
            End If

        End Sub

        Public Sub BeginLogout()
            Me.mOperazione = Operazione.Logout
            Me.Start()
        End Sub

        ''' <summary>
        ''' Disconnects only a live session, but always disposes and clears the client, so Connected
        ''' reports False afterwards and the next command logs in again.
        ''' </summary>
        Public Sub Logout()
            If Not mClient Is Nothing Then
                If mClient.IsConnected Then
                    mClient.Disconnect()
                End If
            End If
            Me.cleanup()
        End Sub

        ''' <summary>
        ''' Avvia l'operazione asincrona GetList. 
        ''' Al termine verrà generato un'evento di tipo
        ''' <see cref="GetListCompletedEventHandler" />
        ''' </summary>
        Public Sub BeginGetList()
            Me.mOperazione = Operazione.GetList
            Me.Start()
        End Sub

        ''' <summary>
        ''' Metodo asincrono che restituisce la lista dei file sul server
        ''' </summary>
        Public Function GetList() As List(Of SftpFile)
            ' The list is emptied before any network call, so a cancelled or failed listing leaves
            ' it empty rather than holding the previous directory.
            mFiles.Clear()
            If Not Connected Then
                Login()
                If cancellazione() Then Return Nothing
            End If
            ' Lists the server's current working directory, not mRemotePath, so the result follows
            ' any earlier ChangeDirectory or ParentDirectory.
            Dim lista As IEnumerable(Of SftpFile) = mClient.ListDirectory(mClient.WorkingDirectory)
            If cancellazione() Then Return Nothing
            If Not lista Is Nothing Then
                mFiles.AddRange(lista)
            End If
            ' Returns mFiles itself, the same instance OnCompleted later hands to the
            ' GetListCompleted event.
            Return mFiles
        End Function

        ''' <summary>
        ''' Avvia l'operazione asincrona GetCurrentDirectory (asincrona).
        ''' Al termine verrà generato un'evento di tipo
        ''' <see cref="MsgEventHandler" />
        ''' </summary>
        Public Sub BeginCurrentDirectory()
            Me.mOperazione = Operazione.CurrentDirectory
            Me.Start()
        End Sub

        ''' <summary>
        ''' Metodo asincrono che restituisce il path della corrente cartella sul server ftp
        ''' </summary>
        Public Overloads Function CurrentDirectory() As String
            ' When not connected, the last known mRemotePath is returned without contacting the
            ' server; when connected, it is refreshed from the session first.
            If Connected Then
                mRemotePath = mClient.WorkingDirectory
            End If
            Return mRemotePath
        End Function

        ''' <summary>
        ''' Avvia l'operazione asincrona ChangeDirectory.
        ''' Al termine verrà generato un'evento di tipo
        ''' <see cref="CommandCompletedEventHandler" />
        ''' </summary>
        ''' <param name="dirName">Il nome della cartella da utilizzare</param>
        Public Sub BeginChangeDirectory(ByVal dirName As String)
            Me.mDirName = dirName
            Me.mOperazione = Operazione.ChangeDirectory
            Me.Start()
        End Sub

        ''' <summary>
        ''' Metodo asincrono che imposta la cartella passata mediante il parametro
        ''' <paramref name="dirName" /> come cartella di lavoro
        ''' </summary>
        Public Overloads Sub ChangeDirectory(ByVal dirName As String)
            ' "." means the current directory, so it returns without even logging in.
            If dirName.Equals(".") Then Exit Sub
            If Not Connected Then
                Login()
                If cancellazione() Then Exit Sub
            End If
            mClient.ChangeDirectory(dirName)
            ' Reads the path back from the client, so a relative name such as "sub" is stored as
            ' the path the client reports, and CurrentDirectory and later logins use it.
            mRemotePath = mClient.WorkingDirectory
        End Sub

        ''' <summary>
        ''' Avvia l'operazione asincrona ParentDirectory.
        ''' </summary>
        Public Sub BeginParentDirectory()
            Me.mOperazione = Operazione.ParentDirectory
            Me.Start()
        End Sub

        ''' <summary>
        ''' Metodo asincrono che imposta la cartella padre rispetto
        ''' a quella attualmente sul server, come cartella di lavoro
        ''' </summary>
        Public Overloads Sub ParentDirectory()
            If Not Connected Then
                Login()
                If cancellazione() Then Exit Sub
            End If
            ' ".." is resolved by the server; the new working directory is then copied into
            ' mRemotePath so a later login returns to it.
            mClient.ChangeDirectory("..")
            mRemotePath = mClient.WorkingDirectory
        End Sub

        ''' <summary>
        ''' Avvia l'operazione asincrona GetFileSize.
        ''' Al termine verrà generato un'evento di tipo
        ''' <see cref="GetFileSizeCompletedEventHandler" />
        ''' </summary>
        ''' <param name="fileName">Il nome del file di cui si vuole la
        ''' dimensione </param>
        Public Sub BeginGetFileSize(ByVal fileName As String)
            Me.mFileName = fileName
            Me.mOperazione = Operazione.GetFileSize
            Me.Start()
        End Sub

        ''' <summary>
        ''' Richiede al server la dimensioni del file
        ''' <paramref name="fileName" /> specificato.
        ''' </summary>
        ''' <param name="fileName">Il nome del file su cui recuperare
        ''' informazioni</param>
        Public Function GetFileSize(ByVal fileName As String) As Int64
            If Not Connected Then
                Login()
                ' Exit Function here returns the Int64 default, so a cancelled login yields a size
                ' of 0.
                If cancellazione() Then Exit Function
            End If
            ' Asks the server for the file's attributes; the size is also stored in mSize because
            ' OnCompleted reports that field, not the return value.
            With mClient.GetAttributes(fileName)
                mSize = .Size
                Return mSize
            End With
        End Function

        Public Sub BeginCreateDirectory(ByVal dirName As String)
            Me.mDirName = dirName
            Me.mOperazione = Operazione.CreateDirectory
            Me.Start()
        End Sub

        Public Sub CreateDirectory(ByVal dirName As String)
            If Not Connected Then
                Login()
                If cancellazione() Then Exit Sub
            End If
            ' The name is passed as given, so a relative name is created under the server's
            ' current working directory.
            mClient.CreateDirectory(dirName)
        End Sub

        Public Sub BeginRemoveDirectory(ByVal dirName As String)
            Me.mDirName = dirName
            Me.mOperazione = Operazione.RemoveDirectory
            Me.Start()
        End Sub

        Public Sub RemoveDirectory(ByVal dirName As String)
            If Not Connected Then
                Login()
                If cancellazione() Then Exit Sub
            End If
            ' Uses the client's DeleteDirectory; the directory name is passed through unchanged.
            mClient.DeleteDirectory(dirName)
        End Sub

        Public Sub BeginDeleteFile(ByVal fileName As String)
            Me.mFileName = fileName
            Me.mOperazione = Operazione.DeleteFile
            Me.Start()
        End Sub

        Public Sub DeleteFile(ByVal fileName As String)
            If Not Connected Then
                Login()
                If cancellazione() Then Exit Sub
            End If
            ' Removes the remote file named by fileName, passed through unchanged.
            mClient.DeleteFile(fileName)
        End Sub

        Public Sub BeginRenameFile(ByVal fileName As String, ByVal newFileName As String)
            Me.mFileName = fileName
            Me.mNewFileName = newFileName
            Me.mOperazione = Operazione.RenameFile
            Me.Start()
        End Sub

        Public Sub RenameFile(ByVal fileName As String, ByVal newFileName As String)
            If Not Connected Then
                Login()
                If cancellazione() Then Exit Sub
            End If
            ' Both names are passed through unchanged to the client's rename.
            mClient.RenameFile(fileName, newFileName)
        End Sub

        Public Sub BeginDownloadFile(ByVal fileName As String)
            ' An empty local name makes DownloadFile reuse the remote name as the local path.
            BeginDownloadFile(fileName, String.Empty)
        End Sub
        Public Sub BeginDownloadFile(ByVal fileName As String, ByVal localFileName As String)
            Me.mFileName = fileName
            Me.mLocalFileName = localFileName
            Me.mOperazione = Operazione.DownloadFile
            Me.Start()
        End Sub

        Public Sub DownloadFile(ByVal fileName As String)
            DownloadFile(fileName, String.Empty)
        End Sub
        Public Sub DownloadFile(ByVal fileName As String, ByVal localFileName As String)
            If Not Connected Then
                Login()
                If cancellazione() Then Exit Sub
            End If

            ' With no local name, the remote name is used as the local path; for example
            ' "report.txt" is written as report.txt in the process's current directory.
            If String.IsNullOrEmpty(localFileName) Then
                localFileName = fileName
            End If
            ' FileMode.Create truncates an existing local file, and the file is created before the
            ' transfer, so it exists even if the download fails.
            Dim s As New System.IO.FileStream(localFileName, IO.FileMode.Create)
            Try
                mClient.DownloadFile(fileName, s)
            Catch ex As Exception
                Throw ex
            Finally
                ' The local stream is closed whether the transfer succeeds or throws.
                s.Close()
            End Try
        End Sub

        Public Sub BeginUploadFile(ByVal fileName As String)
            Me.mFileName = fileName
            Me.mOperazione = Operazione.UploadFile
            Me.Start()
        End Sub

        Public Sub UploadFile(ByVal fileName As String)
            If Not Connected Then
                Login()
                If cancellazione() Then Exit Sub
            End If
            ' The local file must exist; otherwise an IOException is thrown before anything is
            ' sent.
            If System.IO.File.Exists(fileName) Then
                Dim s As FileStream
                ' Only the file name is kept, so "C:\dati\report.txt" is uploaded as "report.txt"
                ' into the server's current working directory.
                Dim fileNameDest As String = Path.GetFileName(fileName)
                ' FileShare.ReadWrite lets other processes keep the local file open for reading or
                ' writing during the upload.
                s = New FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Try
                    mClient.UploadFile(s, fileNameDest)
                Catch ex As Exception
                    Throw ex
                Finally
                    s.Close()
                End Try
            Else
                Throw New System.IO.IOException("Il file " & fileName & " non è stato trovato. Impossibile eseguire l'upload del file.")
            End If
        End Sub

#End Region

        ''' <summary>
        ''' Disposes the SSH client and clears the reference, so a later Login builds a new one.
        ''' </summary>
        Private Sub cleanup()
            If Not mClient Is Nothing Then
                mClient.Dispose()
                mClient = Nothing
            End If
        End Sub

        ''' <summary>
        ''' Sends the same text to both the base class log and its progress report.
        ''' </summary>
        Private Sub sendCommand(ByVal [command] As String)
            OnLog([command])
            OnProgress([command])
        End Sub

        ''' <summary>
        ''' Gestisce la fine dell'operazione asincroma in corso
        ''' </summary>
        ''' <returns>Valore booleano che indica se è stata fatta una cancellazione</returns>
        Private Function cancellazione() As Boolean
            ' Acknowledges the cancel only while the operation is still running, but returns True
            ' in either case so callers stop at the next step.
            If MyBase.CancelRequested Then
                If MyBase.IsRunning Then
                    MyBase.AcknowledgeCancel()
                End If
                Return True
            Else
                Return False
            End If
        End Function

        Protected Overrides Sub DoWork()
            Try
                ' Runs the direct method chosen by the last Begin call, using the arguments that
                ' call stored.
                Select Case mOperazione
                    Case Operazione.Login
                        Login()
                    Case Operazione.Logout
                        Logout()
                    Case Operazione.GetList
                        GetList()
                    Case Operazione.GetFileSize
                        GetFileSize(mFileName)
                    Case Operazione.ChangeDirectory
                        ChangeDirectory(mDirName)
                    Case Operazione.CurrentDirectory
                        CurrentDirectory()
                    Case Operazione.ParentDirectory
                        ParentDirectory()
                    Case Operazione.RemoveDirectory
                        RemoveDirectory(mDirName)
                    Case Operazione.CreateDirectory
                        CreateDirectory(mDirName)
                    Case Operazione.RenameFile
                        RenameFile(mFileName, mNewFileName)
                    Case Operazione.DeleteFile
                        DeleteFile(mFileName)
                    Case Operazione.UploadFile
                        UploadFile(mFileName)
                    Case Operazione.DownloadFile
                        DownloadFile(mFileName, mLocalFileName)
                End Select

            Catch ex As Exception
                cancellazione()
                If Not MyBase.CancelRequested Then Throw ex
            End Try
        End Sub

        Public Overrides Sub Cancel()
            ' The base class records the request first; disconnecting then interrupts a blocking
            ' SSH call so DoWork reaches its cancellation checks or its catch block.
            MyBase.Cancel()
            If Not mClient Is Nothing Then
                mClient.Disconnect()
            End If
        End Sub

        Protected Overrides Sub OnCompleted()
            ' The base class completion runs first, then the event matching the finished operation
            ' is raised, carrying mFiles, mSize or mRemotePath where a result is expected.
            MyBase.OnCompleted()
            Select Case mOperazione
                Case Operazione.Login
                    OnCommandCompleted(ComandiSFTP.Login)
                Case Operazione.Logout
                    OnCommandCompleted(ComandiSFTP.Logout)
                Case Operazione.GetList
                    OnGetListCompleted(mFiles)
                Case Operazione.GetFileSize
                    OnGetFileSizeCompleted(mSize)
                Case Operazione.ChangeDirectory
                    OnCommandCompleted(ComandiSFTP.ChangeDirectory)
                Case Operazione.CurrentDirectory
                    ' Sends mRemotePath, which CurrentDirectory refreshed from the server when it
                    ' was connected.
                    OnCurrentDirectory(mRemotePath)
                Case Operazione.ParentDirectory
                    OnCommandCompleted(ComandiSFTP.ParentDirectory)
                Case Operazione.RemoveDirectory
                    OnCommandCompleted(ComandiSFTP.RemoveDirectory)
                Case Operazione.CreateDirectory
                    OnCommandCompleted(ComandiSFTP.CreateDirectory)
                Case Operazione.RenameFile
                    OnCommandCompleted(ComandiSFTP.RenameFile)
                Case Operazione.DeleteFile
                    OnCommandCompleted(ComandiSFTP.DeleteFile)
                Case Operazione.UploadFile
                    OnCommandCompleted(ComandiSFTP.UploadFile)
                Case Operazione.DownloadFile
                    OnCommandCompleted(ComandiSFTP.DownloadFile)
            End Select
        End Sub

        ''' <summary>
        ''' Each On helper raises its event directly when there is no Target; otherwise it passes
        ''' the event's backing delegate and a two-item array {sender, args} to Target.BeginInvoke,
        ''' so the handlers run asynchronously on the Target's thread.
        ''' </summary>
        Protected Sub OnGetFileSizeCompleted(ByVal size As Int64)
            Dim arg As New GetFileSizeCompletedEventArgs(size)
            If MyBase.Target Is Nothing Then
                RaiseEvent GetFileSizeCompleted(Me, arg)
            Else
                MyBase.Target.BeginInvoke(GetFileSizeCompletedEvent, New Object(1) {Me, arg})
            End If
        End Sub

        Protected Sub OnGetListCompleted(ByVal files As List(Of SftpFile))
            Dim arg As New GetListCompletedEventArgs(files)
            If MyBase.Target Is Nothing Then
                RaiseEvent GetListCompleted(Me, arg)
            Else
                MyBase.Target.BeginInvoke(GetListCompletedEvent, New Object(1) {Me, arg})
            End If
        End Sub

        ''' <summary>
        ''' Reports the command that finished as a ComandiSFTP value; every operation without its
        ''' own result event goes through here.
        ''' </summary>
        Protected Sub OnCommandCompleted(ByVal cmd As ComandiSFTP)
            Dim arg As New CommandCompletedEventArgs(cmd)
            If MyBase.Target Is Nothing Then
                RaiseEvent CommandCompleted(Me, arg)
            Else
                MyBase.Target.BeginInvoke(CommandCompletedEvent, New Object(1) {Me, arg})
            End If
        End Sub

        ''' <summary>
        ''' Wraps the directory path in a MsgEventArgs for the CurrentDirectoryCompleted event.
        ''' </summary>
        Protected Sub OnCurrentDirectory(ByVal dir As String)
            Dim arg As New MsgEventArgs(dir)
            If MyBase.Target Is Nothing Then
                RaiseEvent CurrentDirectoryCompleted(Me, arg)
            Else
                MyBase.Target.BeginInvoke(CurrentDirectoryCompletedEvent, New Object(1) {Me, arg})
            End If
        End Sub

    End Class
End Namespace
