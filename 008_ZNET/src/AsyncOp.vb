' Runs module and server operations for the configuration tool on a background worker. A Begin
' method stores the requested Operazione and its arguments in fields, starts the worker and shows
' a status window. DoWork then runs on the worker thread and dispatches on that Operazione.
' Register access goes over HTTP when the TWS options mark the link as Ethernet, and over the
' ComSer serial link otherwise; both paths fill the internal module's registers using the external
' module's addresses. The TWS property must be assigned first, because it builds the HTTP, FTP,
' SFTP and serial clients that the register reads use. Results and the error-or-cancel flag stay
' in fields for the caller to read after the worker finishes.
Imports Landador
Imports Landador.Utils
Imports Landador.Extensions
Imports System.Threading
Imports ZNET.Config
Imports ZNET.Moduli

Partial Public Class AsyncOp
    Inherits Background.AsyncOperation

#Region "Dichiarazioni"
    ''' <summary>
    ''' Operation chosen by the last Begin call; DoWork reads it to pick what to run, and
    ''' OperazioneCorrente exposes it.
    ''' </summary>
    Private mOperazione As Operazione
    ''' <summary>
    ''' Status window that the Begin methods show once the worker has started; WithEvents lets this
    ''' class handle its events.
    ''' </summary>
    Private WithEvents mStato As New Background.Stato
    Private mHttp As Http
    Private WithEvents mFtp As Landador.FTP.ClientFTP
    Private WithEvents mSftp As SFTP.ClientSFTP
    Private mSeriale As ComSer
    Private mTWS As TWS

    Private mLog As McLog.Log


#Region "Variabili Generiche"
    Private mFileModbus As Modbus.DriverModbus.FileModbus() 'sarebbe una diversa dichiarazione del Driver Modbus che opera sul file
    Private mModuloInterno As Modulo    'modulo interno al programma
    Private mModuloEsterno As Moduli.Modulo  'modulo lato ZNET (Www/file)
    ''' <summary>
    ''' Arguments of the pending operation; DoWork passes them to the method it dispatches to.
    ''' </summary>
    Private mIndexReg As Integer
    Private mNumReg As Integer
    Private mCheck As Boolean
    Private mFile As String
    Private mFolder As String
    Private mIndirizzo As Integer
    Private mUser As String
    Private mPassword As String
#End Region

#Region "Risultati"
    Private mModuloResult As Modulo
    ''' <summary>
    ''' DoWork sets this to True when the operation threw or was cancelled, and to False after a
    ''' normal finish with no pending cancel request.
    ''' </summary>
    Private mErrorOrCancel As Boolean
    Private mTrovaModuloResult As TipoModulo
    Private mVersioneResult As Integer
    Private mDownloadConfigResult As DownloadConfigEnum
    Private mRecordDownloaded As Integer
#End Region

#Region "Progress Control"
    ''' <summary>
    ''' Total step count and steps done so far; updatePercent uses them to compute the percentage.
    ''' </summary>
    Private mNumOperazioni As Integer
    Private mNum As Integer
    Private mRetry As Integer
    Private Const mRetryMax As Integer = 3
    Private mProgressString As String
    ''' <summary>
    ''' True when the TWS connection protocol is plain FTP; it is recomputed on every TWS
    ''' assignment.
    ''' </summary>
    Private mIsFtp As Boolean
#End Region

#End Region

#Region "Costruttore"
    Public Sub New(ByVal target As ComponentModel.ISynchronizeInvoke, ByVal logger As McLog.Log)
        MyBase.New(target)
        mLog = logger
    End Sub
#End Region

