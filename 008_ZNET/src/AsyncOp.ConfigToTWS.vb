' Pushes a project's configuration from the local project folder to a remote device, using one of
' three transports. The SFTP routine uploads the configuration files, VPN material and CSV tables,
' and can also upload a zip of the whole project built by creaConfigZIP. The FTP routine stops the
' device through HTTP, uploads gateway files, rewrites a downloaded system.xml, handles the VPN
' folder, then restarts the device. The HTTP routine sends a few files and then a reset command.
' Each routine reads the shared mTWS settings and the mSftp, mFtp or mHttp client fields, and
' reports through doOnProgress, OnLog and OnError.
Imports System.IO
Imports Landador
Imports Landador.Configurazione
Imports Landador.Extensions
Imports Landador.Security
Imports C1.C1Zip
Imports ZNET.TestiNs

Partial Public Class AsyncOp
    Inherits Landador.Background.AsyncOperation

#Region "variabili globali"

#End Region

#Region "funzioni di configurazione"

    ''' <summary>
    ''' Copies the project folder into a temporary staging folder, zips the staging folder into a
    ''' file in the temp directory and returns that file's path. The staging folder is always
    ''' removed, and the caller owns the returned zip and must delete it, as configToTWS_StratonSftp
    ''' does after uploading it.
    ''' </summary>
    Public Function creaConfigZIP() As String

        ' Path.GetTempPath ends with a directory separator, so plain concatenation gives a full
        ' path, and the trailing backslash of projectFolder lets names be appended to
        ' projectDestPath the same way.
        Dim fileName As String = Config.FILE_CONFIGZIP
        Dim fullyDestFileName As String = Path.GetTempPath + fileName
        Dim projectFolder As String = "_ProjectFolder_\"
        Dim projectDestPath As String = Path.GetTempPath + projectFolder

        ' se il file esiste lo cancello
        If File.Exists(fullyDestFileName) Then File.Delete(fullyDestFileName)

        ' Wiping and recreating the staging folder keeps leftovers from an earlier run out of the
        ' archive, and lets the File.Copy below run without overwrite on an empty folder.
        If Directory.Exists(projectDestPath) Then
            Directory.Delete(projectDestPath, True)
        End If

        Directory.CreateDirectory(projectDestPath)

        Dim projectDir As String
        For Each projectDir In Directory.GetDirectories(mTWS.CartellaProgetto)
            ' The suffix test is case-sensitive and applies only to immediate subfolders, so
            ' "OldStratonBackup" is skipped too while "stratonbackup" is copied.
            If Not projectDir.EndsWith("StratonBackup") Then
                Landador.Utils.FileUtils.DeepCopy(projectDir, projectDestPath & Path.GetFileName(projectDir))
            End If
        Next

        Dim projectFile As String
        ' The directory loop above copies only subfolders, so top-level files of the project
        ' folder are copied here one by one.
        For Each projectFile In Directory.GetFiles(mTWS.CartellaProgetto)
            Dim destFile As String = Path.GetFileName(projectFile)
            File.Copy(projectFile, projectDestPath & destFile)
        Next

        Dim zip As C1ZipFile
        zip = New C1ZipFile(fullyDestFileName, True)
        Try
            Try
                zip.CompressionLevel = CompressionLevelEnum.BestCompression
                zip.Entries.AddFolder(projectDestPath, "*.*", True)
            Finally
                ' The inner Finally closes the archive even when adding entries fails, so the
                ' outer Catch can delete the partial zip before rethrowing.
                zip.Close()
            End Try
        Catch
            ' On failure both the staging folder and any partial zip are removed, and the original
            ' exception reaches the caller.
            Directory.Delete(projectDestPath, True)
            If File.Exists(fullyDestFileName) Then File.Delete(fullyDestFileName)
            Throw
        End Try

        ' On success only the staging folder is deleted, and the zip is left for the caller to
        ' upload.
        Directory.Delete(projectDestPath, True)

        Return fullyDestFileName
    End Function


    'inizializza le proprieta Sftp di AsyncOp
    Private Sub configToTWS_StratonSftp(user As String, password As String)
        ' Local alias of the shared SFTP client field, so the client keeps its state after this
        ' routine returns.
        Dim mSftp As ZNET.SFTP.ClientSFTP = Me.mSftp
        Dim cartella_progetto As String
        Dim fileConfig As String
        Dim fileName As String

        ' Most uploads below sit in their own Try, so a missing or failing file is reported
        ' through OnError and the next file is still attempted. Errors outside those blocks, such
        ' as a failed Login, skip the rest and propagate after the Finally logs out.
        Try
            'resetta il processo SFTP
            mSftp.ResetCancel()

            mSftp.RemoteHost = mTWS.ConnIndirizzoTCP
            ' The SFTP session uses the port stored as ConnFtpPort.
            mSftp.RemotePort = mTWS.ConnFtpPort
            'imposta i parametri di default

            mSftp.RemoteUser = user
            mSftp.RemotePassword = password

            'setta le altre proprieta'
            mSftp.RemotePath = mTWS.RemotePath

            ' Local file paths are built by plain concatenation with this folder, so it must end
            ' with a directory separator.
            cartella_progetto = mTWS.CartellaProgetto

            'effettua la connessione
            mSftp.Login()

            'carica su SFTP i file
            Try
                ' The project file is copied under the FILE_CONF_TWS name, uploaded and then
                ' deleted. If the upload throws, the copy stays on disk until the next run removes
                ' it on the line below.
                fileConfig = cartella_progetto & Config.FILE_CONF_TWS
                If File.Exists(fileConfig) Then File.Delete(fileConfig)
                File.Copy(mTWS.FileProgetto, fileConfig)
                doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith(Config.FILE_CONF_TWS))
                mSftp.UploadFile(fileConfig)
                File.Delete(fileConfig)
                OnLog(TestiLoc.frmMain.FileInviato.FormatWith(Config.FILE_CONF_TWS))
            Catch ex As Exception
                OnError(ex.Message)
            End Try

            Try
                ' setup.txt and setupUser.txt are attempted on every target, and a missing file
                ' only raises OnError.
                doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("setup.txt"))
                fileConfig = cartella_progetto & "setup.txt"
                mSftp.UploadFile(fileConfig)
                OnLog(TestiLoc.frmMain.FileInviato.FormatWith("setup.txt"))
            Catch ex As Exception
                OnError(ex.Message)
            End Try

            Try
                doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("setupUser.txt"))
                fileConfig = cartella_progetto & "setupUser.txt"
                mSftp.UploadFile(fileConfig)
                OnLog(TestiLoc.frmMain.FileInviato.FormatWith("setupUser.txt"))
            Catch ex As Exception
                OnError(ex.Message)
            End Try

            Try
                ' digio_conf.txt is sent only for the five target types listed here.
                If mTWS.Target = TWS.TargetType.Z_PASS2S_2 OrElse mTWS.Target = TWS.TargetType.R_PASS_S OrElse mTWS.Target = TWS.TargetType.Z_PASS2S_RT OrElse mTWS.Target = TWS.TargetType.Z_TWS4_RT OrElse mTWS.Target = TWS.TargetType.Z_TWS4_2 Then
                    doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("digio_conf.txt"))
                    fileConfig = cartella_progetto & "digio_conf.txt"
                    mSftp.UploadFile(fileConfig)
                    OnLog(TestiLoc.frmMain.FileInviato.FormatWith("digio_conf.txt"))
                End If
            Catch ex As Exception
                OnError(ex.Message)
            End Try

            Try
                doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("mobile_router.txt"))
                fileConfig = cartella_progetto & "mobile_router.txt"
                mSftp.UploadFile(fileConfig)
                OnLog(TestiLoc.frmMain.FileInviato.FormatWith("mobile_router.txt"))
            Catch ex As Exception
                OnError(ex.Message)
            End Try

            Try
                ' ddns_conf.txt is sent only when IsDDNS is set.
                If mTWS.IsDDNS Then
                    doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("ddns_conf.txt"))
                    fileConfig = cartella_progetto & "ddns_conf.txt"
                    mSftp.UploadFile(fileConfig)
                    OnLog(TestiLoc.frmMain.FileInviato.FormatWith("ddns_conf.txt"))
                End If
            Catch ex As Exception
                OnError(ex.Message)
            End Try


            'cerco di entrare nella cartella vpn di Straton, se non esiste la creo
            Dim inVpn As Boolean = False
            Try
                Try
                    ' A failing CreateDirectory is taken to mean the folder already exists, so it
                    ' is logged instead of reported as an error.
                    mSftp.CreateDirectory("vpn")
                Catch ex As Exception
                    OnLog(TestiLoc.frmMain.CartellaPresente.FormatWith("vpn"))
                End Try
                mSftp.ChangeDirectory("vpn")
                ' inVpn becomes True only after ChangeDirectory succeeds, so the later move back
                ' to the parent happens only if the session actually went down a level.
                inVpn = True
            Catch ex As Exception
                OnError(ex.Message)
            End Try


            ' The vpn folder is entered whether or not VPN is enabled, so the return to the
            ' parent below depends only on whether entering it succeeded.
            If mTWS.ParametriStraton.VPN Then
                'carico il file OpenVPN ovpn.conf con le impostazioni per effettuare la connessione
                Try
                    ' ovpn.conf comes from the project folder. The certificate and key files below
                    ' are uploaded from their full FileName* paths, and their short names serve as
                    ' the presence test and in the messages.
                    fileConfig = cartella_progetto & "ovpn.conf"
                    doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("ovpn.conf"))
                    mSftp.UploadFile(fileConfig)
                    OnLog(TestiLoc.frmMain.FileInviato.FormatWith("ovpn.conf"))
                Catch ex As Exception
                    OnError(ex.Message)
                End Try
                '-------------------------------------------------------------------------------------
                'CARICAMENTO FILE PER SERVER E CLIENT CON VERIFICA RECIPROCA DEI CERTIFICATI (CA, CERT E KEY)
                '-------------------------------------------------------------------------------------
                With mTWS.ParametriStraton
                    'carico il file CaCert ca.crt 
                    If Not String.IsNullOrEmpty(.FileCaCert) Then
                        Try
                            fileConfig = .FileNameCaCertificate
                            doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith(.FileCaCert))
                            mSftp.UploadFile(fileConfig)
                            OnLog(TestiLoc.frmMain.FileInviato.FormatWith(.FileCaCert))
                        Catch ex As Exception
                            OnError(ex.Message)
                        End Try
                    End If

                    'carico il file del certificato da inviare allo AP client.crt
                    If Not String.IsNullOrEmpty(.FileClientCert) Then
                        Try
                            fileConfig = .FileNameClientCertificate
                            doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith(.FileClientCert))
                            mSftp.UploadFile(fileConfig)
                            OnLog(TestiLoc.frmMain.FileInviato.FormatWith(.FileClientCert))
                        Catch ex As Exception
                            OnError(ex.Message)
                        End Try

                    End If

                    'carico il file della chiave allo AP client.key
                    If Not String.IsNullOrEmpty(.FileClientKey) Then
                        Try
                            fileConfig = .FileNameClientKey
                            doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith(.FileClientKey))
                            mSftp.UploadFile(fileConfig)
                            OnLog(TestiLoc.frmMain.FileInviato.FormatWith(.FileClientKey))
                        Catch ex As Exception
                            OnError(ex.Message)
                        End Try
                    End If

                    'carico il file aggiuntivo
                    If Not String.IsNullOrEmpty(.FileAggiuntivo) Then
                        Try
                            fileConfig = .FileNameAggiuntivo
                            doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith(.FileAggiuntivo))
                            mSftp.UploadFile(fileConfig)
                            OnLog(TestiLoc.frmMain.FileInviato.FormatWith(.FileAggiuntivo))
                        Catch ex As Exception
                            OnError(ex.Message)
                        End Try
                    End If
                End With
            End If

            'ritorno nella cartella principale
            If inVpn Then mSftp.ChangeDirectory("..")

            'carico il file della parametrizzazione dei protocolli shm.csv
            Try
                ' shm.csv is sent to the main remote folder, while the other CSV files go into
                ' s7_conf.
                doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("shm.csv"))
                fileConfig = cartella_progetto & "shm.csv"
                mSftp.UploadFile(fileConfig)
                OnLog(TestiLoc.frmMain.FileInviato.FormatWith("shm.csv"))
            Catch ex As Exception
                OnError(ex.Message)
            End Try

            'cerco e carico tutti i file csv (eccetto shm.csv) nella cartella progetto.
            Dim tws5 As Boolean = False
            Try
                ' The name is compared in lowercase, so "SHM.CSV" is excluded as well. s7_conf is
                ' created and entered only on the first other CSV, so a folder holding only
                ' shm.csv creates no s7_conf. One Try covers the whole loop, so one failed upload
                ' stops the remaining CSV files.
                For Each fileConfig In Directory.GetFiles(cartella_progetto, "*.csv")
                    fileName = Path.GetFileName(fileConfig)
                    If fileName.ToLower <> "shm.csv" Then
                        ' se eravamo rimasti nella cartella principale dopo lo shm.csv, entriamo nella cartella "s7_conf"
                        If Not tws5 Then
                            Try
                                mSftp.CreateDirectory("s7_conf")
                            Catch ex As Exception
                                OnLog(TestiLoc.frmMain.CartellaPresente.FormatWith("s7_conf"))
                            End Try
                            mSftp.ChangeDirectory("s7_conf")
                            tws5 = True
                        End If
                        doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith(fileName))
                        mSftp.UploadFile(fileConfig)
                        OnLog(TestiLoc.frmMain.FileInviato.FormatWith(fileName))
                    End If
                Next
                ' riporto il lettore sftp nella cartella padre
                If tws5 Then
                    ' The flag is cleared before moving up, so if ChangeDirectory throws, the
                    ' Catch below does not move up a second time.
                    tws5 = False
                    mSftp.ChangeDirectory("..")
                End If
            Catch ex As Exception
                OnError(ex.Message)
                ' After a failure inside s7_conf, the session returns to the parent so the later
                ' uploads land in the main folder.
                If tws5 Then mSftp.ChangeDirectory("..")
            End Try


            'for TWS5 caricamento del file progetto sul percorso di destinazione
            fileName = "Appli.xti"
            ' Appli.xti is read from a subfolder named after NomeProgetto. If that file is absent
            ' it is skipped without any message.
            fileConfig = cartella_progetto & mTWS.NomeProgetto & Path.DirectorySeparatorChar & fileName
            Try
                If File.Exists(fileConfig) Then
                    Try
                        doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("Appli.xti"))
                        mSftp.UploadFile(fileConfig)
                        OnLog(TestiLoc.frmMain.FileInviato.FormatWith("Appli.xti"))
                    Catch ex As Exception
                        OnError(ex.Message)
                    End Try
                End If

                If (mTWS.Opzioni.UploadZipToTarget) Then
                    doOnProgress(TestiLoc.frmMain.CreazioneArchivioProgetto)
                    Dim nomeZIP As String = Config.FILE_CONFIGZIP
                    ' If building the zip throws, the outer Catch reports it, and only the zip
                    ' upload is skipped.
                    Dim zipPath As String = creaConfigZIP()
                    If File.Exists(zipPath) Then
                        Try
                            doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith(nomeZIP))
                            mSftp.UploadFile(zipPath)
                            OnLog(TestiLoc.frmMain.FileInviato.FormatWith(nomeZIP))
                        Catch ex As Exception
                            OnError(ex.Message)
                        Finally
                            ' The temporary zip is deleted whether the upload succeeded or not.
                            File.Delete(zipPath)
                        End Try
                    End If
                End If
            Catch ex As Exception
                OnError(ex.Message)
            End Try


            ' A local reconf_pending file is produced by salvaSuFile with the text conf=0 and
            ' uploaded after all the other files.
            fileConfig = cartella_progetto & "reconf_pending"
            fileName = "conf=0"
            Try
                salvaSuFile(fileName, fileConfig)
                doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("reconf_pending"))
                mSftp.UploadFile(fileConfig)
                OnLog(TestiLoc.frmMain.FileInviato.FormatWith("reconf_pending"))
            Catch ex As Exception
                OnError(ex.Message)
            End Try
        Catch ex As Exception
            ' Rethrowing leaves the Finally to log out and wait 200 ms before the exception leaves
            ' the routine.
            Throw ex
        Finally
            'esce dal sito
            mSftp.Logout()
            'temporizzo un attimo
            Threading.Thread.Sleep(200)
        End Try

        ' Reached only if nothing propagated, so individual upload failures reported through
        ' OnError still end with the configuration logged as sent.
        OnLog(TestiLoc.frmMain.ConfInviata)

        ' Clears only the local alias, and the mSftp field keeps its client.
        mSftp = Nothing
    End Sub


    'inizializza le proprieta Ftp di AsyncOp
    Private Sub configToTWS_Tws5(user As String, password As String)
        Dim cartella_progetto As String
        Dim fileConfig As String

        Try
            ' The device is stopped through HTTP before any FTP transfer, with a 3 second wait.
            ' The Finally always attempts to start it again, even after a failure.
            initHTTP()
            OnLog("Stoppig TWS...")
            mHttp.TWScontrol(Http.ComandiTWS.Stop)
            'temporizzo per permettere la chiusura di RTW
            Threading.Thread.Sleep(3000)

            ' Local alias of the shared FTP client, configured like the SFTP client from the mTWS
            ' connection settings.
            Dim mFtp As Landador.FTP.ClientFTP = Me.mFtp

            'resetta il processo FTP
            mFtp.ResetCancel()

            mFtp.RemoteHost = mTWS.ConnIndirizzoTCP
            mFtp.RemotePort = mTWS.ConnFtpPort
            'imposta i parametri di default
            mFtp.RemoteUser = user
            mFtp.RemotePassword = password

            'setta le altre proprieta dell'ftp
            mFtp.RemotePath = mTWS.RemotePath

            cartella_progetto = mTWS.CartellaProgetto

            'carica su FTP i file
            Try
                ' Same copy, upload and delete of the project file as in the SFTP routine, and a
                ' failure here is only reported.
                fileConfig = cartella_progetto & Config.FILE_CONF_TWS
                If File.Exists(fileConfig) Then File.Delete(fileConfig)
                File.Copy(mTWS.FileProgetto, fileConfig)
                doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith(Config.FILE_CONF_TWS))
                mFtp.UploadFile(fileConfig)
                File.Delete(fileConfig)
                OnLog(TestiLoc.frmMain.FileInviato.FormatWith(Config.FILE_CONF_TWS))
            Catch ex As Exception
                OnError(ex.Message)
            End Try

            'ENTRO NELLA CARTELLA config
            mFtp.ChangeDirectory("config")

            'INVIO IL FILE zGateway.cfg
            doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("zGateway.cfg"))
            ' The four gateway uploads are not wrapped individually, so a failure in any of them
            ' ends the routine and goes straight to the restart in the Finally.
            fileConfig = mTWS.ParametriTws5.JMobileFolder & "zGateway.cfg"
            mFtp.UploadFile(fileConfig)
            OnLog(TestiLoc.frmMain.FileInviato.FormatWith("zGateway.cfg"))

            'INVIO IL FILE UniGateway.cfg
            doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("UniGateway.cfg"))
            fileConfig = mTWS.ParametriTws5.JMobileFolder & "UniGateway.cfg"
            mFtp.UploadFile(fileConfig)
            OnLog(TestiLoc.frmMain.FileInviato.FormatWith("UniGateway.cfg"))


            'INVIO IL FILE protocols.xml
            doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("protocols.xml"))
            fileConfig = mTWS.ParametriTws5.JMobileFolder & "protocols.xml"
            mFtp.UploadFile(fileConfig)
            OnLog(TestiLoc.frmMain.FileInviato.FormatWith("protocols.xml"))

            'INVIO IL FILE Tags.xml
            doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("Tags.xml"))
            fileConfig = mTWS.ParametriTws5.JMobileFolder & "Tags.xml"
            mFtp.UploadFile(fileConfig)
            OnLog(TestiLoc.frmMain.FileInviato.FormatWith("Tags.xml"))

            'ESCO
            mFtp.ChangeDirectory("..")

            'ESCO
            mFtp.ChangeDirectory("..")

            'ESCO
            mFtp.ChangeDirectory("..")

            'ENTRO NELLA CARTELLA config
            mFtp.ChangeDirectory("config")

            'SCARICO IL FILE system.xml
            doOnProgress(TestiLoc.frmMain.PrelievoFileInCorso.FormatWith("system.xml"))
            ' If the session starts in a RemotePath such as /a/b/c, the gateway files went to
            ' /a/b/c/config, and after one step down and three up, system.xml is read from
            ' /a/config.
            fileConfig = mTWS.ParametriTws5.JMobileFolder & "system.xml"

            ' The old local copy is removed so the edit below works on the freshly downloaded
            ' file.
            If File.Exists(fileConfig) Then File.Delete(fileConfig)

            mFtp.DownloadFile("system.xml", fileConfig)
            OnLog(TestiLoc.frmMain.FilePrelevato.FormatWith("system.xml"))

            'La funzione updateSystemXml2 riceve in ingresso il file system.xml scaricato.
            OnLog("Updating file system.xml")
            ' updateSystemXml2 works on the downloaded file, and the file is sent back only when
            ' it returns True.
            If updateSystemXml2(fileConfig) Then
                'INVIO IL FILE system.xml
                doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("system.xml"))
                mFtp.UploadFile(fileConfig)
                OnLog(TestiLoc.frmMain.FileInviato.FormatWith("system.xml"))
            End If

            ' dialupoptions.xml is copied with overwrite from the application's Codesys folder
            ' into JMobileFolder and then uploaded from there. App.Directory must end with a
            ' separator for this concatenation.
            File.Copy((App.Directory & "Codesys\dialupoptions.xml"), (mTWS.ParametriTws5.JMobileFolder & "dialupoptions.xml"), True)

            'INVIO IL FILE dialupoptions.xml
            fileConfig = mTWS.ParametriTws5.JMobileFolder & "dialupoptions.xml"
            doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("dialupoptions.xml"))
            mFtp.UploadFile(fileConfig)
            OnLog(TestiLoc.frmMain.FileInviato.FormatWith("dialupoptions.xml"))


            ' One level up from the config folder, e.g. from /a/config to /a, where the VPN folder
            ' is created or reused.
            mFtp.ChangeDirectory("..")

            'creo la directory vpn
            Try
                ' Any CreateDirectory error is ignored, because the folder may already exist. If
                ' it really could not be created, the ChangeDirectory below fails instead.
                mFtp.CreateDirectory("vpn".ToUpper)
            Catch ex As Exception
            End Try
            mFtp.ChangeDirectory("vpn".ToUpper)
            ' The listing is taken once, before any upload, and fileFtpExist checks file names
            ' against it.
            Dim files As Landador.FTP.FileInfoFTP() = mFtp.GetList

            'se l'impianto e' abilitato alla VPN carico i file, altrimenti rimuovo ClientCFG
            If mTWS.ParametriTws5.VPN Then
                'carico il programma vpnclient.exe
                If Not fileFtpExist(files, "vpnclient.exe") Then
                    ' vpnclient.exe and tap-ce.dll are uploaded only when no file of that name is
                    ' already listed. The certificates, key and ClientCFG are uploaded every time.
                    doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("vpnclient.exe"))
                    mFtp.UploadFile((App.Directory & "Codesys\vpnclient.exe"))
                    OnLog(TestiLoc.frmMain.FileInviato.FormatWith("vpnclient.exe"))
                End If

                'carico il file dei driver di rete tap-ce.dll
                If Not fileFtpExist(files, "tap-ce.dll") Then
                    doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("tap-ce.dll"))
                    mFtp.UploadFile((App.Directory & "Codesys\tap-ce.dll"))
                    OnLog(TestiLoc.frmMain.FileInviato.FormatWith("tap-ce.dll"))
                End If

                'carico il file ca.crt
                doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("ca.crt"))
                mFtp.UploadFile((cartella_progetto & "ca.crt"))
                OnLog(TestiLoc.frmMain.FileInviato.FormatWith("ca.crt"))

                'carico il file client.crt
                doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("client.crt"))
                mFtp.UploadFile((cartella_progetto & "client.crt"))
                OnLog(TestiLoc.frmMain.FileInviato.FormatWith("client.crt"))

                'carico il file client.key
                doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("client.key"))
                mFtp.UploadFile((cartella_progetto & "client.key"))
                OnLog(TestiLoc.frmMain.FileInviato.FormatWith("client.key"))


                'carico il file ClientCFG
                doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("ClientCFG"))
                mFtp.UploadFile(mTWS.ParametriTws5.JMobileFolder & "ClientCFG")
                OnLog(TestiLoc.frmMain.FileInviato.FormatWith("ClientCFG"))
            Else
                ' With VPN disabled, only ClientCFG is removed, and the other VPN files stay on
                ' the device.
                If fileFtpExist(files, "ClientCFG") Then
                    doOnProgress(TestiLoc.frmMain.CancellazioneFileInCorso.FormatWith("ClientCFG"))
                    mFtp.DeleteFile("ClientCFG")
                    OnLog(TestiLoc.frmMain.FileCancellato.FormatWith("ClientCFG"))
                End If
            End If

            mFtp = Nothing

        Catch ex As Exception
            Throw ex
        Finally
            mFtp.Logout()
            OnLog("Starting TWS...")
            Try
                ' Errors from the restart command are swallowed, so an exception raised earlier in
                ' the routine is the one that propagates.
                mHttp.TWScontrol(Http.ComandiTWS.Start)
            Catch ex As Exception

            End Try
        End Try

        ' Logged only when the whole sequence completed without an exception.
        OnLog(TestiLoc.frmMain.ConfInviata)

    End Sub

    ''' <summary>
    ''' Sends the configuration over HTTP only, then issues a reset. Only the shm.csv send is
    ''' tolerated if it fails, and a failure on the project file or setup.txt aborts before the
    ''' reset.
    ''' </summary>
    Private Sub configToTWS_miniRTU(user As String, password As String)

        Try
            ' The shared HTTP client gets mTWS and all connection settings here, including
            ' TimeoutTCP as its timeout.
            Dim mHttp As Http = Me.mHttp
            mHttp.TWS = mTWS
            mHttp.ResetCancel()
            mHttp.Address = mTWS.ConnIndirizzoTCP
            mHttp.Port = mTWS.ConnHttpPort
            mHttp.User = user
            mHttp.Password = password
            mHttp.Timeout = mTWS.TimeoutTCP

            Dim src As String
            Dim cartella_progetto As String = mTWS.CartellaProgetto
            Dim fileConfig As String
            ' Same copy of the project file under the FILE_CONF_TWS name. If SendFile throws, the
            ' copy remains in the project folder.
            src = cartella_progetto & Config.FILE_CONF_TWS
            If File.Exists(src) Then File.Delete(src)
            File.Copy(mTWS.FileProgetto, src)
            'manda la configurazione
            doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith(Config.FILE_CONF_TWS))
            mHttp.SendFile(src)
            File.Delete(src)
            OnLog(TestiLoc.frmMain.FileInviato.FormatWith(Config.FILE_CONF_TWS))

            'manda il file setup.txt
            doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("setup.txt"))
            fileConfig = cartella_progetto & "setup.txt"
            mHttp.SendFile(fileConfig)
            OnLog(TestiLoc.frmMain.FileInviato.FormatWith("setup.txt"))

            Try
                doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith("shm.csv"))
                'manda il file shm.csv relativo ai dati shm
                fileConfig = cartella_progetto & "shm.csv"
                mHttp.SendFile(fileConfig)
                OnLog(TestiLoc.frmMain.FileInviato.FormatWith("shm.csv"))
            Catch ex As Exception
                OnError(ex.Message)
            End Try

            ' The reset is sent only after all the sends, and it is still sent when shm.csv
            ' failed.
            mHttp.TWScontrol(Http.ComandiTWS.Reset)

        Catch ex As Exception
            Throw ex
        Finally
            'temporizzo
            Threading.Thread.Sleep(200)
        End Try

        ' Reached only if no exception propagated, after the 200 ms pause in the Finally.
        OnLog(TestiLoc.frmMain.ConfInviata)

    End Sub
#End Region

End Class
