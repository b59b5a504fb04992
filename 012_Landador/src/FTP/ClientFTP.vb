Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports Landador.Background

Namespace FTP

    ''' <summary>
    ''' Client FTP (RFC 959) su socket. Le operazioni si chiamano in modo sincrono (ad esempio da
    ''' dentro un'altra AsyncOperation) oppure in background con i metodi Begin*, il cui esito arriva
    ''' con CommandCompleted, GetListCompleted, GetFileSizeCompleted o CurrentDirectoryCompleted, e con
    ''' gli eventi di AsyncOperation (Failed, Cancelled...).
    ''' </summary>
    ''' <remarks>
    ''' Una sessione resta aperta fra un comando e l'altro: la prima operazione esegue Login, Logout la
    ''' chiude. RemotePath segue la cartella corrente del server (PWD). In modalità passiva la
    ''' connessione dati va all'indirizzo della connessione di controllo, anche se il server ne indica
    ''' un altro (server dietro NAT).
    ''' </remarks>
    Public NotInheritable Class ClientFTP
        Inherits AsyncOperation

#Region " Costanti "

        Private Const DEFAULT_FTP_PORT As Integer = 21
        Private Const TENTATIVI As Integer = 3

#End Region

#Region " Eventi "

        Public Event CommandCompleted As CommandCompletedEventHandler
        Public Event GetListCompleted As GetListCompletedEventHandler
        ''' <summary>
        ''' Dichiarati per le finestre che li gestiscono; nessuna operazione Begin* li genera.
        ''' </summary>
        Public Event GetFileSizeCompleted As GetFileSizeCompletedEventHandler
        Public Event CurrentDirectoryCompleted As EventHandler(Of MsgEventArgs)

#End Region

#Region " Campi "

        Private mRemoteHost As String = String.Empty
        Private mRemotePath As String = String.Empty
        Private mRemoteUser As String = "anonymous"
        Private mRemotePassword As String = String.Empty
        Private mRemotePort As Integer = DEFAULT_FTP_PORT
        Private mPassiveMode As Boolean = True
        Private mEnableRetry As Boolean
        ''' <summary>
        ''' Millisecondi di attesa della connessione e di ogni risposta del server.
        ''' </summary>
        Private Const mTimeout As Integer = 60 * 1000

        Private mControl As TcpClient
        Private mStream As NetworkStream
        Private ReadOnly mEncoding As Encoding = New UTF8Encoding(False)

        ''' <summary>
        ''' Operazione e parametri dell'ultimo Begin*: un secondo Begin prima della fine del primo
        ''' li sostituisce.
        ''' </summary>
        Private mOperazione As ComandiFTP
        Private mFileName As String
        Private mDirName As String
        Private mLocalFileName As String
        Private mFiles As FileInfoFTP() = New FileInfoFTP() {}

#End Region

#Region " Costruttori "

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal target As System.ComponentModel.ISynchronizeInvoke)
            MyBase.New(target)
        End Sub

        Public Sub New(ByVal remoteHost As String, ByVal remoteUser As String, ByVal remotePassword As String)
            Me.New()
            impostaSessione(remoteHost, String.Empty, remoteUser, remotePassword, DEFAULT_FTP_PORT)
        End Sub

        Public Sub New(ByVal target As System.ComponentModel.ISynchronizeInvoke, ByVal remoteHost As String, ByVal remoteUser As String, ByVal remotePassword As String)
            Me.New(target)
            impostaSessione(remoteHost, String.Empty, remoteUser, remotePassword, DEFAULT_FTP_PORT)
        End Sub

        Public Sub New(ByVal target As System.ComponentModel.ISynchronizeInvoke, ByVal remoteHost As String, ByVal remotePath As String, ByVal remoteUser As String, ByVal remotePassword As String, ByVal remotePort As Integer)
            Me.New(target)
            impostaSessione(remoteHost, remotePath, remoteUser, remotePassword, remotePort)
        End Sub

        Private Sub impostaSessione(ByVal remoteHost As String, ByVal remotePath As String, ByVal remoteUser As String, ByVal remotePassword As String, ByVal remotePort As Integer)
            mRemoteHost = remoteHost
            mRemotePath = If(remotePath, String.Empty)
            mRemoteUser = remoteUser
            mRemotePassword = remotePassword
            mRemotePort = remotePort
        End Sub

