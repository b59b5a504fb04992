' Adds module-type detection, a CodeSys export and import step, and the event wiring for the
' progress window to the background operation class. checkTipoModulo reads one register from a
' slave, either over HTTP or over the serial Modbus link. It splits that register into a model
' byte and a version byte and leaves the outcome in the shared result fields. BeginToCodesys
' records the operation code and starts the worker. The completion, failure and cancellation
' handlers then use that same code to decide whether to only close the status window or also run
' base completion. Cancel shuts down whichever HTTP, serial or FTP channel is set.
Imports System.Net.Sockets
Imports IO = System.IO
Imports ZNET.Modbus
Imports Landador.Utils

Partial Public Class AsyncOp
    Inherits Landador.Background.AsyncOperation

#Region " Enumerativi "

    Public Enum DownloadConfigEnum
        ConfigNonPresente
        ErrPassword
        OK
    End Enum

    Public Enum Operazione
        Reset
        WriteConfigModulo
        WriteConfigModuloMaster
        ReadConfigModulo
        ReadConfigModuloMaster
        AggiornaDatiModulo
        AggiornaDatiModulo2
        ScriviUsciteModulo
        ScriviUsciteModulo2
        ScriviRegistro
        ScriviRegistri
        ScaricaPLCINI
        TrovaModulo
        DownloadConfig
        ScaricaConfig
        ScaricaZIP
        ScaricaConfigModuli
        CheckTipoModulo
        ZSG_Tara
        ZSG_AcqTara
        ZSG_AcqFS
        ToCodesys
    End Enum

#End Region

#Region " Variabili Private "

    'Dato che la ricerca del modulo viene fatta in background 
    'bisogna memorizzare qualche parte di informazione in queste due variabili

