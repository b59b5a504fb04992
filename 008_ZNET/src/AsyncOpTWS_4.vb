' Runs as part of the AsyncOp background operation. It defines the operation codes and starts the
' Codesys export. It also reads a slave's module type over HTTP or serial Modbus, writes the
' Codesys configuration files, and sends the base class's completion, failure, cancel, error,
' progress and percent events to the log and the status window. A start sets mOperazione and then
' calls tryToStart, and every handler later branches on that same mOperazione. AggiornaDatiModulo2
' and ScriviUsciteModulo2 reach the base OnCompleted on every ending path. Cancel closes whichever
' HTTP, serial, FTP or SFTP channel exists.
Imports System.Threading
Imports Landador.Background
Imports Landador.Utils
Imports Landador.Extensions
Imports ZNET.Codesys
Imports ZNET.Modbus
Imports ZNET.TestiNs

Partial Public Class AsyncOp
  Inherits Landador.Background.AsyncOperation

  ''' <summary>
  ''' GeneralError has the value 0, so a variable of this type that was never set reads as a general
  ''' error.
  ''' </summary>
  Public Enum DownloadConfigEnum
    GeneralError = 0
    ConnectionError
    ConfigNonPresente
    ErrPassword
    OK
  End Enum

  Public Enum Operazione
    Reset = 0
    WriteConfigModulo
    ReadConfigModulo
    AggiornaDatiModulo     'solo T3 e precedenti
    AggiornaDatiModulo2     'solo T4 e successive
    ScriviUsciteModulo     'solo T3 e precedenti
    ScriviUsciteModulo2     'solo T4 e successive
    ScriviRegistro
    ScriviRegistri
    TrovaModulo
    ConfigFromTWS
    'Configuration(Modules, Programmer, ZPRW, ...)
    ConfigurationFromTWS
    'Configuration(Modules, Programmer, ZPRW, ...)
    ConfigToTWS
    'MultibusConf file
    MbConfToTWS
    EmptyConfToTWS
    'Create AcquisitionProject in cartella ZprogData
    CreaArchivio
    ScaricaZIP
    ScaricaConfigModuli
    'Verifica se esiste progetto ZNET nella cartella
    CheckZnetProject
    'Scarica progetto ZNET dalla USB
    DownloadZnetProject
    CheckTipoModulo
    ZSG_Tara
    ZSG_AcqTara
    ZSG_AcqFS
    ToCodesys
    [LinuxVerFromTWS]
    ScaricaIsagraf
    FromCodesys
  End Enum

  ''' <summary>
  ''' Does nothing if an operation is already running. It clears mTrovaModuloResult to NONE before
  ''' starting and shows the marquee window only if tryToStart succeeds.
  ''' </summary>
  Public Sub BeginToCodesys()
    If IsRunning Then Exit Sub
    mOperazione = Operazione.ToCodesys
    mTrovaModuloResult = Config.TipoModulo.NONE

    If tryToStart() Then
      mStato.Percent = 0
      mStato.Show(TestiNs.TestiLoc.Common.CodesysExport, WindowOptions.Marquee)
    End If
  End Sub

  ''' <summary>
  ''' Reads holding register 40001 of slave indSlave into mTrovaModuloResult. The high byte is the
  ''' type code, and the high and low bytes together give mVersioneResult. Example: a value of 2563
  ''' gives regH 10 and regL 3, so the type is 10 if TipoModulo defines it and USER if not; a high
  ''' byte of 0 or 165 and above also gives USER.
  ''' </summary>
  Private Sub checkTipoModulo(ByVal indSlave As Integer)
    Dim regH As Integer
    Dim regL As Integer

    If mTWS.Opzioni.ZprogIsEthernet Then
      Dim data(0) As String
      Dim h As New Http(mTWS.ConnIndirizzoTCP, mTWS.ConnHttpProtocol, mTWS.ConnHttpPort, mTWS.ConnUser, mTWS.ConnPassword, mTWS.TimeoutTCP)
      h.TWS = mTWS
      ' The TWS4 family takes the compact address form, while other devices take the colon and
      ' question-mark form with an explicit unsignedShort type.
      If (mTWS.IsTWS4_Family) Then
        data(0) = "Z" & indSlave & "HREG40001"
      Else
        data(0) = "z:" & indSlave & "?HREG?40001?unsignedShort"
      End If

      Dim variabiliLette = h.ReadVariable(data)
      If variabiliLette(0).IsOK Then
        ' UShort.Parse throws if Valore is not a number from 0 to 65535, and checkTipoModulo does
        ' not catch that on this path.
        regH = Converter.HiByte(UShort.Parse(variabiliLette(0).Valore))
        regL = Converter.LoByte(UShort.Parse(variabiliLette(0).Valore))

        If (regH >= 1) AndAlso (regH < 165) Then
          If [Enum].IsDefined(GetType(Config.TipoModulo), regH) Then
            mTrovaModuloResult = CType(regH, Config.TipoModulo)
            mVersioneResult = Config.ImpostazioniModuli.GetZNETVersion(regH, regL)
          Else
            mTrovaModuloResult = Config.TipoModulo.USER
          End If
        Else
          mTrovaModuloResult = Config.TipoModulo.USER
        End If
      Else
        'Se il ripetitore non risponde subito (Operation Timeout),
        'presumo che sia stata attivata la funzione di ignora, 
        'quindi imposto il tipo di modulo=NONE e procedo con gli slave successivi
        If variabiliLette(0).Info.ToLower = "operation timeout" Then
          mTrovaModuloResult = Config.TipoModulo.NONE
        Else
          If mTWS.IsTWS5 Then
            mTrovaModuloResult = Config.TipoModulo.NONE
          Else
            Throw New Exception(TestiLoc.TWS.CheckTipoModulo.FormatWith(variabiliLette(0).Info, indSlave))
          End If
        End If
      End If
    Else
      ' On the serial path, any exception gives NONE instead of failing the operation. The Finally
      ' block disconnects the port after every read, whether it succeeded or not.
      Try
        Dim regs() As Short = mSeriale.LeggiRegistri(indSlave, TipoVariabiliModbus.modbusOutputRegister, 1, 1)
        regH = Converter.HiByte(regs(0))
        regL = Converter.LoByte(regs(0))

        If (regH >= 1) AndAlso (regH < 165) Then
          If [Enum].IsDefined(GetType(Config.TipoModulo), regH) Then
            mTrovaModuloResult = CType(regH, Config.TipoModulo)
            mVersioneResult = Config.ImpostazioniModuli.GetZNETVersion(regH, regL)
          Else
            mTrovaModuloResult = Config.TipoModulo.USER
          End If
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
  ''' Checks and exports the Codesys project before writing any file, and calls ImportConfiguration
  ''' only after all output files have been written.
  ''' </summary>
  Private Sub ToCodesys()
    mLog.WriteInfo("Start updating Codesys configuration.")

    CodesysHelper.CheckCodesysProject(mTWS)

    CodesysHelper.ExportConfiguration(mTWS)

    Dim p = mTWS.ParametriTws5
    Dim canConfig = CodesysHelper.GetCanConfig(mTWS)

    Dim cfg = mTWS.GetCodesysConfiguration()
    ' The CAN configuration is attached only to the first module, so cfg.Modules must hold at
    ' least one entry.
    cfg.Modules(0).CanConfig = canConfig

    FileUtils.WriteToFile(cfg.ToString, p.PLC_CONFIGURATION_Import_File, True)
    mLog.WriteInfo(TestiLoc.frmMain.CreatoFile.FormatWith(p.PLC_CONFIGURATION_Import_File))

    FileUtils.WriteToFile(cfg.VariablesIO, p.ZNET_IO_VARIABLES_File, True)
    mLog.WriteInfo(TestiLoc.frmMain.CreatoFile.FormatWith(p.ZNET_IO_VARIABLES_File))

    FileUtils.WriteToFile(p.VariablesPLC, p.ZNET_PLC_VARIABLES_File, True)
    mLog.WriteInfo(TestiLoc.frmMain.CreatoFile.FormatWith(p.ZNET_PLC_VARIABLES_File))

    ' The path is built by plain concatenation, so JMobileFolder must end with a path separator.
    ' The same holds for CartellaProgetto on the OPC_IO.INI save below.
    FileUtils.WriteToFile(mTWS.GetTagsXml(cfg), p.JMobileFolder + "Tags.xml", True)
    mLog.WriteInfo(TestiLoc.frmMain.CreatoFile.FormatWith("Tags.xml"))

    mTWS.OPC_IO_INI.Save(mTWS.CartellaProgetto + "OPC_IO.INI")
    mLog.WriteInfo(TestiLoc.frmMain.CreatoFile.FormatWith("OPC_IO.INI"))

    CodesysHelper.ImportConfiguration(mTWS)

    mLog.WriteInfo("Configurazione e Variabili IO importate nel progetto Codesys.")
    p = Nothing
  End Sub

  ''' <summary>
  ''' Passes the value straight through from mSeriale, so mSeriale must already exist when this is
  ''' read.
  ''' </summary>
  Public ReadOnly Property InBufferCount As Integer
    Get
      Return mSeriale.InBufferCount
    End Get
  End Property

  ''' <summary>
  ''' Acts only while running. It cancels the base operation first, then stops each channel that has
  ''' been created; the null checks are needed because an operation may have created only some of
  ''' the channels.
  ''' </summary>
  Public Overrides Sub Cancel()
    If MyBase.IsRunning Then
      MyBase.Cancel()
      If mHttp IsNot Nothing Then
        mHttp.Cancel()
        mHttp.Abort()
      End If
      If mSeriale IsNot Nothing Then
        mSeriale.Disconnetti()
      End If
      If mFtp IsNot Nothing Then
        mFtp.Cancel()
        mFtp.Logout()
      End If
      If mSftp IsNot Nothing Then
        mSftp.Cancel()
        mSftp.Logout()
      End If
    End If
  End Sub

  ''' <summary>
  ''' Only CheckTipoModulo, MbConfToTWS, ZSG_AcqTara, ZSG_AcqFS, AggiornaDatiModulo2 and
  ''' ScriviUsciteModulo2 call the base OnCompleted. MbConfToTWS also closes the status window, the
  ''' other five leave it open, and every other operation only closes the window.
  ''' </summary>
  Protected Overrides Sub OnCompleted()
    Select Case mOperazione
      Case Operazione.CheckTipoModulo
        MyBase.OnCompleted()
      Case Operazione.MbConfToTWS
        mStato.Close()
        MyBase.OnCompleted()
      Case Operazione.ZSG_AcqTara, Operazione.ZSG_AcqFS
        MyBase.OnCompleted()
      Case Operazione.AggiornaDatiModulo2, Operazione.ScriviUsciteModulo2
        MyBase.OnCompleted()
      Case Else
        mStato.Close()
    End Select
  End Sub

  ''' <summary>
  ''' Pressing Cancel in the status window is passed to Cancel only while the operation is running.
  ''' </summary>
  Private Sub mStato_Cancel(ByVal sender As Object, ByVal e As EventArgs) Handles mStato.Cancel
    If MyBase.IsRunning Then
      Cancel()
    End If
  End Sub

  Private Sub AsyncOp_Failed(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs) Handles Me.Failed
    ' Timeouts (a message starting with "timeout", in any case) and IO errors are logged by
    ' message only. Every other exception is logged in full with its stack trace.
    If e.Exception.Message.ToLower.StartsWith("timeout") OrElse TypeOf e.Exception Is IO.IOException Then
      mLog.WriteException(e.Exception.Message)
    Else
      mLog.WriteException(e.Exception.ToString)
    End If
    mStato.Close()
    ' As in the Cancelled and Error handlers, the two polling operations also reach the base
    ' OnCompleted after a failure.
    Select Case mOperazione
      Case Operazione.AggiornaDatiModulo2, Operazione.ScriviUsciteModulo2
        MyBase.OnCompleted()
    End Select
  End Sub

  Private Sub AsyncOp_Log(ByVal sender As Object, ByVal e As MsgEventArgs) Handles Me.Log
    mLog.WriteInfo(e.Message)
  End Sub

  Private Sub AsyncOp_Cancelled(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Cancelled
    mStato.Close()
    Select Case mOperazione
      Case Operazione.AggiornaDatiModulo2, Operazione.ScriviUsciteModulo2
        MyBase.OnCompleted()
    End Select
  End Sub

  Private Sub AsyncOp_Error(ByVal sender As Object, ByVal e As MsgEventArgs) Handles Me.Error
    mLog.WriteError(e.Message)
    Select Case mOperazione
      Case Operazione.AggiornaDatiModulo2, Operazione.ScriviUsciteModulo2
        MyBase.OnCompleted()
    End Select
  End Sub

  ''' <summary>
  ''' Any percent report switches the status window from marquee to progress bar mode.
  ''' </summary>
  Private Sub AsyncOp_Percent(ByVal sender As Object, ByVal e As PercentEventArgs) Handles Me.Percent
    mStato.Options = WindowOptions.ProgressBar
    mStato.Percent = CSng(e.Percent)
  End Sub

  Private Sub AsyncOp_Progress(ByVal sender As Object, ByVal e As MsgEventArgs) Handles Me.Progress
    mStato.Text = e.Message
  End Sub

  ''' <summary>
  ''' The FTP message goes below mProgressString, separated by a blank line; mSftp_Progress does the
  ''' same for SFTP.
  ''' </summary>
  Private Sub mFtp_Progress(ByVal sender As Object, ByVal e As MsgEventArgs) Handles mFtp.Progress
    MyBase.OnProgress(mProgressString & vbCrLf & vbCrLf & e.Message)
  End Sub

  Private Sub mSftp_Progress(ByVal sender As Object, ByVal e As MsgEventArgs) Handles mSftp.Progress
    MyBase.OnProgress(mProgressString & vbCrLf & vbCrLf & e.Message)
  End Sub

  ''' <summary>
  ''' The handler is empty, so FTP log messages are dropped.
  ''' </summary>
  Private Sub mFtp_Log(ByVal sender As Object, ByVal e As MsgEventArgs) Handles mFtp.Log
  End Sub

End Class