#Region "Proprietà"
    ''' <summary>
    ''' Assigning a TWS rebuilds every transport client from its connection settings; assigning
    ''' Nothing drops the clients and closes the serial port.
    ''' </summary>
    Public Property TWS() As TWS
        Get
            Return mTWS
        End Get
        Set(ByVal value As TWS)
            mTWS = value
            If mTWS Is Nothing Then
                mHttp = Nothing
                mFtp = Nothing
                mSftp = Nothing
                ' Only the serial client needs an explicit disconnect here; the mSeriale reference
                ' itself is kept.
                If (mSeriale IsNot Nothing) Then mSeriale.Disconnetti()
                Return
            End If

            With mTWS
                mIsFtp = .ConnFtpProtocol = ZNET.TWS.FtpProtocol.Ftp
                ' The HTTP client takes the TWS address, protocol, port, credentials and timeout;
                ' initHTTP copies most of these again before later use.
                mHttp = New Http(.ConnIndirizzoTCP, .ConnHttpProtocol, .ConnHttpPort, .ConnUser, .ConnPassword, .TimeoutTCP)
                mFtp = New FTP.ClientFTP()
                mFtp.PassiveMode = True
                mSftp = New SFTP.ClientSFTP
                ' The old ComSer is disconnected before it is replaced, so its port is released
                ' before the new instance exists.
                If (mSeriale IsNot Nothing) Then mSeriale.Disconnetti()
                ' The new serial client gets the same synchronizing target and log as this
                ' operation.
                mSeriale = New ComSer(Me.Target, mLog)
            End With
        End Set
    End Property

    Public ReadOnly Property SerialPort() As ComSer
        Get
            Return mSeriale
        End Get
    End Property

    Public ReadOnly Property OperazioneCorrente As Operazione
        Get
            Return mOperazione
        End Get
    End Property

    Public ReadOnly Property DownloadConfigResult() As DownloadConfigEnum
        Get
            Return mDownloadConfigResult
        End Get
    End Property
    Public ReadOnly Property TrovaModuloResult() As TipoModulo
        Get
            Return mTrovaModuloResult
        End Get
    End Property
    Public ReadOnly Property VersioneResult() As Integer
        Get
            Return mVersioneResult
        End Get
    End Property
    ''' <summary>
    ''' True when the operation addresses the master module, which ComSer reaches with the master
    ''' port settings. The module catalogue of this version holds no master module, so no
    ''' operation addresses one.
    ''' </summary>
    Public ReadOnly Property IsModuloMaster() As Boolean
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property ErrorOrCancel() As Boolean
        Get
            Return mErrorOrCancel
        End Get
    End Property
    Public ReadOnly Property ModuloResult() As Modulo
        Get
            Return mModuloResult
        End Get
    End Property
    Public ReadOnly Property RecordDownloaded() As Integer
        Get
            Return mRecordDownloaded
        End Get
    End Property
#End Region

#Region "Metodi Privati"

    ''' <summary>
    ''' Advances one step and reports the integer percentage. With mNumOperazioni = 8, the third
    ''' call reports 3 * 100 \ 8 = 37. mNumOperazioni must be above zero before the first call,
    ''' because integer division by zero throws.
    ''' </summary>
    Private Sub updatePercent()
        Me.mNum += 1
        Me.OnPercent(Me.mNum * 100 \ Me.mNumOperazioni)
    End Sub

    ''' <summary>
    ''' Returns True and acknowledges the request when a cancel is pending; callers poll it between
    ''' steps and stop when it returns True.
    ''' </summary>
    Private Function cancellazione() As Boolean
        If CancelRequested Then
            'devo fare questa chiamata per segnalare all'asyncOperation che
            'il thread ha preso atto della richiesta e si è fermato
            Me.AcknowledgeCancel()
            Return True
        Else
            Return False
        End If
    End Function
#End Region