#End Region

    ''' <summary>
    ''' Writes its outcome to mTrovaModuloResult; mVersioneResult is set only when the model byte is
    ''' a defined TipoModulo value and is otherwise left unchanged. For example, a register of
    ''' &amp;H0A03 gives model 10 and version 3: if 10 is defined in TipoModulo that value is
    ''' stored, otherwise the result is USER.
    ''' </summary>
    Private Sub checkTipoModulo(ByVal indSlave As Integer)
        Dim Modello As Integer
        Dim Versione As Integer

        If (mTWS.Opzioni.ZprogIsEthernet) Then
            Dim variabili(0) As String
            variabili(0) = "Z" & indSlave & "HREG40001"
            Dim httpClient As New Http(mTWS.IndirizzoTCP, mTWS.PortHTTP, mTWS.Sicurezza.UserRead, mTWS.Sicurezza.PasswordRead)
            Dim vars() As Http.VariabileLetta = httpClient.ReadVariable(variabili)
            ' An HTTP timeout is treated as "no module" (NONE). Any other HTTP error is thrown
            ' with a localized message, so the failure handler logs it.
            If (vars(0).Codice = Http.ErrorCode.Ok) Then
                Modello = Converter.HiByte(UInt16.Parse(vars(0).Valore))
                Versione = Converter.LoByte(UInt16.Parse(vars(0).Valore))
                ' The range check comes first, so a model of 0, or of 81 and above, maps to USER
                ' without being compared against the enum.
                If (Modello <= 0) OrElse (Modello >= 81) Then
                    mTrovaModuloResult = Config.TipoModulo.USER
                ElseIf ([Enum].IsDefined(GetType(Config.TipoModulo), Modello)) Then
                    mTrovaModuloResult = CType(Modello, Config.TipoModulo)
                    mVersioneResult = Config.ImpostazioniModuli.GetZNETVersion(Modello, Versione)
                Else
                    mTrovaModuloResult = Config.TipoModulo.USER
                End If
            ElseIf (vars(0).Info = "Operation timeout") Then
                mTrovaModuloResult = Config.TipoModulo.NONE
            Else
                Throw New Exception(TestiNs.TestiLoc.TWS.CheckTipoModuloFormat(vars(0).Info, indSlave))
            End If
        Else
            Dim registri() As Short
            ' Unlike the HTTP path, any serial exception, timeouts included, is swallowed and
            ' yields NONE. Finally releases the serial link after every probe, whether it
            ' succeeded or not.
            Try
                ' Reads a single output register at address 1; its only element, index 0, carries
                ' both the model and the version bytes.
                registri = mSeriale.LeggiRegistri(indSlave, TipoVariabiliModbus.modbusOutputRegister, &H1, &H1)
                Modello = Converter.HiByte(registri(&H0))
                Versione = Converter.LoByte(registri(&H0))
                If (Modello <= 0) OrElse (Modello >= 81) Then
                    mTrovaModuloResult = Config.TipoModulo.USER
                ElseIf ([Enum].IsDefined(GetType(Config.TipoModulo), Modello)) Then
                    mTrovaModuloResult = CType(Modello, Config.TipoModulo)
                    mVersioneResult = Config.ImpostazioniModuli.GetZNETVersion(Modello, Versione)
                Else
                    mTrovaModuloResult = Config.TipoModulo.USER
                End If
            Catch ex As Exception
                mTrovaModuloResult = Config.TipoModulo.NONE
            Finally
                mSeriale.Disconnetti()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The result is reset to NONE before Start so an earlier detection cannot leak into this run.
    ''' The status window is shown only after the worker has been started.
    ''' </summary>
    Public Sub BeginToCodesys()
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()
        mOperazione = Operazione.ToCodesys
        mTrovaModuloResult = Config.TipoModulo.NONE
        Start()
        mStato.Percent = 0
        mStato.Show(TestiNs.TestiLoc.Common.CodesysExport, Landador.Background.WindowOptions.Window)
    End Sub

    ''' <summary>
    ''' The order matters: make sure the project and Export folder exist, have CodeSys export,
    ''' rewrite the exported configuration, then have CodeSys import it back. If the export produced
    ''' no configuration file, a localized exception reports the missing path.
    ''' </summary>
    Private Sub ToCodesys()
        Codesys.modCodesys.CheckCodesysProject(mTWS)
        Codesys.modCodesys.ExportConfiguration(mTWS)
        If (IO.File.Exists(mTWS.PLC_CONFIGURATION_File)) Then
            Dim txt As String = FileUtils.ReadFromFile(mTWS.PLC_CONFIGURATION_File)
            Dim plcconf As New Codesys.PLC_CONFIGURATION(txt)
            ' Duplicate addresses are removed before the module list is passed on and the files
            ' are rewritten, so the re-import receives the deduplicated configuration.
            If plcconf.IsDuplicateAddress Then
                plcconf.DeleteDuplicateAddress()
            End If
            ' Uses the children of the first top-level module, so the parsed configuration needs
            ' at least one module.
            mTWS.ExportConfiguration2(plcconf.Modules(&H0).Modules)
            FileUtils.WriteToFile(plcconf.ToString, mTWS.PLC_CONFIGURATION_File)
            FileUtils.WriteToFile(plcconf.VariablesIO, mTWS.ZNET_IO_VARIABLES_File)
            Codesys.modCodesys.ImportConfiguration(mTWS)
        Else
            Throw New Exception(TestiNs.TestiLoc.frmMain.FileNonEsisteFormat(mTWS.PLC_CONFIGURATION_File))

        End If

    End Sub


    ''' <summary>
    ''' Reads straight from mSeriale, so this needs the serial object to be set.
    ''' </summary>
    Public ReadOnly Property InBufferCount() As Integer
        Get
            Return mSeriale.InBufferCount
        End Get
    End Property

