' Copies a device's configuration files between the device and local folders over FTP or SFTP,
' with mIsFtp choosing the client. ConfigurationFromTWS logs in and walks to a configuration
' directory chosen by HasCyberSec. It then downloads a fixed set of text files plus the files in
' the vpn folder into a temporary folder, and turns failures into a DownloadConfigEnum value.
' BeginConfigToTWS stores the operation and credentials in shared fields before starting the
' background run, and ConfigToTWS picks an upload routine by device family. configToTWS_StratonFtp
' sends each file in its own Try, so one failed file is reported and the rest still go, and it
' ends with a reconf_pending marker. doOnProgress keeps the latest step text as it raises
' progress, and isInsideFolder keeps downloaded names inside their target folder.
Imports ZNET.SFTP
Imports ZNET.TestiNs
Imports System.IO
Imports Landador
Imports Landador.Background
Imports Landador.Extensions
Imports System.Threading

Partial Public Class AsyncOp
    Inherits Landador.Background.AsyncOperation

#Region " Private Variables - General "

#End Region

#Region " Private Variables - Download Config "

#End Region

#Region " Private Methods - Download Config "

    ''' <summary>
    ''' Returns OK unless a Catch changes the result. A SocketException gives ConnectionError.
    ''' Messages starting with "permission denied" or "530 login incorrect" give ErrPassword, and
    ''' messages starting with "550" or "no such file" give ConfigNonPresente. Any other exception
    ''' is reported through OnError and then rethrown. Messages are lower-cased first, so
    ''' "Permission denied (publickey)" still matches.
    ''' </summary>
    Public Function ConfigurationFromTWS(ByVal user As String, ByVal password As String) As DownloadConfigEnum
        Dim localFile As String = String.Empty
        Dim tempFolder As String
        Dim result As DownloadConfigEnum = DownloadConfigEnum.OK
        ' HasCyberSec is read once, so both branches choose the same remote directory layout.
        Dim hasCyberSec As Boolean = mTWS.HasCyberSec

        ' The device is told to start before any connection and to stop in each branch's Finally,
        ' after the logout, so both branches run between these two calls on every path.
        CyberSecurityToggleReadingConfigurationFromTWS(Http.ComandiTWS.Start)

        ' The FTP and SFTP branches run the same steps in the same order, so a change to the file
        ' list or directory walk in one must be made in the other.
        If mIsFtp Then
            With mFtp
                .ResetCancel()

                .RemoteHost = mTWS.ConnIndirizzoTCP
                .RemotePort = mTWS.ConnFtpPort
                .RemoteUser = user
                .RemotePassword = password

                Try
                    .Login()
                    ' The two ".." steps are relative to wherever the session stands after
                    ' RemotePath is set. From there it enters data/znet_conf when HasCyberSec is
                    ' True, otherwise home/config.
                    .RemotePath = mTWS.RemotePath
                    If hasCyberSec Then
                        .ChangeDirectory("..")
                        .ChangeDirectory("..")
                        .ChangeDirectory("data")
                        .ChangeDirectory("znet_conf")
                    Else
                        .ChangeDirectory("..")
                        .ChangeDirectory("..")
                        .ChangeDirectory("home")
                        .ChangeDirectory("config")
                    End If

                    ' Path.GetTempPath already ends with a separator, so this gives e.g.
                    ' "<temp>\__config__\", and each local name is appended to it directly.
                    tempFolder = Path.GetTempPath & "__config__" & Path.DirectorySeparatorChar

                    doOnProgress(TestiLoc.frmMain.PrelievoFileInCorso.FormatWith("setup.txt"))
                    localFile = tempFolder & "setup.txt"
                    .DownloadFile("setup.txt", localFile)
                    OnLog(TestiLoc.frmMain.FilePrelevato.FormatWith("setup.txt"))

                    doOnProgress(TestiLoc.frmMain.PrelievoFileInCorso.FormatWith("setupUser.txt"))
                    localFile = tempFolder & "setupUser.txt"
                    .DownloadFile("setupUser.txt", localFile)
                    OnLog(TestiLoc.frmMain.FilePrelevato.FormatWith("setupUser.txt"))

                    ' digio_conf.txt is requested only for these five targets. On any other target
                    ' it is never fetched, so it cannot cause a ConfigNonPresente result.
                    If mTWS.Target = TWS.TargetType.Z_PASS2S_2 OrElse mTWS.Target = TWS.TargetType.R_PASS_S OrElse mTWS.Target = TWS.TargetType.Z_PASS2S_RT OrElse mTWS.Target = TWS.TargetType.Z_TWS4_RT OrElse mTWS.Target = TWS.TargetType.Z_TWS4_2 Then
                        doOnProgress(TestiLoc.frmMain.PrelievoFileInCorso.FormatWith("digio_conf.txt"))
                        localFile = tempFolder & "digio_conf.txt"
                        .DownloadFile("digio_conf.txt", localFile)
                        OnLog(TestiLoc.frmMain.FilePrelevato.FormatWith("digio_conf.txt"))
                    End If

                    doOnProgress(TestiLoc.frmMain.PrelievoFileInCorso.FormatWith("mobile_router.txt"))
                    localFile = tempFolder & "mobile_router.txt"
                    .DownloadFile("mobile_router.txt", localFile)
                    OnLog(TestiLoc.frmMain.FilePrelevato.FormatWith("mobile_router.txt"))

                    ' ddns_conf.txt is fetched only when IsDDNS is set. Otherwise a missing file
                    ' has no effect.
                    If mTWS.IsDDNS Then
                        doOnProgress(TestiLoc.frmMain.PrelievoFileInCorso.FormatWith("ddns_conf.txt"))
                        localFile = tempFolder & "ddns_conf.txt"
                        .DownloadFile("ddns_conf.txt", localFile)
                        OnLog(TestiLoc.frmMain.FilePrelevato.FormatWith("ddns_conf.txt"))
                    End If

                    ' The listing is taken after entering vpn, so remoteFile.Name is relative to
                    ' that folder and each file is saved under "__config__\vpn\".
                    mFtp.ChangeDirectory("vpn")
                    For Each remoteFile As Landador.FTP.FileInfoFTP In mFtp.GetList
                        ' A listed name such as "..\setup.txt" resolves outside the local vpn
                        ' folder and is skipped. "client.crt" resolves inside it and is
                        ' downloaded.
                        If Not isInsideFolder(tempFolder & "vpn", tempFolder & "vpn" & Path.DirectorySeparatorChar & remoteFile.Name) Then Continue For
                        doOnProgress(TestiLoc.frmMain.PrelievoFileInCorso.FormatWith(remoteFile.Name))
                        localFile = tempFolder & "vpn" & Path.DirectorySeparatorChar & remoteFile.Name
                        .DownloadFile(remoteFile.Name, localFile)
                        OnLog(TestiLoc.frmMain.FilePrelevato.FormatWith(remoteFile.Name))
                    Next
                Catch ex As System.Net.Sockets.SocketException
                    ' This Catch comes before the general one so socket failures map to
                    ' ConnectionError. Placed after it, they would be caught as general errors
                    ' instead.
                    OnError(ex.Message)
                    result = DownloadConfigEnum.ConnectionError
                Catch ex As Exception
                    OnError(ex.Message)
                    result = DownloadConfigEnum.GeneralError
                    ' Returning here skips the remaining message checks, but the Finally still
                    ' runs.
                    If ex.Message.ToLower.StartsWith("permission denied") Then
                        Return DownloadConfigEnum.ErrPassword
                    End If
                    ' Example: a message "550 Failed to open file" sets ConfigNonPresente. The
                    ' method then falls through to the final Return instead of rethrowing.
                    If ex.Message.ToLower.StartsWith("550") OrElse ex.Message.ToLower.StartsWith("no such file") Then
                        result = DownloadConfigEnum.ConfigNonPresente
                    End If
                    If ex.Message.ToLower.StartsWith("530 login incorrect") Then
                        result = DownloadConfigEnum.ErrPassword
                    End If
                    ' Only messages none of the checks recognised reach the rethrow. By then
                    ' OnError has already reported them, so the caller sees both the error event
                    ' and the exception.
                    If result = DownloadConfigEnum.GeneralError Then
                        Throw ex
                    End If
                Finally
                    ' Logout and the stop run on every path, including early returns and rethrows.
                    .Logout()
                    CyberSecurityToggleReadingConfigurationFromTWS(Http.ComandiTWS.Stop)
                End Try
            End With
        Else
            ' The SFTP branch mirrors the FTP one step for step. Only the vpn listing loop
            ' differs.
            With mSftp
                .ResetCancel()

                .RemoteHost = mTWS.ConnIndirizzoTCP
                .RemotePort = mTWS.ConnFtpPort
                .RemoteUser = user
                .RemotePassword = password

                Try
                    .Login()
                    .RemotePath = mTWS.RemotePath
                    If hasCyberSec Then
                        .ChangeDirectory("..")
                        .ChangeDirectory("..")
                        .ChangeDirectory("data")
                        .ChangeDirectory("znet_conf")
                    Else
                        .ChangeDirectory("..")
                        .ChangeDirectory("..")
                        .ChangeDirectory("home")
                        .ChangeDirectory("config")
                    End If

                    tempFolder = Path.GetTempPath & "__config__" & Path.DirectorySeparatorChar

                    doOnProgress(TestiLoc.frmMain.PrelievoFileInCorso.FormatWith("setup.txt"))
                    localFile = tempFolder & "setup.txt"
                    .DownloadFile("setup.txt", localFile)
                    OnLog(TestiLoc.frmMain.FilePrelevato.FormatWith("setup.txt"))

                    doOnProgress(TestiLoc.frmMain.PrelievoFileInCorso.FormatWith("setupUser.txt"))
                    localFile = tempFolder & "setupUser.txt"
                    .DownloadFile("setupUser.txt", localFile)
                    OnLog(TestiLoc.frmMain.FilePrelevato.FormatWith("setupUser.txt"))

                    If mTWS.Target = TWS.TargetType.Z_PASS2S_2 OrElse mTWS.Target = TWS.TargetType.R_PASS_S OrElse mTWS.Target = TWS.TargetType.Z_PASS2S_RT OrElse mTWS.Target = TWS.TargetType.Z_TWS4_RT OrElse mTWS.Target = TWS.TargetType.Z_TWS4_2 Then
                        doOnProgress(TestiLoc.frmMain.PrelievoFileInCorso.FormatWith("digio_conf.txt"))
                        localFile = tempFolder & "digio_conf.txt"
                        .DownloadFile("digio_conf.txt", localFile)
                        OnLog(TestiLoc.frmMain.FilePrelevato.FormatWith("digio_conf.txt"))
                    End If

                    doOnProgress(TestiLoc.frmMain.PrelievoFileInCorso.FormatWith("mobile_router.txt"))
                    localFile = tempFolder & "mobile_router.txt"
                    .DownloadFile("mobile_router.txt", localFile)
                    OnLog(TestiLoc.frmMain.FilePrelevato.FormatWith("mobile_router.txt"))

                    If mTWS.IsDDNS Then
                        doOnProgress(TestiLoc.frmMain.PrelievoFileInCorso.FormatWith("ddns_conf.txt"))
                        localFile = tempFolder & "ddns_conf.txt"
                        .DownloadFile("ddns_conf.txt", localFile)
                        OnLog(TestiLoc.frmMain.FilePrelevato.FormatWith("ddns_conf.txt"))
                    End If

                    .ChangeDirectory("vpn")
                    ' The listing is collected into a list before the loop starts downloading.
                    Dim remoteFiles As List(Of Renci.SshNet.Sftp.SftpFile) = .GetList
                    For Each remoteFile As Renci.SshNet.Sftp.SftpFile In remoteFiles
                        ' SFTP listings can contain "." and ".." and subfolders. IsRegularFile
                        ' drops those, and isInsideFolder applies the same containment check as
                        ' the FTP branch.
                        If remoteFile.IsRegularFile AndAlso isInsideFolder(tempFolder & "vpn", tempFolder & "vpn" & Path.DirectorySeparatorChar & remoteFile.Name) Then
                            doOnProgress(TestiLoc.frmMain.PrelievoFileInCorso.FormatWith(remoteFile.Name))
                            localFile = tempFolder & "vpn" & Path.DirectorySeparatorChar & remoteFile.Name
                            .DownloadFile(remoteFile.Name, localFile)
                            OnLog(TestiLoc.frmMain.FilePrelevato.FormatWith(remoteFile.Name))
                        End If
                    Next
                Catch ex As System.Net.Sockets.SocketException
                    OnError(ex.Message)
                    result = DownloadConfigEnum.ConnectionError
                Catch ex As Exception
                    OnError(ex.Message)
                    result = DownloadConfigEnum.GeneralError
                    If ex.Message.ToLower.StartsWith("permission denied") Then
                        Return DownloadConfigEnum.ErrPassword
                    End If
                    If ex.Message.ToLower.StartsWith("550") OrElse ex.Message.ToLower.StartsWith("no such file") Then
                        result = DownloadConfigEnum.ConfigNonPresente
                    End If
                    If ex.Message.ToLower.StartsWith("530 login incorrect") Then
                        result = DownloadConfigEnum.ErrPassword
                    End If
                    If result = DownloadConfigEnum.GeneralError Then
                        Throw ex
                    End If
                Finally
                    .Logout()
                    CyberSecurityToggleReadingConfigurationFromTWS(Http.ComandiTWS.Stop)
                End Try
            End With
        End If

        ' Still OK when every download succeeded. Otherwise it holds the value the Catch chose;
        ' unrecognised errors never reach this line.
        Return result
    End Function

#End Region

#Region " Private Methods - Upload Config "

    ''' <summary>
    ''' Does nothing while a run is active, so mOperazione, mUser and mPassword cannot be
    ''' overwritten mid-run. The fields are set before tryToStart, and the status window is shown at
    ''' 0% only when tryToStart returns True.
    ''' </summary>
    Public Sub BeginConfigToTWS(ByVal user As String, ByVal password As String)
        If IsRunning Then Exit Sub
        mOperazione = Operazione.ConfigToTWS
        mUser = user
        mPassword = password
        If tryToStart Then
            mStato.Percent = 0
            mStato.Show(Testi.TestiComuni.AttenderePrego, WindowOptions.ShowPercent)
        End If
    End Sub

    ''' <summary>
    ''' TWS4-family devices go to the mini RTU routine when IsMiniRTU is set. Other TWS4 devices go
    ''' to the Straton FTP or SFTP routine, chosen by mIsFtp. Every other device goes to the Tws5
    ''' routine.
    ''' </summary>
    Public Sub ConfigToTWS(ByVal user As String, ByVal password As String)
        If mTWS.IsTWS4_Family Then
            If mTWS.IsMiniRTU Then 'mini RTU
                configToTWS_miniRTU(user, password)
            Else
                If mIsFtp Then
                    configToTWS_StratonFtp(user, password)
                Else
                    configToTWS_StratonSftp(user, password)
                End If
            End If
        Else
            configToTWS_Tws5(user, password)
        End If
    End Sub

    ''' <summary>
    ''' Each file is sent inside its own Try, so a missing local file or a failed transfer is
    ''' reported through OnError and the next file is still attempted. Only the unguarded
    ''' ChangeDirectory calls can abort the whole upload. Logout and the 200 ms pause run on every
    ''' path. ConfInviata is logged only when no exception escapes.
    ''' </summary>
    Private Sub configToTWS_StratonFtp(ByVal user As String, ByVal password As String)
        Try

            With mFtp
                .ResetCancel()

                .RemoteHost = mTWS.ConnIndirizzoTCP
                .RemotePort = mTWS.ConnFtpPort
                .RemoteUser = user
                .RemotePassword = password

                .RemotePath = mTWS.RemotePath
            End With
            ' Local paths are built by plain concatenation, so CartellaProgetto must end with a
            ' separator, e.g. "C:\proj\" & "setup.txt".
            Dim folder As String = mTWS.CartellaProgetto
            Dim fileName As String
            Dim reconf As String

            Dim caProgetto As Boolean
            Dim ext As String

            Try
                'scrittura file di progetto
                fileName = folder & Config.FILE_CONF_TWS
                ' The project file is copied under the fixed name Config.FILE_CONF_TWS so it is
                ' uploaded with that name. File.Copy without overwrite throws if the target
                ' exists, so an earlier copy is removed first. If the upload throws, the copy
                ' stays until this line removes it on the next run.
                If File.Exists(fileName) Then File.Delete(fileName)

                File.Copy(mTWS.FileProgetto, fileName)

                doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith(Config.FILE_CONF_TWS))
                mFtp.UploadFile(fileName)
                File.Delete(fileName)
                OnLog(TestiLoc.frmMain.FileInviato.FormatWith(Config.FILE_CONF_TWS))
            Catch ex As Exception
                OnError(ex.Message)
            End Try
            Try
                doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("setup.txt"))
                fileName = folder & "setup.txt"
                mFtp.UploadFile(fileName)
                OnLog(TestiLoc.frmMain.FileInviato.FormatWith("setup.txt"))
            Catch ex As Exception
                OnError(ex.Message)
            End Try
            Try
                doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("setupUser.txt"))
                fileName = folder & "setupUser.txt"
                mFtp.UploadFile(fileName)
                OnLog(TestiLoc.frmMain.FileInviato.FormatWith("setupUser.txt"))
            Catch ex As Exception
                OnError(ex.Message)
            End Try
            Try
                ' This is the same five-target list the download uses for digio_conf.txt.
                If mTWS.Target = TWS.TargetType.Z_PASS2S_2 OrElse mTWS.Target = TWS.TargetType.R_PASS_S OrElse mTWS.Target = TWS.TargetType.Z_PASS2S_RT OrElse mTWS.Target = TWS.TargetType.Z_TWS4_RT OrElse mTWS.Target = TWS.TargetType.Z_TWS4_2 Then
                    doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("digio_conf.txt"))
                    fileName = folder & "digio_conf.txt"
                    mFtp.UploadFile(fileName)
                    OnLog(TestiLoc.frmMain.FileInviato.FormatWith("digio_conf.txt"))
                End If
            Catch ex As Exception
                OnError(ex.Message)
            End Try
            Try
                doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("mobile_router.txt"))
                fileName = folder & "mobile_router.txt"
                mFtp.UploadFile(fileName)
                OnLog(TestiLoc.frmMain.FileInviato.FormatWith("mobile_router.txt"))
            Catch ex As Exception
                OnError(ex.Message)
            End Try

            Try
                If mTWS.IsDDNS Then 'Se c'è il dyndns ...
                    doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("ddns_conf.txt"))
                    fileName = folder & "ddns_conf.txt"
                    mFtp.UploadFile(fileName)
                    OnLog(TestiLoc.frmMain.FileInviato.FormatWith("ddns_conf.txt"))
                End If
            Catch ex As Exception
                OnError(ex.Message)
            End Try


            ' Any CreateDirectory failure is treated as "folder already present" and only logged,
            ' so an existing vpn folder does not stop the upload.
            Try
                mFtp.CreateDirectory("vpn")
            Catch ex As Exception
                OnLog(TestiLoc.frmMain.CartellaPresente.FormatWith("vpn"))
            End Try
            ' The vpn folder is entered whether or not VPN is enabled. If this call throws, the
            ' outer Try ends the whole upload.
            mFtp.ChangeDirectory("vpn")
            ' ovpn.conf and the certificate files are sent only when VPN is enabled in the Straton
            ' parameters.
            If mTWS.ParametriStraton.VPN Then
                Try

                    fileName = folder & "ovpn.conf"
                    doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("ovpn.conf"))
                    mFtp.UploadFile(fileName)
                    OnLog(TestiLoc.frmMain.FileInviato.FormatWith("ovpn.conf"))
                Catch ex As Exception
                    OnError(ex.Message)
                End Try
                With mTWS.ParametriStraton
                    ' Each certificate or key is sent only when its name is set. The file is read
                    ' from the matching FileName property, while progress and log show the short
                    ' name.
                    If .FileCaCert.IsNotEmptyOrWhiteSpace Then
                        Try

                            fileName = .FileNameCaCertificate
                            doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith(.FileCaCert))
                            mFtp.UploadFile(fileName)
                            OnLog(TestiLoc.frmMain.FileInviato.FormatWith(.FileCaCert))
                        Catch ex As Exception
                            OnError(ex.Message)
                        End Try
                    End If
                    If .FileClientCert.IsNotEmptyOrWhiteSpace Then
                        Try

                            fileName = .FileNameClientCertificate
                            doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith(.FileClientCert))
                            mFtp.UploadFile(fileName)
                            OnLog(TestiLoc.frmMain.FileInviato.FormatWith(.FileClientCert))
                        Catch ex As Exception
                            OnError(ex.Message)
                        End Try
                    End If
                    If .FileClientKey.IsNotEmptyOrWhiteSpace Then
                        Try

                            fileName = .FileNameClientKey
                            doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith(.FileClientKey))
                            mFtp.UploadFile(fileName)
                            OnLog(TestiLoc.frmMain.FileInviato.FormatWith(.FileClientKey))
                        Catch ex As Exception
                            OnError(ex.Message)
                        End Try
                    End If
                    If .FileAggiuntivo.IsNotEmptyOrWhiteSpace Then
                        Try

                            fileName = .FileNameAggiuntivo
                            doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith(.FileAggiuntivo))
                            mFtp.UploadFile(fileName)
                            OnLog(TestiLoc.frmMain.FileInviato.FormatWith(.FileAggiuntivo))
                        Catch ex As Exception
                            OnError(ex.Message)
                        End Try
                    End If
                End With
            End If
            ' Back in the parent folder, so shm.csv and the later files land beside setup.txt
            ' rather than in vpn.
            mFtp.ChangeDirectory("..")

            'indirizzi shm
            Try
                doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("shm.csv"))
                fileName = folder & "shm.csv"
                mFtp.UploadFile(fileName)
                OnLog(TestiLoc.frmMain.FileInviato.FormatWith("shm.csv"))
            Catch ex As Exception
                OnError(ex.Message)
            End Try
            ' caProgetto records whether s7_conf has been entered. The folder is created and
            ' entered once, on the first CSV other than shm.csv, and left only if it was entered.
            ' Example: a folder with only shm.csv never touches s7_conf. With shm.csv and a.csv,
            ' only a.csv goes into s7_conf.
            caProgetto = False
            Try
                For Each fileName In IO.Directory.GetFiles(folder, "*.csv")
                    ext = Path.GetFileName(fileName)
                    ' The name is compared in lower case, so "SHM.csv" is also skipped; it was
                    ' already sent to the parent folder.
                    If ext.ToLower = "shm.csv" Then Continue For

                    If Not caProgetto Then
                        Try
                            mFtp.CreateDirectory("s7_conf")
                        Catch ex As Exception
                            OnLog(TestiLoc.frmMain.CartellaPresente.FormatWith("s7_conf"))
                        End Try
                        mFtp.ChangeDirectory("s7_conf")
                        caProgetto = True
                    End If
                    doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith(ext))
                    mFtp.UploadFile(fileName)
                    OnLog(TestiLoc.frmMain.FileInviato.FormatWith(ext))
                Next
                If caProgetto Then
                    mFtp.ChangeDirectory("..")

                End If
            Catch ex As Exception
                ' The whole CSV loop shares this one Try, so a failure on one file stops the
                ' remaining CSV uploads.
                OnError(ex.Message)
            End Try

            ext = "Appli.xti"
            ' Appli.xti is looked for in a subfolder named after NomeProgetto, and is sent only if
            ' it exists there.
            fileName = folder & mTWS.NomeProgetto & Path.DirectorySeparatorChar & ext
            Try
                If File.Exists(fileName) Then
                    doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("Appli.xti"))
                    mFtp.UploadFile(fileName)
                    OnLog(TestiLoc.frmMain.FileInviato.FormatWith("Appli.xti"))
                End If
                If mTWS.Opzioni.UploadZipToTarget Then
                    'CONFIGZIP

                    doOnProgress(TestiLoc.frmMain.CreazioneArchivioProgetto)

                    Dim ext0 As String = Config.FILE_CONFIGZIP
                    ' creaConfigZIP returns the archive path. The archive is uploaded and then
                    ' deleted only when a file exists at that path; otherwise the step is skipped
                    ' silently.
                    Dim path_ZIP As String = creaConfigZIP()
                    If File.Exists(path_ZIP) Then
                        doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith(ext0))
                        mFtp.UploadFile(path_ZIP)
                        OnLog(TestiLoc.frmMain.FileInviato.FormatWith(ext0))
                        File.Delete(path_ZIP)
                    End If

                End If
            Catch ex As Exception
                OnError(ex.Message)
            End Try

            Try
                fileName = folder & "reconf_pending"
                ' The marker holds "conf=0". salvaSuFile writes it into the project folder, and it
                ' is uploaded after every other file.
                reconf = "conf=0"
                salvaSuFile(reconf, fileName)
                doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("reconf_pending"))
                mFtp.UploadFile(fileName)
                OnLog(TestiLoc.frmMain.FileInviato.FormatWith("reconf_pending"))
            Catch ex As Exception
                OnError(ex.Message)
            End Try
        Catch ex As Exception
            Throw ex
        Finally
            mFtp.Logout()
            ' The pause runs after logout on every path, including when an exception is
            ' propagating.
            Thread.Sleep(200)
        End Try

        OnLog(TestiLoc.frmMain.ConfInviata)
    End Sub

#End Region

#Region " Private Methods - General "

    ''' <summary>
    ''' The text is stored in mProgressString before the base event is raised, so the latest step
    ''' text stays readable after the event.
    ''' </summary>
    Private Sub doOnProgress(ByVal str As String)
        mProgressString = str
        MyBase.OnProgress(str)
    End Sub

    ''' <summary>
    ''' Both paths pass through GetFullPath, so "." and ".." segments resolve before comparing.
    ''' Example: "C:\t\vpn\..\setup.txt" becomes "C:\t\setup.txt" and fails. The trailing separator
    ''' added to the base stops "C:\t\vpn2\x" from matching "C:\t\vpn". The comparison ignores case.
    ''' </summary>
    Private Shared Function isInsideFolder(ByVal folder As String, ByVal candidate As String) As Boolean
        Dim baseFull As String = Path.GetFullPath(folder)
        If Not baseFull.EndsWith(Path.DirectorySeparatorChar) Then baseFull &= Path.DirectorySeparatorChar
        Return Path.GetFullPath(candidate).StartsWith(baseFull, StringComparison.OrdinalIgnoreCase)
    End Function

#End Region

End Class
