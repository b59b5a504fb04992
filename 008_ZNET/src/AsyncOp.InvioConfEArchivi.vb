' Runs background jobs that send configuration to a remote device, build a deployable
' configuration archive, upload a zipped copy of the project folder and write per-module
' configuration. Each public Begin method returns at once if an operation is already running.
' Otherwise it stores the operation code in mOperazione, plus any argument in fields such as
' mFolder or mIndirizzo, and calls tryToStart. Only when tryToStart succeeds does it reset and
' show the status window with a cancel button. The methods without the Begin prefix do the work
' and report through doOnProgress, OnLog and OnError. Transfers use the shared mFtp, mSftp and
' mHttp clients, and each transfer method logs its client out in a Finally block.
Imports System.Xml
Imports System.IO
Imports Landador.Background
Imports Landador.Extensions
Imports Landador.Win32

Partial Public Class AsyncOp
    Inherits Landador.Background.AsyncOperation
#Region " Fields "
#End Region
#Region " Open Actions "
    ''' <summary>
    ''' Scans the listing in order and returns True on the first entry whose Name equals name with
    ''' the = operator; an empty array returns False.
    ''' </summary>
    Private Function fileFtpExist(ByVal filesInfo As Landador.FTP.FileInfoFTP(), ByVal name As String) As Boolean
        For Each fi As Landador.FTP.FileInfoFTP In filesInfo
            If fi.Name = name Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Queues MbConfToTWS; the mOperazione value set here tells the background run which job to
    ''' perform.
    ''' </summary>
    Public Sub BeginMbConfToTWS()
        ' Ignores a second request while a job is running, so mOperazione is never overwritten
        ' mid-run.
        If IsRunning Then Exit Sub
        mOperazione = Operazione.MbConfToTWS
        If tryToStart() Then
            mStato.Percent = 0
            mStato.Show(Landador.Testi.TestiComuni.AttenderePrego, WindowOptions.WithCancel)
        End If
    End Sub
    ''' <summary>
    ''' Sends mb.conf to the device and then restarts it over HTTP. If the device is a MiniRTU, it
    ''' sends the mb.conf already in the project folder over HTTP. Otherwise it regenerates mb.conf
    ''' and uploads it with a reconf_pending marker over FTP or SFTP, chosen by mIsFtp. Exceptions
    ''' from setup or from the restart propagate. In the FTP and SFTP paths, a failed upload of a
    ''' single file is only reported.
    ''' </summary>
    Public Sub MbConfToTWS()
        Dim target As String
        Dim fileName As String
        Dim content As String
        If Me.mTWS.IsMiniRTU Then
            Try
                initHTTP()
                ' CartellaProgetto is joined to the file name with no separator added, so it must
                ' end with one: "C:\Proj\" gives "C:\Proj\mb.conf".
                target = mTWS.CartellaProgetto
                doOnProgress(ZNET.TestiNs.TestiLoc.frmMain.InvioFileInCorso.FormatWith("mb.conf"))

                'carica mb.conf
                fileName = target + "mb.conf"
                mHttp.SendFile(fileName)

                MyBase.OnLog(ZNET.TestiNs.TestiLoc.frmMain.FileInviato.FormatWith("mb.conf"))

                'Restart TWS 
                System.Threading.Thread.Sleep(200)
                doOnProgress(ZNET.TestiNs.TestiLoc.frmMain.RestartTWS.FormatWith("TWS"))
                MyBase.OnLog(ZNET.TestiNs.TestiLoc.frmMain.RestartTWS.FormatWith("TWS"))
                mHttp.TWScontrol(Http.ComandiTWS.Restart)
                System.Threading.Thread.Sleep(1000)
            Catch ex As Exception
                Throw ex
            End Try
        Else
            If mIsFtp Then
                Try
                    initHTTP()
                    ' Logout first closes any session left from an earlier job, and ResetCancel
                    ' clears a previous cancel request. The connection settings are then reloaded
                    ' from mTWS on every run.
                    With mFtp
                        .Logout()
                        .ResetCancel()
                        .RemoteHost = mTWS.ConnIndirizzoTCP
                        .RemotePort = mTWS.ConnFtpPort
                        .RemoteUser = mTWS.ConnUser
                        .RemotePassword = mTWS.ConnPassword
                        .EnableRetry = mTWS.Opzioni.FTPRetryEnabled
                        .RemotePath = mTWS.RemotePath

                        target = mTWS.CartellaProgetto
                        'carica mb.conf
                        fileName = target + "mb.conf"
                        ' The content is rebuilt from mTWS on each call and written to the local
                        ' project folder, and the upload reads from that local path. If
                        ' salvaSuFile fails, it only logs, so the upload uses whatever file is
                        ' already there.
                        content = mTWS.MbConf()
                        salvaSuFile(content, fileName)
                        ' Each upload has its own Try. A failure is reported through OnError and
                        ' does not stop the method, so the marker upload and the restart still
                        ' run.
                        Try
                            doOnProgress(ZNET.TestiNs.TestiLoc.frmMain.InvioFileInCorso.FormatWith("mb.conf"))
                            mFtp.UploadFile(fileName)
                            MyBase.OnLog(ZNET.TestiNs.TestiLoc.frmMain.FileInviato.FormatWith("mb.conf"))
                        Catch ex As Exception
                            MyBase.OnError(ex.Message)
                        End Try
                        'carica rectonf_pending
                        fileName = target + "reconf_pending"
                        ' reconf_pending holds the single line conf=1 and is uploaded after
                        ' mb.conf, so it reaches the device second.
                        content = "conf=1"
                        salvaSuFile(content, fileName)
                        Try
                            doOnProgress(ZNET.TestiNs.TestiLoc.frmMain.InvioFileInCorso.FormatWith("reconf_pending"))
                            mFtp.UploadFile(fileName)
                            MyBase.OnLog(ZNET.TestiNs.TestiLoc.frmMain.FileInviato.FormatWith("reconf_pending"))
                        Catch ex As Exception
                            MyBase.OnError(ex.Message)
                        End Try
                        'Restart TWS 
                        System.Threading.Thread.Sleep(200)
                        doOnProgress(ZNET.TestiNs.TestiLoc.frmMain.RestartTWS.FormatWith("TWS"))
                        mHttp.TWScontrol(Http.ComandiTWS.Restart)
                        System.Threading.Thread.Sleep(1000)
                    End With
                Catch ex As Exception
                    Throw ex
                Finally
                    ' Runs on success and on failure, so the FTP session is always closed before
                    ' control leaves the method.
                    mFtp.Logout()
                End Try
            Else
                ' Same sequence as the FTP path, except that Login is called explicitly and no
                ' retry option is set.
                With mSftp
                    Try
                        initHTTP()
                        .Logout()
                        .ResetCancel()
                        .RemoteHost = mTWS.ConnIndirizzoTCP
                        .RemotePort = mTWS.ConnFtpPort
                        .RemoteUser = mTWS.ConnUser
                        .RemotePassword = mTWS.ConnPassword
                        .RemotePath = mTWS.RemotePath
                        .Login()

                        target = mTWS.CartellaProgetto
                        'carica mb.conf
                        fileName = target + "mb.conf"
                        content = mTWS.MbConf()
                        salvaSuFile(content, fileName)
                        Try
                            doOnProgress(ZNET.TestiNs.TestiLoc.frmMain.InvioFileInCorso.FormatWith("mb.conf"))
                            .UploadFile(fileName)
                            MyBase.OnLog(ZNET.TestiNs.TestiLoc.frmMain.FileInviato.FormatWith("mb.conf"))
                        Catch ex As Exception
                            MyBase.OnError(ex.Message)
                        End Try
                        'carica rectonf_pending
                        fileName = target + "reconf_pending"
                        content = "conf=1"
                        salvaSuFile(content, fileName)
                        Try
                            doOnProgress(ZNET.TestiNs.TestiLoc.frmMain.InvioFileInCorso.FormatWith("reconf_pending"))
                            .UploadFile(fileName)
                            MyBase.OnLog(ZNET.TestiNs.TestiLoc.frmMain.FileInviato.FormatWith("reconf_pending"))
                        Catch ex As Exception
                            MyBase.OnError(ex.Message)
                        End Try
                        'Restart TWS 
                        System.Threading.Thread.Sleep(200)
                        doOnProgress(ZNET.TestiNs.TestiLoc.frmMain.RestartTWS.FormatWith("TWS"))
                        mHttp.TWScontrol(Http.ComandiTWS.Restart)
                        System.Threading.Thread.Sleep(1000)
                    Catch ex As Exception
                        Throw ex
                    Finally
                        .Logout()
                    End Try
                End With
            End If
        End If
        ' Reached only if no exception escaped. It is logged even when single uploads failed and
        ' were only reported through OnError.
        MyBase.OnLog(ZNET.TestiNs.TestiLoc.frmMain.ConfInviata)
    End Sub
    ''' <summary>
    ''' Queues EmptyConfToTWS, with the same running guard and status window as the other Begin
    ''' methods.
    ''' </summary>
    Public Sub BeginEmptyConfToTWS()
        If IsRunning Then Exit Sub
        mOperazione = Operazione.EmptyConfToTWS
        If tryToStart() Then
            mStato.Percent = 0
            mStato.Show(Landador.Testi.TestiComuni.AttenderePrego, WindowOptions.WithCancel)
        End If
    End Sub
    ''' <summary>
    ''' Always uses FTP, whatever mIsFtp is. It moves into the config subfolder below RemotePath and
    ''' uploads protocols.xml and then Tags.xml from JMobileFolder. It restarts the device and waits
    ''' 4.5 s. Unlike MbConfToTWS, any failed upload aborts the method and skips the restart.
    ''' </summary>
    Public Sub EmptyConfToTWS()
        Try
            initHTTP()
            With mFtp
                .Logout()
                .ResetCancel()
                .RemoteHost = mTWS.ConnIndirizzoTCP
                .RemotePort = mTWS.ConnFtpPort
                .RemoteUser = mTWS.ConnUser
                .RemotePassword = mTWS.ConnPassword
                .EnableRetry = mTWS.Opzioni.FTPRetryEnabled
                .RemotePath = mTWS.RemotePath
                .ChangeDirectory("config")

                'carica file di protocollo
                doOnProgress(ZNET.TestiNs.TestiLoc.frmMain.InvioFileInCorso.FormatWith("protocols.xml"))
                ' JMobileFolder is joined directly to the file name, so it must end with a path
                ' separator.
                Dim name As String = mTWS.ParametriTws5.JMobileFolder & "protocols.xml"
                .UploadFile(name)
                MyBase.OnLog(ZNET.TestiNs.TestiLoc.frmMain.FileInviato.FormatWith("protocols.xml"))

                'carica file di tag
                doOnProgress(ZNET.TestiNs.TestiLoc.frmMain.InvioFileInCorso.FormatWith("Tags.xml"))
                name = mTWS.ParametriTws5.JMobileFolder & "Tags.xml"
                .UploadFile(name)
                MyBase.OnLog(ZNET.TestiNs.TestiLoc.frmMain.FileInviato.FormatWith("Tags.xml"))

            End With

            'Restart TWS 
            doOnProgress(ZNET.TestiNs.TestiLoc.frmMain.RestartTWS.FormatWith("TWS"))
            mHttp.TWScontrol(Http.ComandiTWS.Restart)
            System.Threading.Thread.Sleep(4500)
        Catch ex As Exception
            Throw ex
        Finally
            ' Logs out of FTP whether or not the uploads succeeded.
            mFtp.Logout()
        End Try
        MyBase.OnLog(ZNET.TestiNs.TestiLoc.frmMain.ConfInviata)
    End Sub

    ''' <summary>
    ''' Writes s to file and turns any error into an mLog entry, so callers never see a write
    ''' failure and carry on.
    ''' </summary>
    Friend Sub salvaSuFile(ByVal s As String, ByVal file As String)
        Try
            Landador.Utils.FileUtils.WriteToFile(s, file, True)
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the XML file and records its serialized form. It then updates the syslog host and the
    ''' GprsModule settings from ParametriTws5, saves the file, and returns True only if the
    ''' serialized XML changed. Example: if nothing differs, it saves the same content and returns
    ''' False.
    ''' </summary>
    Private Function updateSystemXml2(ByVal file As String) As Boolean
        Dim doc As New XmlDocument()
        doc.Load(file)
        Dim before As String = doc.OuterXml
        ' The root element must be SystemConfig. If it isn't, this is Nothing and the next
        ' SelectSingleNode call throws.
        Dim systemConfigNode As XmlNode = doc.SelectSingleNode("SystemConfig")

        Dim oneProp As Tws5Properties = mTWS.ParametriTws5
        Dim sysLogNode As XmlNode = systemConfigNode.SelectSingleNode("sysloghostipadr")
        ' With syslog disabled, the host element is kept but emptied.
        If oneProp.Syslog Then
            sysLogNode.InnerText = oneProp.SyslogAddress
        Else
            sysLogNode.InnerText = String.Empty
        End If
        Dim objectsNodeList As XmlNodeList = systemConfigNode.SelectNodes("object")
        Dim objectNode As XmlNode
        Dim gprsModuleNode As XmlNode = Nothing
        For Each objectNode In objectsNodeList
            If objectNode.Attributes.Count > 0 Then
                ' Only the first attribute of each object element is checked, so
                ' class="GprsModule" must come first, and the first matching element wins.
                If objectNode.Attributes(0).Name = "class" AndAlso objectNode.Attributes(0).Value = "GprsModule" Then
                    gprsModuleNode = objectNode
                    Exit For
                End If
            End If
        Next
        If gprsModuleNode Is Nothing Then
            Throw New Exception("GprsModule section is absent!")
        End If
        Dim modeNode As XmlNode = gprsModuleNode.SelectSingleNode("mode")
        If oneProp.PPP Then
            ' mode must already have a child node (its text), because FirstChild.Value is written
            ' directly.
            modeNode.FirstChild.Value = "auto"
        Else
            modeNode.FirstChild.Value = "manual"
        End If
        Dim extrasNode As XmlNode = gprsModuleNode.SelectSingleNode("extras")
        ' Builds the modem command from the APN. With GprsApn "internet", the value becomes
        ' +CGDCONT=1,"IP","internet".
        extrasNode.FirstChild.Value = "+CGDCONT=1,""IP"",""" & oneProp.GprsApn & """"
        Dim userNameNode As XmlNode = gprsModuleNode.SelectSingleNode("userName")
        userNameNode.InnerText = oneProp.GprsUser
        If String.IsNullOrEmpty(oneProp.GprsUser) Then
            ' An empty user name leaves the element in place but removes its content and
            ' attributes.
            userNameNode.RemoveAll()
        End If
        Dim passwordNode As XmlNode = gprsModuleNode.SelectSingleNode("password")
        passwordNode.InnerText = oneProp.GprsPassword
        If String.IsNullOrEmpty(oneProp.GprsPassword) Then
            passwordNode.RemoveAll()
        End If
        ' The file is always rewritten. The return value says only whether the content differed.
        doc.Save(file)
        Return doc.OuterXml <> before
    End Function

#End Region

#Region " Create Archives "
    ''' <summary>
    ''' Stores the destination folder in mFolder for the background run and shows the
    ''' archive-creation message.
    ''' </summary>
    Public Sub BeginCreaArchivio(ByVal folder As String)
        If IsRunning Then Exit Sub
        mOperazione = Operazione.CreaArchivio
        mFolder = folder
        If tryToStart() Then
            mStato.Percent = 0
            mProgressString = TestiNs.TestiLoc.Common.CreazioneArchivio
            mStato.Show(mProgressString, WindowOptions.WithCancel)
        End If
    End Sub
    ''' <summary>
    ''' Builds a temporary ZipFolder tree inside the project folder (disk, home/config and optional
    ''' vpn and pages folders), zips it into folder, and always deletes the tree afterwards. Missing
    ''' required source files make File.Copy throw, which aborts the build. Example: for target
    ''' R_PASS_S, Appli.xti ends up as home/config/straton/t5.cod. For a target outside the three
    ''' listed families, it ends up as disk/t5.cod.
    ''' </summary>
    Public Sub CreaArchivio(ByVal folder As String)
        ' Adds a trailing separator so the zip name can be joined directly to the folder.
        folder &= Path.DirectorySeparatorChar
        Dim source As String = mTWS.CartellaProgetto
        Dim sourceIcd As String = source & mTWS.NomeProgetto & "\"
        Dim tempFolder As String = source & "ZipFolder"
        Try
            ' Clears any tree left by an earlier run. Old files would otherwise end up in the
            ' archive, and File.Copy without overwrite would throw on them.
            If IO.Directory.Exists(tempFolder) Then
                IO.Directory.Delete(tempFolder, True)
            End If
            IO.Directory.CreateDirectory(tempFolder)
            Dim oneFile As String
            Dim diskDir As String = tempFolder & Path.DirectorySeparatorChar & "disk"
            Directory.CreateDirectory(diskDir)
            Dim homeDir As String = tempFolder & Path.DirectorySeparatorChar & "home"
            Directory.CreateDirectory(homeDir)
            Dim conf As String = homeDir & Path.DirectorySeparatorChar & "config"
            Directory.CreateDirectory(conf)

            Dim stratonDir As String
            Dim stratonCustom As String

            Dim znetDir As String
            Dim diskCustom As String
            Dim distAppli As String
            ' R_PASS_S, Z_PASS2S_RT and Z_TWS4_RT use the straton/znet layout under home/config.
            ' All other targets put the code file and Custom under disk, and shm.csv and
            ' CONFIG.tws directly in home/config.
            If mTWS.Target = TWS.TargetType.R_PASS_S OrElse mTWS.Target = TWS.TargetType.Z_PASS2S_RT OrElse mTWS.Target = TWS.TargetType.Z_TWS4_RT Then

                stratonDir = conf & Path.DirectorySeparatorChar & "straton"
                Directory.CreateDirectory(stratonDir)
                oneFile = "t5.cod"
                distAppli = stratonDir & Path.DirectorySeparatorChar & oneFile
                File.Copy(source & mTWS.NomeProgetto & Path.DirectorySeparatorChar & "Appli.xti", distAppli)
                Dim arrFiles As String() = Directory.GetFiles(sourceIcd, "*.icd")
                Dim arrFiles2 As String() = Directory.GetFiles(sourceIcd, "*.scl")
                ' The Custom folder is created only when at least one .icd or .scl file exists in
                ' the project subfolder.
                If (arrFiles.Length > 0 OrElse arrFiles2.Length > 0) Then
                    stratonCustom = stratonDir & Path.DirectorySeparatorChar & "Custom"
                    Directory.CreateDirectory(stratonCustom)
                    For Each f As String In arrFiles
                        distAppli = stratonCustom & Path.DirectorySeparatorChar & Path.GetFileName(f)
                        File.Copy(f, distAppli, True)
                    Next
                    For Each f As String In arrFiles2
                        distAppli = stratonCustom & Path.DirectorySeparatorChar & Path.GetFileName(f)
                        File.Copy(f, distAppli, True)
                    Next
                End If
                znetDir = conf & Path.DirectorySeparatorChar & "znet"
                Directory.CreateDirectory(znetDir)
                File.Copy(mTWS.FileProgetto, znetDir & Path.DirectorySeparatorChar & "CONFIG.tws")
                oneFile = "shm.csv"
                File.Copy(source & oneFile, znetDir & Path.DirectorySeparatorChar & oneFile)
            Else
                oneFile = "t5.cod"
                File.Copy(source & mTWS.NomeProgetto & Path.DirectorySeparatorChar & "Appli.xti", diskDir & Path.DirectorySeparatorChar & oneFile)
                Dim arrFiles As String() = Directory.GetFiles(sourceIcd, "*.icd")
                Dim arrFiles2 As String() = Directory.GetFiles(sourceIcd, "*.scl")
                If (arrFiles.Length > 0 OrElse arrFiles2.Length > 0) Then
                    diskCustom = diskDir & Path.DirectorySeparatorChar & "Custom"
                    Directory.CreateDirectory(diskCustom)
                    For Each f As String In arrFiles
                        distAppli = diskCustom & Path.DirectorySeparatorChar & Path.GetFileName(f)
                        File.Copy(f, distAppli, True)
                    Next
                    For Each f As String In arrFiles2
                        distAppli = diskCustom & Path.DirectorySeparatorChar & Path.GetFileName(f)
                        File.Copy(f, distAppli, True)
                    Next
                End If

                oneFile = "shm.csv"
                File.Copy(source & oneFile, conf & Path.DirectorySeparatorChar & oneFile)
                File.Copy(mTWS.FileProgetto, conf & Path.DirectorySeparatorChar & "CONFIG.tws")
            End If
            'copia file mobile_router.txt
            oneFile = "mobile_router.txt"
            ' mobile_router.txt, setup.txt and setupUser.txt are copied for every target, so each
            ' must exist in the project folder.
            File.Copy(source & oneFile, conf & Path.DirectorySeparatorChar & oneFile)

            'copia file setup.txt
            oneFile = "setup.txt"
            File.Copy(source & oneFile, conf & Path.DirectorySeparatorChar & oneFile)

            oneFile = "setupUser.txt"
            File.Copy(source & oneFile, conf & Path.DirectorySeparatorChar & oneFile)

            ' digio_conf.txt is needed only for these five targets. For them, a missing file
            ' aborts the build.
            If mTWS.Target = TWS.TargetType.Z_PASS2S_2 OrElse mTWS.Target = TWS.TargetType.R_PASS_S OrElse mTWS.Target = TWS.TargetType.Z_PASS2S_RT _
                OrElse mTWS.Target = TWS.TargetType.Z_TWS4_RT OrElse mTWS.Target = TWS.TargetType.Z_TWS4_2 Then
                'copia file digio_conf.txt
                oneFile = "digio_conf.txt"
                File.Copy(source & oneFile, conf & Path.DirectorySeparatorChar & oneFile)
            End If

            If mTWS.IsDDNS Then
                'copia file ddns_conf.txt
                oneFile = "ddns_conf.txt"
                File.Copy(source & oneFile, conf & Path.DirectorySeparatorChar & oneFile)
            End If

            'copia file certificati
            Dim vpnFolder As String
            ' Tracks whether the vpn folder exists, so it is created only when at least one VPN
            ' file is copied.
            Dim vpnCreated As Boolean
            Dim pr As StratonProperties = mTWS.ParametriStraton()
            vpnFolder = conf & Path.DirectorySeparatorChar & "vpn"

            'ovpn.conf
            vpnCreated = False
            oneFile = "ovpn.conf"
            If IO.File.Exists(source & oneFile) = True Then
                IO.Directory.CreateDirectory(vpnFolder)
                vpnCreated = True
                IO.File.Copy(source & oneFile, vpnFolder & Path.DirectorySeparatorChar & oneFile)
            End If

            ' Each certificate is read from its full path (FileNameCaCertificate and the like) but
            ' stored under the name in the matching short property, such as FileCaCert.
            If Not String.IsNullOrEmpty(pr.FileCaCert) Then
                oneFile = pr.FileCaCert
                If Not vpnCreated Then
                    IO.Directory.CreateDirectory(vpnFolder)
                    vpnCreated = True
                End If
                IO.File.Copy(pr.FileNameCaCertificate, vpnFolder & Path.DirectorySeparatorChar & oneFile)
            End If

            If Not String.IsNullOrEmpty(pr.FileClientCert) Then
                oneFile = pr.FileClientCert
                If Not vpnCreated Then
                    IO.Directory.CreateDirectory(vpnFolder)
                    vpnCreated = True
                End If
                IO.File.Copy(pr.FileNameClientCertificate, vpnFolder & Path.DirectorySeparatorChar & oneFile)
            End If

            If Not String.IsNullOrEmpty(pr.FileClientKey) Then
                oneFile = pr.FileClientKey
                If Not vpnCreated Then
                    IO.Directory.CreateDirectory(vpnFolder)
                    vpnCreated = True
                End If
                IO.File.Copy(pr.FileNameClientKey, vpnFolder & Path.DirectorySeparatorChar & oneFile)
            End If

            If Not String.IsNullOrEmpty(pr.FileAggiuntivo) Then
                oneFile = pr.FileAggiuntivo
                If Not vpnCreated Then
                    IO.Directory.CreateDirectory(vpnFolder)
                    vpnCreated = True
                End If
                IO.File.Copy(pr.FileNameAggiuntivo, vpnFolder & Path.DirectorySeparatorChar & oneFile)
            End If

            'copia pagina web
            Dim webFolder As String = source & "webedit" & Path.DirectorySeparatorChar
            ' Web pages are optional. Without a webedit folder, no pages tree is created, and each
            ' of the five files below is copied only if present.
            If Directory.Exists(webFolder) Then
                Dim pagesFolder As String = diskDir & Path.DirectorySeparatorChar & "pages"
                Directory.CreateDirectory(pagesFolder)
                Dim userFolder As String = pagesFolder & Path.DirectorySeparatorChar & "user"
                Directory.CreateDirectory(userFolder)
                Dim webfactoryFolder As String = userFolder & Path.DirectorySeparatorChar & "web-factory"
                Directory.CreateDirectory(webfactoryFolder)
                'copio il re-direct
                oneFile = "redirect.html"
                If IO.File.Exists(webFolder & oneFile) Then
                    ' redirect.html is renamed to index.html in the user folder, one level above
                    ' the web-factory copy.
                    File.Copy(webFolder & oneFile, userFolder & Path.DirectorySeparatorChar & "index.html")
                End If

                oneFile = "index.html"
                If IO.File.Exists(webFolder & oneFile) Then
                    File.Copy(webFolder & oneFile, webfactoryFolder & Path.DirectorySeparatorChar & oneFile)
                End If

                oneFile = "app_data.json"
                If IO.File.Exists(webFolder & oneFile) Then
                    File.Copy(webFolder & oneFile, webfactoryFolder & Path.DirectorySeparatorChar & oneFile)
                End If

                oneFile = "device-vars.json"
                If IO.File.Exists(webFolder & oneFile) Then
                    File.Copy(webFolder & oneFile, webfactoryFolder & Path.DirectorySeparatorChar & oneFile)
                End If

                oneFile = "project.json"
                If IO.File.Exists(webFolder & oneFile) Then
                    File.Copy(webFolder & oneFile, webfactoryFolder & Path.DirectorySeparatorChar & oneFile)
                End If
            End If

            Dim zipFile As C1.C1Zip.C1ZipFile
            ' The archive name depends on the target family, using the same three targets as the
            ' straton layout.
            If mTWS.Target = TWS.TargetType.Z_PASS2S_RT OrElse mTWS.Target = TWS.TargetType.Z_TWS4_RT OrElse mTWS.Target = TWS.TargetType.R_PASS_S Then
                zipFile = New C1.C1Zip.C1ZipFile(folder & "SW01978_conf.zip", True)
            Else
                zipFile = New C1.C1Zip.C1ZipFile(folder & "SW002940_conf.zip", True)
            End If
            zipFile.CompressionLevel = C1.C1Zip.CompressionLevelEnum.BestCompression
            ' Adds the whole staging tree recursively. Close then writes out the archive.
            zipFile.Entries.AddFolder(tempFolder, "*.*", True)
            zipFile.Close()
        Catch ex As Exception
            Throw ex
        Finally
            ' delete temp folder structure
            If IO.Directory.Exists(tempFolder) Then
                Try
                    IO.Directory.Delete(tempFolder, True)
                Catch ex2 As Exception
                End Try
            End If
        End Try
    End Sub
#End Region

#Region " ScaricaZIP - Config "

    ''' <summary>
    ''' Queues ScaricaZIP and shows the compression message.
    ''' </summary>
    Public Sub BeginScaricaZIP()
        If IsRunning Then Exit Sub
        mOperazione = Operazione.ScaricaZIP
        If tryToStart() Then
            mStato.Percent = 0
            mProgressString = TestiNs.TestiLoc.Common.InCompressione
            mStato.Show(mProgressString, WindowOptions.WithCancel)
        End If
    End Sub
    ''' <summary>
    ''' Zips the whole project folder into the temp directory under Config.FILE_CONFIGZIP and
    ''' uploads it over FTP or SFTP, chosen by mIsFtp. The local zip is deleted only after a
    ''' successful upload. After a failure it stays in temp until the next run removes it first.
    ''' </summary>
    Public Sub ScaricaZIP()
        Dim conf_tws_Z As String = Config.FILE_CONFIGZIP
        Dim source As String = mTWS.CartellaProgetto
        Dim conf_out As String = Path.GetTempPath() & conf_tws_Z
        doOnProgress(TestiNs.TestiLoc.frmMain.CreazioneArchivioProgetto)

        ' A leftover archive from an earlier run is deleted, so the new zip starts empty.
        If IO.File.Exists(conf_out) Then
            IO.File.Delete(conf_out)
        End If
        Dim zipFile As C1.C1Zip.C1ZipFile = New C1.C1Zip.C1ZipFile(conf_out, True)
        Try
            zipFile.CompressionLevel = C1.C1Zip.CompressionLevelEnum.BestCompression
            zipFile.Entries.AddFolder(source, "*.*", True)
        Finally
            ' Close sits in Finally, so the file handle is released even if adding the folder
            ' fails.
            zipFile.Close()
        End Try

        If IO.File.Exists(conf_out) Then

            If mIsFtp Then
                'CONNESSIONE IN FTP
                With mFtp
                    .ResetCancel()
                    .RemoteHost = mTWS.ConnIndirizzoTCP
                    .RemotePort = mTWS.ConnFtpPort
                    .RemoteUser = mTWS.ConnUser
                    .RemotePassword = mTWS.ConnPassword
                    .RemotePath = mTWS.RemotePath

                    Try
                        If IO.File.Exists(conf_out) Then
                            doOnProgress(ZNET.TestiNs.TestiLoc.frmMain.InvioFileInCorso.FormatWith(conf_tws_Z))
                            .UploadFile(conf_out)
                            MyBase.OnLog(ZNET.TestiNs.TestiLoc.frmMain.FileInviato.FormatWith(conf_tws_Z))
                            IO.File.Delete(conf_out)
                        End If
                    Catch ex As Exception
                        Throw ex
                    Finally
                        ' Closes the session whatever the outcome, then pauses 200 ms before
                        ' returning.
                        .Logout()
                        System.Threading.Thread.Sleep(200)
                    End Try
                End With
            Else
                With mSftp
                    .ResetCancel()
                    .RemoteHost = mTWS.ConnIndirizzoTCP
                    .RemotePort = mTWS.ConnFtpPort
                    .RemoteUser = mTWS.ConnUser
                    .RemotePassword = mTWS.ConnPassword
                    .RemotePath = mTWS.RemotePath
                    .Login()
                    Try
                        If IO.File.Exists(conf_out) Then
                            doOnProgress(ZNET.TestiNs.TestiLoc.frmMain.InvioFileInCorso.FormatWith(conf_tws_Z))
                            .UploadFile(conf_out)
                            MyBase.OnLog(ZNET.TestiNs.TestiLoc.frmMain.FileInviato.FormatWith(conf_tws_Z))
                            IO.File.Delete(conf_out)
                        End If
                    Catch ex As Exception
                        Throw ex
                    Finally
                        .Logout()
                        System.Threading.Thread.Sleep(200)
                    End Try
                End With
            End If
        End If
    End Sub
#End Region

#Region " Conf Moduli "
    Public Sub BeginScaricaConfigModuli()
        If IsRunning Then Exit Sub
        mOperazione = Operazione.ScaricaConfigModuli
        If tryToStart() Then
            mStato.Percent = 0
            mStato.Show(Landador.Testi.TestiComuni.AttenderePrego, WindowOptions.WithCancel)
        End If
    End Sub
    ''' <summary>
    ''' Writes the configuration of each module in mTWS.Moduli in turn. Cancellation is checked
    ''' after each module, so a cancel request stops the loop between modules, never during a write.
    ''' </summary>
    Public Sub ScaricaConfigModuli()
        For Each modulo As Moduli.Modulo In mTWS.Moduli
            MyBase.OnProgress(ZNET.TestiNs.TestiLoc.frmModuli.ScaricamentoConf)
            WriteConfigModulo(modulo, modulo)
            If cancellazione() Then Return
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Resets mTrovaModuloResult to NONE and mVersioneResult to 0 before starting, so results from
    ''' an earlier check are not read as current. It stores the slave address in mIndirizzo. Unlike
    ''' the other Begin methods, it shows no status window.
    ''' </summary>
    Public Sub BeginCheckTipoModulo(ByVal indSlave As Integer)
        If IsRunning Then Exit Sub
        mOperazione = Operazione.CheckTipoModulo
        mTrovaModuloResult = Config.TipoModulo.NONE
        mVersioneResult = 0
        mIndirizzo = indSlave
        tryToStart()
    End Sub
End Class