#End Region

#Region " Proprietà "

        Public Property RemoteHost() As String
            Get
                Return mRemoteHost
            End Get
            Set(ByVal value As String)
                mRemoteHost = value
            End Set
        End Property

        Public Property RemotePort() As Integer
            Get
                Return mRemotePort
            End Get
            Set(ByVal value As Integer)
                mRemotePort = value
            End Set
        End Property

        ''' <summary>
        ''' Cartella in cui Login si porta; dopo ogni cambio di cartella è quella corrente del
        ''' server. Vuota = cartella iniziale dell'utente.
        ''' </summary>
        Public Property RemotePath() As String
            Get
                Return mRemotePath
            End Get
            Set(ByVal value As String)
                mRemotePath = If(value, String.Empty)
            End Set
        End Property

        Public Property RemoteUser() As String
            Get
                Return mRemoteUser
            End Get
            Set(ByVal value As String)
                mRemoteUser = value
            End Set
        End Property

        Public Property RemotePassword() As String
            Get
                Return mRemotePassword
            End Get
            Set(ByVal value As String)
                mRemotePassword = value
            End Set
        End Property

        ''' <summary>
        ''' True: il client apre le connessioni dati (PASV). False: le apre il server (PORT).
        ''' </summary>
        Public Property PassiveMode() As Boolean
            Get
                Return mPassiveMode
            End Get
            Set(ByVal value As Boolean)
                mPassiveMode = value
            End Set
        End Property

        ''' <summary>
        ''' Se True un trasferimento interrotto da un errore di rete viene ripetuto (fino a tre
        ''' tentativi) dopo una nuova connessione.
        ''' </summary>
        Public Property EnableRetry() As Boolean
            Get
                Return mEnableRetry
            End Get
            Set(ByVal value As Boolean)
                mEnableRetry = value
            End Set
        End Property

        Private ReadOnly Property Connected() As Boolean
            Get
                Return mControl IsNot Nothing AndAlso mControl.Connected
            End Get
        End Property

#End Region

#Region " Comandi FTP "

        Public Sub Login()
            If Connected Then Logout()
            OnLog("FTP " & mRemoteHost & ":" & mRemotePort & " " & mRemoteUser)
            Dim c As New TcpClient()
            Try
                Dim ar As IAsyncResult = c.BeginConnect(mRemoteHost, mRemotePort, Nothing, Nothing)
                If Not ar.AsyncWaitHandle.WaitOne(mTimeout) Then
                    Throw New TimeoutException("FTP: timeout di connessione a " & mRemoteHost & ":" & mRemotePort)
                End If
                c.EndConnect(ar)
            Catch ex As Exception
                c.Close()
                If cancellazione() Then Return
                Throw
            End Try
            c.ReceiveTimeout = mTimeout
            c.SendTimeout = mTimeout
            mControl = c
            mStream = c.GetStream()
            Try
                attendi(leggiRisposta(), 220)
                Dim r As Risposta = comando("USER " & mRemoteUser)
                If r.Codice = 331 Then r = comando("PASS " & mRemotePassword)
                attendi(r, 230, 202)
                attendi(comando("TYPE I"), 200)
                If mRemotePath.Length > 0 Then attendi(comando("CWD " & mRemotePath), 250)
                aggiornaPercorso()
            Catch
                ' A half-open session (refused login, missing start folder) is not kept.
                chiudi()
                Throw
            End Try
        End Sub

        Public Sub BeginLogout()
            avvia(ComandiFTP.Logout)
        End Sub

        Public Sub Logout()
            If Connected Then
                Try
                    comando("QUIT")
                Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is SocketException OrElse TypeOf ex Is ObjectDisposedException
                    ' The session is closed below anyway.
                End Try
            End If
            chiudi()
        End Sub

        ''' <summary>
        ''' Avvia la lettura dell'elenco della cartella path (vuota = cartella corrente); il
        ''' risultato arriva con GetListCompleted.
        ''' </summary>
        Public Sub BeginGetList(ByVal path As String)
            mDirName = path
            avvia(ComandiFTP.GetList)
        End Sub

        ''' <summary>
        ''' Elenco della cartella corrente, senza "." e "..".
        ''' </summary>
        Public Function GetList() As FileInfoFTP()
            If Not sessione() Then Return Nothing
            Dim testo As String = mEncoding.GetString(trasferisci("LIST", Nothing, -1))
            mFiles = FileInfoFTP.ParseList(testo)
            Return mFiles
        End Function

        Public Sub BeginChangeDirectory(ByVal dirName As String)
            mDirName = dirName
            avvia(ComandiFTP.ChangeDirectory)
        End Sub

        ''' <summary>
        ''' Cambia la cartella corrente (nome relativo, assoluto o ".."); "." non fa nulla.
        ''' </summary>
        Public Sub ChangeDirectory(ByVal dirName As String)
            If dirName = "." Then Return
            If Not sessione() Then Return
            attendi(comando("CWD " & dirName), 250)
            aggiornaPercorso()
        End Sub

        Public Sub BeginParentDirectory()
            avvia(ComandiFTP.ParentDirectory)
        End Sub

        Public Sub ParentDirectory()
            If Not sessione() Then Return
            attendi(comando("CDUP"), 200, 250)
            aggiornaPercorso()
        End Sub

        Public Function GetFileSize(ByVal fileName As String) As Long
            If Not sessione() Then Return 0
            Dim r As Risposta = comando("SIZE " & fileName)
            attendi(r, 213)
            Return Long.Parse(r.Testo.Trim(), Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Sub BeginCreateDirectory(ByVal dirName As String)
            mDirName = dirName
            avvia(ComandiFTP.CreateDirectory)
        End Sub

        Public Sub CreateDirectory(ByVal dirName As String)
            If Not sessione() Then Return
            attendi(comando("MKD " & dirName), 257, 250)
        End Sub

        Public Sub BeginRemoveDirectory(ByVal dirName As String)
            mDirName = dirName
            avvia(ComandiFTP.RemoveDirectory)
        End Sub

        Public Sub RemoveDirectory(ByVal dirName As String)
            If Not sessione() Then Return
            attendi(comando("RMD " & dirName), 250)
        End Sub

        Public Sub BeginDeleteFile(ByVal fileName As String)
            mFileName = fileName
            avvia(ComandiFTP.DeleteFile)
        End Sub

        Public Sub DeleteFile(ByVal fileName As String)
            If Not sessione() Then Return
            attendi(comando("DELE " & fileName), 250)
        End Sub

        Public Sub BeginDownloadFile(ByVal fileName As String, ByVal localFileName As String)
            mFileName = fileName
            mLocalFileName = localFileName
            avvia(ComandiFTP.DownloadFile)
        End Sub

        ''' <summary>
        ''' Scarica il file remoto in localFileName (se vuoto, col nome remoto nella cartella
        ''' corrente del processo). Un file locale esistente viene sovrascritto.
        ''' </summary>
        Public Sub DownloadFile(ByVal fileName As String, ByVal localFileName As String)
            If Not sessione() Then Return
            If String.IsNullOrEmpty(localFileName) Then localFileName = Path.GetFileName(fileName)
            Dim totale As Long = -1
            Try
                totale = GetFileSize(fileName)
            Catch ex As FtpReplyException
                ' SIZE is optional (RFC 3659): without it the percentage is not reported.
            End Try
            OnProgress("RETR " & fileName)
            Using fs As New FileStream(localFileName, FileMode.Create, FileAccess.Write)
                trasferisci("RETR " & fileName, fs, totale)
            End Using
        End Sub

        Public Sub BeginUploadFile(ByVal fileName As String)
            mFileName = fileName
            avvia(ComandiFTP.UploadFile)
        End Sub

        ''' <summary>
        ''' Invia il file locale nella cartella remota corrente, con lo stesso nome.
        ''' </summary>
        Public Sub UploadFile(ByVal fileName As String)
            If Not File.Exists(fileName) Then
                ' A missing local file fails before any connection is made.
                Throw New IOException("Il file " & fileName & " non è stato trovato. Impossibile eseguire l'upload del file.")
            End If
            If Not sessione() Then Return
            Dim nome As String = Path.GetFileName(fileName)
            OnProgress("STOR " & nome)
            Using fs As New FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.Read)
                trasferisci("STOR " & nome, fs, fs.Length)
            End Using
        End Sub

