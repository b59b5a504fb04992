' Drives a device's remote modules and its project and configuration files from a background
' operation. Each Begin method returns at once if an operation is already running. Otherwise it
' records the operation kind and its arguments in shared fields, calls tryToStart and, if that
' succeeds, shows an abortable progress window. The parameterized methods do the device I/O.
' Register writes and module identification use HTTP variables when mTWS.Opzioni.ZprogIsEthernet
' is set and the serial Modbus link otherwise. File transfers use FTP or SFTP, chosen by mIsFtp,
' or HTTP on a MiniRTU, and map server error texts to DownloadConfigEnum values.
Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Threading
Imports System.Xml
Imports Landador
Imports Landador.Background
Imports Landador.Configurazione
Imports Landador.Extensions
Imports Landador.FTP
Imports Landador.Utils
Imports ZNET.frmIOTable
Imports ZNET.Lingue
Imports ZNET.Moduli
Imports ZNET.Zprogs
Imports ZNET.TestiNs
Imports ZNET.TestiNs.TestiLoc.TW32MR_ParamList
Imports ZNET.TestiNs.TestiLoc.WindowsCEParamList
Imports Landador.Win32
Imports System.Reflection
Imports ZNET.SFTP
Imports ZNET.Installer
Imports ZNET.Config
Imports ZNET.Packaging

Partial Public Class AsyncOp
    Inherits AsyncOperation
#Region " Class variables "

#End Region