#Region " Overrides "

    ''' <summary>
    ''' Does nothing when idle. Otherwise it cancels the base worker first, then each open channel:
    ''' a connected modem is hung up, any other serial link is simply disconnected, and FTP is
    ''' cancelled before logging out.
    ''' </summary>
    Public Overrides Sub Cancel()
        If (IsRunning) Then
            MyBase.Cancel()
            If (mHttp IsNot Nothing) Then
                mHttp.Cancel()
            End If
            If (mSeriale IsNot Nothing) Then
                If (mSeriale.IsModem) AndAlso (mSeriale.ModemConnected) Then
                    mSeriale.DisconnettiModem()
                Else
                    mSeriale.Disconnetti()
                End If
            End If
            If (Not mFtp Is Nothing) Then
                mFtp.Cancel()
                mFtp.Logout()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the listed operations run base completion here. Every other operation just closes the
    ''' status window.
    ''' </summary>
    Protected Overrides Sub OnCompleted()
        Select Case mOperazione
            Case Operazione.CheckTipoModulo
                MyBase.OnCompleted()
            Case Operazione.ZSG_AcqTara, Operazione.ZSG_AcqFS
                MyBase.OnCompleted()
            Case Operazione.AggiornaDatiModulo2, Operazione.ScriviUsciteModulo2
                MyBase.OnCompleted()
            Case Else
                mStato.Close()
        End Select
    End Sub

#End Region

#Region " Work/End "

    Private Sub mStato_Cancel(ByVal sender As Object, ByVal e As System.EventArgs) Handles mStato.Cancel
        If (IsRunning) Then
            Cancel()
        End If
    End Sub

    ''' <summary>
    ''' Logs the error and closes the window. For the two "2" variants it also runs base completion,
    ''' so those operations finish the same way after a failure as after success.
    ''' </summary>
    Private Sub AsyncOp_Failed(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs) Handles Me.Failed
        mLog.Scrivi(e.Exception.Message, Landador.McLog.TipoLog.Errore)
        mStato.Close()
        Select Case mOperazione
            Case Operazione.AggiornaDatiModulo2, Operazione.ScriviUsciteModulo2
                MyBase.OnCompleted()
        End Select
    End Sub

    Private Sub AsyncOp_Log(ByVal sender As Object, ByVal e As Landador.Background.MsgEventArgs) Handles Me.Log
        mLog.Scrivi(e.Message, Landador.McLog.TipoLog.Comunicazione)
    End Sub

    ''' <summary>
    ''' Mirrors the failure handler: the window closes, and the "2" variants still run base
    ''' completion.
    ''' </summary>
    Private Sub AsyncOp_Cancelled(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Cancelled
        mStato.Close()
        Select Case mOperazione
            Case Operazione.AggiornaDatiModulo2, Operazione.ScriviUsciteModulo2
                MyBase.OnCompleted()
        End Select
    End Sub

    Private Sub AsyncOp_Error(ByVal sender As Object, ByVal e As Landador.Background.MsgEventArgs) Handles Me.Error
        mLog.Scrivi(e.Message, Landador.McLog.TipoLog.Errore)
    End Sub

    ''' <summary>
    ''' The first percentage report switches the status window from a plain window to a progress
    ''' bar.
    ''' </summary>
    Private Sub AsyncOp_Percent(ByVal sender As Object, ByVal e As Landador.Background.PercentEventArgs) Handles Me.Percent
        mStato.Options = Landador.Background.WindowOptions.ProgressBar
        mStato.Percent = e.Percent
    End Sub

    Private Sub AsyncOp_Progress(ByVal sender As Object, ByVal e As Landador.Background.MsgEventArgs) Handles Me.Progress
        mStato.Text = e.Message
    End Sub

    ''' <summary>
    ''' FTP messages are shown below mProgressString, separated by a blank line.
    ''' </summary>
    Private Sub mFtp_Progress(ByVal sender As Object, ByVal e As Landador.Background.MsgEventArgs) Handles mFtp.Progress
        Me.OnProgress(mProgressString + vbNewLine + vbNewLine + e.Message)
    End Sub

    ''' <summary>
    ''' FTP log messages are discarded.
    ''' </summary>
    Private Sub mFtp_Log(ByVal sender As Object, ByVal e As Landador.Background.MsgEventArgs) Handles mFtp.Log
    End Sub

#End Region

End Class