#End Region

#Region " Sessione e protocollo "

        ''' <summary>
        ''' Risposta del server: codice a tre cifre e testo (righe di una risposta multipla unite).
        ''' </summary>
        Private Structure Risposta
            Public Codice As Integer
            Public Testo As String
        End Structure

        ''' <summary>
        ''' Risposta del server con un codice diverso da quello atteso.
        ''' </summary>
        Private Class FtpReplyException
            Inherits IOException

            Public Sub New(ByVal message As String)
                MyBase.New(message)
            End Sub
        End Class


        ''' <summary>
        ''' Apre la sessione se serve. False se nel frattempo è stato chiesto l'annullamento.
        ''' </summary>
        Private Function sessione() As Boolean
            If cancellazione() Then Return False
            If Not Connected Then Login()
            Return Not cancellazione()
        End Function

        Private Sub chiudi()
            If mControl IsNot Nothing Then
                mControl.Close()
                mControl = Nothing
                mStream = Nothing
            End If
        End Sub

        Private Sub aggiornaPercorso()
            Dim r As Risposta = comando("PWD")
            attendi(r, 257)
            ' 257 "/path" is current directory; a quote inside the path is doubled.
            Dim testo As String = r.Testo
            Dim i As Integer = testo.IndexOf(""""c)
            If i < 0 Then Return
            Dim sb As New StringBuilder
            i += 1
            Do While i < testo.Length
                If testo(i) = """"c Then
                    If i + 1 < testo.Length AndAlso testo(i + 1) = """"c Then
                        sb.Append(""""c)
                        i += 2
                        Continue Do
                    End If
                    Exit Do
                End If
                sb.Append(testo(i))
                i += 1
            Loop
            mRemotePath = sb.ToString()
        End Sub

        Private Function comando(ByVal testo As String) As Risposta
            If mStream Is Nothing Then Throw New IOException("FTP: sessione non aperta")
            If testo.StartsWith("PASS ", StringComparison.Ordinal) Then
                OnLog("> PASS ****")
            Else
                OnLog("> " & testo)
            End If
            Dim b As Byte() = mEncoding.GetBytes(testo & vbCrLf)
            mStream.Write(b, 0, b.Length)
            Return leggiRisposta()
        End Function

        Private Function leggiRiga() As String
            Dim buffer As New MemoryStream
            Do
                Dim b As Integer = mStream.ReadByte()
                If b < 0 Then
                    chiudi()
                    Throw New IOException("FTP: connessione chiusa dal server")
                End If
                If b = 10 Then Exit Do
                If b <> 13 Then buffer.WriteByte(CByte(b))
            Loop
            Return mEncoding.GetString(buffer.ToArray())
        End Function

        Private Function leggiRisposta() As Risposta
            Dim riga As String = leggiRiga()
            OnLog("< " & riga)
            Dim r As New Risposta
            If riga.Length < 3 OrElse Not Integer.TryParse(riga.Substring(0, 3), r.Codice) Then
                Throw New IOException("FTP: risposta non valida '" & riga & "'")
            End If
            Dim testo As New StringBuilder(If(riga.Length > 4, riga.Substring(4), String.Empty))
            If riga.Length > 3 AndAlso riga(3) = "-"c Then
                ' Multi-line reply: it ends at the line starting with the same code and a space.
                Dim fine As String = riga.Substring(0, 3) & " "
                Do
                    riga = leggiRiga()
                    OnLog("< " & riga)
                    testo.Append(vbLf).Append(If(riga.StartsWith(fine, StringComparison.Ordinal), riga.Substring(4), riga))
                Loop Until riga.StartsWith(fine, StringComparison.Ordinal)
            End If
            r.Testo = testo.ToString()
            Return r
        End Function

        Private Shared Sub attendi(ByVal r As Risposta, ByVal ParamArray codici As Integer())
            If Array.IndexOf(codici, r.Codice) < 0 Then
                Throw New FtpReplyException(r.Codice & " " & r.Testo)
            End If
        End Sub

        ''' <summary>
        ''' Esegue un comando con connessione dati (LIST, RETR, STOR). Con locale = Nothing i dati
        ''' ricevuti sono restituiti; altrimenti vengono scritti in locale (RETR) o letti da locale
        ''' (STOR). totale (-1 se ignoto) serve per OnPercent.
        ''' </summary>
        Private Function trasferisci(ByVal cmd As String, ByVal locale As Stream, ByVal totale As Long) As Byte()
            Dim tentativo As Integer = 1
            Do
                Try
                    Return trasferisciUnaVolta(cmd, locale, totale)
                Catch ex As Exception When mEnableRetry AndAlso tentativo < TENTATIVI AndAlso Not CancelRequested AndAlso
                                           (TypeOf ex Is IOException OrElse TypeOf ex Is SocketException) AndAlso Not TypeOf ex Is FtpReplyException
                    OnError("FTP: " & ex.Message & " - nuovo tentativo " & (tentativo + 1))
                    tentativo += 1
                    chiudi()
                    Login()
                    If locale IsNot Nothing Then
                        locale.Position = 0
                        If locale.CanWrite Then locale.SetLength(0)
                    End If
                End Try
            Loop
        End Function

        Private Function trasferisciUnaVolta(ByVal cmd As String, ByVal locale As Stream, ByVal totale As Long) As Byte()
            Dim listener As TcpListener = Nothing
            Dim dati As TcpClient = Nothing
            Try
                Dim remoto As IPEndPoint = CType(mControl.Client.RemoteEndPoint, IPEndPoint)
                If mPassiveMode Then
                    Dim r As Risposta = comando("PASV")
                    attendi(r, 227)
                    dati = New TcpClient(remoto.AddressFamily)
                    dati.ReceiveTimeout = mTimeout
                    dati.SendTimeout = mTimeout
                    dati.Connect(remoto.Address, portaPasv(r.Testo))
                Else
                    Dim localeEp As IPEndPoint = CType(mControl.Client.LocalEndPoint, IPEndPoint)
                    listener = New TcpListener(localeEp.Address, 0)
                    listener.Start(1)
                    Dim porta As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
                    Dim ip As String = localeEp.Address.MapToIPv4().ToString().Replace("."c, ","c)
                    attendi(comando("PORT " & ip & "," & (porta \ 256) & "," & (porta Mod 256)), 200)
                End If

                attendi(comando(cmd), 125, 150)

                If listener IsNot Nothing Then
                    Dim ar As IAsyncResult = listener.BeginAcceptTcpClient(Nothing, Nothing)
                    If Not ar.AsyncWaitHandle.WaitOne(mTimeout) Then Throw New TimeoutException("FTP: il server non ha aperto la connessione dati")
                    dati = listener.EndAcceptTcpClient(ar)
                    dati.ReceiveTimeout = mTimeout
                    dati.SendTimeout = mTimeout
                End If

                Dim risultato As Byte() = Nothing
                Dim ds As NetworkStream = dati.GetStream()
                Dim buffer(32767) As Byte
                Dim fatto As Long = 0
                Dim ultimaPercentuale As Integer = -1
                If locale IsNot Nothing AndAlso locale.CanRead AndAlso Not locale.CanWrite Then
                    ' Upload.
                    Dim n As Integer = locale.Read(buffer, 0, buffer.Length)
                    Do While n > 0
                        If cancellazione() Then Exit Do
                        ds.Write(buffer, 0, n)
                        fatto += n
                        percentuale(fatto, totale, ultimaPercentuale)
                        n = locale.Read(buffer, 0, buffer.Length)
                    Loop
                Else
                    ' Download or listing.
                    Dim destinazione As Stream = If(locale, New MemoryStream())
                    Dim n As Integer = ds.Read(buffer, 0, buffer.Length)
                    Do While n > 0
                        If cancellazione() Then Exit Do
                        destinazione.Write(buffer, 0, n)
                        fatto += n
                        percentuale(fatto, totale, ultimaPercentuale)
                        n = ds.Read(buffer, 0, buffer.Length)
                    Loop
                    If locale Is Nothing Then risultato = CType(destinazione, MemoryStream).ToArray()
                End If
                ' Closing the data connection marks the end of an upload.
                dati.Close()
                dati = Nothing
                If cancellazione() Then
                    chiudi()
                    Return New Byte() {}
                End If
                attendi(leggiRisposta(), 226, 250)
                Return risultato
            Finally
                If dati IsNot Nothing Then dati.Close()
                If listener IsNot Nothing Then listener.Stop()
            End Try
        End Function

        ''' <summary>
        ''' Porta della risposta 227 "Entering Passive Mode (h1,h2,h3,h4,p1,p2)".
        ''' </summary>
        Private Shared Function portaPasv(ByVal testo As String) As Integer
            Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(testo, "(\d+),(\d+),(\d+),(\d+),(\d+),(\d+)")
            If Not m.Success Then Throw New FtpReplyException("FTP 227 " & testo)
            Return Integer.Parse(m.Groups(5).Value) * 256 + Integer.Parse(m.Groups(6).Value)
        End Function

        Private Sub percentuale(ByVal fatto As Long, ByVal totale As Long, ByRef ultima As Integer)
            If totale <= 0 Then Return
            Dim p As Integer = CInt(Math.Min(100, fatto * 100 \ totale))
            If p <> ultima Then
                ultima = p
                OnPercent(p)
            End If
        End Sub

        ''' <summary>
        ''' True se è stato chiesto l'annullamento; durante un'operazione in background lo conferma
        ''' ad AsyncOperation. Chi la chiama deve interrompere subito il lavoro.
        ''' </summary>
        Private Function cancellazione() As Boolean
            If MyBase.CancelRequested Then
                If MyBase.IsRunning Then MyBase.AcknowledgeCancel()
                Return True
            End If
            Return False
        End Function

#End Region

#Region " AsyncOperation "

        Private Sub avvia(ByVal operazione As ComandiFTP)
            mOperazione = operazione
            Me.Start()
        End Sub

        ''' <summary>
        ''' Sul thread di lavoro: esegue l'operazione dell'ultimo Begin*.
        ''' </summary>
        Protected Overrides Sub DoWork()
            Try
                Select Case mOperazione
                    Case ComandiFTP.Login
                        Login()
                    Case ComandiFTP.Logout
                        Logout()
                    Case ComandiFTP.GetList
                        If Not String.IsNullOrEmpty(mDirName) Then ChangeDirectory(mDirName)
                        GetList()
                    Case ComandiFTP.ChangeDirectory
                        ChangeDirectory(mDirName)
                    Case ComandiFTP.ParentDirectory
                        ParentDirectory()
                    Case ComandiFTP.CreateDirectory
                        CreateDirectory(mDirName)
                    Case ComandiFTP.RemoveDirectory
                        RemoveDirectory(mDirName)
                    Case ComandiFTP.DeleteFile
                        DeleteFile(mFileName)
                    Case ComandiFTP.UploadFile
                        UploadFile(mFileName)
                    Case ComandiFTP.DownloadFile
                        DownloadFile(mFileName, mLocalFileName)
                End Select
            Catch ex As Exception
                ' After Cancel the socket is closed under the running command: that failure is the
                ' cancellation itself, not an error.
                cancellazione()
                If Not MyBase.CancelRequested Then Throw
            End Try
        End Sub

        ''' <summary>
        ''' Chiude anche la sessione, così un comando bloccato sul socket termina subito.
        ''' </summary>
        Public Overrides Sub Cancel()
            MyBase.Cancel()
            chiudi()
        End Sub

        Protected Overrides Sub OnCompleted()
            MyBase.OnCompleted()
            Select Case mOperazione
                Case ComandiFTP.GetList
                    genera(GetListCompletedEvent, New GetListCompletedEventArgs(mFiles))
                Case Else
                    genera(CommandCompletedEvent, New CommandCompletedEventArgs(mOperazione))
            End Select
        End Sub

        ''' <summary>
        ''' Genera l'evento sul thread del target (senza attenderne la fine), o subito se non c'è
        ''' target.
        ''' </summary>
        Private Sub genera(ByVal d As [Delegate], ByVal e As EventArgs)
            If d Is Nothing Then Return
            If MyBase.Target Is Nothing OrElse Not MyBase.Target.InvokeRequired Then
                d.DynamicInvoke(Me, e)
            Else
                MyBase.Target.BeginInvoke(d, New Object() {Me, e})
            End If
        End Sub

#End Region

    End Class

End Namespace
