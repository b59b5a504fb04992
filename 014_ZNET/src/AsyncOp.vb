' Runs module maintenance operations on a background worker taken from AsyncOperation. A Begin
' method refuses to start while a run is active, copies its arguments into fields and sets
' mOperazione, calls Start and shows the Stato window. DoWork then dispatches on mOperazione to
' the worker routine. Each routine reads or writes module registers over HTTP variables when the
' TWS is configured for Ethernet, and over the ComSer serial link otherwise. Outcomes land in
' result fields that callers read through the read-only properties after the run. The TWS property
' must be set first, because it is what creates the Http, FTP and serial clients.
Imports System.ComponentModel
Imports System.IO.Ports
Imports System.Runtime.CompilerServices
Imports System.Threading
Imports System.Web
Imports Landador.Background
Imports Landador.Controlli
Imports Landador.DriverIO
Imports Landador.FTP
Imports Landador.McLog
Imports Landador.Utils
Imports Landador.Testi
Imports Landador.McLog.GestoreLogMC
Imports Landador.Utils.Converter
Imports ZNET.Moduli
Imports ZNET.TestiNs

Partial Public Class AsyncOp

#Region "Classe astratta"
    Inherits Landador.Background.AsyncOperation

    ''' <summary>
    ''' Passes the synchronizing target to the base class. No Http, FTP or serial client exists yet;
    ''' they are created only when the TWS property is assigned.
    ''' </summary>
    Public Sub New(ByVal target As ComponentModel.ISynchronizeInvoke, ByVal logger As Landador.McLog.Log)
        MyBase.New(target)

        mStato = New Stato
        mLog = logger
    End Sub

    ' Dettagli operazione
    Dim mOperazione As AsyncOp.Operazione
    ''' <summary>
    ''' Status window shown modally while an operation runs. Begin methods set its Percent and
    ''' caption.
    ''' </summary>
    Private WithEvents mStato As Stato

    Dim mHttp As Http
    Private WithEvents mFtp As ClientFTP
    Dim mSeriale As ComSer
    Dim mTWS As TWS

    ' Logger
    Dim mLog As Landador.McLog.Log

    Private mFileModbus As Modbus.DriverModbus.FileModbus()
    Private mDownloadAll As Boolean

#Region "Parametri"
    'Parametri
    Private mModuloInterno, mModuloEsterno As Moduli.Modulo
    ''' <summary>
    ''' Offset forwarded to register writes for configuration operations. BeginWriteConfigModulo
    ''' defaults it to 64, and resetModulo always passes 0 instead.
    ''' </summary>
    Private mOffset As Integer
    Private mReset As Boolean
    Private mIndexReg As Integer
    Private mNumReg As Integer
    Private mCheck As Boolean
    Private mFile As String
    Private mIndirizzo As Integer
    Private mUser, mPassword As String
#End Region

#Region "Risultati"
    'Risultati
    Private mModuloResult As Moduli.Modulo
    ''' <summary>
    ''' Set by DoWork at the end of every run. It is True when a cancel was acknowledged or an
    ''' exception escaped the operation.
    ''' </summary>
    Private mErrorOrCancel As Boolean

    Private mTrovaModuloResult As Config.TipoModulo
    Private mVersioneResult As Integer
    Private mDownloadConfigResult As DownloadConfigEnum
    Private mRecordDownloaded As Integer

#End Region

    ' Contatori
    Private mNumOperazioni, mNum, mRetry As Integer
    Const mRetryMax As Integer = 3
    Private mProgressString As String

#Region "Eventi"


#End Region