#Region "DoWork"
    ''' <summary>
    ''' Runs on the worker thread and dispatches on mOperazione, using the fields the Begin method
    ''' set; an Operazione with no matching case runs nothing.
    ''' </summary>
    Protected Overrides Sub DoWork()
        Try
            Select Case mOperazione
                Case Operazione.ToCodesys
                    ToCodesys()
                Case Operazione.ZSG_Tara
                    ZSG_Tara(mModuloInterno)
                Case Operazione.ZSG_AcqTara
                    ZSG_AcqTara(mModuloInterno)
                Case Operazione.ZSG_AcqFS
                    ZSG_AcqFS(mModuloInterno)
                Case Operazione.Reset
                    Reset(mModuloInterno)
                Case Operazione.WriteConfigModulo
                    WriteConfigModulo(mModuloEsterno, mModuloInterno)
                Case Operazione.ReadConfigModulo
                    ReadConfigModulo(mModuloEsterno, mModuloInterno)
                    ' Read and update operations publish the internal module as the result, so the
                    ' caller sees the freshly filled registers through ModuloResult.
                    mModuloResult = mModuloInterno
                Case Operazione.ScriviUsciteModulo, Operazione.ScriviUsciteModulo2
                    ' Cleared before the write, so a failed write leaves no module from an earlier
                    ' operation in ModuloResult.
                    mModuloResult = Nothing
                    ScriviUsciteModulo(mModuloEsterno, mModuloInterno)
                Case Operazione.AggiornaDatiModulo, Operazione.AggiornaDatiModulo2
                    AggiornaDatiModulo(mModuloEsterno, mModuloInterno)
                    mModuloResult = mModuloInterno
                Case Operazione.ScriviRegistro
                    ScriviRegistro(mModuloInterno, mModuloEsterno, mIndexReg, mCheck, True)
                Case Operazione.ScriviRegistri
                    ScriviRegistri(mModuloInterno, mModuloEsterno, mIndexReg, mNumReg, mCheck, 0, True, True)
                Case Operazione.FromCodesys
                    FromCodesys()
                Case Operazione.ScaricaIsagraf
                    ScaricaIsagraf()
                Case Operazione.TrovaModulo
                    trovaModulo(mIndirizzo)

                Case Operazione.ConfigFromTWS
                    mDownloadConfigResult = ConfigFromTWS(mUser, mPassword)
                Case Operazione.ConfigurationFromTWS
                    mDownloadConfigResult = ConfigurationFromTWS(mUser, mPassword)
                Case Operazione.LinuxVerFromTWS
                    mDownloadConfigResult = LinuxVerFromTWS(mUser, mPassword)
                Case Operazione.ConfigToTWS
                    ConfigToTWS(mUser, mPassword)
                Case Operazione.CheckZnetProject
                    mDownloadConfigResult = CheckZnetProject(mUser, mPassword)
                Case Operazione.DownloadZnetProject
                    DownloadZnetProject(mUser, mPassword)

                Case Operazione.MbConfToTWS
                    MbConfToTWS()
                Case Operazione.EmptyConfToTWS
                    EmptyConfToTWS()

                Case Operazione.CreaArchivio
                    CreaArchivio(mFolder)
                Case Operazione.ScaricaZIP
                    ScaricaZIP()
                Case Operazione.ScaricaConfigModuli
                    ScaricaConfigModuli()

                Case Operazione.CheckTipoModulo
                    checkTipoModulo(mIndirizzo)
            End Select

            ' A cancel that arrives without an exception is still reported through ErrorOrCancel.
            mErrorOrCancel = Me.cancellazione()

        Catch ex As Exception
            ' The error is reported first. The exception is rethrown only when no cancel is
            ' pending, because cancelling is expected to make the running transfer throw.
            Me.OnError(ex.Message)
            mErrorOrCancel = True
            'se annulla mi aspetto una eccezione
            If Not Me.cancellazione() Then
                Throw ex
            End If
        Finally
            ' The external module reference is dropped after every operation, so each Begin call
            ' must supply it again.
            mModuloEsterno = Nothing
        End Try
    End Sub
#End Region

