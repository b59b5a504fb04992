' Carries Modbus register reads and writes to a module, choosing per call between a serial line
' and TCP, and can first dial a modem so that later register calls travel over the phone line.
' Each public read or write calls Connetti, builds a frame with DriverModbus for the protocol that
' isTcp selects, sends it synchronously on collegamento and turns an error reply into an
' exception. mIsModem is shared state: once ConnettiModem sets it, TCP is bypassed, the modem
' serial settings are kept and Disconnetti stops closing the line, until DisconnettiModem or a
' failed dial clears it. Logging goes through log, which moves to the target's thread when needed.
Imports Landador.DriverIO
Imports Landador.McLog
Imports ZNET.Modbus

''' <summary>
''' Sends Modbus RTU reads and writes to a module over a serial port or a dial-up modem line, or
''' Modbus TCP ones to Config.ParametriTcp when Config.IsModbusTCP is set.
''' Log writes are marshalled onto the thread of the synchronizing target.
''' </summary>
Public Class ComSer
    ''' <summary>
    ''' Serial link, whose Error event is logged by mCom_Error; it also carries the modem dialogue,
    ''' because ConnettiModem opens it with the modem settings.
    ''' </summary>
    Private WithEvents mCom As COM2
    Private mTcp As TCP
    Private mLog As Log
    Private mTarget As System.ComponentModel.ISynchronizeInvoke
    Private mParCorSer As ParametriCOMSeriale
    Private mModem As New Modem
    ''' <summary>
    ''' Set by ConnettiModem and cleared only by disconnettiInternal; while True it forces RTU over
    ''' mCom and keeps the modem settings in mParCorSer.
    ''' </summary>
    Private mIsModem As Boolean = False

    Public ReadOnly Property IsModem() As Boolean
        Get
            Return mIsModem
        End Get
    End Property


    ''' <summary>
    ''' Both links are created here with the same target but neither is opened, so collegamento can
    ''' switch between them per call without further setup.
    ''' </summary>
    Public Sub New(ByVal target As System.ComponentModel.ISynchronizeInvoke, ByVal l As Log)
        mTarget = target
        mLog = l
        mCom = New COM2(mTarget)
        mTcp = New TCP(mTarget)
    End Sub
    Protected ReadOnly Property Target() As System.ComponentModel.ISynchronizeInvoke
        Get
            Return mTarget
        End Get
    End Property


    ''' <summary>
    ''' Modbus TCP is used when the settings ask for it and no modem call is active.
    ''' </summary>
    Private ReadOnly Property isTcp() As Boolean
        Get
            Return Config.IsModbusTCP AndAlso Not mIsModem
        End Get
    End Property
    ''' <summary>
    ''' Link used by every send; isTcp is evaluated on each access, so a change in Config takes
    ''' effect on the next call.
    ''' </summary>
    Private ReadOnly Property collegamento() As ConnectionBase
        Get
            If isTcp Then Return mTcp
            Return mCom
        End Get
    End Property
    Private ReadOnly Property protocollo() As ZNET.Modbus.Protocollo
        Get
            If isTcp Then Return ZNET.Modbus.Protocollo.ModbusTCP
            Return ZNET.Modbus.Protocollo.ModbusRTU
        End Get
    End Property

    ''' <summary>
    ''' Set only after the modem answers CONNECT, so ModemConnected stays False while dialling and
    ''' after a failed call.
    ''' </summary>
    Private mModemConnected As Boolean = False
    Private mModemTelephon As String = String.Empty
    Public ReadOnly Property ModemConnected() As Boolean
        Get
            Return mIsModem AndAlso mCom.IsConnected AndAlso mModemConnected
        End Get
    End Property

    ''' <summary>
    ''' Reads numValori consecutive values of the given type from indirizzo, each decoded as a
    ''' 16-bit integer. An error frame throws with the driver's text, and a decoded count different
    ''' from numValori also throws, so the caller gets exactly numValori values or an exception.
    ''' </summary>
    Public Function LeggiRegistri(ByVal indirizzoSlave As Integer, ByVal tipo As ZNET.Modbus.TipoVariabiliModbus, ByVal indirizzo As Integer, ByVal numValori As Integer) As Short()
        Connetti()
        Dim cmd As Byte() = ZNET.Modbus.DriverModbus.ComandoLettura(protocollo, getIndirizzoSlave(indirizzoSlave), tipo, indirizzo, numValori, TipoDiDati.INT)
        Dim response As Byte() = collegamento.SendAndReceiveSync(cmd)
        If Not ZNET.Modbus.DriverModbus.CodiceDiErrore(protocollo, response) Then
            Dim valori As Object() = ZNET.Modbus.DriverModbus.ValoreVariabile(protocollo, response, tipo, indirizzo, numValori, ZNET.Modbus.TipoDiDati.INT)
            ' For example numValori = 3 gives an array with indices 0 to 2, filled one by one from
            ' the decoded objects.
            Dim values(numValori - 1) As Short
            If valori.Length = numValori Then
                For i As Integer = 0 To numValori - 1
                    values(i) = CType(valori(i), Short)
                Next
                Return values
            Else
                Throw New Exception(ZNET.TestiNs.TestiLoc.Common.ErrLeggiRegistri)
            End If
        Else
            Throw New Exception(ZNET.Modbus.DriverModbus.DescrizioneErrore)
        End If
    End Function
    ''' <summary>
    ''' Writes one holding register; the reply is checked only for an error frame and is not
    ''' compared with valore.
    ''' </summary>
    Public Sub ScriviRegistro(ByVal indirizzoSlave As Integer, ByVal indirizzo As Integer, ByVal valore As Short)
        Connetti()
        Dim cmd As Byte() = ZNET.Modbus.DriverModbus.ComandoScrittura(protocollo, getIndirizzoSlave(indirizzoSlave), ZNET.Modbus.TipoVariabiliModbus.modbusOutputRegister, indirizzo, TipoDiDati.INT, 0, valore)
        Dim response As Byte() = collegamento.SendAndReceiveSync(cmd)
        If ZNET.Modbus.DriverModbus.CodiceDiErrore(protocollo, response) Then
            Throw New Exception(ZNET.Modbus.DriverModbus.DescrizioneErrore)
        End If
    End Sub
    ''' <summary>
    ''' Sends all of valori in one multiple-write request starting at indirizzo, with the same error
    ''' check as ScriviRegistro.
    ''' </summary>
    Public Sub ScriviRegistri(ByVal indirizzoSlave As Integer, ByVal indirizzo As Integer, ByVal valori As Short())
        Connetti()
        Dim cmd As Byte() = ZNET.Modbus.DriverModbus.ComandoScritturaMultipla(protocollo, getIndirizzoSlave(indirizzoSlave), indirizzo, 0, valori)
        Dim response As Byte() = collegamento.SendAndReceiveSync(cmd)
        If ZNET.Modbus.DriverModbus.CodiceDiErrore(protocollo, response) Then
            Throw New Exception(ZNET.Modbus.DriverModbus.DescrizioneErrore)
        End If
    End Sub

    ''' <summary>
    ''' During a modem call the caller's address is kept; otherwise a jack connection always talks
    ''' to address 1. CType to Byte throws OverflowException outside 0 to 255.
    ''' </summary>
    Private Function getIndirizzoSlave(indirizzoSlave As Integer) As Byte
        If mIsModem Then Return CType(indirizzoSlave, Byte)
        If Config.IsJack Then Return 1
        Return CType(indirizzoSlave, Byte)
    End Function

    ''' <summary>
    ''' An open link is reused as it is; only a closed one is opened with the current settings. The
    ''' TCP branch returns early, so serial settings are never chosen for it.
    ''' </summary>
    Public Sub Connetti()
        If isTcp Then
            If Not mTcp.IsConnected Then
                With Config.ParametriTcp
                    mTcp.SetTimeout(.Timeout)
                    mTcp.ConnectSync(.Address, .Port, 0, 0, 0, StopBitEnum.One, 0)
                End With
            End If
            Exit Sub
        End If
        If Not mIsModem Then
            ' Outside a modem call the serial settings are chosen again on every call, master
            ' first, then jack, then slave; during a call the modem settings stored by
            ' ConnettiModem stay.
            If Config.OperazioniAsincrone.IsModuloMaster Then mParCorSer = Config.ParametriPsMaster Else If Config.IsJack Then mParCorSer = Config.ParametriPsJack Else mParCorSer = Config.ParametriPsSlave
        End If
        If Not mCom.IsConnected Then
            With mParCorSer
                ' The read timeout comes from the chosen settings; the other timeout values are
                ' the same for every serial connection.
                mCom.SetTimeouts(50, 0, .Timeout, 1, 5000)
                mCom.ConnectSync(String.Empty, 0, .Porta, .BaudRate, .Lenght, stopBitsStrToInt(.StopBit), CType(parityStrToInt(.Parity), ParityEnum))
            End With
        End If
    End Sub


    ''' <summary>
    ''' Dials telephon in steps: open the port with the modem settings, raise DTR and RTS, send AT
    ''' and require OK, then dial and poll for the modem's answer. Every outcome other than CONNECT
    ''' closes the links and throws through modemResponse, so a normal return means ModemConnected
    ''' is True.
    ''' </summary>
    Public Sub ConnettiModem(telephon As String)
        mParCorSer = Config.ParametriPsModem
        mModemTelephon = telephon
        mModemConnected = False
        ' Must be set before Connetti so that Connetti skips TCP and keeps the modem settings
        ' stored just above.
        mIsModem = True
        Connetti()
        mCom.RS.Dtr = True
        mCom.RS.Rts = True

        Dim response As String = String.Empty
        mModem.ToneDialing = False
        Dim cmd As String = mModem.AT()

        dataLog(cmd, True)

        mCom.SetTimeout(mModem.CurrentTimeout)

        Dim strByte As Byte() = System.Text.Encoding.ASCII.GetBytes(cmd & vbCrLf)
        mCom.ClearInputBuffer()
        Dim resByte As Byte() = mCom.SendAndReceiveSync(strByte)
        response = System.Text.Encoding.ASCII.GetString(resByte).Trim
        dataLog(response, False)
        If Not response.Contains("OK") Then modemResponse(Modem.ModemStatus.WRONG_RESPONSE) : Exit Sub

        cmd = mModem.Dial(mModemTelephon)
        dataLog(cmd, True)

        strByte = System.Text.Encoding.ASCII.GetBytes(cmd & vbCrLf)
        mCom.ClearInputBuffer()
        ' The dial command is sent without waiting for a reply; the loop below reads whatever the
        ' modem sends back.
        mCom.SendSync(strByte)
        mCom.SetTimeout(mParCorSer.Timeout)
        ' 31 passes of one second each, so the modem has about 31 seconds to answer before the
        ' call ends as NO_ANSWER.
        For i As Integer = 0 To 30
            System.Threading.Thread.Sleep(1000)
            If Not mCom.IsConnected Then
                disconnettiInternal()
                Throw New Exception("Modem disconnesso")
            End If
            ' Reply texts are tested in a fixed order; a reply that only echoes the last command
            ' is skipped and polling goes on, while any other unknown text ends the dial as a
            ' wrong response.
            If mCom.InBufferCount > 0 Then
                resByte = mCom.ReceiveSync()
                response = System.Text.Encoding.ASCII.GetString(resByte).Trim
                dataLog(response, False)
                If response.Contains("NO CARRIER") Then modemResponse(Modem.ModemStatus.NO_CARRIER) : Exit Sub
                If response.Contains("CONNECT") Then mCom.SetTimeout(mParCorSer.Timeout) : modemResponse(Modem.ModemStatus.CONNECTED) : mModemConnected = True : Exit Sub
                If response.Contains("NO ANSWER") Then modemResponse(Modem.ModemStatus.NO_ANSWER) : Exit Sub
                If response.Contains("NO DIALTONE") Then modemResponse(Modem.ModemStatus.NO_DIALTONE) : Exit Sub
                If response.Contains("ERROR") Then modemResponse(Modem.ModemStatus.WRONG_RESPONSE) : Exit Sub
                If response.Contains("BUSY") Then modemResponse(Modem.ModemStatus.BUSY) : Exit Sub
                If response.Contains(mModem.LastCommand) Then Continue For
                modemResponse(Modem.ModemStatus.WRONG_RESPONSE) : Exit Sub
            End If
        Next
        modemResponse(Modem.ModemStatus.NO_ANSWER)

    End Sub
    ''' <summary>
    ''' Reads whatever is waiting on the serial port and logs it; it returns True whenever the read
    ''' completes.
    ''' </summary>
    Public Function ReadModemDisconnesso() As Boolean
        Dim resByte As Byte() = mCom.ReceiveSync()
        Dim response As String = System.Text.Encoding.ASCII.GetString(resByte).Trim
        log(response, TipoLog.Connessione)

        Return True
    End Function

    ''' <summary>
    ''' Resets the modem's command state; for every status except CONNECTED it then closes the
    ''' links, clears both modem flags and throws with the status name, while CONNECTED is only
    ''' logged.
    ''' </summary>
    Private Sub modemResponse(ByVal status As Modem.ModemStatus)
        mModem.ResetCommand()
        Select Case status
            Case Modem.ModemStatus.ERROR
                disconnettiInternal()
                Throw New Exception("Stato modem: " & status.ToString)
            Case Modem.ModemStatus.WRONG_RESPONSE
                disconnettiInternal()
                Throw New Exception("Stato modem: " & status.ToString)
            Case Modem.ModemStatus.NO_ANSWER
                disconnettiInternal()
                Throw New Exception("Stato modem: " & status.ToString)
            Case Modem.ModemStatus.NO_DIALTONE
                disconnettiInternal()
                Throw New Exception("Stato modem: " & status.ToString)
            Case Modem.ModemStatus.BUSY
                disconnettiInternal()
                Throw New Exception("Stato modem: " & status.ToString)
            Case Modem.ModemStatus.NO_CARRIER
                disconnettiInternal()
                Throw New Exception("Stato modem: " & status.ToString)
            Case Modem.ModemStatus.CONNECTED
                log("Stato modem: " & status.ToString, TipoLog.Connessione)
        End Select
    End Sub

    ''' <summary>
    ''' Does nothing while a modem call is active, so ordinary callers cannot drop the line;
    ''' DisconnettiModem ends the call.
    ''' </summary>
    Public Sub Disconnetti()
        If mIsModem Then
            Exit Sub
        End If
        disconnettiInternal()
    End Sub
    ''' <summary>
    ''' Closes whichever link is open and clears both modem flags, after which isTcp again follows
    ''' Config.IsModbusTCP.
    ''' </summary>
    Private Sub disconnettiInternal()
        If mCom.IsConnected Then
            mCom.Disconnect()
        End If
        If mTcp.IsConnected Then mTcp.Disconnect()
        mIsModem = False
        mModemConnected = False
    End Sub
    Public Sub DisconnettiModem()
        disconnettiInternal()
    End Sub


    Public ReadOnly Property InBufferCount() As Integer
        Get
            Return collegamento.InBufferCount
        End Get
    End Property

    Private Sub mCom_Error(ByVal sender As Object, ByVal e As MsgEventArgs) Handles mCom.Error
        log(e.Message, TipoLog.Errore)
    End Sub

    Private Delegate Sub logDel(ByVal s As String, ByVal tipo As TipoLog)
    ''' <summary>
    ''' Maps N, E and O to 0, 2 and 1; any other string falls through and returns 0, the Integer
    ''' default.
    ''' </summary>
    Private Function parityStrToInt(ByVal parity As String) As Integer
        Select Case parity
            Case "N"
                Return 0
            Case "E"
                Return 2
            Case "O"
                Return 1
        End Select
    End Function
    ''' <summary>
    ''' 1 gives one stop bit; every other value, 0 included, gives two.
    ''' </summary>
    Private Function stopBitsStrToInt(ByVal StopBit As Integer) As StopBitEnum
        If StopBit = 1 Then
            Return StopBitEnum.One
        Else
            Return StopBitEnum.Two
        End If
    End Function
    ''' <summary>
    ''' Raw bytes are logged as ASCII text or as hyphen-separated hex pairs, so {1, 171} in hex
    ''' becomes "01-AB".
    ''' </summary>
    Private Overloads Sub dataLog(ByVal bytes As Byte(), ByVal send As Boolean, ByVal isASCII As Boolean)
        Dim sBytes As String
        If isASCII Then
            sBytes = System.Text.Encoding.ASCII.GetString(bytes)
        Else
            sBytes = BitConverter.ToString(bytes)
        End If
        dataLog(sBytes, send)
    End Sub
    ''' <summary>
    ''' Prefixes "=&gt; " for sent data and "&lt;= " for received data, then logs as DatiDimensore.
    ''' </summary>
    Private Overloads Sub dataLog(ByVal str As String, ByVal send As Boolean)
        Dim pre As String
        If send Then
            pre = "=> "
        Else
            pre = "<= "
        End If
        log(pre & str, TipoLog.DatiDimensore)
    End Sub
    ''' <summary>
    ''' When called off the target's thread it queues itself there with BeginInvoke and does not
    ''' wait, so the serial and modem code is not held up by logging.
    ''' </summary>
    Private Sub log(ByVal s As String, ByVal tipo As TipoLog)
        If mTarget.InvokeRequired Then
            mTarget.BeginInvoke(New logDel(AddressOf log), New Object() {s, tipo})
        Else
            mLog.Scrivi(s, tipo)
        End If
    End Sub
End Class