#Region "Properties"
    ''' <summary>
    ''' Assigning Nothing drops the HTTP and FTP clients and closes the serial link. Assigning a TWS
    ''' builds a fresh Http from its address, port, credentials and timeout, and a passive-mode FTP
    ''' client. It also creates a new ComSer bound to the same Target, after disconnecting any
    ''' previous one so the old port is not left connected.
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
                If Not mSeriale Is Nothing Then
                    mSeriale.Disconnetti()
                End If

            Else
                mHttp = New Http(mTWS.IndirizzoTCP, mTWS.PortHTTP, mTWS.Sicurezza.User, mTWS.Sicurezza.Password)
                mHttp.Timeout = mTWS.TimeoutTCP
                mFtp = New ClientFTP
                mFtp.PassiveMode = True
                If Not mSeriale Is Nothing Then
                    mSeriale.Disconnetti()
                End If
                mSeriale = New ComSer(Target, mLog)
            End If
        End Set
    End Property

    Public ReadOnly Property SerialPort() As ComSer
        Get
            Return mSeriale
        End Get
    End Property

    Public ReadOnly Property OperazioneCorrente() As Operazione
        Get
            Return mOperazione
        End Get
    End Property

    ''' <summary>
    ''' True only when an external module is present and its Tipo is IR35. DoWork clears
    ''' mModuloEsterno in its Finally block, so after a run this reads False until another Begin
    ''' call sets the module again.
    ''' </summary>
    Public ReadOnly Property IsModuloMaster() As Boolean
        Get
            If mModuloEsterno Is Nothing Then
                Return False
            Else
                Select Case mModuloEsterno.Tipo
                    Case Config.TipoModulo.IR35
                        Return True
                    Case Else
                        Return False
                End Select
            End If
        End Get
    End Property

    Public ReadOnly Property DownloadConfigResult() As DownloadConfigEnum
        Get
            Return mDownloadConfigResult
        End Get
    End Property

    Public ReadOnly Property TrovaModuloResult() As Config.TipoModulo
        Get
            Return mTrovaModuloResult
        End Get
    End Property

    Public ReadOnly Property VersioneResult() As Integer
        Get
            Return mVersioneResult
        End Get
    End Property

    Public ReadOnly Property ErrorOrCancel() As Boolean
        Get
            Return mErrorOrCancel
        End Get
    End Property

    Public ReadOnly Property ModuloResult() As Moduli.Modulo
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

    ''' <summary>
    ''' Advances the step counter and reports an integer percentage. mNumOperazioni must be non-zero
    ''' before the first call, otherwise the integer division throws. Example: with 8 operations and
    ''' mNum going from 2 to 3, the report is 3*100\8 = 37.
    ''' </summary>
    Private Sub updatePercent()
        mNum += 1
        Me.OnPercent(mNum * 100 \ mNumOperazioni)
    End Sub

    ''' <summary>
    ''' Acknowledges a pending cancel as a side effect, so callers use the True result to stop at
    ''' once rather than continue a half-done sequence.
    ''' </summary>
    Private Function cancellazione() As Boolean
        If Me.CancelRequested Then
            Me.AcknowledgeCancel()
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Runs on the worker thread and reads only the fields filled by the Begin method that started
    ''' the run.
    ''' </summary>
    Protected Overrides Sub DoWork()
        Try
            Select Case mOperazione

                Case Operazione.ToCodesys
                    ToCodesys()


                Case Operazione.S203T_Tara
                    ZSG_Tara(mModuloInterno)

                Case Operazione.S203T_AcqTara
                    ZSG_AcqTara(mModuloInterno)

                Case Operazione.S203T_AcqFS
                    ZSG_AcqFS(mModuloInterno)

                Case Operazione.Reset
                    Reset(mModuloInterno)


                Case Operazione.WriteConfigModulo
                    WriteConfigModulo(mModuloEsterno, mModuloInterno, mOffset, mReset)

                Case Operazione.WriteConfigModuloMaster
                    WriteConfigModuloMaster(mModuloEsterno, mModuloInterno, mOffset, mReset)


                Case Operazione.ReadConfigModulo
                    ReadConfigModulo(mModuloEsterno, mModuloInterno)
                    ' The read routines fill mModuloInterno in place, and that same object is then
                    ' published as the result.
                    mModuloResult = mModuloInterno

                Case Operazione.ReadConfigModuloMaster
                    ReadConfigModuloMaster(mModuloEsterno, mModuloInterno)
                    mModuloResult = mModuloInterno

                Case Operazione.ScriviUsciteModulo, Operazione.ScriviUsciteModuloRelay
                    ' Write operations publish no module, so a result left from an earlier read is
                    ' cleared before writing.
                    mModuloResult = Nothing
                    ScriviUsciteModulo(mModuloEsterno, mModuloInterno)

                Case Operazione.AggiornaDatiModulo, Operazione.AggiornaDatiModuloRelay
                    AggiornaDatiModulo(mModuloEsterno, mModuloInterno)
                    mModuloResult = mModuloInterno

                Case Operazione.ScriviRegistro
                    ScriviRegistro(mModuloInterno, mModuloEsterno, mIndexReg, mCheck, mOffset, True, True)

                Case Operazione.ScriviRegistri
                    ScriviRegistri(mModuloInterno, mModuloEsterno, mIndexReg, mNumReg, mCheck, mOffset, True)

                Case Operazione.ScaricaPLCINI
                    ScaricaPLCINI(mFile)

                Case Operazione.TrovaModulo
                    trovaModulo(mIndirizzo)

                Case Operazione.DownloadConfig
                    mDownloadConfigResult = DownloadConfig(mUser, mPassword, mDownloadAll)

                Case Operazione.ScaricaConfig
                    ScaricaConfig()

                Case Operazione.ScaricaZip
                    ScaricaZIP()

                Case Operazione.ScaricaConfigModuli
                    ScaricaConfigModuli()

                Case Operazione.CheckTipoModulo
                    checkTipoModulo(mIndirizzo)
            End Select

            ' On normal completion, the error/cancel flag reflects only whether a cancel was
            ' pending at the end.
            mErrorOrCancel = cancellazione()
        Catch ex As Exception
            ' Any exception marks the run as failed. If a cancel was requested meanwhile, the
            ' exception is treated as the cancellation and swallowed; otherwise it propagates to
            ' the base class.
            mErrorOrCancel = True
            If Not Me.cancellazione Then
                Throw ex
            End If
        Finally
            ' Cleared on every exit path, including failures. External-module state therefore
            ' never carries over to the next operation.
            mModuloEsterno = Nothing
        End Try
    End Sub

#End Region

End Class

Partial Public Class AsyncOp

#Region "Privati"

    ''' <summary>
    ''' Reloads address, port, credentials and timeout from the current TWS before each Ethernet
    ''' operation. This way, changes made to the TWS object after the property was assigned still
    ''' apply. ResetCancel clears a cancel left on the client by a previous run.
    ''' </summary>
    Private Sub initHTTP()
        With mHttp
            .ResetCancel()
            .Address = mTWS.IndirizzoTCP
            .Port = mTWS.PortHTTP
            .User = mTWS.Sicurezza.User
            .Password = mTWS.Sicurezza.Password
            .Timeout = mTWS.TimeoutTCP
        End With
    End Sub

    ''' <summary>
    ''' Reads register 0 of the device with check disabled. This read must not check, because
    ''' leggiRegistro calls back into checkModulo when check is True. Converter.HiByte of the value
    ''' is taken as the device's type and LoByte as its firmware version.
    ''' </summary>
    Private Sub checkModulo(ByVal m As Moduli.Modulo)
        leggiRegistro(m, m, 0, check:=False)

        Dim tipo As Integer = Converter.HiByte(m.Registri(0).Valore)
        Dim versione As Integer = Converter.LoByte(m.Registri(0).Valore)

        ' A type mismatch always throws. When the reported type is in range and defined in
        ' TipoModulo, the message names the module actually found (its version mapped through
        ' GetZNETVersion). Otherwise a generic message about an unrecognised module is used.
        If Not tipo = m.Tipo Then
            If tipo >= Config.TipoModulo.IR01 AndAlso tipo < Config.TipoModulo.MAXConst Then
                If [Enum].IsDefined(GetType(Config.TipoModulo), tipo) Then
                    versione = Config.ImpostazioniModuli.GetZNETVersion(tipo, versione)

                    Throw New Exception(TestiLoc.Common.ErrModuloDiversoFormat(m.Indirizzo, Config.ImpostazioniModuli.GetImpostazioniModulo(tipo, versione).NomeTipo, m.NomeTipo))
                Else
                    Throw New Exception(TestiLoc.Common.ErrModuloUserFormat(m.Indirizzo, m.NomeTipo))
                End If
            Else
                Throw New Exception(TestiLoc.Common.ErrModuloUserFormat(m.Indirizzo, m.NomeTipo))
            End If
        Else
            ' Same type but a version the expected settings do not accept is reported like a
            ' different module.
            If Not m.ImpostazioniModulo.IsVersionOK(versione) Then
                versione = Config.ImpostazioniModuli.GetZNETVersion(tipo, versione)
                Throw New Exception(TestiLoc.Common.ErrModuloDiversoFormat(m.Indirizzo, Config.ImpostazioniModuli.GetImpostazioniModulo(tipo, versione).NomeTipo, m.NomeTipo))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Picks the value to write to the status register from a key of Versione*255+Tipo. For
    ''' example, Tipo 10 with Versione 0 gives key 10, and with Versione 1 gives 265. Both fall to
    ''' Case Else and write &amp;H1.
    ''' </summary>
    Private Sub resetModulo(ByVal m As Moduli.Modulo, Optional ByVal throwException As Boolean = True)
        Dim valoreReset As UShort
        Select Case m.Versione * 255 + m.Tipo
            Case 270
                valoreReset = &HC1A0US
            Case 25
                valoreReset = &HC1A0US
            Case 66
                valoreReset = &HC1A0US
            Case 38
                valoreReset = &HC1A0US
            Case 26
                ' For these modules the ResetEnergia flag selects between two status codes, and
                ' ResetEnergia(False) is called once the code is chosen.
                If CType(m, Moduli.S203T).ResetEnergia Then valoreReset = &H1000US Else valoreReset = &H1234US
                CType(m, Moduli.S203T).ResetEnergia(False)
            Case 41
                If CType(m, Moduli.S203TA).ResetEnergia Then valoreReset = &H1000US Else valoreReset = &H1234US
                CType(m, Moduli.S203TA).ResetEnergia(False)
            Case 79
                If CType(m, Moduli.S203TAD).ResetEnergia Then
                    ' When ResetEnergia is set, these modules take a multi-register counter
                    ' sequence instead of a single status write, so the method returns without
                    ' reaching the write at the end.
                    setS203TADCounter(m, throwException)
                    Exit Sub
                Else
                    valoreReset = &HDEADUS
                End If
            Case 80
                If CType(m, Moduli.Z4DI2AI2DO).ResetEnergia Then
                    setZ4DI2AI2DOCounter(m, throwException)
                    Exit Sub
                Else
                    valoreReset = &HC1A0US
                End If
            Case 23
                valoreReset = &HABACUS
            Case 19
                valoreReset = &H6500US
            Case 73
                valoreReset = &HC1A0US
            Case 71
                valoreReset = &H6500US
            Case 22, 24
                valoreReset = &HCCCCUS
            Case 14
                valoreReset = &HFEEEUS
            Case 269
                valoreReset = &H100US
            Case 32
                valoreReset = &HC1A0US
            Case 33
                valoreReset = &HC1A0US
            Case 34
                valoreReset = &HC1A0US
            Case Else
                valoreReset = &H1US
        End Select
        ' The chosen code is stored in the in-memory register first, then ScriviRegistro sends
        ' that register to the device.
        m.Registri(m.StatusRegister).ValoreUnsigned = valoreReset
        ScriviRegistro(m, m, m.StatusRegister, False, 0, True, throwException)

    End Sub

    ''' <summary>
    ''' Loads six energy counters, indexes 0 to 5, one after another. For each,
    ''' SetPosEnergyCounters(i) is split into HiShort and LoShort. These go into registers 24 and 25
    ''' and are written, then a status code unique to that index (&amp;HBACA up to &amp;HBACF) is
    ''' written. The status write comes last in each group, after both halves are on the device.
    ''' </summary>
    Private Sub setS203TADCounter(ByVal m As Moduli.Modulo, Optional ByVal throwException As Boolean = True)
        Dim s203 As Moduli.S203TAD = CType(m, Moduli.S203TAD)
        With s203
            .ResetEnergia(False)
            Try
                .Registri(24).Valore = Converter.HiShort(.SetPosEnergyCounters(0))
                ScriviRegistro(m, m, 24, False, 0, False, throwException)
                .Registri(25).Valore = Converter.LoShort(.SetPosEnergyCounters(0))
                ScriviRegistro(m, m, 25, False, 0, False, throwException)
                .Registri(.StatusRegister).ValoreUnsigned = &HBACAUS
                ScriviRegistro(m, m, m.StatusRegister, False, 0, True, throwException)

                .Registri(24).Valore = Converter.HiShort(.SetPosEnergyCounters(1))
                ScriviRegistro(m, m, 24, False, 0, False, throwException)
                .Registri(25).Valore = Converter.LoShort(.SetPosEnergyCounters(1))
                ScriviRegistro(m, m, 25, False, 0, False, throwException)
                .Registri(.StatusRegister).ValoreUnsigned = &HBACBUS
                ScriviRegistro(m, m, m.StatusRegister, False, 0, True, throwException)

                .Registri(24).Valore = Converter.HiShort(.SetPosEnergyCounters(2))
                ScriviRegistro(m, m, 24, False, 0, False, throwException)
                .Registri(25).Valore = Converter.LoShort(.SetPosEnergyCounters(2))
                ScriviRegistro(m, m, 25, False, 0, False, throwException)
                .Registri(.StatusRegister).ValoreUnsigned = &HBACCUS
                ScriviRegistro(m, m, m.StatusRegister, False, 0, True, throwException)

                .Registri(24).Valore = Converter.HiShort(.SetPosEnergyCounters(3))
                ScriviRegistro(m, m, 24, False, 0, False, throwException)
                .Registri(25).Valore = Converter.LoShort(.SetPosEnergyCounters(3))
                ScriviRegistro(m, m, 25, False, 0, False, throwException)
                .Registri(.StatusRegister).ValoreUnsigned = &HBACDUS
                ScriviRegistro(m, m, m.StatusRegister, False, 0, True, throwException)

                .Registri(24).Valore = Converter.HiShort(.SetPosEnergyCounters(4))
                ScriviRegistro(m, m, 24, False, 0, False, throwException)
                .Registri(25).Valore = Converter.LoShort(.SetPosEnergyCounters(4))
                ScriviRegistro(m, m, 25, False, 0, False, throwException)
                .Registri(.StatusRegister).ValoreUnsigned = &HBACEUS
                ScriviRegistro(m, m, m.StatusRegister, False, 0, True, throwException)

                .Registri(24).Valore = Converter.HiShort(.SetPosEnergyCounters(5))
                ScriviRegistro(m, m, 24, False, 0, False, throwException)
                .Registri(25).Valore = Converter.LoShort(.SetPosEnergyCounters(5))
                ScriviRegistro(m, m, 25, False, 0, False, throwException)
                .Registri(.StatusRegister).ValoreUnsigned = &HBACFUS
                ScriviRegistro(m, m, m.StatusRegister, False, 0, True, throwException)
            Catch ioEx As IOTimeoutException
                If throwException Then Throw ioEx
            Catch ex As Exception
                Throw ex
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Sends registers 9 through 24 to the device using the values already held in the module's
    ''' Registri. Unlike the S203TAD path, no value is computed here and no status code follows.
    ''' Timeouts are handled the same way: silent stop when throwException is False.
    ''' </summary>
    Private Sub setZ4DI2AI2DOCounter(ByVal m As Moduli.Modulo, Optional ByVal throwException As Boolean = True)
        Dim z4 As Moduli.Z4DI2AI2DO = CType(m, Moduli.Z4DI2AI2DO)
        With z4
            .ResetEnergia(False)
            Try
                ScriviRegistro(m, m, 9, False, 0, False, throwException)
                ScriviRegistro(m, m, 10, False, 0, False, throwException)
                ScriviRegistro(m, m, 11, False, 0, False, throwException)
                ScriviRegistro(m, m, 12, False, 0, False, throwException)
                ScriviRegistro(m, m, 13, False, 0, False, throwException)
                ScriviRegistro(m, m, 14, False, 0, False, throwException)
                ScriviRegistro(m, m, 15, False, 0, False, throwException)
                ScriviRegistro(m, m, 16, False, 0, False, throwException)
                ScriviRegistro(m, m, 17, False, 0, False, throwException)
                ScriviRegistro(m, m, 18, False, 0, False, throwException)
                ScriviRegistro(m, m, 19, False, 0, False, throwException)
                ScriviRegistro(m, m, 20, False, 0, False, throwException)
                ScriviRegistro(m, m, 21, False, 0, False, throwException)
                ScriviRegistro(m, m, 22, False, 0, False, throwException)
                ScriviRegistro(m, m, 23, False, 0, False, throwException)
                ScriviRegistro(m, m, 24, False, 0, False, throwException)
            Catch ioEx As IOTimeoutException
                If throwException Then Throw ioEx
            Catch ex As Exception
                Throw ex
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Reads one register from the device described by moduloEsterno into the same index of
    ''' moduloInterno. Over Ethernet, the module check runs only for Modbus protocol, offset shapes
    ''' the variable name, and disconnetti is not used. Over serial, check applies to any protocol,
    ''' offset is not used, and the link is closed after success when disconnetti is True and always
    ''' after a failure.
    ''' </summary>
    Private Sub leggiRegistro(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo, ByVal indexReg As Integer, _
                  Optional ByVal offset As Integer = 0, Optional ByVal check As Boolean = False, Optional ByVal disconnetti As Boolean = True)
        If mTWS.Opzioni.ZprogIsEthernet Then
            Dim variables(0) As String
            'Leggo bit/registro
            If check AndAlso moduloEsterno.Protocollo = Moduli.TipoProtocollo.Modbus Then
                checkModulo(moduloEsterno)
            End If
            ' The variable name is "Z", then the device address, then the register descriptor from
            ' TipoIndirizzoToPLCINI for the module's protocol and offset.
            variables(0) = "Z" & moduloEsterno.Indirizzo & moduloEsterno.Registri(indexReg).TipoIndirizzoToPLCINI(moduloEsterno.Protocollo, offset)
            Dim res() As Http.VariabileLetta = mHttp.ReadVariable(variables)
            If res(0).Codice = Http.CodiceRispostaVariabile.OK Then
                ' HTTP returns an unsigned 16-bit value as text, which is mapped to the signed
                ' range. For example, "65535" becomes -1 and "40000" becomes -25536, while "1200"
                ' stays 1200.
                If Integer.Parse(res(0).Valore) > Short.MaxValue Then
                    moduloInterno.Registri(indexReg).Valore = Integer.Parse(res(0).Valore) - &H10000
                Else
                    moduloInterno.Registri(indexReg).Valore = Integer.Parse(res(0).Valore)
                End If
            Else
                ' On a failed read the internal register is reset to the external module's value
                ' before throwing, so it never keeps a stale reading.
                moduloInterno.Registri(indexReg).Valore = moduloEsterno.Registri(indexReg).Valore
                Throw New Exception(TestiLoc.frmModuli.ErrLetturaDiFormat(res(0).Info, variables(0)))
            End If
        Else
            Try
                If check Then
                    checkModulo(moduloEsterno)
                End If
                ' The register type and address come from the internal module, and the slave
                ' address comes from the external one.
                Dim res() As Short = mSeriale.LeggiRegistri(moduloEsterno.Indirizzo, _
                                            moduloInterno.Registri(indexReg).Tipo, _
                                            moduloInterno.Registri(indexReg).Indirizzo, 1)
                moduloInterno.Registri(indexReg).Valore = res(0)
                If disconnetti Then
                    mSeriale.Disconnetti()
                End If
            Catch ex As Exception
                mSeriale.Disconnetti()
                Throw ex
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Block version of leggiRegistro for numero consecutive register indexes starting at indexReg.
    ''' Over Ethernet every variable is built with offset 0. A single request is sent, and the first
    ''' failed entry throws. Entries before it have already been stored, and later ones are left
    ''' untouched.
    ''' </summary>
    Private Sub leggiRegistri(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo, ByVal indexReg As Integer, ByVal numero As Integer, _
        Optional ByVal check As Boolean = False, Optional ByVal disconnetti As Boolean = True)

        If mTWS.Opzioni.ZprogIsEthernet Then
            Dim variables((numero - 1)) As String
            'Leggo bit/registro
            If check AndAlso moduloEsterno.Protocollo = Moduli.TipoProtocollo.Modbus Then
                checkModulo(moduloEsterno)
            End If
            For i As Integer = 0 To numero - 1
                variables(i) = "Z" & moduloEsterno.Indirizzo & moduloEsterno.Registri(indexReg + i).TipoIndirizzoToPLCINI(moduloEsterno.Protocollo, 0)
            Next

            Dim res() As Http.VariabileLetta = mHttp.ReadVariable(variables)

            For i As Integer = 0 To numero - 1
                If res(i).Codice = Http.CodiceRispostaVariabile.OK Then
                    If Integer.Parse(res(i).Valore) > Short.MaxValue Then
                        moduloInterno.Registri(indexReg + i).Valore = Integer.Parse(res(i).Valore) - &H10000
                    Else
                        moduloInterno.Registri(indexReg + i).Valore = Integer.Parse(res(i).Valore)
                    End If
                Else
                    moduloInterno.Registri(indexReg + i).Valore = moduloEsterno.Registri(indexReg + i).Valore
                    Throw New Exception(TestiLoc.frmModuli.ErrLetturaDiFormat(res(i).Info, variables(i)))
                End If
            Next
        Else
            Try
                If check Then
                    checkModulo(moduloEsterno)
                End If
                ' Over serial, one request reads numero registers starting at the address of
                ' Registri(indexReg). The i-th value returned is stored into Registri(indexReg +
                ' i).
                Dim res() As Short = mSeriale.LeggiRegistri(moduloEsterno.Indirizzo, _
                                            moduloInterno.Registri(indexReg).Tipo, _
                                            moduloInterno.Registri(indexReg).Indirizzo, numero)
                For i As Integer = 0 To numero - 1
                    moduloInterno.Registri(indexReg + i).Valore = res(i)
                Next
                If disconnetti Then
                    mSeriale.Disconnetti()
                End If
            Catch ex As Exception
                mSeriale.Disconnetti()
                Throw ex
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Pause between commands, in milliseconds. A modem link waits a fixed 100 ms whenever a
    ''' positive delay is configured; other links wait the configured value itself. A zero or
    ''' negative setting means no pause.
    ''' </summary>
    Private Sub attesaInvio()
        If mSeriale.IsModem Then
            If Config.AttesaInvioComandi > 0 Then
                Thread.Sleep(100)
            End If
        Else
            If Config.AttesaInvioComandi > 0 Then
                Thread.Sleep(Config.AttesaInvioComandi)
            End If
        End If
    End Sub

#End Region

#Region "Reset"
    ''' <summary>
    ''' Parameters must be stored before Start, because DoWork reads them from the fields on the
    ''' worker.
    ''' </summary>
    Public Sub BeginReset(ByVal m As Moduli.Modulo)
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()
        'Impostazione operazione
        mOperazione = Operazione.Reset
        mModuloInterno = m

        'Start
        Me.Start()
        ' The status window is opened after Start with the reset caption.
        mStato.Show(TestiLoc.frmModuli.ResetModulo, WindowOptions.FullModal)
    End Sub

    ''' <summary>
    ''' Verifies the device type and version before writing anything. A cancel requested during the
    ''' check stops the run before the reset is sent. The Ethernet branch refreshes the HTTP
    ''' settings first and forwards throwException. The serial branch always passes True and closes
    ''' the link in Finally, whatever the outcome.
    ''' </summary>
    Public Sub Reset(ByVal m As Moduli.Modulo, Optional ByVal throwException As Boolean = True)
        If mTWS.Opzioni.ZprogIsEthernet Then
            initHTTP()
            checkModulo(m)
            If cancellazione() Then
                Exit Sub
            End If
            Me.resetModulo(m, throwException)
            Me.OnLog(TestiComuni.Modulo & m.ToString & ": " & TestiLoc.frmMain.ResetEseguito)
        Else
            Try
                checkModulo(m)
                If cancellazione() Then
                    Exit Sub
                End If
                Me.resetModulo(m, True)
                Me.OnLog(TestiComuni.Modulo & m.ToString & ": " & TestiLoc.frmMain.ResetEseguito)
            Catch ex As Exception
                Throw ex
            Finally
                mSeriale.Disconnetti()
            End Try
        End If

    End Sub
#End Region

#Region "ScriviConfigModulo"

    ''' <summary>
    ''' Defaults to offset 64 with a reset after writing. Both modules and the flags are stored for
    ''' DoWork, which calls WriteConfigModulo with them.
    ''' </summary>
    Public Sub BeginWriteConfigModulo(ByVal moduloEsterno As Moduli.Modulo, ByVal moduloInterno As Moduli.Modulo, Optional ByVal offset As Integer = 64, Optional ByVal reset As Boolean = True)
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()
        mOperazione = Operazione.WriteConfigModulo
        mModuloEsterno = moduloEsterno
        mModuloInterno = moduloInterno
        mOffset = offset
        mReset = reset
        'Start
        Me.Start()
        ' Percent is zeroed before the window is shown, so the bar does not start from a previous
        ' run's value.
        mStato.Percent = 0
        mStato.Show(TestiLoc.frmModuli.ScaricamentoConf, WindowOptions.FullModal)
    End Sub


#End Region


End Class