#Region "Metodi Privati di utilità"
    ''' <summary>
    ''' Copies the current TWS connection settings into the HTTP client and clears its cancel flag.
    ''' This way settings edited after TWS was assigned are used, and an earlier cancel does not
    ''' abort the next request.
    ''' </summary>
    Private Sub initHTTP()
        With mHttp
            .TWS = mTWS

            .ResetCancel()

            .Address = mTWS.ConnIndirizzoTCP
            .Port = mTWS.ConnHttpPort
            .User = mTWS.ConnUser
            .Password = mTWS.ConnPassword
            .Timeout = mTWS.TimeoutTCP
        End With
    End Sub

    ''' <summary>
    ''' Reads register 0 of the module and throws if the device reports a different module type, or
    ''' a firmware version that the module's settings reject. On success it stores the read version
    ''' in HardwareVersion.
    ''' </summary>
    Private Sub checkModulo(ByVal m As Modulo, Optional ByVal disconnetti As Boolean = True)
        '----------------------------------------------------------
        'controllo se modulo è lo stesso della configurazione o fw updated
        Dim versioneZnet As Integer
        Dim tipo As Integer
        Dim versione As Integer

        ' check is False here, so the read does not call checkModulo again; disconnetti is passed
        ' through so the serial link can stay open for the caller's next step.
        leggiRegistro(m, m, 0, 0, False, disconnetti)
        ' Register 0 is split with Converter.HiByte into the device type and with Converter.LoByte
        ' into the firmware version.
        tipo = Converter.HiByte(m.Registri(0).Valore)
        versione = Converter.LoByte(m.Registri(0).Valore)

        '-- controlla modulo coerenti
        If tipo <> m.Tipo Then
            ' A type from 1 to 164 that TipoModulo defines gets the ErrModuloDiverso message
            ' naming the module found; any other value gets the ErrModuloUser text.
            If tipo >= 1 AndAlso tipo < 165 Then
                If [Enum].IsDefined(GetType(TipoModulo), tipo) Then

                    versioneZnet = ImpostazioniModuli.GetZNETVersion(tipo, versione)

                    Throw New Exception(TestiNs.TestiLoc.Common.ErrModuloDiverso.FormatWith(New Object() {m.Indirizzo, ImpostazioniModuli.GetImpostazioniModulo(tipo, versioneZnet).NomeTipo, m.NomeTipo}))
                Else
                    Throw New Exception(TestiNs.TestiLoc.Common.ErrModuloUser.FormatWith(New Object() {m.Indirizzo, m.NomeTipo}))
                End If
            Else
                Throw New Exception(TestiNs.TestiLoc.Common.ErrModuloUser.FormatWith(New Object() {m.Indirizzo, m.NomeTipo}))
            End If
        End If

        '-- controlla modulo aggiornato rispetto alle versioni ZNET
        If Not m.ImpostazioniModulo.IsVersionOK(versione) Then
            'io vado a prendere la versione ZNET minore tra quella letta e quella prevista
            'cosi in caso di update questa è calcolata correttamente in base al nuovo firmware
            versioneZnet = ImpostazioniModuli.GetZNETVersion(tipo, versione)

            ' The found type's name is looked up with the ZNET version derived from the read
            ' firmware, so the message names the module as that firmware describes it.
            Throw New Exception(TestiNs.TestiLoc.Common.ErrModuloDiverso.FormatWith(New Object() {m.Indirizzo, ImpostazioniModuli.GetImpostazioniModulo(tipo, versioneZnet).NomeTipo, m.NomeTipo}))

        End If
        ' Reached only when both the type check and the version check pass.
        m.HardwareVersion = versione

    End Sub

    ''' <summary>
    ''' Writes the module's reset command to its status register. The command is chosen by the key
    ''' Versione * 255 + Tipo: Versione 1 with Tipo 15 gives 270, and Versione 0 with Tipo 66 gives
    ''' 66. Any key not listed writes 1.
    ''' </summary>
    Private Sub resetModulo(ByVal m As Modulo, Optional ByVal throwException As Boolean = True)
        Dim regValue As UInt16

        Select Case (m.Versione * 255 + m.Tipo)
            Case 270
                regValue = 49568
            Case 66
                regValue = 49568
            Case 79
                ' Key 79 runs the energy counter sequence instead of a single status write when
                ' ResetEnergia is set.
                If CType(m, Moduli.S203TAD).ResetEnergia Then
                    setS203TADCounter(m, throwException)
                    Return
                Else
                    regValue = 57005 'default
                End If
            Case 80
                With m
                    ' Keys 80 and 135 fill registers 56 to 58 and write 57 and 58 before 56, so
                    ' register 56, set to 1, reaches the device after the two zeroed registers.
                    .Registri(56).ValoreUnsigned = 1
                    .Registri(57).ValoreUnsigned = 0
                    .Registri(58).ValoreUnsigned = 0
                End With

                ScriviRegistro(m, m, 57, False, 0, False, throwException)
                ScriviRegistro(m, m, 58, False, 0, False, throwException)
                ScriviRegistro(m, m, 56, False, 0, False, throwException)
                Return
            Case 135
                With m
                    .Registri(56).ValoreUnsigned = 1
                    .Registri(57).ValoreUnsigned = 0
                    .Registri(58).ValoreUnsigned = 0
                End With

                ScriviRegistro(m, m, 57, False, 0, False, throwException)
                ScriviRegistro(m, m, 58, False, 0, False, throwException)
                ScriviRegistro(m, m, 56, False, 0, False, throwException)
                Return
            Case 126
                regValue = 49568
            Case 23
                regValue = 43948 'default
            Case 129
                regValue = 43948 'default
            Case 19
                regValue = 25856
            Case 73
                regValue = 49568
            Case 71
                regValue = 25856
            Case 22
                regValue = 52428
            Case 164
                regValue = 52428
            Case 24
                regValue = 52428
            Case 14
                regValue = 65278
            Case 269
                regValue = 256
            Case 32
                regValue = 49568
            Case 33
                regValue = 49568
            Case 16
                regValue = 49568
            Case 34
                regValue = 49568
            Case 116
                regValue = 49568
            Case 138
                regValue = 49568
            Case 115
                regValue = 49568
            Case Else
                regValue = 1
        End Select
        ' This write passes True in the sixth argument, as the last write of setS203TADCounter
        ' does, while the intermediate writes pass False.
        m.Registri(m.StatusRegister).ValoreUnsigned = regValue
        ScriviRegistro(m, m, m.StatusRegister, False, 0, True, throwException)
    End Sub

    ''' <summary>
    ''' Starts the worker. When it is already running, the method logs and returns False, so a Begin
    ''' call issued while busy is dropped instead of failing.
    ''' </summary>
    Private Function tryToStart() As Boolean
        Try
            Start()
        Catch ex As Background.AlreadyRunningException
            mLog.WriteException(ex.Message)
            'se il thread è occupato non eseguo il comando
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Waits about 50 ms in five 10 ms slices and pumps the message queue between them with
    ''' Application.DoEvents.
    ''' </summary>
    Private Sub sleep()
        For i As Integer = 1 To 5
            Thread.Sleep(10)
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Writes six active energy counter values, then six reactive ones. Each value is split into
    ''' two 16-bit halves in registers 24 and 25, which are written together. A command code is then
    ''' written to the status register, followed by a short pause before the next counter.
    ''' </summary>
    Private Sub setS203TADCounter(ByVal m As Modulo, Optional ByVal throwException As Boolean = True)
        With CType(m, Moduli.S203TAD)
            .ResetEnergia(False)
            Try
                'Scrittura del master active
                .Registri(24).Valore = Converter.HiShort(.SetActiveEnergyCounters(0))
                .Registri(25).Valore = Converter.LoShort(.SetActiveEnergyCounters(0))
                ' The status code rises by one per counter, from 47818 for counter 0 to 47823 for
                ' counter 5.
                .Registri(.StatusRegister).ValoreUnsigned = 47818
                ScriviRegistri(m, m, 24, 2, False, 0, False, throwException)
                ScriviRegistro(m, m, m.StatusRegister, False, 0, False, throwException)
                sleep()

                .Registri(24).Valore = Converter.HiShort(.SetActiveEnergyCounters(1))
                .Registri(25).Valore = Converter.LoShort(.SetActiveEnergyCounters(1))
                .Registri(.StatusRegister).ValoreUnsigned = 47819
                ScriviRegistri(m, m, 24, 2, False, 0, False, throwException)
                ScriviRegistro(m, m, m.StatusRegister, False, 0, False, throwException)
                sleep()

                .Registri(24).Valore = Converter.HiShort(.SetActiveEnergyCounters(2))
                .Registri(25).Valore = Converter.LoShort(.SetActiveEnergyCounters(2))
                .Registri(.StatusRegister).ValoreUnsigned = 47820
                ScriviRegistri(m, m, 24, 2, False, 0, False, throwException)
                ScriviRegistro(m, m, m.StatusRegister, False, 0, False, throwException)
                sleep()

                .Registri(24).Valore = Converter.HiShort(.SetActiveEnergyCounters(3))
                .Registri(25).Valore = Converter.LoShort(.SetActiveEnergyCounters(3))
                .Registri(.StatusRegister).ValoreUnsigned = 47821
                ScriviRegistri(m, m, 24, 2, False, 0, False, throwException)
                ScriviRegistro(m, m, m.StatusRegister, False, 0, False, throwException)
                sleep()

                .Registri(24).Valore = Converter.HiShort(.SetActiveEnergyCounters(4))
                .Registri(25).Valore = Converter.LoShort(.SetActiveEnergyCounters(4))
                .Registri(.StatusRegister).ValoreUnsigned = 47822
                ScriviRegistri(m, m, 24, 2, False, 0, False, throwException)
                ScriviRegistro(m, m, m.StatusRegister, False, 0, False, throwException)
                sleep()

                .Registri(24).Valore = Converter.HiShort(.SetActiveEnergyCounters(5))
                .Registri(25).Valore = Converter.LoShort(.SetActiveEnergyCounters(5))
                .Registri(.StatusRegister).ValoreUnsigned = 47823
                ScriviRegistri(m, m, 24, 2, False, 0, False, throwException)
                ScriviRegistro(m, m, m.StatusRegister, False, 0, False, throwException)
                sleep()

                'Scrittura del master reactive

                .Registri(24).Valore = Converter.HiShort(.SetReactiveEnergyCounters(0))
                .Registri(25).Valore = Converter.LoShort(.SetReactiveEnergyCounters(0))
                .Registri(.StatusRegister).ValoreUnsigned = 47834
                ScriviRegistri(m, m, 24, 2, False, 0, False, throwException)
                ScriviRegistro(m, m, m.StatusRegister, False, 0, False, throwException)
                sleep()

                .Registri(24).Valore = Converter.HiShort(.SetReactiveEnergyCounters(1))
                .Registri(25).Valore = Converter.LoShort(.SetReactiveEnergyCounters(1))
                .Registri(.StatusRegister).ValoreUnsigned = 47835
                ScriviRegistri(m, m, 24, 2, False, 0, False, throwException)
                ScriviRegistro(m, m, m.StatusRegister, False, 0, False, throwException)
                sleep()

                .Registri(24).Valore = Converter.HiShort(.SetReactiveEnergyCounters(2))
                .Registri(25).Valore = Converter.LoShort(.SetReactiveEnergyCounters(2))
                .Registri(.StatusRegister).ValoreUnsigned = 47836
                ScriviRegistri(m, m, 24, 2, False, 0, False, throwException)
                ScriviRegistro(m, m, m.StatusRegister, False, 0, False, throwException)
                sleep()

                .Registri(24).Valore = Converter.HiShort(.SetReactiveEnergyCounters(3))
                .Registri(25).Valore = Converter.LoShort(.SetReactiveEnergyCounters(3))
                .Registri(.StatusRegister).ValoreUnsigned = 47837
                ScriviRegistri(m, m, 24, 2, False, 0, False, throwException)
                ScriviRegistro(m, m, m.StatusRegister, False, 0, False, throwException)
                sleep()

                .Registri(24).Valore = Converter.HiShort(.SetReactiveEnergyCounters(4))
                .Registri(25).Valore = Converter.LoShort(.SetReactiveEnergyCounters(4))
                .Registri(.StatusRegister).ValoreUnsigned = 47838
                ScriviRegistri(m, m, 24, 2, False, 0, False, throwException)
                ScriviRegistro(m, m, m.StatusRegister, False, 0, False, throwException)
                sleep()

                .Registri(24).Valore = Converter.HiShort(.SetReactiveEnergyCounters(5))
                .Registri(25).Valore = Converter.LoShort(.SetReactiveEnergyCounters(5))
                .Registri(.StatusRegister).ValoreUnsigned = 47839
                ScriviRegistri(m, m, 24, 2, False, 0, False, throwException)
                ' This final write passes True in the sixth argument, unlike every earlier write
                ' of the sequence.
                ScriviRegistro(m, m, m.StatusRegister, False, 0, True, throwException)
            Catch exIO As Landador.DriverIO.IOTimeoutException
                ' With throwException False, a timeout ends the sequence silently and leaves the
                ' remaining counters unwritten.
                If throwException Then Throw
            Catch ex As Exception
                ' Any other exception is passed on. An IOTimeoutException is caught just above and
                ' passed on only when throwException is True.
                Throw ex
            End Try
        End With
    End Sub

