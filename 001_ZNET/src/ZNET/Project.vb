' Runs data acquisition for one recorder: it connects to a device over Modbus TCP or serial RTU
' (or simulates values in demo mode), keeps each channel's value, graph history and alarms
' current, and records samples to a database file. Polling is a chain driven by the connection's
' events. Connetti leads to the Connected event, which calls polling; a sent command waits for
' DataReceived or TimeOut, and each of those sends the next command. The one-shot polling timer
' takes over only when no channel is due. A separate one-second timer refreshes formula channels.
' A sampling timer writes rows to the open database connection, and a scheduler timer starts and
' stops recording by digital input, periodic or fixed timetable, printing reports when a recording
' stops.
Imports System.IO
Imports System.Timers
Imports Landador.DriverIO
Imports System.ComponentModel
Imports System.Data.OleDb
Imports Landador.Parser
Imports Landador.Configurazione
Imports Landador.McLog

Namespace ZNET
Partial Public Class Project

    ''' <summary>
    ''' Milliseconds the one-shot polling timer waits before looking again for a channel that is
    ''' due, used only when the last search found nothing to send.
    ''' </summary>
    Private Const MsTimerPolling = 100.0
    Private mDR As DataRec.DataRecorder
    ''' <summary>
    ''' Object used to marshal log writes onto its thread via BeginInvoke, and given to the
    ''' scheduler timer as its synchronizing object.
    ''' </summary>
    Private target As ISynchronizeInvoke
    Private mCanali As Channels
    ''' <summary>
    ''' Declared WithEvents, so assigning Nothing in Disconnetti also detaches the Connected, Error,
    ''' TimeOut and DataReceived handlers from the old connection.
    ''' </summary>
    Private WithEvents mConn As ConnectionBase


    ''' <summary>
    ''' Started only when pollingDispositivo reports nothing was sent; initPolling sets AutoReset to
    ''' False, so each Start gives a single Elapsed.
    ''' </summary>
    Private WithEvents mTimerPolling As New System.Timers.Timer(MsTimerPolling)
    Private WithEvents mTimerErrore As New System.Timers.Timer
    ''' <summary>
    ''' Started by Connetti in both modes; outside demo mode its handler still recomputes formula
    ''' channels and their alarms each second.
    ''' </summary>
    Private WithEvents mTimerDemo As New System.Timers.Timer(1000) 'Timer che emula delle variabili demo
    ''' <summary>
    ''' Phase of the demo sine waves, advanced by 0.05 per demo tick and returned by getVariable for
    ''' any name in a demo formula.
    ''' </summary>
    Private x As Double = 0
    Private WithEvents mTimerGrafico As New System.Timers.Timer
    Private WithEvents mTimerDelay As New System.Timers.Timer
    ''' <summary>
    ''' Minimum milliseconds since a channel's last reading before it is read again, compared with
    ''' MsTrascorsi in pollingDispositivo.
    ''' </summary>
    Private mRefreshTime As Integer = 500
    ''' <summary>
    ''' Seconds to wait after a connection error before reconnecting; converted to milliseconds in
    ''' mConn_Error, so 10 gives 10000 ms.
    ''' </summary>
    Private mWatchTime As Integer = 10
    Private mDelay As Integer 'Attesa dopo ogni comando
    ''' <summary>
    ''' Consecutive resends of bytComando after timeouts, cleared on any response while connected
    ''' and when the retry limit is reached.
    ''' </summary>
    Private mRetry As Short
    Private mStato As StatoEnum
    ''' <summary>
    ''' Index into mCanali of the channel whose command is in flight; the next search in
    ''' pollingDispositivo starts from it.
    ''' </summary>
    Private mVarCorr As Integer
    ''' <summary>
    ''' Last command sent, kept so mConn_TimeOut can resend it unchanged apart from the TCP
    ''' transaction byte.
    ''' </summary>
    Private bytComando() As Byte
    Private mSelectedPage As Integer
    ''' <summary>
    ''' Shared time axis for every channel's DataPoints list; index k of TimePoints pairs with index
    ''' k of each DataPoints list, so all lists are shifted together.
    ''' </summary>
    Public TimePoints As New List(Of Date)

    ''' <summary>
    ''' Resolves identifiers in channel formulas to live channel values through getChannelValue.
    ''' </summary>
    Private mEval As Evaluator
    ''' <summary>
    ''' Demo evaluator whose variable lookup returns x for every name, so any identifier in a demo
    ''' formula becomes the current phase.
    ''' </summary>
    Private mEvalDemo As Evaluator

    Private mSchedulerStarted As Boolean = False
    Private WithEvents mTimerScheduler As Landador.Controlli.SyncTimer
    Private mStartTime As DateTime
    Private mStopTime As DateTime
    Private mNomeFileMDB As String = String.Empty
    ''' <summary>
    ''' Set when any alarm row is inserted during a recording and cleared by StartRecording;
    ''' stampaReport prints the alarm report only when it is set.
    ''' </summary>
    Private mAlmenoUnAllarme As Boolean

    Public Event StateChanged As StateChangedEventHandler

    ''' <summary>
    ''' Channels are created one per row of the recorder's channel table, in row order. That order
    ''' is the index used by polling, by the 64-column data tables and by the report queries, so it
    ''' must stay stable between creating the tables and writing to them.
    ''' </summary>
    Public Sub New(ByVal recorder As DataRec.DataRecorder, ByVal target As ISynchronizeInvoke)

        mEval = New Evaluator(AddressOf getChannelValue)
        mEval.AddFunctions(Landador.Parser.Functions.MathFunctions.Default)
        ' Demo formulas use their own evaluator so the phase lookup never mixes with real channel
        ' lookups.
        mEvalDemo = New Evaluator(AddressOf getVariable)
        mEvalDemo.AddFunctions(Landador.Parser.Functions.MathFunctions.Default)

        mDR = recorder
        Me.target = target
        mCanali = New Channels()

        Dim c As Channel
        Dim tableChannels As DataRec.DataRecDS.ChannelsDataTable = recorder.Tabelle.Channels
        For i As Integer = 0 To tableChannels.Rows.Count - 1
            c = New Channel(Me, tableChannels.Rows(i))
            mCanali.Add(c)
        Next
        tableChannels = Nothing

        ' Graph timer period in milliseconds; TimerGrafico_Elapsed re-reads GraphDuration on every
        ' tick so later changes take effect.
        mTimerGrafico.Interval = mDR.GraphDuration

        ' When the configured download folder is missing, it falls back to a Download folder
        ' beside the recorder file; the fallback is not created here.
        If Not IO.Directory.Exists(mDR.CartellaDownload) Then
            mDR.CartellaDownload = IO.Path.GetDirectoryName(mDR.File) + "\Download"
        End If

    End Sub

    Public ReadOnly Property Canali As Channels
        Get
            Return mCanali
        End Get
    End Property

    Public Property SchedulerStarted As Boolean
        Get
            Return mSchedulerStarted
        End Get
        Set(ByVal value As Boolean)
            ' The scheduler timer is created on the first enable and reused afterwards; disabling
            ' only stops it, so re-enabling restarts the same instance.
            mSchedulerStarted = value
            If value Then
                If mTimerScheduler Is Nothing Then
                    mTimerScheduler = New Landador.Controlli.SyncTimer
                    mTimerScheduler.SynchronizingObject = target
                    mTimerScheduler.AutoReset = True
                    mTimerScheduler.Interval = Landador.Controlli.SyncTimer.Intervals.Sec
                End If
                mTimerScheduler.Start()
            Else ' disabilitato
                If mTimerScheduler IsNot Nothing Then mTimerScheduler.Stop()
            End If
        End Set
    End Property

    Public ReadOnly Property DR As DataRec.DataRecorder
        Get
            Return mDR
        End Get
    End Property

    Public Property Stato As StatoEnum
        Get
            Return mStato
        End Get
        Set(ByVal value As StatoEnum)
            ' StateChanged is raised only on a real change; Pause, StartRecording and
            ' StopRecording raise it themselves with an unchanged state to signal recording
            ' changes.
            If value <> mStato Then
                mStato = value
                RaiseEvent StateChanged(Me, New StateChangedEventArgs(mStato))
            End If
        End Set
    End Property

    Public Property RefreshTime As Integer
        Get
            Return mRefreshTime
        End Get
        Set(ByVal value As Integer)
            mRefreshTime = value
        End Set
    End Property

    Public ReadOnly Property TipoConnessione As ZNET.Modbus.Protocollo
        Get
            Return mDR.Protocollo
        End Get
    End Property

    Public Property SelectedPage As Integer
        Get
            Return mSelectedPage
        End Get
        Set(ByVal value As Integer)
            mSelectedPage = value
        End Set
    End Property

