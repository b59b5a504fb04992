' Runs the transfer operations that load a project and its module settings onto a device:
' configuration files and a zipped backup over FTP, PLC.INI followed by an HTTP restart command,
' and module-type detection over HTTP or a serial Modbus link. Each Begin method refuses to start
' while an operation is running, stores the operation code and any inputs in shared fields such as
' mOperazione, mIndirizzo, mUser and mDownloadAll, and calls Me.Start; most then show the modal
' status window. The work methods read those fields and the project object mTWS, use the shared
' mFtp, mHttp and mSeriale clients, and report through doOnProgress, OnLog and OnError. Detection
' results are left in mTrovaModuloResult and mVersioneResult rather than returned.
#Region "Imports"

Option Explicit On
Option Strict On

Imports System.Collections.Generic
Imports System.IO
Imports C1.C1Zip
Imports Landador.Utils
Imports Landador.FTP
Imports Landador.Background
Imports Landador.Testi
Imports ZNET.Modbus

#End Region

Partial Public Class AsyncOp
    Inherits AsyncOperation

#Region "Private"

#End Region

#Region "UPLOAD PLC.INI"

    ''' <summary>
    ''' Uploads the given local file by FTP and logs out. Unless cancellation was requested, it then
    ''' asks the device over HTTP to restart. Both clients are initialised first because the upload
    ''' and the restart use different protocols.
    ''' </summary>
    Public Sub ScaricaPLCINI(ByVal file As String)

        ' Connessione all'ethernet
        initHTTP()
        initFTP()

        Try
            mFtp.UploadFile(file)
            mFtp.Logout()

            ' Cancellation is checked only after the upload has finished, so a cancelled run still
            ' leaves the file on the device but skips the restart.
            If cancellazione() Then
                Exit Sub
            End If

            Threading.Thread.Sleep(300)
            doOnProgress(ZNET.TestiNs.TestiLoc.frmMain.RestartTWSFormat(Res.CommonRes.PLCName))
            mHttp.TWScontrol(Http.ComandiTWS.Restart)
        Catch ex As Exception
            Throw ex
        Finally
            ' The Finally block also runs on the Exit Sub above and on failure, so the local file
            ' is deleted on every path and the caller must pass a file it no longer needs.
            IO.File.Delete(file)
        End Try

    End Sub

#End Region

#Region "Trova Modulo"

    ''' <summary>
    ''' Starts module identification for the given slave address. The results are reset to NONE and
    ''' 0 before Me.Start, so a run that identifies nothing cannot leave the values of an earlier
    ''' detection behind. The modal identification window is shown only after the operation has been
    ''' started.
    ''' </summary>
    Public Sub BeginTrovaModulo(ByVal indirizzo As Integer)
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()

        mOperazione = Operazione.TrovaModulo
        mIndirizzo = indirizzo
        mTrovaModuloResult = Config.TipoModulo.NONE
        mVersioneResult = 0
        Me.Start()

        mStato.Percent = 0
        mStato.Show(ZNET.TestiNs.TestiLoc.frmWizardModuli.Identificazione, WindowOptions.Modal)

    End Sub

    ''' <summary>
    ''' Reads one register from the module at the given address and splits it into two bytes. The
    ''' high byte is the module type, and the low byte is passed to GetZNETVersion together with the
    ''' type. The ethernet path uses the HTTP variable interface and the other path the serial
    ''' Modbus link. Only type codes 1 to 80 that are also defined in TipoModulo are accepted; any
    ''' other value, including 0, gives USER. NONE comes only from a timeout on ethernet or from any
    ''' failure of the serial read.
    ''' </summary>
    Private Sub trovaModulo(ByVal indirizzo As Integer)

        Dim tm As Integer
        Dim ver As Integer


        If mTWS.Opzioni.ZprogIsEthernet Then

            Dim variabili As New List(Of String)

            ' The variable name embeds the slave address; for example, address 5 gives
            ' "Z5HREG40001". Only one name is requested, so ris(0) is this register's result.
            variabili.Add("Z" & indirizzo & "HREG40001")

            initHTTP()

            Dim ris = mHttp.ReadVariable(variabili.ToArray())

            ' A Codice of 0 marks a successful read. Valore is then parsed as an unsigned 16-bit
            ' number, and a non-numeric text or a value above 65535 makes UInt16.Parse throw out
            ' of this method.
            If ris(0).Codice = 0 Then

                ' Worked example: Valore "2563" is 0x0A03, so b1 = 10 and b2 = 3. If 10 is a
                ' defined TipoModulo, the result is that type and the version is
                ' GetZNETVersion(10, 3). Valore "23040" (0x5A00) gives b1 = 90, which is outside
                ' 1..80, so the result is USER.
                Dim b1 As Integer = Converter.HiByte(UInt16.Parse(ris(0).Valore))
                Dim b2 As Integer = Converter.LoByte(UInt16.Parse(ris(0).Valore))
                If b1 >= 1 And b1 < 81 Then

                    ' A code in range but not declared in the enum is reported as USER, and
                    ' mVersioneResult keeps its reset value of 0.
                    If [Enum].IsDefined(GetType(Config.TipoModulo), b1) Then
                        mVersioneResult = Config.ImpostazioniModuli.GetZNETVersion(b1, b2)
                        mTrovaModuloResult = CType(b1, Config.TipoModulo)

                    Else
                        mTrovaModuloResult = Config.TipoModulo.USER

                    End If

                Else
                    mTrovaModuloResult = Config.TipoModulo.USER
                End If

            Else

                ' Only an exact "Operation timeout" info text counts as no module present (NONE).
                ' Every other failure is raised as an exception whose message carries the info
                ' text and the address, so the caller sees an error rather than an empty address.
                If ris(0).Info = "Operation timeout" Then
                    mTrovaModuloResult = Config.TipoModulo.NONE

                Else
                    Throw New Exception(
                        ZNET.TestiNs.TestiLoc.TWS.CheckTipoModuloFormat(ris(0).Info, indirizzo)
                    )
                End If
            End If

        Else
            Try
                ' A single output register is requested from the slave. risp(0) is its value and
                ' is decoded exactly as on the ethernet path.
                Dim risp = mSeriale.LeggiRegistri(indirizzo, TipoVariabiliModbus.modbusOutputRegister, 1, 1)

                tm = Converter.HiByte(risp(0))
                ver = Converter.LoByte(risp(0))
                If tm >= 1 And tm < 81 Then

                    If [Enum].IsDefined(GetType(Config.TipoModulo), tm) Then
                        mTrovaModuloResult = CType(tm, Config.TipoModulo)
                        mVersioneResult = Config.ImpostazioniModuli.GetZNETVersion(tm, ver)

                    Else
                        mTrovaModuloResult = Config.TipoModulo.USER

                    End If

                Else
                    mTrovaModuloResult = Config.TipoModulo.USER

                End If

            Catch ex As Exception

                ' Unlike the ethernet path, any failure here is caught and reported as NONE. This
                ' covers a communication error and an empty reply that makes risp(0) fail.
                mTrovaModuloResult = Config.TipoModulo.NONE

            Finally
                ' The serial link is closed in Finally, so every detection, successful or not,
                ' leaves it disconnected for the next operation.
                mSeriale.Disconnetti()
            End Try
        End If
    End Sub

#End Region

#Region "Download Config"

    ''' <summary>
    ''' Stores the FTP credentials and the all-files flag, then starts the operation. The
    ''' reading-configuration text is kept in mProgressString and also shown in the modal status
    ''' window.
    ''' </summary>
    Public Sub BeginDownloadConfig(ByVal user As String, ByVal password As String, ByVal all As Boolean)
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()
        mOperazione = Operazione.DownloadConfig
        mUser = user
        mPassword = password
        mDownloadAll = all
        Me.Start()

        mStato.Percent = 0
        mProgressString = ZNET.TestiNs.TestiLoc.frmMain.LetturaConfigurazione
        mStato.Show(mProgressString, WindowOptions.Modal)

    End Sub

    ''' <summary>
    ''' Probes the device over FTP with the given credentials. It first downloads
    ''' Config.FILE_VERSION from the root. If the server answers 550 (file unavailable), it falls
    ''' back to Config.FILE_CONF_TWS. Either file is saved under its own name in the system temp
    ''' folder and left there on success. A reply of exactly "530 Login incorrect." maps to
    ''' ErrPassword, a 550 on both files maps to ConfigNonPresente, and any other error is rethrown.
    ''' </summary>
    Public Function DownloadConfig(ByVal user As String, ByVal password As String, ByVal all As Boolean) As DownloadConfigEnum

        Dim fileTemp As String = String.Empty

        With mFtp
            .ResetCancel()
            .RemoteHost = mTWS.IndirizzoTCP
            .RemoteUser = user
            .RemotePassword = password

            Try
                .RemotePath = "/"
                ' Path.GetTempPath returns a path ending in a separator, so plain concatenation
                ' yields a file inside the temp folder.
                fileTemp = Path.GetTempPath() & Config.FILE_VERSION
                .DownloadFile(Config.FILE_VERSION, fileTemp)
                Return DownloadConfigEnum.OK

            Catch ex As Exception
                ' Any file written by the failed attempt is removed. Errors from the removal are
                ' ignored so that the original exception is the one evaluated below.
                Try
                    File.Delete(fileTemp)
                Catch exDel As Exception
                End Try

                ' The test is on the message text, so only a reply starting with the 550 code
                ' triggers the fallback. A wrong password on the first file skips the fallback and
                ' is handled by the 530 check below.
                If ex.Message.StartsWith("550 ") Then
                    ' Versione non presente: provo con il file di configurazione
                    Try
                        fileTemp = Path.GetTempPath() & Config.FILE_CONF_TWS
                        .DownloadFile(Config.FILE_CONF_TWS, fileTemp)
                        Return DownloadConfigEnum.OK

                    Catch exConf As Exception
                        Try
                            File.Delete(fileTemp)
                        Catch exDelConf As Exception
                        End Try

                        If exConf.Message.StartsWith("550 ") Then
                            Return DownloadConfigEnum.ConfigNonPresente
                        End If
                        ' The comparison is exact: a 530 reply with different wording is not
                        ' mapped to ErrPassword and is rethrown instead.
                        If exConf.Message = "530 Login incorrect." Then
                            Return DownloadConfigEnum.ErrPassword
                        End If
                        Throw exConf
                    End Try
                End If

                If ex.Message = "530 Login incorrect." Then
                    Return DownloadConfigEnum.ErrPassword
                End If
                Throw ex

            Finally
                ' Logout runs on every exit, including the Return statements inside the Try and
                ' Catch blocks and the rethrown exceptions.
                .Logout()
            End Try
        End With

    End Function

#End Region

#Region "Scarica Config"

    ''' <summary>
    ''' Only the operation code is stored here. ScaricaConfig uses whatever value mDownloadAll
    ''' already holds, such as the one stored by BeginDownloadConfig.
    ''' </summary>
    Public Sub BeginScaricaConfig()
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()

        mOperazione = Operazione.ScaricaConfig
        Me.Start()

        mStato.Percent = 0
        mStato.Show(TestiComuni.AttenderePrego, WindowOptions.Modal)

    End Sub

    ''' <summary>
    ''' Stores the text in mProgressString before raising OnProgress, so the stored text matches the
    ''' one last reported. ScaricaConfigModuli calls OnProgress directly and therefore leaves
    ''' mProgressString unchanged.
    ''' </summary>
    Private Sub doOnProgress(ByVal str As String)

        mProgressString = str
        OnProgress(str)

    End Sub

    ''' <summary>
    ''' Uploads the project to the device over FTP. The project file is always sent under the name
    ''' Config.FILE_CONF_TWS. Most other files are sent only when mDownloadAll is set or when their
    ''' Code in mTWS.StatoDownload differs from the one in mTWS.OldStatoDownload. Which groups are
    ''' handled depends on the target, Codesys, telecontrol, PPP and IEC870 settings. The remote
    ''' directory moves between root, TREND and ETC/PPP, so the ChangeDirectory calls must stay
    ''' paired. Any exception is rethrown after the FTP session is closed.
    ''' </summary>
    Public Sub ScaricaConfig()

        Try
            ' ************************************
            ' Inizializza HTTP
            initHTTP()
            ' Inizializza FTP
            initFTP()
            ' ************************************

            ' DOWNLOAD TWS.INI, PLC.INI, VARS.INI, PASS.INI
            Dim cartella As String
            Dim nomeFile As String

            cartella = mTWS.CartellaProgetto

            ' Upload del file di configurazione...
            Dim oldFs As FileState
            Dim newFs As FileState

            nomeFile = cartella & Config.FILE_CONF_TWS

            ' File.Copy without the overwrite flag throws if the target exists, so a leftover copy
            ' is deleted first. The copy is what lets the project file go up under the fixed name,
            ' and it is deleted right after the upload.
            If File.Exists(nomeFile) Then
                File.Delete(nomeFile)
            End If
            File.Copy(mTWS.FileProgetto, nomeFile)

            doOnProgress(ZNET.TestiNs.TestiLoc.frmMain.ScaricaFase2aFormat(Config.FILE_CONF_TWS))
            mFtp.UploadFile(nomeFile)
            File.Delete(nomeFile)
            OnLog("File <<" & Config.FILE_CONF_TWS & ">> " & ZNET.TestiNs.TestiLoc.frmMain.ScaricaFase2c)

            ' ************************************
            ' TWS.INI
            ' ************************************
            newFs = mTWS.StatoDownload.StatoFiles("TWS.INI")
            oldFs = mTWS.OldStatoDownload.StatoFiles("TWS.INI")
            ' Example: with mDownloadAll False and the TWS.INI Code unchanged since the last
            ' download, this whole block is skipped, including its progress and log messages.
            If mDownloadAll OrElse newFs.Code <> oldFs.Code Then
                doOnProgress(TestiNs.TestiLoc.frmMain.ScaricaFase2aFormat("TWS.INI"))
                nomeFile = cartella & "TWS.INI"
                ' The four INI files are uploaded without a File.Exists check, unlike the optional
                ' files further down, so they are expected to be present in the project folder
                ' whenever they are due.
                mFtp.UploadFile(nomeFile)
                OnLog("File <<TWS.INI>> " & ZNET.TestiNs.TestiLoc.frmMain.ScaricaFase2c)
            End If

            ' ************************************
            ' PLC.INI
            ' ************************************
            newFs = mTWS.StatoDownload.StatoFiles("PLC.INI")
            oldFs = mTWS.OldStatoDownload.StatoFiles("PLC.INI")
            If mDownloadAll OrElse newFs.Code <> oldFs.Code Then
                doOnProgress(TestiNs.TestiLoc.frmMain.ScaricaFase2aFormat("PLC.INI"))
                nomeFile = cartella & "PLC.INI"
                mFtp.UploadFile(nomeFile)
                OnLog("File <<PLC.INI>> " & ZNET.TestiNs.TestiLoc.frmMain.ScaricaFase2c)
            End If

            ' ************************************
            ' VARS.INI
            ' ************************************
            newFs = mTWS.StatoDownload.StatoFiles("VARS.INI")
            oldFs = mTWS.OldStatoDownload.StatoFiles("VARS.INI")
            If mDownloadAll OrElse newFs.Code <> oldFs.Code Then
                doOnProgress(TestiNs.TestiLoc.frmMain.ScaricaFase2aFormat("VARS.INI"))
                nomeFile = cartella & "VARS.INI"
                mFtp.UploadFile(nomeFile)
                OnLog("File <<VARS.INI>> " & ZNET.TestiNs.TestiLoc.frmMain.ScaricaFase2c)
            End If

            ' ************************************
            ' PASS.INI
            ' ************************************
            newFs = mTWS.StatoDownload.StatoFiles("PASS.INI")
            oldFs = mTWS.OldStatoDownload.StatoFiles("PASS.INI")
            If mDownloadAll OrElse newFs.Code <> oldFs.Code Then
                doOnProgress(TestiNs.TestiLoc.frmMain.ScaricaFase2aFormat("PASS.INI"))
                nomeFile = cartella & "PASS.INI"
                mFtp.UploadFile(nomeFile)
                OnLog("File <<PASS.INI>> " & ZNET.TestiNs.TestiLoc.frmMain.ScaricaFase2c)
            End If


            ' ************************************
            ' TREND
            ' ************************************
            If mTWS.Target <> TWS.TargetType.Z_BRIDGE AndAlso Not mTWS.IsCodesys Then
                ' Metto i file di trend e telegestione
                Try
                    ' CreateDirectory errors are ignored so that an existing TREND directory does
                    ' not stop the download. The return to the root after the telecontrol block
                    ' uses the same target and Codesys condition as this block.
                    mFtp.CreateDirectory("TREND")
                Catch ex As Exception
                End Try
                mFtp.ChangeDirectory("TREND")

                ' ************************************
                ' SCALE.CNF
                ' ************************************
                newFs = mTWS.StatoDownload.StatoFiles("SCALE.CNF")
                oldFs = mTWS.OldStatoDownload.StatoFiles("SCALE.CNF")
                If mDownloadAll OrElse newFs.Code <> oldFs.Code Then
                    nomeFile = cartella & "SCALE.CNF"
                    If File.Exists(nomeFile) Then
                        doOnProgress(TestiNs.TestiLoc.frmMain.ScaricaFase2aFormat("SCALE.CNF"))
                        mFtp.UploadFile(nomeFile)
                        OnLog("File <<SCALE.CNF>> " & ZNET.TestiNs.TestiLoc.frmMain.ScaricaFase2c)
                    End If
                End If

                ' ************************************
                ' SCALEOUT.CNF
                ' ************************************
                newFs = mTWS.StatoDownload.StatoFiles("SCALEOUT.CNF")
                oldFs = mTWS.OldStatoDownload.StatoFiles("SCALEOUT.CNF")
                If mDownloadAll OrElse newFs.Code <> oldFs.Code Then
                    nomeFile = cartella & "SCALEOUT.CNF"
                    If File.Exists(nomeFile) Then
                        doOnProgress(TestiNs.TestiLoc.frmMain.ScaricaFase2aFormat("SCALEOUT.CNF"))
                        mFtp.UploadFile(nomeFile)
                        OnLog("File <<SCALEOUT.CNF>> " & ZNET.TestiNs.TestiLoc.frmMain.ScaricaFase2c)
                    End If
                End If
            End If

            ' ************************************
            ' MAIL.CNF e ALL%d.CNF
            ' ************************************
            If mTWS.IsTelecontrollo Then

                ' ************************************
                ' MAIL.CNF
                ' ************************************
                newFs = mTWS.StatoDownload.StatoFiles("MAIL.CNF")
                ' MAIL.CNF and the other telecontrol files go into the current remote directory.
                ' That is TREND when the trend block above ran, and the root otherwise.
                oldFs = mTWS.OldStatoDownload.StatoFiles("MAIL.CNF")
                If mDownloadAll OrElse newFs.Code <> oldFs.Code Then
                    nomeFile = cartella & "MAIL.CNF"
                    If File.Exists(nomeFile) Then
                        doOnProgress(TestiNs.TestiLoc.frmMain.ScaricaFase2aFormat("MAIL.CNF"))
                        mFtp.UploadFile(nomeFile)
                        OnLog("File <<MAIL.CNF>> " & ZNET.TestiNs.TestiLoc.frmMain.ScaricaFase2c)
                    End If
                End If

                ' ************************************
                ' ALL%d.CNF e ALLARMI%d.CNF
                ' ************************************
                For i = 0 To 7
                    ' ************************************
                    ' ALL.CNF
                    ' ************************************
                    newFs = mTWS.StatoDownload.StatoFiles("ALL" & i & ".CNF")
                    oldFs = mTWS.OldStatoDownload.StatoFiles("ALL" & i & ".CNF")
                    If mDownloadAll OrElse newFs.Code <> oldFs.Code Then
                        ' ALLn.CNF is sent only when AllarmiAbilitati(n) or AllarmiAnaAbilitati(n)
                        ' is above 0, even if its Code changed. For example, if both are 0 for
                        ' index 2, ALL2.CNF is not uploaded.
                        If mTWS.AllarmiAbilitati(i) > 0 OrElse _
                            mTWS.AllarmiAnaAbilitati(i) > 0 Then
                            nomeFile = cartella & "ALL" & i & ".CNF"
                            If File.Exists(nomeFile) Then
                                doOnProgress(TestiNs.TestiLoc.frmMain.ScaricaFase2aFormat("ALL" & i & ".CNF"))
                                mFtp.UploadFile(nomeFile)
                                OnLog("File <<ALL" & i & ".CNF>> " & ZNET.TestiNs.TestiLoc.frmMain.ScaricaFase2c)
                            End If
                        End If
                    End If
                Next
                ' NumFileAllarmiStd sets how many ALLARMIn.CNF files are considered, numbered from
                ' 0. With a count of 0 the loop does not run.
                For i = 0 To mTWS.NumFileAllarmiStd - 1
                    ' ************************************
                    ' ALLARMI.CNF
                    ' ************************************
                    newFs = mTWS.StatoDownload.StatoFiles("ALLARMI" & i & ".CNF")
                    oldFs = mTWS.OldStatoDownload.StatoFiles("ALLARMI" & i & ".CNF")
                    If mDownloadAll OrElse newFs.Code <> oldFs.Code Then
                        nomeFile = cartella & "ALLARMI" & i & ".CNF"
                        If File.Exists(nomeFile) Then
                            doOnProgress(TestiNs.TestiLoc.frmMain.ScaricaFase2aFormat("ALLARMI" & i & ".CNF"))
                            mFtp.UploadFile(nomeFile)
                            OnLog("File <<ALLARMI" & i & ".CNF>> " & ZNET.TestiNs.TestiLoc.frmMain.ScaricaFase2c)
                        End If
                    End If
                Next

                ' Group?.cnf
                For i = 0 To 3
                    ' Group files are numbered from 1 while GruppoVarLog is indexed from 0. So i =
                    ' 0 handles Group1.cnf with GruppoVarLog(0), through i = 3 for Group4.cnf with
                    ' GruppoVarLog(3).
                    newFs = mTWS.StatoDownload.StatoFiles("Group" & (i + 1) & ".cnf")
                    oldFs = mTWS.OldStatoDownload.StatoFiles("Group" & (i + 1) & ".cnf")
                    If mDownloadAll OrElse newFs.Code <> oldFs.Code Then
                        ' A group file is sent only when its group is enabled or has a trigger.
                        If mTWS.GruppoVarLog(i).Enabled OrElse mTWS.GruppoVarLog(i).Trigger Then

                            nomeFile = cartella & "Group" & (i + 1) & ".cnf"
                            If File.Exists(nomeFile) Then
                                doOnProgress(TestiNs.TestiLoc.frmMain.ScaricaFase2aFormat("Group" & (i + 1) & ".cnf"))
                                mFtp.UploadFile(nomeFile)
                                OnLog("File <<Group" & (i + 1) & ".cnf>> " & ZNET.TestiNs.TestiLoc.frmMain.ScaricaFase2c)
                            End If
                        End If
                    End If
                Next

                ' ************************************
                ' GETSMS.CNF
                ' ************************************
                newFs = mTWS.StatoDownload.StatoFiles("GETSMS.CNF")
                oldFs = mTWS.OldStatoDownload.StatoFiles("GETSMS.CNF")
                If mDownloadAll OrElse newFs.Code <> oldFs.Code Then
                    nomeFile = cartella & "GETSMS.CNF"
                    If File.Exists(nomeFile) Then
                        doOnProgress(TestiNs.TestiLoc.frmMain.ScaricaFase2aFormat("GETSMS.CNF"))
                        mFtp.UploadFile(nomeFile)
                        OnLog("File <<GETSMS.CNF>> " & ZNET.TestiNs.TestiLoc.frmMain.ScaricaFase2c)
                    End If
                End If
            End If

            'torno a root
            If mTWS.Target <> TWS.TargetType.Z_BRIDGE AndAlso Not mTWS.IsCodesys Then mFtp.ChangeDirectory("..")

            ' ************************************
            ' PPP
            ' ************************************
            ' Le verifiche vengono fatte anche se il bordo non lo supporta
            ' in modo da eliminare eventuali file già presenti e non più utilizzati
            ' Metto i file per la gestione di PPP
            Try
                ' CreateDirectory failures are ignored so that existing ETC and PPP directories
                ' are reused. The directories are entered whether or not PPP is enabled.
                mFtp.CreateDirectory("ETC")
            Catch ex As Exception

            End Try
            mFtp.ChangeDirectory("ETC")
            Try
                mFtp.CreateDirectory("PPP")
            Catch ex As Exception

            End Try
            mFtp.ChangeDirectory("PPP")
            If mTWS.PPP.Abilitazione Then
                ' ************************************
                ' options
                ' ************************************
                newFs = mTWS.StatoDownload.StatoFiles("options")
                oldFs = mTWS.OldStatoDownload.StatoFiles("options")
                ' options and chap-secrets are uploaded without a File.Exists check whenever PPP
                ' is enabled and they are due.
                If mDownloadAll OrElse newFs.Code <> oldFs.Code Then
                    nomeFile = cartella & "options"
                    doOnProgress(TestiNs.TestiLoc.frmMain.ScaricaFase2aFormat("options"))
                    mFtp.UploadFile(nomeFile)
                    OnLog("File <<options>> " & ZNET.TestiNs.TestiLoc.frmMain.ScaricaFase2c)
                End If
                ' ************************************
                ' chap-secrets
                ' ************************************
                newFs = mTWS.StatoDownload.StatoFiles("chap-secrets")
                oldFs = mTWS.OldStatoDownload.StatoFiles("chap-secrets")
                If mDownloadAll OrElse newFs.Code <> oldFs.Code Then
                    nomeFile = cartella & "chap-secrets"
                    doOnProgress(TestiNs.TestiLoc.frmMain.ScaricaFase2aFormat("chap-secrets"))
                    mFtp.UploadFile(nomeFile)
                    OnLog("File <<chap-secrets>> " & ZNET.TestiNs.TestiLoc.frmMain.ScaricaFase2c)
                End If
            Else
                Try
                    doOnProgress(TestiNs.TestiLoc.Common.EliminazioneFile)
                    ' Both the "DELE failed." and "DELE successful." message endings are logged as
                    ' a deletion. Any other error is reported through OnError, and the download
                    ' continues.
                    mFtp.DeleteFile("options")
                Catch ex As Exception
                    If ex.Message.EndsWith("DELE failed.") Or ex.Message.EndsWith("DELE successful.") Then
                        OnLog("File <<options>> " & ZNET.TestiNs.TestiLoc.frmMain.Eliminato)
                    Else
                        OnError(ex.Message)
                    End If
                End Try
                Try
                    doOnProgress(TestiNs.TestiLoc.Common.EliminazioneFile)
                    mFtp.DeleteFile("chap-secrets")
                Catch ex As Exception
                    If ex.Message.EndsWith("DELE failed.") Or ex.Message.EndsWith("DELE successful.") Then
                        OnLog("File <<chap-secrets>> " & ZNET.TestiNs.TestiLoc.frmMain.Eliminato)
                    Else
                        OnError(ex.Message)
                    End If
                End Try
            End If
            'torno a root
            mFtp.ChangeDirectory("..")
            ' Going up two levels returns from ETC/PPP to the root, where IEC870.INI and the
            ' version file are handled.
            mFtp.ChangeDirectory("..")

            ' ************************************
            ' IEC870
            ' ************************************
            If mTWS.IEC870.Enable = IEC870.ProtocolEnable.None Then
                ' Elimino il file
                Try
                    doOnProgress(TestiNs.TestiLoc.Common.EliminazioneFile)
                    ' Same handling as for the PPP files, except that a message ending in "File
                    ' not found" is accepted silently. A device that never had the file therefore
                    ' produces neither a log entry nor an error.
                    mFtp.DeleteFile("IEC870.INI")
                Catch ex As Exception
                    If ex.Message.EndsWith("DELE failed.") OrElse ex.Message.EndsWith("DELE successful.") Then
                        OnLog("File <<IEC870.INI>> " & ZNET.TestiNs.TestiLoc.frmMain.Eliminato)
                    ElseIf Not ex.Message.EndsWith("File not found") Then
                        OnError(ex.Message)
                    Else
                        ' Non elimino nulla perchè non c'è
                    End If
                End Try
            Else
                newFs = mTWS.StatoDownload.StatoFiles("IEC870.INI")
                oldFs = mTWS.OldStatoDownload.StatoFiles("IEC870.INI")
                If mDownloadAll OrElse newFs.Code <> oldFs.Code Then
                    doOnProgress(TestiNs.TestiLoc.frmMain.ScaricaFase2aFormat("IEC870.INI"))
                    nomeFile = cartella & "IEC870.INI"
                    mFtp.UploadFile(nomeFile)
                    OnLog("File <<IEC870.INI>> " & ZNET.TestiNs.TestiLoc.frmMain.ScaricaFase2c)
                End If
            End If


            'file VERSION.INFO
            ' ************************************
            ' VERSION.INFO
            ' ************************************
            nomeFile = cartella & Config.FILE_VERSION
            ' The version file is uploaded whenever it exists locally, regardless of mDownloadAll
            ' or any state Code.
            If File.Exists(nomeFile) Then
                doOnProgress(TestiNs.TestiLoc.frmMain.ScaricaFase2aFormat(Config.FILE_VERSION))
                mFtp.UploadFile(nomeFile)
                OnLog("File <<" & Config.FILE_VERSION & ">> " & ZNET.TestiNs.TestiLoc.frmMain.ScaricaFase2c)
            End If

            ' Imposto il valore della variabile che IDENTIFICA 
            ' che è stato fatto il download della struttura

            If Not mDownloadAll Then
                ' Simulo il comportamento del display
                Dim httpDisplay As New Http(mTWS.IndirizzoTCP, mTWS.PortHTTP, mTWS.Sicurezza.User, mTWS.Sicurezza.Password)

                ' Runs only when not every file was sent. list1 holds register names and list2 the
                ' values at matching positions. The Http client is built with the project's
                ' Sicurezza user and password, not the FTP credentials.
                Dim list1 As IList(Of String) = New List(Of String)
                Dim list2 As IList(Of String) = New List(Of String)

                For i = 0 To 7
                    ' Names run from "Z0HREG49960" for i = 0 to "Z0HREG49967" for i = 7, all at
                    ' address 0, and each is paired with the value "1".
                    list1.Add(String.Format("Z{0}HREG{1}", "0", 49960 + i))
                    list2.Add("1")
                Next

                list2(0) = "1"

                Dim risp = httpDisplay.WriteVariable(list1.ToArray, list2.ToArray)

            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' Logout and a 200 ms pause run on success and on failure alike, so the FTP session is
            ' closed before any exception reaches the caller.
            mFtp.Logout()
            Threading.Thread.Sleep(200)
        End Try

        ' This line is reached only when no exception escaped, so the configuration-downloaded
        ' message is logged for successful transfers only.
        OnLog(ZNET.TestiNs.TestiLoc.frmMain.ConfScaricata)

    End Sub