#Region " Public methods "
    ''' <summary>
    ''' Queues a single register write. initHTTP runs before the fields are stored, and the progress
    ''' window appears only when tryToStart accepts the operation.
    ''' </summary>
    Public Sub BeginScriviRegistro(ByVal moduloInterno As Moduli.Modulo, ByVal moduloEsterno As Moduli.Modulo,
                ByVal indexReg As Integer, ByVal check As Boolean
            )
        If IsRunning Then Exit Sub
        mOperazione = Operazione.ScriviRegistro
        initHTTP()
        mModuloEsterno = moduloEsterno
        mModuloInterno = moduloInterno
        mIndexReg = indexReg
        mCheck = check
        If tryToStart() Then
            mStato.Percent = 0
            mStato.Show(TestiLoc.Common.ScritturaRegistro, WindowOptions.Abortable)
        End If
    End Sub

    ''' <summary>
    ''' Shortcut overload that fixes the register offset at 0 and always lets failures propagate.
    ''' </summary>
    Private Sub ScriviRegistro(
     ByVal moduloInterno As Moduli.Modulo, ByVal moduloEsterno As Moduli.Modulo,
     ByVal indexReg As Integer, ByVal check As Boolean, ByVal disconnetti As Boolean
    )
        ScriviRegistro(moduloInterno, moduloEsterno, indexReg, check, 0, disconnetti, True)
    End Sub

    ''' <summary>
    ''' Writes register indexReg of the internal module into the external module at its Modbus
    ''' address. On Ethernet it builds one HTTP variable name and checks the returned error text. On
    ''' serial it writes through mSeriale and disconnects either when asked or whenever an exception
    ''' occurs. With throwException False, failures on both paths are swallowed.
    ''' </summary>
    Private Sub ScriviRegistro(
        ByVal moduloInterno As Moduli.Modulo, ByVal moduloEsterno As Moduli.Modulo,
        ByVal indexReg As Integer, Optional ByVal check As Boolean = False, Optional ByVal offset As Integer = 0, Optional ByVal disconnetti As Boolean = True,
        Optional ByVal throwException As Boolean = True
           )
        If mTWS.Opzioni.ZprogIsEthernet Then
            Dim vars(0) As String
            Dim vals(0) As String
            If check Then checkModulo(moduloEsterno, disconnetti)
            If mTWS.IsTWS4_Family Then
                ' The address type comes from the external module's register at the same index.
                ' The value written comes from the internal module's register.
                vars(0) = "Z" + CStr(moduloEsterno.Indirizzo) + moduloEsterno.Registri(indexReg).TipoIndirizzoToPLCINI(offset)
            Else
                vars(0) = "z:" + CStr(moduloEsterno.Indirizzo) + "?" + moduloEsterno.Registri(indexReg).TipoIndirizzoTws5(offset) + "?unsignedShort"
            End If
            ' HTTP variables are sent as unsigned 16-bit text, so negatives wrap: -1 becomes 65535
            ' and -32768 becomes 32768.
            If moduloInterno.Registri(indexReg).Valore < 0 Then
                vals(0) = (65536 + moduloInterno.Registri(indexReg).Valore).ToString
            Else
                vals(0) = moduloInterno.Registri(indexReg).Valore.ToString
            End If
            Dim res As String() = mHttp.WriteVariable(vars, vals)
            ' A non-empty first result string is the device's error message for that variable.
            If res(0).Length > 0 Then
                If throwException Then
                    Throw New Exception(TestiLoc.frmWizardModuli.ErrScritturaVar.FormatWith(res(0), vars(0)))
                End If
            End If
        Else
            Try
                If check Then checkModulo(moduloEsterno, disconnetti)
                ' The target address is the internal module's register address plus offset, sent
                ' to the unit at the external module's address. Convert.ToInt16 raises
                ' OverflowException for values outside -32768..32767, which lands in the Catch
                ' below.
                mSeriale.ScriviRegistro(
                    moduloEsterno.Indirizzo,
                    moduloInterno.Registri(indexReg).Indirizzo + offset,
                    Convert.ToInt16(moduloInterno.Registri(indexReg).Valore)
                )
                attesaInvio()
                If disconnetti Then mSeriale.Disconnetti()
            Catch ex As Exception
                ' Disconnects even when disconnetti is False, so a failed write never leaves the
                ' serial link open.
                mSeriale.Disconnetti()
                If throwException Then
                    Throw ex
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same as BeginScriviRegistro, but also records how many consecutive registers to write.
    ''' </summary>
    Public Sub BeginScriviRegistri(ByVal moduloInterno As Moduli.Modulo, ByVal moduloEsterno As Moduli.Modulo,
                ByVal reg As Integer, ByVal numReg As Integer, ByVal check As Boolean
        )
        If IsRunning Then Exit Sub
        mOperazione = Operazione.ScriviRegistri
        initHTTP()
        mModuloEsterno = moduloEsterno
        mModuloInterno = moduloInterno
        mIndexReg = reg
        mNumReg = numReg
        mCheck = check
        If tryToStart() Then
            mStato.Percent = 0
            mStato.Show(TestiLoc.Common.ScritturaRegistro, WindowOptions.Abortable)
        End If
    End Sub
    ''' <summary>
    ''' Writes numReg consecutive registers starting at index reg. On Ethernet the module check runs
    ''' once, then each register is written with its own HTTP call with the check off. On serial all
    ''' values go in one block write. With numReg 0 the Ethernet loop writes nothing.
    ''' </summary>
    Public Sub ScriviRegistri(
        ByVal moduloInterno As Moduli.Modulo, ByVal moduloEsterno As Moduli.Modulo,
        ByVal reg As Integer, ByVal numReg As Integer, Optional ByVal check As Boolean = False,
        Optional ByVal offset As Integer = 0, Optional ByVal disconnetti As Boolean = True, Optional ByVal throwException As Boolean = True
           )
        If mTWS.Opzioni.ZprogIsEthernet Then
            If check Then checkModulo(moduloEsterno, disconnetti)
            For i As Integer = 0 To numReg - 1
                ' Only the last iteration may disconnect. For numReg = 3, i = 0 and 1 pass False
                ' and i = 2 passes disconnetti.
                Dim disc As Boolean = (i = numReg - 1)
                ScriviRegistro(moduloInterno, moduloEsterno, reg + i, False, offset, disc AndAlso disconnetti, throwException)
            Next
        Else
            Try
                If check Then checkModulo(moduloEsterno, disconnetti)
                Dim regs(numReg - 1) As Short
                For i As Integer = 0 To numReg - 1
                    ' Values are narrowed to Short for the block write. A value outside the Int16
                    ' range fails here and is handled by the Catch.
                    regs(i) = moduloInterno.Registri(reg + i).Valore
                Next
                ' Only the first register's address is used, so the block assumes the registers
                ' occupy consecutive addresses from there.
                mSeriale.ScriviRegistri(moduloEsterno.Indirizzo, moduloInterno.Registri(reg).Indirizzo + offset, regs)
                attesaInvio()
                If disconnetti Then mSeriale.Disconnetti()
            Catch ex As Exception
                mSeriale.Disconnetti()
                If throwException Then
                    Throw ex
                End If
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Clears the previous result and version first, so the caller never reads values left over
    ''' from an earlier identification.
    ''' </summary>
    Public Sub BeginTrovaModulo(indirizzo As Integer)
        If IsRunning Then Exit Sub
        mOperazione = Operazione.TrovaModulo
        mIndirizzo = indirizzo
        mTrovaModuloResult = TipoModulo.NONE
        mVersioneResult = 0
        If tryToStart() Then
            mStato.Percent = 0
            mStato.Show(TestiLoc.frmWizardModuli.Identificazione, WindowOptions.Abortable)
        End If
    End Sub

    ''' <summary>
    ''' Identifies the module at indirizzo from its first holding register: the high byte is the
    ''' type and the low byte the subtype. A type from 1 to 164 that is defined in TipoModulo is
    ''' stored with its version. Any other type becomes USER. A module that does not answer becomes
    ''' NONE.
    ''' </summary>
    Private Sub trovaModulo(indirizzo As Integer)

        If mTWS.Opzioni.ZprogIsEthernet Then
            initHTTP()
            Dim vars(0) As String
            If mTWS.IsTWS4_Family Then
                ' TWS4-family devices use the compact "Z<address>HREG40001" name. Other devices
                ' use the "z:<address>?...?unsignedShort" form.
                vars(0) = "Z" + CStr(indirizzo) + "HREG40001"
            Else
                vars(0) = "z:" + CStr(indirizzo) + "?HREG?400001?unsignedShort"
            End If

            Dim result As Http.VariabileLetta() = mHttp.ReadVariable(vars)
            If result(0).IsOK Then
                ' The value arrives as text. For example "2563" is 0x0A03, which gives tipo 10 and
                ' subTipo 3.
                Dim tipo As Integer = Converter.HiByte(UShort.Parse(result(0).Valore))
                Dim subTipo As Integer = Converter.LoByte(UShort.Parse(result(0).Valore))
                If tipo >= 1 And tipo < 165 Then
                    If [Enum].IsDefined(GetType(TipoModulo), tipo) Then
                        mVersioneResult = ImpostazioniModuli.GetZNETVersion(tipo, subTipo)
                        mTrovaModuloResult = tipo
                    Else
                        mTrovaModuloResult = TipoModulo.USER
                    End If
                Else
                    mTrovaModuloResult = TipoModulo.USER
                End If
            Else
                ' Only this exact timeout text counts as "no module at this address". Any other
                ' read error is raised with the address in the message.
                If result(0).Info = "Operation timeout" Then
                    mTrovaModuloResult = TipoModulo.NONE
                Else
                    Throw New Exception(TestiLoc.TWS.CheckTipoModulo.FormatWith(result(0).Info, indirizzo))
                End If

            End If
        Else
            Try
                ' Reads one register from the unit at indirizzo. regs(0) carries the same
                ' type/subtype word as on the Ethernet path.
                Dim regs As Int16() = mSeriale.LeggiRegistri(indirizzo, Modbus.TipoVariabiliModbus.modbusOutputRegister, 1, 1)

                Dim tipo As Integer = Converter.HiByte(regs(0))
                Dim subTipo As Integer = Converter.LoByte(regs(0))
                If tipo >= 1 And tipo < 165 Then
                    If [Enum].IsDefined(GetType(TipoModulo), tipo) Then
                        mTrovaModuloResult = tipo
                        mVersioneResult = Config.ImpostazioniModuli.GetZNETVersion(tipo, subTipo)
                    Else
                        mTrovaModuloResult = TipoModulo.USER
                    End If
                Else
                    mTrovaModuloResult = TipoModulo.USER
                End If
            Catch ex As Exception
                ' On serial every failure, timeouts included, means no module. Nothing is thrown,
                ' unlike the Ethernet path.
                mTrovaModuloResult = TipoModulo.NONE
            Finally
                ' The link is closed whether or not the read succeeded.
                mSeriale.Disconnetti()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Records the credentials for CheckZnetProject and shows the configuration-reading message.
    ''' </summary>
    Public Sub BeginCheckZnetProject(user As String, password As String)
        If IsRunning Then Exit Sub
        mOperazione = Operazione.CheckZnetProject
        mUser = user
        mPassword = password
        If tryToStart() Then
            mStato.Percent = 0
            mProgressString = TestiLoc.frmMain.LetturaConfigurazione
            mStato.Show(mProgressString, WindowOptions.Abortable)
        End If
    End Sub

    ''' <summary>
    ''' Checks over FTP that /workspace holds a ZnetProject folder and that config/system.xml points
    ''' at it. A missing folder or file ("550 ") or a bad system.xml gives ConfigNonPresente. The
    ''' exact "530 Login incorrect." reply gives ErrPassword. Any other error logs out and is
    ''' rethrown.
    ''' </summary>
    Public Function CheckZnetProject(user As String, password As String) As DownloadConfigEnum
        OnLog("Check ZnetProject ...")
        Dim fileTemp As String = String.Empty

        With mFtp
            .ResetCancel()
            .RemoteHost = mTWS.ConnIndirizzoTCP
            .RemotePort = mTWS.ConnFtpPort
            .RemoteUser = user
            .RemotePassword = password
            .RemotePath = "/workspace/"

            Dim res As DownloadConfigEnum = DownloadConfigEnum.OK

            Try
                OnLog("Check ZnetProject Folder ...")
                .ChangeDirectory("ZnetProject")
            Catch ex As Exception
                ' FTP reply 550 means the requested file or directory is unavailable. The login
                ' reply must match the text exactly to be recognized.
                If ex.Message.StartsWith("550 ") Then
                    res = DownloadConfigEnum.ConfigNonPresente
                ElseIf ex.Message = "530 Login incorrect." Then
                    res = DownloadConfigEnum.ErrPassword
                Else
                    .Logout()
                    Throw ex
                End If
            End Try

            If res = DownloadConfigEnum.OK Then

                Try
                    ' Climbs two levels from ZnetProject and enters config, the same route
                    ' DownloadZnetProject takes.
                    .ChangeDirectory("..")
                    .ChangeDirectory("..")
                    .ChangeDirectory("config")
                    OnLog("Check system.xml file ...")
                    fileTemp = IO.Path.GetTempPath & "system.xml"
                    .DownloadFile("system.xml", fileTemp)
                    OnLog(TestiLoc.frmMain.FileInviato.FormatWith("system.xml"))
                    If Not isSystemXmlOK(fileTemp) Then
                        res = DownloadConfigEnum.ConfigNonPresente
                    End If

                Catch ex As Exception
                    If ex.Message.StartsWith("550 ") Then
                        res = DownloadConfigEnum.ConfigNonPresente
                    ElseIf ex.Message = "530 Login incorrect." Then
                        res = DownloadConfigEnum.ErrPassword
                    Else
                        .Logout()
                        Throw ex
                    End If
                Finally
                    Try
                        ' The temporary copy is removed on every outcome. Deletion errors are
                        ' ignored so they cannot hide the real result.
                        File.Delete(fileTemp)
                    Catch ex As Exception

                    End Try
                End Try

            End If

            ' Reached for OK, ConfigNonPresente and ErrPassword. The rethrowing branches have
            ' already logged out.
            .Logout()

            Return res
        End With

    End Function

    ''' <summary>
    ''' Accepts the file only if both nodes hold exactly the expected values, compared
    ''' case-sensitively. If either node is missing, SelectSingleNode returns Nothing and reading
    ''' InnerText throws.
    ''' </summary>
    Private Function isSystemXmlOK(file As String) As Boolean
        Dim xDoc As XmlDocument = New XmlDocument()
        xDoc.Load(file)

        Dim relativePath As XmlNode = xDoc.SelectSingleNode("SystemConfig/projectRelativePath")
        Dim projectName As XmlNode = xDoc.SelectSingleNode("SystemConfig/projectName")

        Dim ok As Boolean = relativePath.InnerText = "workspace\ZnetProject" AndAlso projectName.InnerText =
                            "ZnetProject.jpr"

        If ok Then
            OnLog("System.xml OK.")
            Return ok
        Else
            OnLog("System.xml not OK.")
            Return ok
        End If
    End Function

    ''' <summary>
    ''' Sets the same two values that isSystemXmlOK expects and saves over the same file. A missing
    ''' node makes this throw before anything is saved.
    ''' </summary>
    Private Sub updateSystemXml(file As String)
        Dim xDoc As XmlDocument = New XmlDocument()
        xDoc.Load(file)

        Dim relativePath As XmlNode = xDoc.SelectSingleNode("SystemConfig/projectRelativePath")
        Dim projectName As XmlNode = xDoc.SelectSingleNode("SystemConfig/projectName")

        relativePath.InnerText = "workspace\ZnetProject"
        projectName.InnerText = "ZnetProject.jpr"

        xDoc.Save(file)
    End Sub

    ''' <summary>
    ''' Records the credentials for DownloadZnetProject and shows a generic "please wait" window.
    ''' </summary>
    Public Sub BeginDownloadZnetProject(user As String, password As String)
        If IsRunning Then Exit Sub
        mOperazione = Operazione.DownloadZnetProject
        mUser = user
        mPassword = password
        If tryToStart() Then
            mStato.Percent = 0
            mStato.Show(Landador.Testi.TestiComuni.AttenderePrego, WindowOptions.Abortable)
        End If
    End Sub

    ''' <summary>
    ''' Sends the local App.Directory\ZnetProject tree to /workspace/ZnetProject over FTP, but only
    ''' when that remote folder does not exist yet. It then points config/system.xml at the project:
    ''' download, edit, delete the remote copy, upload. The Finally logs out and pauses 200 ms on
    ''' every outcome.
    ''' </summary>
    Public Sub DownloadZnetProject(user As String, password As String)
        Dim directory As String = App.Directory & "ZnetProject\"

        Try
            With mFtp
                .ResetCancel()
                .RemoteHost = mTWS.ConnIndirizzoTCP
                .RemotePort = mTWS.ConnFtpPort
                .RemoteUser = user
                .RemotePassword = password
                .RemotePath = "/workspace/"

                OnLog(TestiLoc.frmMain.InvioConfigurazioneVuota)
                Dim folderExist As Boolean = True
                Try
                    .ChangeDirectory("ZnetProject")
                Catch ex As Exception
                    ' Only a 550 reply means the folder is absent. Any other error is rethrown,
                    ' and the Finally still logs out.
                    If ex.Message.StartsWith("550 ") Then
                        folderExist = False
                    Else
                        Throw ex
                    End If
                End Try

                If folderExist Then
                    ' An existing remote project is left untouched and only system.xml is
                    ' rewritten.
                    .ChangeDirectory("..")
                Else
                    .CreateDirectory("ZnetProject")
                    .ChangeDirectory("ZnetProject")
                    downloadAll(directory, mFtp)
                    .ChangeDirectory("..")
                End If
                ' Both branches end back in /workspace, so the same two steps reach config.
                .ChangeDirectory("..")
                .ChangeDirectory("config")

                Dim fileTemp As String = String.Empty
                Dim fileName As String = "system.xml"
                fileTemp = IO.Path.GetTempPath & fileName
                OnLog("Download file system.xml.")
                .DownloadFile(fileName, fileTemp)
                OnLog("Update file system.xml.")
                updateSystemXml(fileTemp)
                OnLog("Delete file system.xml.")
                ' The remote file is deleted before the upload, so if the upload fails config is
                ' left without system.xml.
                .DeleteFile(fileName)
                OnLog("Upload file system.xml.")
                .UploadFile(fileTemp)
            End With
        Catch ex As Exception
            Throw ex
        Finally
            mFtp.Logout()
            Thread.Sleep(200)
        End Try

        OnLog("ZnetProject inviato.")

    End Sub

    ''' <summary>
    ''' Uploads depth-first. First come the files directly in directoryPath, each reported through
    ''' doOnProgress and the log. Then each subdirectory is created remotely with the same name,
    ''' entered, filled recursively and left with "..", so the remote current directory is back
    ''' where it started. DownloadZnetProject passes mFtp itself, so the uploads and the directory
    ''' changes act on one session.
    ''' </summary>
    Private Sub downloadAll(directoryPath As String, ftp As ClientFTP)
        OnLog("Upload Directory <<" & directoryPath & ">>.")
        For Each fileX As String In Directory.GetFiles(directoryPath)
            doOnProgress(TestiLoc.frmMain.InvioFileInCorso.FormatWith(Path.GetFileName(fileX)))
            mFtp.UploadFile(fileX)
            OnLog(TestiLoc.frmMain.FileInviato.FormatWith(fileX))
        Next

        For Each dir As String In Directory.GetDirectories(directoryPath)
            Dim cartella As String = Path.GetFileName(dir)
            ftp.CreateDirectory(cartella)
            ftp.ChangeDirectory(cartella)
            downloadAll(dir & "\", ftp)
            ftp.ChangeDirectory("..")
        Next
    End Sub

    ''' <summary>
    ''' Records the credentials for LinuxVerFromTWS and shows the configuration-reading message.
    ''' </summary>
    Public Sub BeginLinuxVerFromTWS(user As String, password As String)
        If IsRunning Then Exit Sub
        mOperazione = Operazione.LinuxVerFromTWS
        mUser = user
        mPassword = password
        If tryToStart() Then
            mStato.Percent = 0
            mProgressString = TestiLoc.frmMain.LetturaConfigurazione
            mStato.Show(mProgressString, WindowOptions.Abortable)
        End If
    End Sub

    ''' <summary>
    ''' Downloads fwver.txt from mTWS.RemotePath into the temp folder, where it stays for the caller
    ''' on success. Over FTP, 550 and the exact 530 text map to ConfigNonPresente and ErrPassword.
    ''' Over SFTP, a login failure starting with "permission denied" or a download failure starting
    ''' with "no such file" (case-insensitive) map to the same results. A partial temp file is
    ''' deleted on any download failure.
    ''' </summary>
    Public Overloads Function LinuxVerFromTWS(user As String, password As String) As DownloadConfigEnum
        Dim fileTemp As String = String.Empty
        If mIsFtp Then

            With mFtp
                .ResetCancel()
                .RemoteHost = mTWS.ConnIndirizzoTCP
                .RemotePort = mTWS.ConnFtpPort
                .RemoteUser = user
                .RemotePassword = password

                Try
                    .RemotePath = mTWS.RemotePath
                    fileTemp = IO.Path.GetTempPath & "fwver.txt"
                    .DownloadFile("fwver.txt", fileTemp)
                    ' Returning from inside the Try still runs the Finally, so the session is
                    ' logged out on success as well.
                    Return DownloadConfigEnum.OK

                Catch ex As Exception
                    Try
                        File.Delete(fileTemp)
                    Catch ex2 As Exception

                    End Try
                    If ex.Message.StartsWith("550 ") Then
                        Return DownloadConfigEnum.ConfigNonPresente
                    ElseIf ex.Message = "530 Login incorrect." Then
                        Return DownloadConfigEnum.ErrPassword
                    Else
                        Throw ex
                    End If
                Finally
                    .Logout()
                End Try
            End With
        Else

            With mSftp
                .ResetCancel()
                .RemoteHost = mTWS.ConnIndirizzoTCP
                .RemotePort = mTWS.ConnFtpPort
                .RemoteUser = user
                .RemotePassword = password
                .RemotePath = mTWS.RemotePath

                Dim res As DownloadConfigEnum = DownloadConfigEnum.OK

                Try
                    ' SFTP needs an explicit login, unlike the FTP branch. A rejected password is
                    ' recorded rather than thrown, so the Finally below still logs out.
                    .Login()
                Catch ex As Exception
                    If ex.Message.ToLower.StartsWith("permission denied") Then
                        res = DownloadConfigEnum.ErrPassword
                    Else
                        Throw ex
                    End If
                End Try

                Try
                    ' Exits through the Finally, so Logout runs even though the login failed.
                    If res = DownloadConfigEnum.ErrPassword Then Return res
                    fileTemp = IO.Path.GetTempPath & "fwver.txt"
                    .DownloadFile("fwver.txt", fileTemp)
                    Return DownloadConfigEnum.OK

                Catch ex As Exception
                    Try
                        File.Delete(fileTemp)
                    Catch ex2 As Exception

                    End Try
                    If ex.Message.ToLower.StartsWith("no such file") Then
                        res = DownloadConfigEnum.ConfigNonPresente
                    Else
                        Throw ex
                    End If
                Finally

                    .Logout()
                End Try

                ' Reached only when the download failed with "no such file".
                Return res
            End With
        End If

    End Function

#Region "SecureBridge"

    ''' <summary>
    ''' Only acts on devices with HasCyberSec. Start resets the HTTP client before sending, while
    ''' Stop reuses the current one. Any other command is only reported through OnError. Exceptions
    ''' are logged and then rethrown.
    ''' </summary>
    Public Sub CyberSecurityToggleReadingConfigurationFromTWS(cmd As Http.ComandiTWS)
        If mTWS.HasCyberSec Then
            Try

                Select Case cmd
                    Case Http.ComandiTWS.Start
                        initHTTP() ' resetto comunicazione
                        OnLog(TestiLoc.frmMain.CyberSecurityInizioLettura)
                        mHttp.ReadConf(cmd)

                    Case Http.ComandiTWS.Stop
                        OnLog(TestiLoc.frmMain.CyberSecurityFineLettura)
                        mHttp.ReadConf(cmd)
                    Case Else
                        OnError(TestiLoc.frmMain.ComandoNonSupportato)
                End Select
            Catch ex As Exception
                OnError(ex.Message)
                Throw ex
            End Try
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Records the credentials for ConfigFromTWS and shows the configuration-reading message.
    ''' </summary>
    Public Sub BeginConfigFromTWS(user As String, password As String)
        If IsRunning Then Exit Sub
        mOperazione = Operazione.ConfigFromTWS
        mUser = user
        mPassword = password
        If tryToStart() Then
            mStato.Percent = 0
            mProgressString = TestiLoc.frmMain.LetturaConfigurazione
            mStato.Show(mProgressString, WindowOptions.Abortable)
        End If
    End Sub

    ''' <summary>
    ''' Fetches the device configuration file FILE_CONF_TWS into the temp folder. A MiniRTU uses
    ''' HTTP, and other devices use FTP or SFTP according to mIsFtp. Each transport maps "file
    ''' missing" to ConfigNonPresente and "bad credentials" to ErrPassword, and rethrows anything
    ''' else.
    ''' </summary>
    Public Overloads Function ConfigFromTWS(
            user As String,
            password As String) As DownloadConfigEnum
        If mTWS.IsMiniRTU Then
            ' The HTTP client is reconfigured from mTWS on every call, so it does not depend on an
            ' earlier initHTTP.
            With mHttp
                .TWS = mTWS
                .ResetCancel()
                .Address = mTWS.ConnIndirizzoTCP
                .Port = mTWS.ConnHttpPort
                .User = user
                .Password = password
                .Timeout = mTWS.TimeoutTCP

                Try
                    .GetFile(FILE_CONF_TWS)

                Catch ex As Exception
                    ' Errors are recognized by the HTTP status phrase contained in the exception
                    ' message, 404 Not Found or 401 Unauthorized.
                    If ex.Message.Contains("Not Found") Then
                        Return DownloadConfigEnum.ConfigNonPresente
                    ElseIf ex.Message.Contains("Unauthorized") Then
                        Return DownloadConfigEnum.ErrPassword
                    Else
                        Throw ex
                    End If
                End Try
                Dim fileTemp As String = IO.Path.GetTempPath & FILE_CONF_TWS
                ' The body is written to disk only after GetFile succeeded. It lands at the same
                ' temp path the FTP and SFTP branches use.
                FileUtils.WriteToFile(.GetFileResult, fileTemp, True)
                Return DownloadConfigEnum.OK
            End With
        Else
            Dim fileTemp As String = String.Empty

            If mIsFtp Then


                With mFtp
                    .ResetCancel()
                    .RemoteHost = mTWS.ConnIndirizzoTCP
                    .RemotePort = mTWS.ConnFtpPort
                    .RemoteUser = user
                    .RemotePassword = password

                    Try
                        .RemotePath = mTWS.RemotePath
                        fileTemp = IO.Path.GetTempPath & FILE_CONF_TWS
                        ' The temp file is kept on success. The Catch removes a partial copy
                        ' before mapping the error.
                        .DownloadFile(FILE_CONF_TWS, fileTemp)
                        Return DownloadConfigEnum.OK

                    Catch ex As Exception
                        Try
                            File.Delete(fileTemp)
                        Catch ex2 As Exception

                        End Try
                        If ex.Message.StartsWith("550 ") Then
                            Return DownloadConfigEnum.ConfigNonPresente
                        ElseIf ex.Message = "530 Login incorrect." Then
                            Return DownloadConfigEnum.ErrPassword
                        Else
                            Throw ex
                        End If
                    Finally
                        .Logout()
                    End Try
                End With
            Else

                With mSftp
                    .ResetCancel()
                    .RemoteHost = mTWS.ConnIndirizzoTCP
                    .RemotePort = mTWS.ConnFtpPort
                    .RemoteUser = user
                    .RemotePassword = password
                    .RemotePath = mTWS.RemotePath

                    Dim res As DownloadConfigEnum = DownloadConfigEnum.OK

                    Try
                        ' A rejected login returns before the Try-Finally below, so Logout is not
                        ' called on that path.
                        .Login()
                    Catch ex As Exception
                        If ex.Message.ToLower.StartsWith("permission denied") Then
                            Return DownloadConfigEnum.ErrPassword
                        Else
                            Throw ex
                        End If
                    End Try

                    Try
                        fileTemp = IO.Path.GetTempPath & FILE_CONF_TWS
                        .DownloadFile(FILE_CONF_TWS, fileTemp)
                        Return DownloadConfigEnum.OK

                    Catch ex As Exception
                        Try
                            File.Delete(fileTemp)
                        Catch ex2 As Exception

                        End Try
                        If ex.Message.ToLower.StartsWith("no such file") Then
                            res = DownloadConfigEnum.ConfigNonPresente
                        Else
                            Throw ex
                        End If
                    Finally

                        .Logout()
                    End Try

                    ' Reached only when the download failed with "no such file".
                    Return res
                End With
            End If

        End If
    End Function

    ''' <summary>
    ''' Records the credentials for the ConfigurationFromTWS operation and shows the
    ''' configuration-reading message.
    ''' </summary>
    Public Sub BeginConfigurationFromTWS(user As String, password As String)
        If IsRunning Then Exit Sub
        mOperazione = Operazione.ConfigurationFromTWS
        mUser = user
        mPassword = password
        If tryToStart() Then
            mStato.Percent = 0
            mProgressString = TestiLoc.frmMain.LetturaConfigurazione
            mStato.Show(mProgressString, WindowOptions.Abortable)
        End If
    End Sub

#End Region

End Class