#Region "Gestione Timer"

#Region "Timer Errore non connessione"
    'Dopo un po' il polling fallisce
    Private Sub TimerErroreElapsed(ByVal source As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles mTimerErrore.Elapsed
        ' Stopped first so the reconnect attempt runs once per error; a new error event starts it
        ' again.
        mTimerErrore.Stop()
        ' Disconnetti acts here because mConn_Error left the state at Errore. It sets the state to
        ' Disconnesso, which is the precondition Connetti checks before building a new connection.
        Disconnetti()
        Connetti()
    End Sub
#End Region

#Region "Timer Delay"
    Private Sub TimerDelayElapsed(ByVal source As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles mTimerDelay.Elapsed
        ' One-shot delay between a response and the next command; it is stopped before polling so
        ' it does not fire again.
        mTimerDelay.Stop()
        polling()
    End Sub
#End Region

#Region "Timer Polling Variabili"
    Private Sub TimerPolling_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles mTimerPolling.Elapsed
        ' Skips the tick when the state has left Connesso, so the chain ends after a disconnect or
        ' error.
        If Stato = ZNET.StatoEnum.Connesso Then polling()
    End Sub
#End Region

#Region "Timer Demo"
    Private Sub TimerDemo_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles mTimerDemo.Elapsed
        ' In demo mode every non-formula channel is simulated. Outside demo mode only formula
        ' channels are handled here, because polled channels get values and alarms in
        ' mConn_DataReceived.
        If mDR.DemoMode Then
            x += 0.05
            Dim formula As String
            Dim value As Double
            'Prima arriva a RV
            For i As Integer = 0 To mCanali.Count - 1
                Dim c As Channel = mCanali.Item(i)
                ' Simulated raw values are set first, so the second pass, which updates formula
                ' channels, runs after every raw channel has this tick's value.
                If Not c.ISFormula Then 'non calcolo le formule
                    Try
                        formula = c.ChannelRow.Description
                        ' A description starting with "=" supplies the demo formula itself;
                        ' anything else gets a generated sine wave.
                        If formula.StartsWith("=") Then
                            formula = formula.Substring(1)
                        Else
                            ' Sine swings between the scale limits with a phase offset of i·π/8
                            ' per channel. For ISIng 0, FSIng 100 and i = 2 the text is "50 *
                            ' sin(x + 0.785…) + 50", ranging 0 to 100.
                            formula = ((c.ChannelRow.FSIng - c.ChannelRow.ISIng) / 2).ToString(System.Globalization.CultureInfo.InvariantCulture) + " * sin(x + " + (i * Math.PI / 8).ToString(System.Globalization.CultureInfo.InvariantCulture) + ") + " + ((c.ChannelRow.FSIng + c.ChannelRow.ISIng) / 2).ToString(System.Globalization.CultureInfo.InvariantCulture)
                        End If

                        ' Timer events run on pool threads, so access to the shared evaluator is
                        ' serialized; a formula that fails to evaluate gives 0 instead of stopping
                        ' the loop.
                        SyncLock mEvalDemo
                            Try
                                value = mEvalDemo.EvalDouble(formula)
                            Catch ex As Exception
                                value = 0
                            End Try
                        End SyncLock

                        ' Digital channels become True when the simulated value is above 5000 and
                        ' False otherwise.
                        If c.IsDigital Then
                            c.Value = value > 5000
                        Else
                            c.Value = value
                        End If
                        c.Valido = True
                        c.TimeStamp = Now
                    Catch ex As Exception
                        Logger.WriteError(ex.ToString)
                    End Try
                End If
            Next

            'Secondo formule
            For i As Integer = 0 To mCanali.Count - 1
                ' Formula channels are recalculated only after every simulated raw value for this
                ' tick is set.
                Dim c As Channel = mCanali.Item(i)
                If c.ISFormula Then
                    c.UpdateValue()
                End If
            Next

            'Terzo gestione allarmi
            For i As Integer = 0 To mCanali.Count - 1
                Dim c As Channel = mCanali.Item(i)
                ' Alarm rows are written only while the database connection is open; a failed
                ' insert is logged with its query and does not stop the other channels.
                If Recording AndAlso c.AlarmWrite Then
                    Try
                        FunzioniDB.EseguiComando(mDBConn, c.AlarmQuery)
                        mAlmenoUnAllarme = True
                    Catch ex As Exception
                        Logger.Scrivi(ex.Message, TipoLog.Errore)
                        Logger.Scrivi(c.AlarmQuery, TipoLog.Errore)
                    End Try
                End If
            Next
        Else
            'Prima aggiorno canali calcolati
            For i As Integer = 0 To mCanali.Count - 1
                ' Outside demo mode this timer recalculates formula channels once a second from
                ' the latest polled values.
                Dim c As Channel = mCanali.Item(i)
                If c.ISFormula Then
                    c.UpdateValue()
                End If
            Next

            'Poi allarmi
            For i As Integer = 0 To mCanali.Count - 1
                Dim c As Channel = mCanali.Item(i)
                ' Only formula channels are checked here, since polled channels write their alarms
                ' when their response arrives.
                If Recording AndAlso c.ISFormula AndAlso c.AlarmWrite Then
                    Try
                        FunzioniDB.EseguiComando(mDBConn, c.AlarmQuery)
                        mAlmenoUnAllarme = True
                    Catch ex As Exception
                        Logger.Scrivi(ex.Message, TipoLog.Errore)
                        Logger.Scrivi(c.AlarmQuery, TipoLog.Errore)
                    End Try
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Ignores the name: every identifier in a demo formula evaluates to the current phase x.
    ''' </summary>
    Private Function getVariable(ByVal name As String) As Object
        Return x
    End Function
#End Region

#End Region

#Region "Eventi DriverIO"

#Region "Connection Handlers"

    Private Sub mConn_Connected(ByVal sender As Object, ByVal e As System.EventArgs) Handles mConn.Connected
        ' The state is set before initPolling so that polling, which requires Connesso, is allowed
        ' to send.
        Stato = StatoEnum.Connesso
        ' initPolling returns False when there are no channels, leaving the state at Errore and
        ' sending nothing.
        If initPolling() Then
            polling()
        End If
    End Sub

#End Region

#Region "Error Handlers"

    Private Sub mConn_Error(ByVal sender As Object, ByVal e As Landador.DriverIO.MsgEventArgs) Handles mConn.Error
        ' Leaving Connesso makes polling and the polling timer handler do nothing until the
        ' reconnect timer rebuilds the connection.
        Stato = StatoEnum.Errore
        Logger.WriteError(e.Message)
        mTimerErrore.Interval = mWatchTime * 1000
        mTimerErrore.Start()
    End Sub
#End Region

#Region "Data Handlers"

#Region "TimeOut Handler"
    Private Sub mConn_TimeOut(ByVal sender As Object, ByVal e As System.EventArgs) Handles mConn.TimeOut
        Try
            Logger.WriteTrace("Retry n.: " & mRetry)
            ' With Retry = 2, the first two timeouts resend the same command (mRetry 0→1→2) and
            ' the third gives up, so a channel gets 1 + Retry attempts before polling moves on.
            If mRetry = mDR.Retry Then
                mRetry = 0
                Logger.WriteError("TimeOut")
                ' On giving up, the next search starts after the silent channel. Its valid flag
                ' and timestamp are left as they were.
                mVarCorr = (mVarCorr + 1) Mod mCanali.Count
                polling()
            Else
                mRetry += 1
                ' Byte 1 of a Modbus TCP frame is the low byte of the transaction identifier, so
                ' each resend carries a fresh counter value.
                If TipoConnessione = ZNET.Modbus.Protocollo.ModbusTCP Then
                    bytComando(1) = contatore_TCPIP()
                End If
                ' The resend goes out directly without passing through polling, so it is not
                ' subject to the state check or the delay timer.
                DataLog(bytComando, True)
                mConn.SendAndReceive(bytComando)
            End If
        Catch ex As Exception
            Logger.WriteException(ex.ToString)
        End Try
    End Sub
#End Region

#Region "Data Received Handler"
    Private Sub mConn_DataReceived(ByVal sender As Object, ByVal e As DataEventArgs) Handles mConn.DataReceived
        'Vado ad interpretare la risposta
        DataLog(e.Bytes, False)
        ' The response is matched to the channel at mVarCorr, which relies on having at most one
        ' command in flight at a time.
        Dim c = mCanali.Item(mVarCorr)
        With c
            ' Responses arriving after the state left Connesso are logged only; the channel is not
            ' updated.
            If Stato = StatoEnum.Connesso Then
                mRetry = 0
                ' A Modbus exception response marks the channel invalid and logs the driver's
                ' error description instead of parsing a value.
                If Not ZNET.Modbus.DriverModbus.CodiceDiErrore(TipoConnessione, e.Bytes) Then
                    Try
                        ' A write acknowledgement only logs the set or reset; read responses are
                        ' decoded into the channel by the driver.
                        If (c.InScrittura) Then
                            If CBool(c.ValoreDaScrivere) Then
                                InfoLog("Set Output Channel: " & c.ChannelRow.Name)
                            Else
                                InfoLog("Reset Output Channel: " & c.ChannelRow.Name)
                            End If
                        Else
                            ZNET.Modbus.DriverModbus.ValoreVariabile(TipoConnessione, e.Bytes, c)
                        End If
                        .Valido = True
                    Catch ex As Exception
                        Logger.Scrivi(ex.ToString, TipoLog.Errore)
                        .Valido = False
                    End Try
                Else ' il response contiene un messaggio di errore
                    Logger.Scrivi(ZNET.Modbus.DriverModbus.DescrizioneErrore, TipoLog.Avviso)
                    .Valido = False 'Variabile non valida
                End If
                ' The timestamp is updated even when the response was invalid, recording when the
                ' channel was last answered.
                .TimeStamp = Now
                ' Clearing InScrittura makes the next response for this channel be treated as a
                ' read again.
                .InScrittura = False
                'Gestione Allarmi
                If Recording AndAlso .AlarmWrite Then
                    Try
                        FunzioniDB.EseguiComando(mDBConn, .AlarmQuery)
                        mAlmenoUnAllarme = True
                    Catch ex As Exception
                        Logger.Scrivi(ex.Message, TipoLog.Errore)
                        Logger.Scrivi(.AlarmQuery, TipoLog.Errore)
                    End Try
                End If
            End If
        End With
        'Se è previsto un ritardo lo lancio altrimenti pollingo subito
        If mDelay > 0 Then
            ' The delay timer's Elapsed calls polling, so a positive mDelay inserts a pause
            ' between the response and the next command.
            mTimerDelay.Start()
        Else
            polling()
        End If
    End Sub
#End Region

#End Region

#End Region

#Region "Gestione Connessione"
    Public Sub Connetti()

        ' Does nothing unless the state is Disconnesso, so a second call while connecting or
        ' connected is ignored.
        If Stato = StatoEnum.Disconnesso Then
            ' Started in both modes because outside demo mode it still updates formula channels
            ' and their alarms.
            mTimerDemo.Start()
            With mDR
                ' Demo mode goes straight to Connesso without a device connection and resets the
                ' sine phase.
                If .DemoMode Then
                    Stato = StatoEnum.Connesso
                    x = 0
                    initGrafici()
                Else
                    ' For the TCP case stopBit stays at its default value; the TCP connection
                    ' receives it with the serial parameters but the code here does not set it.
                    Dim stopBit As Landador.DriverIO.StopBitEnum
                    Select Case .Protocollo
                        Case DataRec.ConnectionType.TCP
                            Me.mConn = New Landador.DriverIO.TCP(FormMain)
                        Case DataRec.ConnectionType.RTU
                            Me.mConn = New Landador.DriverIO.COM2(FormMain)
                            ' Serial reads use a 50 ms gap between bytes as the read interval
                            ' timeout.
                            CType(Me.mConn, Landador.DriverIO.COM2).ReadIntervalTimeout = 50
                            ' Any StopBits value other than 1 is treated as two stop bits.
                            If .StopBits = 1 Then
                                stopBit = StopBitEnum.One
                            Else 'StopBits=2
                                stopBit = StopBitEnum.Two
                            End If
                    End Select
                    ' Connecting is set before Connect; the Connected or Error event moves the
                    ' state on from there.
                    Stato = StatoEnum.Connecting
                    Me.mConn.Connect(.TCPAddress, .TCPPort, .COMPort, .Baudrate, .DataBits, stopBit, .Parity)
                End If
            End With
        End If
    End Sub


    Public Sub Disconnetti()
        ' Calling it when already disconnected does nothing. The state is changed first so every
        ' handler gated on Connesso stops the polling chain.
        If Stato <> StatoEnum.Disconnesso Then
            Stato = StatoEnum.Disconnesso
            If mDR.DemoMode Then
                mTimerDemo.Stop()
                mTimerGrafico.Stop()
            Else
                mTimerDemo.Stop()
                mTimerErrore.Stop()
                mTimerPolling.Stop()
                mTimerDelay.Stop()
                mTimerGrafico.Stop()
                ' Releasing the connection detaches its WithEvents handlers, and Connetti creates
                ' a new one.
                If Me.mConn IsNot Nothing Then
                    Me.mConn.Disconnect()
                    Me.mConn = Nothing
                End If
            End If
        End If
    End Sub

    Public Sub ResetOutput()
        ' Queues writes rather than sending them. pollingDispositivo gives channels with Scrivi
        ' set priority over reads, so these go out on the next polling passes.
        For i As Integer = 0 To Canali.Count - 1
            Dim c As Channel = Canali(i)
            ' Only output channels that are enabled, linked and currently on are reset to False.
            If c.OutputEnable AndAlso c.OutputChannel IsNot Nothing AndAlso CBool(c.OutputChannel.Value) Then
                c.OutputChannel.ValoreDaScrivere = False
                c.OutputChannel.Scrivi = True
            End If
        Next
    End Sub

#Region "Polling"

    'Metodo che inizia Polling
    Private Function initPolling() As Boolean
        ' An empty channel list would make the modulo arithmetic in pollingDispositivo divide by
        ' zero, so it is stopped here with a warning and Errore state.
        If mCanali.Count = 0 Then
            Logger.Scrivi(ZNET.Risorse.Testi.NoVariabile, TipoLog.Avviso)
            Disconnetti()
            Stato = StatoEnum.Errore
            Return False
        End If
        ' The connection timeout comes from the recorder settings and governs when the TimeOut
        ' event is raised.
        mConn.SetTimeout(mDR.Timeout)
        ' One-shot mode means the polling timer fires once per Start, so polling never overlaps
        ' with a command still in flight.
        mTimerPolling.AutoReset = False
        If mDelay > 0 Then
            mTimerDelay.Interval = mDelay
        End If
        initGrafici()
        Return True
    End Function

    ''' <summary>
    ''' Entry point for every polling step. It does nothing outside Connesso, and starts the
    ''' one-shot polling timer only when no command was sent.
    ''' </summary>
    Private Sub polling()
        Try
            If Stato = ZNET.StatoEnum.Connesso Then
                ' pollingDispositivo returns False once a command is on the wire; the response or
                ' timeout handler then drives the next step.
                If pollingDispositivo() Then
                    mTimerPolling.Start()
                End If
            End If
        Catch ex As Exception
            Logger.WriteException(ex.ToString)
        End Try
    End Sub

    'Metodo mai richiamato direttamente, usare polling
    Private Function pollingDispositivo() As Boolean
        ' Stays True when a channel with a pending write is found, and becomes False when the
        ' first scan wraps without one, which enables the refresh scan.
        Dim ableToStopPolling = True
        '**** Scorro le variabili per trovare quella da pollingare ****
        Dim VarCorrottaAppoggio As Integer = mVarCorr

        Try
            ' Scans start at mVarCorr and wrap modulo n. For example, with three channels,
            ' mVarCorr = 1 and no writes pending, the first scan visits 1, 2, 0 and returns to 1.
            ' The refresh scan then picks channel 2 if its MsTrascorsi is 600 with RefreshTime at
            ' 500.
            Dim n As Integer = mCanali.Count
            Dim c As Channel = mCanali.Item(VarCorrottaAppoggio)
            ' Pending writes on non-formula channels win over reads; the channel at mVarCorr
            ' itself is checked first.
            While Not (c.Scrivi AndAlso Not c.ISFormula) 'variabile in scrittura da soddisfare
                VarCorrottaAppoggio = (VarCorrottaAppoggio + 1) Mod n
                c = mCanali.Item(VarCorrottaAppoggio)
                If VarCorrottaAppoggio = mVarCorr Then
                    ableToStopPolling = False
                    Exit While
                End If
            End While

            ' Runs only when no write is pending and c is back at mVarCorr after the wrap.
            If Not ableToStopPolling Then
                ' Looks for a non-formula channel whose last reading is at least RefreshTime old;
                ' a full wrap means none is due and True starts the polling timer.
                While Not (c.MsTrascorsi >= RefreshTime AndAlso Not c.ISFormula) 'ritardo da soddisfare
                    VarCorrottaAppoggio = (VarCorrottaAppoggio + 1) Mod n
                    c = mCanali.Item(VarCorrottaAppoggio)
                    If VarCorrottaAppoggio = mVarCorr Then
                        Return True
                    End If
                End While
            End If

            ' The chosen index is stored so the response, the timeout and the next search all
            ' refer to this channel.
            mVarCorr = VarCorrottaAppoggio

            'Disegno Comando
            If c.Scrivi Then
                bytComando = ZNET.Modbus.DriverModbus.ComandoScrittura(TipoConnessione, c, contatore_TCPIP)
            Else
                bytComando = ZNET.Modbus.DriverModbus.ComandoLettura(TipoConnessione, c, contatore_TCPIP)
            End If

            ' A Nothing command from the driver means this channel cannot be polled, and True
            ' hands control to the polling timer.
            If Not bytComando Is Nothing Then
                'Invio comando
                DataLog(bytComando, True)
                mConn.SendAndReceive(bytComando)
                ' False tells polling not to start the timer, since a response or timeout will
                ' continue the chain.
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Logger.WriteException(ex.ToString)
            ' Any failure is treated like nothing sent, so the polling timer retries instead of
            ' the chain stopping.
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Static counter kept per instance that returns its current value and then advances. From 255
    ''' it returns 255 and wraps to 0.
    ''' </summary>
    Private Function contatore_TCPIP() As Byte
        'Conforme ModbusTCP    Aggiunto 11/03/2005
        Static c As Byte = 0
        Dim ritorno As Byte = c
        ' c + 1 is computed as Integer, so 255 + 1 gives 256, and Mod 256 brings it back to 0
        ' before it is stored in the Byte.
        c = (c + 1) Mod 256
        Return ritorno
    End Function
#End Region

#End Region

#Region "Grafici"
    ''' <summary>
    ''' On the first call the 600-point window is filled; on later connects a single gap point is
    ''' appended, so the history survives reconnects.
    ''' </summary>
    Private Sub initGrafici()
        If TimePoints.Count = 0 Then
            'Inizializzo l'ascissa di tutti i grafici
            Dim t As Date = Now.AddMilliseconds(-600.0 * DR.GraphDuration)
            TimePoints.Clear()
            For i As Integer = 0 To 599
                TimePoints.Add(t.AddMilliseconds(i * DR.GraphDuration))
            Next
            ' Single.MaxValue marks "no data" in DataPoints, the same marker used for invalid
            ' readings.
            Dim a(599) As Single
            For i As Integer = 0 To 599
                a(i) = Single.MaxValue
            Next
            For i As Integer = 0 To Canali.Count - 1
                Canali(i).DataPoints.Clear()
                Canali(i).DataPoints.AddRange(a)
            Next
        Else
            'aggiorno l'ordinata
            Dim t As Date = Now
            ' Drops the oldest point and adds a gap at now, keeping every list at its current
            ' length and aligned with TimePoints.
            TimePoints.RemoveAt(0)
            TimePoints.Add(t)

            For i As Integer = 0 To Canali.Count - 1
                Canali(i).DataPoints.RemoveAt(0)
                Canali(i).DataPoints.Add(Single.MaxValue)
            Next
        End If
        ' Graph sampling starts here and continues until Disconnetti stops the timer.
        mTimerGrafico.Start()
    End Sub


    ''' <summary>
    ''' Appends one point per tick to TimePoints and to every channel, keeping the window at 600
    ''' points once full.
    ''' </summary>
    Private Sub TimerGrafico_Elapsed(ByVal sender As System.Object, ByVal e As ElapsedEventArgs) Handles mTimerGrafico.Elapsed
        ' Re-reads GraphDuration each tick so a changed graph period takes effect without
        ' restarting.
        If mTimerGrafico.Interval <> mDR.GraphDuration Then
            mTimerGrafico.Interval = mDR.GraphDuration
        End If

        'Aggiungo il nuovo Punto
        If TimePoints.Count = 600 Then
            ' At 600 points the oldest is removed from the time axis and from every channel before
            ' appending, so the indexes stay paired.
            TimePoints.RemoveAt(0)
            For i As Integer = 0 To Canali.Count - 1
                Canali(i).DataPoints.RemoveAt(0)
            Next
        End If
        ' Uses the timer's signal time rather than the current time, so the axis reflects when the
        ' tick was raised.
        TimePoints.Add(e.SignalTime)

        For i As Integer = 0 To Canali.Count - 1
            With Canali(i)
                ' Invalid channels get the Single.MaxValue gap marker instead of their last value.
                If .Valido Then
                    .DataPoints.Add(.ScaledValue)
                Else
                    .DataPoints.Add(Single.MaxValue)
                End If
            End With
        Next
    End Sub

#End Region

#Region "Scheduler"

    Private WithEvents mSamplingTimer As SamplingTimer
    Private mPause As Boolean
    ''' <summary>
    ''' Pause only exists while recording: reading it otherwise gives False, and setting it
    ''' otherwise is ignored.
    ''' </summary>
    Public Property Pause() As Boolean
        Get
            If Not Recording Then
                Return False
            Else
                Return mPause
            End If
        End Get
        Set(ByVal value As Boolean)
            If Recording Then
                mPause = value
                ' Raised with the unchanged state only to tell listeners that the recording status
                ' changed.
                RaiseEvent StateChanged(Me, New StateChangedEventArgs(mStato))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Recording is derived from the database connection, so closing or losing the connection ends
    ''' recording for every check that uses this property.
    ''' </summary>
    Public ReadOnly Property Recording As Boolean
        Get
            Return mDBConn IsNot Nothing AndAlso mDBConn.State = ConnectionState.Open
        End Get
    End Property

    ''' <summary>
    ''' The file must be opened before the tables are created. The alarm flag and pause are cleared
    ''' so the report reflects only this recording.
    ''' </summary>
    Public Sub StartRecording()
        mAlmenoUnAllarme = False
        mPause = False
        ' creaFileDati creates the data file and returns its connection, which is opened on the
        ' next line.
        mDBConn = creaFileDati()
        mDBConn.Open()
        creaTabelleDati(mDBConn, "DataTable")
        creaTabellaCanali(mDBConn)
        creaTabellaAllarmi(mDBConn)
        ' A new sampling timer is created for each recording from the recorder's sampling and
        ' saving times.
        mSamplingTimer = New SamplingTimer(mDR.SamplingTime, Me.mDR.SavingTime)
        mSamplingTimer.Start()
        mStartTime = Now
        ' The state value itself does not change here; the event notifies listeners that recording
        ' started.
        RaiseEvent StateChanged(Me, New StateChangedEventArgs(mStato))
    End Sub

    Public Sub StopRecording()
        ' Does nothing when not recording. Closing the connection makes Recording False before the
        ' report is printed.
        If Recording Then
            'Resetto timer su output
            For i As Integer = 0 To Canali.Count - 1
                Canali(i).ResetOutputTimer()
            Next
            mPause = False
            mSamplingTimer.Stop()
            ' The report opens the data file read-only through its own connection once this one is
            ' closed.
            mDBConn.Close()
            mStopTime = Now
            ' Prints the reports for the span just recorded, subject to the licence and report
            ' settings.
            stampaReport(mStartTime, mStopTime, mNomeFileMDB)
            RaiseEvent StateChanged(Me, New StateChangedEventArgs(mStato))
        End If
    End Sub

    ''' <summary>
    ''' Splits channels into tables of 64 in index order. For 150 channels, DataTable0 holds 0–63,
    ''' DataTable1 holds 64–127 and DataTable2 holds the remaining 22. A channel at index n is in
    ''' table n\64.
    ''' </summary>
    Private Sub creaTabelleDati(ByVal c As OleDbConnection, ByVal nomeTabella As String)
        ' The same split is repeated in mSamplingTimer_Sample and stampaReport, so the three must
        ' stay in step.
        Dim numeroTabelle As Integer = mCanali.Count \ 64 ' divisione tra interi
        Dim resto As Integer = mCanali.Count Mod 64 'resto
        Dim i As Integer
        For i = 0 To numeroTabelle - 1
            creaTabellaDati(c, nomeTabella & i, i * 64, 64)
        Next
        ' Any non-zero remainder counts as True. After the loop, i equals numeroTabelle, which
        ' names the last table; with fewer than 64 channels the loop does not run and it is
        ' DataTable0.
        If resto Then
            creaTabellaDati(c, nomeTabella & i, numeroTabelle * 64, resto)
        End If
    End Sub

    ''' <summary>
    ''' Column order is TimeStamp, then per channel its value and, for analog channels, _Min and
    ''' _Max. sampleDati inserts by position with no column list, so it depends on this order.
    ''' </summary>
    Private Sub creaTabellaDati(ByVal c As OleDbConnection, ByVal nomeTabella As String, ByVal index As Integer, ByVal count As Integer)
        ' TimeStamp is the primary key, so two saves with the same signal time cannot both be
        ' inserted; sampleDati logs that failure.
        Dim str As String = "CREATE TABLE " & nomeTabella & " ([TimeStamp] DateTime NOT NULL CONSTRAINT chiave PRIMARY KEY"

        Dim nome As String
        For i As Integer = index To index + count - 1
            nome = mCanali(i).ChannelRow.Name.Replace(" ", "_")
            ' Spaces in channel names become underscores in column names; the report queries apply
            ' the same replacement.
            Dim s As String = ", [" & nome & "] FLOAT"
            ' Digital channels store a single value column, while analog channels also store the
            ' minimum and maximum of the saving period.
            If Not mCanali(i).IsDigital Then
                s += ", [" & nome & "_Min] FLOAT"
                s += ", [" & nome & "_Max] FLOAT"
            End If
            str += s
        Next
        str += ")"

        FunzioniDB.EseguiComando(c, str)
    End Sub

    ''' <summary>
    ''' Writes one descriptive row per channel into the data file, so the file carries the channel
    ''' list alongside the samples.
    ''' </summary>
    Private Sub creaTabellaCanali(ByVal c As OleDbConnection)
        Dim str As String = "CREATE TABLE [Channels] ([Name] STRING (64) NOT NULL, [Description] STRING (255), [IsDigital] BIT, [UdM] STRING (32),[BeginningScale] FLOAT,[EndScale] FLOAT,[SamplingTime] INT)"
        FunzioniDB.EseguiComando(c, str)
        For i As Integer = 0 To mCanali.Count - 1
            Dim chan As Channel = mCanali(i)
            str = "INSERT INTO [Channels] VALUES ("
            ' Single quotes are doubled so names and descriptions can be embedded in SQL string
            ' literals.
            str = str + "'" & chan.ChannelRow.Name.Replace("'", "''") & "', "

            If chan.ChannelRow.IsDescriptionNull Then
                str += "'', "
            Else
                str = str + "'" & chan.ChannelRow.Description.Replace("'", "''") & "', "
            End If
            str += chan.IsDigital.ToString + ", "

            If chan.ChannelRow.IsIDUdMNull Then
                str += "'',"
            Else
                str = str + "'" & chan.ChannelRow.UdMRow.Name.Replace("'", "''") & "',"
            End If

            'Calcolo Inizio fondo scala per O.N. e O.F.F.
            If chan.IsDigital Then
                ' Digital channels are given the fixed scale 0 to 1 instead of their configured
                ' limits.
                str = str + "'0', '1',"
            Else
                str = str & "'" & chan.ChannelRow.ISIng.ToString & "', '" & chan.ChannelRow.FSIng.ToString & "',"
            End If
            str = str & "'" & mDR.SavingTime & "'"
            str += ")"
            FunzioniDB.EseguiComando(c, str)
        Next
    End Sub

    Private Sub creaTabellaAllarmi(ByVal c As OleDbConnection)
        ' The key is TimeStamp plus Channel, so a second event for the same channel at the same
        ' time fails; callers catch and log that.
        Dim str As String = "CREATE TABLE [Alarm] ([TimeStamp] DateTime NOT NULL, [Channel] STRING (64) NOT NULL, [Event] STRING (16), CONSTRAINT chiave PRIMARY KEY([TimeStamp], [Channel]))"
        FunzioniDB.EseguiComando(c, str)
    End Sub

    ''' <summary>
    ''' When e.Sampling is set, every channel accumulates a sample and, on saving ticks that are not
    ''' paused, rows are written. Otherwise the accumulators are cleared.
    ''' </summary>
    Private Sub mSamplingTimer_Sample(ByVal sender As Object, ByVal e As ZNET.SampleEventArgs) Handles mSamplingTimer.Sample
        Dim i As Integer
        Try
            If e.Sampling Then
                For i = 0 To mCanali.Count - 1
                    mCanali(i).SamplingSample()
                Next
                ' While paused, samples keep being taken but no rows are written.
                If e.Saving AndAlso Not mPause Then
                    ' Number of samples averaged per saved row. For example, SavingTime 10 and
                    ' SamplingTime 2 give 5, so the stored value is SamplingSum / 5.
                    Dim numeroCampioni As Double = mDR.SavingTime / mDR.SamplingTime
                    Dim numeroTabelle As Integer = mCanali.Count \ 64 ' divisione tra interi
                    Dim resto As Integer = mCanali.Count Mod 64 'resto
                    ' Table indexes follow creaTabelleDati's 64-channel split, so each row goes to
                    ' the table that holds those channels' columns.
                    For i = 0 To numeroTabelle - 1
                        sampleDati(e.SignalTime, numeroCampioni, "DataTable" & i, i * 64, 64)
                    Next
                    ' After the loop, i equals numeroTabelle, so the remainder is written to the
                    ' last table.
                    If Not resto = 0 Then
                        sampleDati(e.SignalTime, numeroCampioni, "DataTable" & i, numeroTabelle * 64, resto)
                    End If
                End If
            Else
                For i = 0 To mCanali.Count - 1
                    mCanali.Item(i).SamplingReset()
                Next
            End If
        Catch ex As Exception
            Logger.WriteException(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one positional INSERT for channels index to index + count − 1 and resets each
    ''' channel's accumulators so the next saving period starts empty.
    ''' </summary>
    Private Sub sampleDati(ByVal signalTime As Date, ByVal numeroCampioni As Double, ByVal nomeTabella As String, ByVal index As Integer, ByVal count As Integer)
        ' The timestamp is written as a # date literal in invariant format, so the SQL does not
        ' depend on the machine's culture.
        Dim str As String = "INSERT INTO " & nomeTabella & " VALUES (#" & signalTime.ToString(Globalization.DateTimeFormatInfo.InvariantInfo) & "#"

        For i As Integer = index To index + count - 1
            With mCanali.Item(i)
                ' Invalid sampling periods are written as NULL, with one NULL for digital channels
                ' and three for analog, matching the column layout.
                If mCanali.Item(i).IsDigital Then
                    If .SamplingIsValid Then
                        str += ",'" & .ScaledValue.ToString & "'"
                    Else
                        str += ",NULL"
                    End If
                Else
                    If .SamplingIsValid Then
                        ' Analog columns receive the average, then the minimum, then the maximum,
                        ' in the same order as the _Min and _Max columns.
                        str += ",'" & (.SamplingSum / numeroCampioni).ToString() & "','" & .SamplingMin.ToString() & "','" & .SamplingMax.ToString() & "'"
                    Else
                        str += ",NULL,NULL,NULL"
                    End If
                End If
                ' Reset happens even when the insert later fails, so a failed row's samples are
                ' dropped.
                .SamplingReset()
            End With
        Next
        str += ")"
        Try
            ' The connection may already be closed by StopRecording; failed inserts are logged and
            ' do not stop sampling.
            If mDBConn IsNot Nothing Then
                FunzioniDB.EseguiComando(mDBConn, str)
            End If
        Catch ex As Exception
            Logger.WriteException(ex.ToString)
        End Try
    End Sub

    Private mDBConn As OleDbConnection

    ''' <summary>
    ''' Renders the bytes either as ASCII text or as dash-separated hex pairs, such as "01-03-00",
    ''' before logging them.
    ''' </summary>
    Private Sub DataLog(ByVal bytes() As Byte, ByVal send As Boolean, Optional ByVal isASCII As Boolean = False)
        Dim strData As String
        If isASCII Then
            strData = System.Text.Encoding.ASCII.GetString(bytes)
        Else
            strData = System.BitConverter.ToString(bytes)
        End If

        DataLog(strData, send)
    End Sub

    ''' <summary>
    ''' Timer and connection events arrive on other threads, so the call is re-posted to the
    ''' target's thread with BeginInvoke and returns at once without waiting.
    ''' </summary>
    Private Sub DataLog(ByVal str As String, ByVal send As Boolean)
        If target.InvokeRequired Then
            Dim d As New DataLogEventHandler(AddressOf DataLog)
            target.BeginInvoke(d, New Object() {str, send})
            'CASO ASINCRONO
        Else
            Dim s As String
            ' "=> " marks bytes sent to the device and "<= " marks bytes received from it.
            If send Then
                s = "=> "
            Else
                s = "<= "
            End If
            Logger.Scrivi(s & str, TipoLog.Ricezione)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same thread marshalling as DataLog, for information messages.
    ''' </summary>
    Public Sub InfoLog(ByVal str As String)
        If target.InvokeRequired Then
            Dim d As New InfoLogEventHandler(AddressOf InfoLog)
            target.BeginInvoke(d, New Object() {str})
            'CASO ASINCRONO
        Else
            Logger.Scrivi(str, TipoLog.Info)
        End If
    End Sub

    ''' <summary>
    ''' Looks up by exact channel name, and the first match wins. A valid channel gives its scaled
    ''' value, an invalid one gives Nothing, and an unknown name gives 0.0.
    ''' </summary>
    Private Function getChannelValue(ByVal name As String) As Object
        Dim i As Integer
        For i = 0 To Canali.Count - 1
            If Canali(i).ChannelRow.Name = name Then
                If Canali.Item(i).Valido Then
                    Return Canali.Item(i).ScaledValue
                Else
                    Return Nothing
                End If
            End If
        Next
        Return 0.0
    End Function

    ''' <summary>
    ''' Returns 0 for any expression unless the program is in demo mode or the maths licence option
    ''' is present.
    ''' </summary>
    Public Function ValoreCanaleCalcolato(ByVal exp As String) As Double
        If Not (DR.DemoMode OrElse LicenzaOpzioneOK(LicenzaTipoOpzione.Matematico)) Then
            Return 0
        End If

        ' caso della versione completa con opzione MATH
        SyncLock mEval
            ' The lock serializes access to the shared evaluator, since the demo timer and other
            ' threads may evaluate at the same time.
            Return mEval.EvalDouble(exp)
        End SyncLock
    End Function

    ''' <summary>
    ''' Runs each second while the scheduler is enabled. isOrarioON turns rec into the desired
    ''' recording state, and this method starts or stops recording to match.
    ''' </summary>
    Private Sub mTimerScheduler_Elapsed(ByVal sender As Object, ByVal e As Landador.Controlli.ElapsedEventArgs) Handles mTimerScheduler.Elapsed
        ' rec starts as the current recording state because isOrarioON uses it to choose between
        ' keeping a running recording and looking for a new window.
        Dim rec As Boolean = Recording
        ' A False result means no scheduling mode applies, or its channel or time list is missing,
        ' so recording is left as it is.
        If isOrarioON(rec) Then
            If rec AndAlso Not Recording Then
                ' When disconnected, recording starts only if ConnettiSeDisconnesso allows
                ' connecting first.
                If Stato = StatoEnum.Disconnesso Then
                    If mDR.ConnettiSeDisconnesso Then
                        Connetti()
                        StartRecording()
                    End If
                ElseIf Pause Then
                    Pause = False
                Else
                    StartRecording()
                End If
            ElseIf Not rec AndAlso Recording Then
                ' Stops when the schedule says off while recording is running.
                StopRecording()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks three modes in priority order: digital input (only while connected), periodic
    ''' timetable, then fixed timetable. It returns True when a decision was made and writes the
    ''' desired recording state into inRegistrazione.
    ''' </summary>
    Private Function isOrarioON(ByRef inRegistrazione As Boolean) As Boolean
        ' Static per instance, so the end of the current periodic window survives between
        ' scheduler ticks.
        Static nextStop As Date
        Dim l As ArrayList = New ArrayList
        Dim timerOnPeriod As Boolean
        Dim d As Date = Now
        Dim dc As DataRec.DataRecorder = DR
        ' In digital-input mode the named channel's value is the desired state; an unknown channel
        ' name gives no decision.
        If dc.RecDIAbilitato AndAlso Stato = StatoEnum.Connesso Then
            ' gestione recording abilitata da canale digitale
            Dim chan As Channel = Canali.GetChannelFromName(dc.RecDIChannel)
            If chan Is Nothing Then
                Return False
            Else
                inRegistrazione = CBool(chan.Value)
                Return True
            End If
        ElseIf dc.OrarioPeriodicoAbilitato Then
            ' gestione orario periodico
            Dim intervallo As Integer = dc.Periodo * 60
            ' Start times cover three days from yesterday at the configured time. For Periodo = 6
            ' and Ora = 08:00 that is 12 starts: yesterday 08:00, 14:00, 20:00, today 02:00, and
            ' so on. A period over 24 hours gives zero starts and never turns on.
            Dim n As Integer = (24 \ dc.Periodo) * 3
            ' In 24 ore si eseguono (24 h / d.Periodo) cicli e per ogni ciclo ci
            ' sono 3 cicli, uno nella ora precedente, uno nella ora corrente,
            ' l'altro nell'ora successiva
            Dim ora As Date = d.AddDays(-1)
            ' Seconds are zeroed, so windows begin on the minute of the configured time.
            ora = New Date(ora.Year, ora.Month, ora.Day, dc.Ora.Hour, dc.Ora.Minute, 0)
            For i As Integer = 0 To n - 1
                l.Add(ora)
                ora = ora.AddHours(dc.Periodo)
            Next
            ' The list is sorted so the first matching window is the earliest.
            l.Sort()
            timerOnPeriod = False
            ' While recording, only the stored end time is checked, so the window is not re-chosen
            ' on each tick.
            If inRegistrazione Then
                timerOnPeriod = (d < nextStop) ' c'è rec, controllo che sia cinta la durata
            Else
                For i As Integer = 0 To l.Count - 1
                    ora = CDate(l(i))
                    ' A window matches when it started strictly before now and ends strictly after
                    ' now. At 14:30 with a 14:00 start and 360 minutes it matches, and nextStop
                    ' becomes 20:00.
                    If ora < d AndAlso ora.AddMinutes(intervallo) > d Then
                        nextStop = ora.AddMinutes(intervallo)
                        timerOnPeriod = True
                        Exit For
                    End If
                Next
            End If
            l.Clear()
            l = Nothing
            ' The desired state is handed back through the ByRef argument, which the scheduler
            ' compares with Recording.
            inRegistrazione = timerOnPeriod
            Return True
        ElseIf dc.OrarioFissoAbilitato Then
            ' gestione primo orario selezionato
            Dim intervallo As Integer = dc.DurataRec.Hour * 60 + dc.DurataRec.Minute
            Dim ora As Date = d
            Dim gg As Integer
            ' Scans eight days starting today, mapping Sunday to 7 so the day index matches
            ' Giorno2.
            For i As Integer = 0 To 7
                If ora.DayOfWeek = DayOfWeek.Sunday Then 'Daytime di DotNet non è uguale a un DayTime MS SQL (domenica=7)
                    gg = 7
                Else
                    gg = ora.DayOfWeek 'converto nel giorno compatibile con quello del DB
                End If
                ' Only enabled weekdays contribute, and on each one every enabled slot of the
                ' eight is added at that day's date.
                If dc.Giorno2(gg) Then
                    ' Eight time slots are checked per day, and only those flagged in
                    ' Ora2Abilitato are used.
                    For j As Integer = 0 To 7
                        If dc.Ora2Abilitato(j) Then
                            l.Add(New Date(ora.Year, ora.Month, ora.Day, dc.Ora2(j).Hour, dc.Ora2(j).Minute, 0))
                        End If
                    Next
                End If
                ora = ora.AddDays(+1)
            Next
            ' With no enabled day or slot there is nothing to decide, so recording is left
            ' unchanged.
            If l.Count = 0 Then
                Return False
            End If
            l.Sort()
            timerOnPeriod = False
            For i As Integer = 0 To l.Count - 1
                ora = CDate(l(i))
                ' A slot at 22:00 with 90 minutes duration covers 22:00 to 23:30, so at 22:45
                ' recording is wanted.
                If ora < d AndAlso ora.AddMinutes(intervallo) > d Then
                    timerOnPeriod = True
                    Exit For
                End If
            Next
            l.Clear()
            l = Nothing
            inRegistrazione = timerOnPeriod
            Return True
        Else
            Return False
        End If
    End Function

    Public ReadOnly Property StartTime As DateTime
        Get
            Return mStartTime
        End Get
    End Property

    Public ReadOnly Property StopTime As DateTime
        Get
            Return mStopTime
        End Get
    End Property

    ''' <summary>
    ''' Prints up to three reports for the recording just closed: an alarm list, tables of four
    ''' channels per print, and charts of up to eight pens per page.
    ''' </summary>
    Private Sub stampaReport(ByVal inizio As DateTime, ByVal fine As DateTime, ByVal nomeFileMDB As String)
        ' Skipped unless the program is in demo mode or the report licence option is present.
        If Not (DR.DemoMode OrElse LicenzaOpzioneOK(LicenzaTipoOpzione.Report)) Then
            Return
        End If

        'caso versione con licenza abilitata al modulo report
        If mDR.IsAutomaticReport AndAlso (mDR.IsReportAlarm OrElse mDR.IsReportGraph OrElse mDR.IsReportTable) Then
            ' leggo le impostazioni della stampante
            Dim settings As System.Drawing.Printing.PrinterSettings = getSettingsStampante()
            ' The printer is found by exact name among installed printers; if it is not installed
            ' a warning is logged and nothing prints.
            If settings Is Nothing Then
                Logger.WriteAvviso(Risorse.Testi.StampanteSconosciuta)
                Return
            End If

            ' preparo l'oggetto con le impostazioni per il report
            Dim rs As ReportSettings = New ReportSettings
            With rs
                .DataIniziale = inizio
                .DataFinale = fine
                .LogoAzienda = mDR.CompanyLogo
                .NomeAzienda = mDR.CompanyName
                .SettingsStampante = settings
            End With
            ' The alarm report is printed only if at least one alarm row was written during this
            ' recording.
            If mDR.IsReportAlarm AndAlso mAlmenoUnAllarme Then
                ' Each report type loads its own layout from the ReportDR XML resource by report
                ' name.
                Dim Report As New C1.C1Report.C1Report()
                With Report
                    Dim xml As New System.Xml.XmlDocument()
                    xml.LoadXml(My.Resources.ReportDR)
                    .Load(xml, "Alarm Report")
                    ' riscrivo i campi variabili
                    If mDR.CompanyLogo IsNot Nothing Then
                        With .Fields("imgLogo")
                            .Picture = mDR.CompanyLogo
                            .Visible = True
                        End With
                    End If
                    .Fields("lblCompany").Text = mDR.CompanyName
                    .Fields("lblTitle").Text = Risorse.Testi.rptAlarmTitolo
                    .Fields("lblTitleBottom").Text = .Fields("lblTitle").Text
                    .Fields("lblTimeStamp").Text = Risorse.Testi.rptDateTime
                    .Fields("lblChannel").Text = Risorse.Testi.rptCanale
                    .Fields("lblEvent").Text = Risorse.Testi.rptEvento
                    .Fields("txtPage").Text = Risorse.Testi.rptPage
                    ' Reads the recorded file through the Jet OLE DB provider in read mode.
                    .DataSource.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + mNomeFileMDB + ";Mode=Read;Persist Security Info=False;"
                    .Document.PrinterSettings = settings
                    .Document.Print()
                End With
            End If
            ' Each page flagged for table reports prints one report per group of four of its
            ' channels.
            If mDR.IsReportTable Then
                Dim Report As New C1.C1Report.C1Report()
                With Report
                    Dim xml As New System.Xml.XmlDocument()
                    xml.LoadXml(My.Resources.ReportDR)
                    .Load(xml, "Table Report")
                    ' riscrivo i campi variabili
                    If mDR.CompanyLogo IsNot Nothing Then
                        With .Fields("imgLogo")
                            .Picture = mDR.CompanyLogo
                            .Visible = True
                        End With
                    End If
                    .Fields("lblCompany").Text = mDR.CompanyName
                    .Fields("lblTimeStamp").Text = Risorse.Testi.rptDateTime
                    .Fields("txtPage").Text = Risorse.Testi.rptPage
                    .DataSource.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + nomeFileMDB + ";Mode=Read;Persist Security Info=False;"
                    .Document.PrinterSettings = settings
                    ' Page and channel layout come from the recorder's Pages and ChannelPage
                    ' tables, not from the data file.
                    For Each page As DataRec.DataRecDS.PagesRow In mDR.Tabelle.Pages
                        If page.ReportTable Then
                            Dim righePage() As DataRec.DataRecDS.ChannelPageRow
                            righePage = page.GetChannelPageRows()
                            ' Pages without channels print nothing.
                            If righePage.Length > 0 Then
                                Dim listaTabelle As New List(Of String)

                                ' Steps by four because the layout has four value columns, lblVal1
                                ' to lblVal4 and ctl1 to ctl4.
                                For i As Integer = 0 To righePage.Length - 1 Step 4
                                    Dim txt As String

                                    listaTabelle.Clear()
                                    ' Example: channels at indexes 10, 70 and 12 give "SELECT
                                    ' DataTable0.[A], DataTable1.[B], DataTable0.[C],
                                    ' DataTable0.TimeStamp FROM DataTable0, DataTable1 WHERE
                                    ' DataTable0.TimeStamp = DataTable1.TimeStamp;".
                                    txt = "SELECT "
                                    .Fields("lblTitle").Text = page.Name
                                    .Fields("lblTitleBottom").Text = .Fields("lblTitle").Text
                                    For j As Integer = 0 To 3
                                        If i + j < righePage.Length Then
                                            Dim nomeCanale As String = righePage(i + j).ChannelsRow.Name
                                            ' The channel's position in the list decides its data
                                            ' table, using the same 64-channel split as
                                            ' creaTabelleDati.
                                            Dim n As Integer = Canali.GetChannelIndex(Canali.GetChannelFromName(nomeCanale))
                                            ' Integer division maps index 70 to DataTable1,
                                            ' matching where sampleDati wrote it.
                                            Dim nomeTabella As String = "DataTable" & (n \ 64).ToString()
                                            ' Spaces are underscores in the column names, as creaTabellaDati makes them.
                                            Dim nomeColonna As String = nomeCanale.Replace(" ", "_")
                                            txt += nomeTabella & ".[" & nomeColonna & "], "
                                            If Not listaTabelle.Contains(nomeTabella) Then
                                                listaTabelle.Add(nomeTabella)
                                            End If
                                            .Fields("lblVal" & CStr(j + 1)).Text = nomeCanale
                                            ' Shown again after an earlier, shorter table hid it.
                                            .Fields("lblVal" & CStr(j + 1)).Visible = True
                                            .Fields("ctl" & CStr(j + 1)).Visible = True
                                            .Fields("ctl" & CStr(j + 1)).Text = nomeColonna
                                            .Fields("ctl" & CStr(j + 1)).Format = "###0.000"
                                        Else
                                            ' Unused slots in a final group of fewer than four
                                            ' channels are hidden.
                                            .Fields("lblVal" & CStr(j + 1)).Visible = False
                                            .Fields("ctl" & CStr(j + 1)).Visible = False
                                        End If
                                    Next
                                    ' The first table named gives the TimeStamp, and the other tables' rows are
                                    ' matched to its rows by their TimeStamp.
                                    txt += listaTabelle(0) & ".TimeStamp"
                                    ' Each table is listed once in FROM thanks to listaTabelle,
                                    ' and the trailing ", " is removed afterwards.
                                    txt += " FROM "
                                    For j As Integer = 0 To listaTabelle.Count - 1
                                        txt += listaTabelle(j) & ", "
                                    Next
                                    ' Strips the last ", " left by the FROM list loop.
                                    txt = txt.Remove(txt.Length - 2)
                                    ' With a single table no WHERE clause is added; each further
                                    ' table is joined to the first one on TimeStamp.
                                    For j As Integer = 1 To listaTabelle.Count - 1
                                        txt += If(j = 1, " WHERE ", " AND ") & listaTabelle(0) & ".TimeStamp = " & listaTabelle(j) & ".TimeStamp"
                                    Next
                                    txt += ";"
                                    ' The query is set per group before printing, so each Print
                                    ' uses only that group's columns.
                                    .DataSource.RecordSource = txt
                                    .Document.Print()
                                Next
                            End If
                        End If
                    Next
                End With
            End If

            ' Each page flagged for graph reports prints one chart of its first eight channels.
            If mDR.IsReportGraph Then
                Dim Report As New C1.C1Report.C1Report()
                With Report
                    Dim xml As New System.Xml.XmlDocument()
                    xml.LoadXml(My.Resources.ReportDR)
                    .Load(xml, "Graph Report")
                    ' riscrivo i campi variabili
                    If mDR.CompanyLogo IsNot Nothing Then
                        With .Fields("imgLogo")
                            .Picture = mDR.CompanyLogo
                            .Visible = True
                        End With
                    End If
                    .Fields("lblCompany").Text = mDR.CompanyName
                    .Fields("txtPage").Text = Risorse.Testi.rptPage
                    .Document.PrinterSettings = settings
                End With
                ' The same ReportSettings object is reused for every page, so the pen lists are
                ' cleared before each page is filled.
                rs.StampaElementi = ReportSettings.Elementi.Grafico
                rs.Grafico = ReportSettings.TipoGrafico.LineaContinua
                With mDR.Tabelle
                    For Each page2 As DataRec.DataRecDS.PagesRow In .Pages
                        If page2.ReportGraph Then
                            Dim righePage() As DataRec.DataRecDS.ChannelPageRow
                            Dim riga2 As DataRec.DataRecDS.ChannelPageRow
                            righePage = page2.GetChannelPageRows()
                            If righePage.Length > 0 Then
                                ' Counts pens so at most eight channels of a page appear on one
                                ' chart.
                                Dim c As Integer = 0
                                rs.ListaPenne.Clear()
                                rs.ListaColorePenne.Clear()
                                For Each riga2 In righePage
                                    rs.ListaPenne.Add(riga2.ChannelsRow.Name)
                                    rs.ListaColorePenne.Add(mCanali.Item(riga2.IDChannel.ToString).PenColor)
                                    c = c + 1
                                    ' Channels beyond the eighth on a page are left out of the
                                    ' chart.
                                    If c = 8 Then
                                        Exit For
                                    End If
                                Next
                                ' include il grafico nella finestra del report
                                Report.Fields("chart").Picture = getChartImage(rs)
                                ' The chart image and title are set on the shared report before
                                ' each page prints.
                                Report.Fields("lblTitle").Text = page2.Name
                                Report.Fields("lblTitleBottom").Text = Report.Fields("lblTitle").Text
                                Report.Document.Print()
                            End If
                        End If
                    Next
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Renders the chart off screen at 1500 by 1000 pixels from the recorded file and the report
    ''' settings, then disposes the control and returns only the image.
    ''' </summary>
    Private Function getChartImage(ByVal rs As ReportSettings) As System.Drawing.Image
        ' A trend control created only for this image, so it never appears in the user interface.
        Dim scp As TrendControl = New TrendControl
        scp.Width = 1500
        scp.Height = 1000
        ' Chart data comes from the recorded database file rather than from the in-memory graph
        ' buffers.
        scp.File = mNomeFileMDB
        scp.SetReport = rs
        Dim img As System.Drawing.Image = scp.GetChartImage()
        ' The control is disposed after GetChartImage returns, so the image is obtained before the
        ' control goes away.
        scp.Dispose()
        Return img
    End Function

    ''' <summary>
    ''' Returns Nothing when no installed printer name equals the configured one, which stampaReport
    ''' checks before printing.
    ''' </summary>
    Private Function getSettingsStampante() As System.Drawing.Printing.PrinterSettings
        For Each s As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            ' The match is exact, with no trimming or partial matching, so the configured name
            ' must equal an installed printer name.
            If s = mDR.PrinterName Then
                Dim ps As New System.Drawing.Printing.PrinterSettings
                ps.PrinterName = s
                Return ps
            End If
        Next
        ' Reached only after every installed printer name has been compared without a match.
        Return Nothing
    End Function

    ''' <summary>
    ''' Signatures match the string overload of DataLog and InfoLog, so BeginInvoke can call them
    ''' again on the target's thread with the same arguments.
    ''' </summary>
    Private Delegate Sub DataLogEventHandler(ByVal str As String, ByVal send As Boolean)
    Public Delegate Sub InfoLogEventHandler(ByVal str As String)

#End Region

End Class
End Namespace