#End Region

#Region "Scarica ZIP"

    ''' <summary>
    ''' Starts the zipped backup upload. The compression text is stored in mProgressString and also
    ''' shown in the status window.
    ''' </summary>
    Public Sub BeginScaricaZIP()
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()

        mOperazione = Operazione.ScaricaZIP
        Me.Start()

        mStato.Percent = 0
        mProgressString = ZNET.TestiNs.TestiLoc.Common.InCompressione
        mStato.Show(mProgressString, WindowOptions.Modal)

    End Sub

    ''' <summary>
    ''' Zips everything in the project file's folder, subfolders included, into CONFIG.ZIP in the
    ''' temp folder using best compression. It then uploads the archive over FTP and deletes the
    ''' local copy. The archive is closed before the upload so that it is complete on disk.
    ''' </summary>
    Public Sub ScaricaZIP()
        Dim filepath As String = Path.GetDirectoryName(mTWS.FileProgetto) & "\"


        Dim tempFolder As String = Path.GetTempPath()
        Dim zipFull As C1.C1Zip.C1ZipFile

        zipFull = New C1ZipFile(tempFolder & "CONFIG.ZIP", True)
        zipFull.CompressionLevel = CompressionLevelEnum.BestCompression
        zipFull.Entries.AddFolder(filepath, "*.*", True)
        zipFull.Close()

        ' The progress text is only stored here; no OnProgress event is raised for this phase.
        mProgressString = "Download Backup File"

        ' If building the archive produced no file, FTP is not initialised, nothing is uploaded
        ' and no completion message is logged.
        If File.Exists(tempFolder & "CONFIG.ZIP") Then
            ' Inizializza FTP
            initFTP()

            ' ************************************
            ' CONFIG.ZIP
            ' ************************************
            If File.Exists(Path.GetTempPath() & "\CONFIG.ZIP") Then
                ' If UploadFile throws, the exception leaves the method before Logout and
                ' File.Delete run.
                mFtp.UploadFile(Path.GetTempPath() & "\CONFIG.ZIP")
                mFtp.Logout()
                File.Delete(Path.GetTempPath() & "\CONFIG.ZIP")
            Else
                Exit Sub
            End If

            Threading.Thread.Sleep(200)
            OnLog(ZNET.TestiNs.TestiLoc.frmMain.ZipScaricato)
        End If
    End Sub

#End Region

#Region "Scarica ConfigModuli"

    Public Sub BeginScaricaConfigModuli()
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()

        mOperazione = Operazione.ScaricaConfigModuli

        Me.Start()

        mStato.Percent = 0
        mStato.Show(TestiComuni.AttenderePrego, WindowOptions.Modal)

    End Sub

    ''' <summary>
    ''' Writes the configuration of each module in mTWS.Moduli in turn, passing the module as both
    ''' the first and second argument to WriteConfigModulo. Cancellation is checked after each
    ''' module, so a cancel request lets the current module finish and skips the rest.
    ''' </summary>
    Public Sub ScaricaConfigModuli()

        For Each modulo As Moduli.Modulo In mTWS.Moduli

            OnProgress(ZNET.TestiNs.TestiLoc.frmModuli.ScaricamentoConf)

            WriteConfigModulo(modulo, modulo, 64, True)

            If cancellazione() Then Exit Sub

        Next

    End Sub

#End Region

#Region "CheckTipoModlulo"

    ''' <summary>
    ''' Starts the module-type check for the given slave address, resetting the results to NONE and
    ''' 0 first. Unlike BeginTrovaModulo, it shows no status window and leaves mStato untouched.
    ''' </summary>
    Public Sub BeginCheckTipoModulo(ByVal indSlave As Integer)
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()

        mOperazione = Operazione.CheckTipoModulo
        mTrovaModuloResult = Config.TipoModulo.NONE
        mVersioneResult = 0
        mIndirizzo = indSlave
        Me.Start()

    End Sub

#End Region

End Class