#Region "LeggiRegistro"
    ''' <summary>
    ''' Reads one register, addressed through moduloEsterno, into the same index of moduloInterno.
    ''' It uses HTTP on an Ethernet link and ComSer otherwise; with check True the module identity
    ''' is verified first.
    ''' </summary>
    Private Sub leggiRegistro(ByVal moduloEsterno As Modulo, ByVal moduloInterno As Modulo, ByVal indexReg As Integer, Optional ByVal offset As Integer = 0, Optional ByVal check As Boolean = False, Optional ByVal disconnetti As Boolean = True)
        'legge il registro indicato del modulo registro resti l'indirizzo interno
        If mTWS.Opzioni.ZprogIsEthernet Then '-------------- tu5, pannello, bridge, altri server
            Dim param(0) As String
            Dim risp As Http.VariabileLetta()

            If check Then checkModulo(moduloEsterno, disconnetti)

            If mTWS.IsTWS4_Family Then
                ' TWS4-family servers take Z, then the module address, then the PLC-INI register
                ' name. Other servers take z:, then the address, the register name and
                ' unsignedShort separated by question marks. offset is passed to both name
                ' builders.
                param(0) = "Z" & moduloEsterno.Indirizzo & moduloEsterno.Registri(indexReg).TipoIndirizzoToPLCINI(offset)
            Else
                param(0) = "z:" & moduloEsterno.Indirizzo & "?" & moduloEsterno.Registri(indexReg).TipoIndirizzoTws5(offset) & "?unsignedShort"
            End If
            risp = mHttp.ReadVariable(param)
            If risp(0).IsOK Then
                ' The server returns an unsigned text value, and values above 32767 are mapped
                ' back to signed 16-bit: 65535 becomes -1 and 32768 becomes -32768.
                If Integer.Parse(risp(0).Valore) > Int16.MaxValue Then
                    moduloInterno.Registri(indexReg).Valore = Integer.Parse(risp(0).Valore) - 65536
                Else
                    moduloInterno.Registri(indexReg).Valore = Integer.Parse(risp(0).Valore)
                End If
            Else
                ' On a failed read, the internal register takes the external module's value, then
                ' an error naming the variable is thrown.
                moduloInterno.Registri(indexReg).Valore = moduloEsterno.Registri(indexReg).Valore
                Throw New Exception(TestiNs.TestiLoc.frmModuli.ErrLetturaDi.FormatWith(New Object() {risp(0).Info, param(0)}))
            End If
        Else  '-------ATR, LTR

            Try
                If check Then checkModulo(moduloEsterno, disconnetti)

                ' The serial read uses the external module's bus address with the internal
                ' register's type and address; offset plays no part on this path.
                Dim int16Value() As Int16 = mSeriale.LeggiRegistri(moduloEsterno.Indirizzo, moduloInterno.Registri(indexReg).Tipo, moduloInterno.Registri(indexReg).Indirizzo, 1)

                moduloInterno.Registri(indexReg).Valore = int16Value(0)

                ' disconnetti False keeps the port open for a following read; on any exception the
                ' port is closed regardless.
                If (disconnetti) Then mSeriale.Disconnetti()

            Catch ex As Exception
                mSeriale.Disconnetti()
                Throw ex
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reads numero consecutive registers starting at indexReg, as leggiRegistro does for one
    ''' register, but in a single HTTP request or a single serial request.
    ''' </summary>
    Private Sub leggiRegistri(ByVal moduloEsterno As Modulo, ByVal moduloInterno As Modulo, ByVal indexReg As Integer, ByVal numero As Integer, Optional ByVal check As Boolean = False, Optional ByVal disconnetti As Boolean = True)
        'legge il registro indicato del modulo registro resti l'indirizzo interno
        Dim i As Integer

        If mTWS.Opzioni.ZprogIsEthernet Then '-------------- tu5, pannello, bridge, altri server
            Dim param(numero - 1) As String
            Dim risp As Http.VariabileLetta()

            If check Then checkModulo(moduloEsterno, disconnetti)

            If mTWS.IsTWS4_Family Then
                For i = 0 To numero - 1
                    param(i) = "Z" & moduloEsterno.Indirizzo & moduloEsterno.Registri(indexReg + i).TipoIndirizzoToPLCINI()
                Next
            Else
                For i = 0 To numero - 1
                    param(i) = "z:" & moduloEsterno.Indirizzo & "?" & moduloEsterno.Registri(indexReg + i).TipoIndirizzoTws5() & "?unsignedShort"
                Next
            End If

            risp = mHttp.ReadVariable(param)
            ' Results are applied in order and the first failed variable throws. Registers before
            ' it keep their new values, the failing one takes the external value, and those after
            ' it are left unchanged.
            For i = 0 To numero - 1
                If risp(i).IsOK Then
                    If Integer.Parse(risp(i).Valore) > Int16.MaxValue Then
                        moduloInterno.Registri(indexReg + i).Valore = Integer.Parse(risp(i).Valore) - 65536
                    Else
                        moduloInterno.Registri(indexReg + i).Valore = Integer.Parse(risp(i).Valore)
                    End If
                Else
                    moduloInterno.Registri(indexReg + i).Valore = moduloEsterno.Registri(indexReg + i).Valore
                    Throw New Exception(TestiNs.TestiLoc.frmModuli.ErrLetturaDi.FormatWith(New Object() {risp(i).Info, param(i)}))
                End If
            Next
        Else  '-------ATR, LTR
            Dim int16Dim() As Int16

            Try
                If check Then checkModulo(moduloEsterno, disconnetti)

                ' One serial request reads numero values starting at the first register's address,
                ' so entries indexReg to indexReg + numero - 1 must map to consecutive device
                ' addresses of the same type.
                int16Dim = mSeriale.LeggiRegistri(moduloEsterno.Indirizzo, moduloInterno.Registri(indexReg).Tipo, moduloInterno.Registri(indexReg).Indirizzo, numero)
                For i = 0 To numero - 1
                    moduloInterno.Registri(indexReg + i).Valore = int16Dim(i)
                Next
                If (disconnetti) Then mSeriale.Disconnetti()

            Catch ex As Exception
                mSeriale.Disconnetti()
                Throw ex
            End Try
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Pauses for Config.AttesaInvioComandi milliseconds when that setting is positive; zero or a
    ''' negative value means no pause.
    ''' </summary>
    Private Sub attesaInvio()

        If (Config.AttesaInvioComandi > 0) Then
            System.Threading.Thread.Sleep(Config.AttesaInvioComandi)
        End If
    End Sub

#End Region

#Region "Metodi Pubblici"
    ''' <summary>
    ''' Ignored while the worker is running. Otherwise it stores the module, starts the Reset
    ''' operation, and shows the status window only if the worker actually started.
    ''' </summary>
    Public Sub BeginReset(ByVal m As Modulo)
        If IsRunning Then Exit Sub
        mOperazione = Operazione.Reset
        mModuloInterno = m

        If Not tryToStart() Then Exit Sub
        mStato.Show(TestiNs.TestiLoc.frmModuli.ResetModulo)
    End Sub

    ''' <summary>
    ''' Also callable directly. throwException False skips the identity check and is passed on to
    ''' every register write of the reset.
    ''' </summary>
    Public Sub Reset(ByVal m As Modulo, Optional ByVal throwException As Boolean = True)
        If mTWS.Opzioni.ZprogIsEthernet Then '-------------- tu5, pannello, bridge, altri server
            ' The HTTP client is refreshed from TWS before any request is made.
            initHTTP()

            If throwException Then checkModulo(m, False)
            ' A cancel requested after the check stops here, before the reset command is sent.
            If cancellazione() Then Exit Sub

            resetModulo(m, throwException)
            OnLog(Testi.TestiComuni.Modulo & m.ToString & ": " & TestiNs.TestiLoc.frmMain.ResetEseguito)
        Else
            Try
                If throwException Then checkModulo(m, False)
                If cancellazione() Then Exit Sub

                resetModulo(m, throwException)
                OnLog(Testi.TestiComuni.Modulo & m.ToString & ": " & TestiNs.TestiLoc.frmMain.ResetEseguito)
            Catch ex As Exception
                Throw ex
            Finally
                ' The serial port is closed whether the reset succeeds or throws.
                mSeriale.Disconnetti()
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Ignored while running. Otherwise it stores both modules for DoWork, which passes them to
    ''' WriteConfigModulo, and zeroes the progress before the status window shows.
    ''' </summary>
    Public Sub BeginWriteConfigModulo(ByVal moduloEsterno As Modulo, ByVal moduloInterno As Modulo)
        If IsRunning Then Exit Sub
        mOperazione = Operazione.WriteConfigModulo
        mModuloEsterno = moduloEsterno
        mModuloInterno = moduloInterno

        If Not tryToStart() Then Exit Sub
        mStato.Percent = 0
        mStato.Show(TestiNs.TestiLoc.frmModuli.ScaricamentoConf)
    End Sub
#End Region

End Class
