' Shows and controls the TWS and PLC states through an Http object whose Begin methods run
' asynchronously and report back through the CommandCompleted, Failed and Cancelled events. A
' refresh reads the TWS status, and its completion chains a PLC status read, so both labels fill
' in turn. After a TWS reset, a retry counter switches the completion and failure handlers into a
' polling mode that re-reads the TWS status. statoPulsanti runs after every start and every event.
' It enables only the buttons that make sense for the status text in the labels. The window
' position is kept in shared fields, so the next instance opens where the last one closed.
Imports Landador.Extensions

Namespace Finestre
''' <summary>Finestra Gestione Stati TWS e PLC</summary>
Public Class frmStatoTWS

    ''' <summary>PLC in uso</summary>
    Private mTWS As TWS

    ''' <summary>Oggetto di comunicazione col PLC</summary>
    Private WithEvents mHttp As Http

    ''' <summary>Mc Log</summary>
    Private mLog As Landador.McLog.Log

    ''' <summary>Error provider</summary>
    Private mEP As New System.Windows.Forms.ErrorProvider(Me)

    ''' <summary>Numero tentativi per reset TWS</summary>
    Private mRetry As Integer = 0

    ''' <summary>Salva se premuto pulsante Annulla su form durante operazione</summary>
    Private mIsButtonCancel As Boolean

#Region " New  "

    ''' <summary>Crea nuova istanza finestra</summary>
    ''' <param name="plc">PLC</param>
    ''' <param name="logger">Log</param>
    Public Sub New(plc As TWS, logger As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Passo il PLC
        mTWS = plc
        mLog = logger

        ' Must run after mLeft and mTop may have been set by a previous instance's FormClosing.
        ' Otherwise the form keeps its designer start position.
        posizionaFinestra()

    End Sub

    ' Posizione finestra
    ' "static" da riportare nella classe base istanza frmMain alla chiusura del programma
    Private Shared mLeft As Int32 = -1
    ''' <summary>
    ''' -1 in both fields means no instance has closed yet, so frm_Load centres the window instead.
    ''' </summary>
    Private Shared mTop As Int32 = -1
    Private Sub posizionaFinestra()
        'Controllo se la finestra è già stata posizionata
        If mLeft <> -1 OrElse mTop <> -1 Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Left = mLeft
            Me.Top = mTop
        End If

    End Sub

#End Region

#Region " Gestione lettura stati PLC e TWS " 'Supporto lettura stati PLC e TWS

    ''' <summary>
    ''' After an abort only the buttons are refreshed. The labels keep whatever they held.
    ''' </summary>
    Private Sub mHttp_Cancelled(ByVal sender As Object, ByVal e As System.EventArgs) Handles mHttp.Cancelled
        statoPulsanti()
    End Sub

    Private Sub mHttp_Failed(ByVal sender As Object, e As Threading.ThreadExceptionEventArgs) Handles mHttp.Failed
        ' While the retry count is positive, each failure uses up one attempt and reads the TWS
        ' status again. For example, a count of 20 allows 20 further reads before the error is
        ' logged.
        If (mRetry > 0) Then
            mRetry -= 1
            lblTwsStatus.Text = TestiNs.TestiLoc.frmMain.ResetTWS.FormatWith("TWS") & " (" & Me.mRetry & ")"
            mHttp.BeginReadTWSstatus()
            Return
        End If
        mLog.WriteError(e.Exception.Message)
        statoPulsanti()
    End Sub

    'Aggiorna label stato TWS
    Private Sub mHttp_CommandCompleted(ByVal sender As Object, ByVal e As CommandCompletedEventArgs) Handles mHttp.CommandCompleted
        ' After Annulla, completions are ignored, so no further read is chained while the form
        ' closes.
        If Me.mIsButtonCancel Then Return
        ' Retry mode is entered after a reset. The first successful read clears the count, shows
        ' its result on the matching label, waits, and then starts a normal TWS read. That read
        ' then chains the PLC read through the Select below.
        If mRetry > 0 Then
            Me.mRetry = 0
            If mHttp.Operation = Http.Operazione.ReadStatoTWS Then
                lblTwsStatus.Text = e.Result
            Else
                lblPlcStatus.Text = e.Result
            End If
            ' The pause before re-reading is 4000 ms for TWS5 and 500 ms otherwise.
            If mTWS.IsTWS5 Then
                Threading.Thread.Sleep(4000)
            Else
                Threading.Thread.Sleep(500)
            End If
            mHttp.BeginReadTWSstatus()
            statoPulsanti()
            Return
        End If

        ' A TWS read or TWS command is followed by a PLC read, so one button press updates both
        ' labels. PLC operations end the chain.
        Select Case mHttp.Operation
            Case Http.Operazione.ReadStatoTWS
                lblTwsStatus.Text = e.Result
                mHttp.BeginReadPLCstatus()
            Case Http.Operazione.ControlTWS
                lblTwsStatus.Text = e.Result
                mHttp.BeginReadPLCstatus()
                ' A reset arms 20 retries, which take effect from the next completion or failure.
                If mHttp.ComandoTWS = Http.ComandiTWS.ResetTWS Then
                    Me.mRetry = 20
                End If
            Case Http.Operazione.ReadStatoPLC, Http.Operazione.ControlPLC
                lblPlcStatus.Text = e.Result
        End Select

        statoPulsanti()

    End Sub

    ''' <summary>Inizializza l'oggetto Http per la comunicazione col PLC</summary>
    Private Sub initHttp()
        With Me.mTWS
            ' Every refresh builds a new Http from the TWS connection settings. The WithEvents
            ' field moves the event handlers to the new object.
            mHttp = New Http(Me, .ConnIndirizzoTCP, .ConnHttpProtocol, .ConnHttpPort, .ConnUser, .ConnPassword, .TimeoutTCP)

            mHttp.TWS = Me.mTWS

        End With
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'imposto icona
        Me.Icon = Res.CommonRes.IconZNET

        'Posiziono la finestra al centro se non è stata ancora posizionata
        If mLeft = -1 AndAlso mTop = -1 Then
            CenterToParent()
        End If

        'Modifico label pulsante restart se TWS5
        If mTWS.IsTWS5 Then
            ' On TWS5 the PLC restart button is relabelled "Reset". It still sends RestartPLC.
            btnPlcRestart.Text = "Reset"
        End If

        ' This is the first call to initHttp. The other buttons use the mHttp created here.
        btnRefresh_Click(btnRefresh, EventArgs.Empty)

    End Sub

    Private Sub frm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        If Me.mHttp.IsRunning Then
            Me.mHttp.Abort()
            System.Threading.Thread.Sleep(100)
            ' If the operation is still running 100 ms after Abort, closing is cancelled and the
            ' user must close again.
            If Me.mHttp.IsRunning Then e.Cancel = True
        End If

        ' The position is saved even when closing was cancelled just above.
        mLeft = Me.Left
        mTop = Me.Top

    End Sub

    Private Sub statoPulsanti()

        ' While an operation runs, every command button is disabled and the activity bar shows.
        ' The label-based rules below apply only when idle.
        Dim running As Boolean = mHttp.IsRunning

        If running Then
            ActBar.Start()
        Else
            ActBar.Stop()
        End If
        ActBar.Visible = running
        lblAct.Visible = running

        'è in corso task lettura stato o controllo PLC

        btnRefresh.Enabled = Not running

        btnTwsReset.Enabled = Not running
        btnTwsRestart.Enabled = Not running
        btnTwsStart.Enabled = Not running
        btnTwsStop.Enabled = Not running

        btnPlcRestart.Enabled = Not running
        btnPlcStart.Enabled = Not running
        btnPlcStop.Enabled = Not running

        If running Then Return

        If mTWS.IsTWS5 Then
            ' TWS5 status: OPERATING blocks Start and Reset, and CONFIGURATION blocks Stop and
            ' Restart. Any other text, including empty after a failure, leaves all four TWS
            ' buttons enabled.
            If lblTwsStatus.Text.Contains("OPERATING") Then
                btnTwsStart.Enabled = False : btnTwsReset.Enabled = False
            ElseIf lblTwsStatus.Text.Contains("CONFIGURATION") Then
                btnTwsStop.Enabled = False : btnTwsRestart.Enabled = False
            End If

            ' Without "RUN" (also when the label is empty), the PLC can only be started.
            If lblPlcStatus.Text.Contains("RUN") Then
                btnPlcStart.Enabled = False
            Else
                btnPlcStop.Enabled = False
                btnPlcRestart.Enabled = False
            End If
        Else
            ' On other TWS versions, any text without "NORMAL", including empty, blocks Stop and
            ' Restart.
            If lblTwsStatus.Text.Contains("NORMAL") Then btnTwsStart.Enabled = False : btnTwsReset.Enabled = False Else btnTwsStop.Enabled = False : btnTwsRestart.Enabled = False

            If lblPlcStatus.Text.Contains("RUN") Then
                btnPlcStart.Enabled = False
            Else
                btnPlcStop.Enabled = False
                btnPlcRestart.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' The flag is set before Abort so that a completion arriving meanwhile is discarded.
        Me.mIsButtonCancel = True
        If mHttp.IsRunning Then mHttp.Abort()
        Me.Close()
    End Sub

    Private Sub resetOutput()
        lblTwsStatus.Text = String.Empty
        lblPlcStatus.Text = String.Empty
    End Sub


    'Aggiorna stati TWS e PLC
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        initHttp()
        resetOutput()
        mHttp.BeginReadTWSstatus()
        statoPulsanti()
    End Sub

    Private Sub btnTwsStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTwsStart.Click
        resetOutput()
        mHttp.BeginTWScontrol(Http.ComandiTWS.StartTWS)
        statoPulsanti()
    End Sub

    Private Sub btnTwsStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTwsStop.Click
        resetOutput()
        mHttp.BeginTWScontrol(Http.ComandiTWS.StopTWS)
        statoPulsanti()
    End Sub

    Private Sub btnTwsRestart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTwsRestart.Click
        resetOutput()
        mHttp.BeginTWScontrol(Http.ComandiTWS.RestartTWS)
        statoPulsanti()
    End Sub

    Private Sub btnTwsReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTwsReset.Click
        resetOutput()
        ' The count is cleared first so the ControlTWS completion takes the normal path, which
        ' then arms the retries.
        Me.mRetry = 0
        mHttp.BeginTWScontrol(Http.ComandiTWS.ResetTWS)
        statoPulsanti()
    End Sub

    Private Sub btnPlcStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlcStart.Click
        ' Only the PLC label is cleared. The TWS label stays and keeps governing the TWS buttons.
        lblPlcStatus.Text = String.Empty
        mHttp.BeginPLCcontrol(Http.ComandiPLC.StartPLC)
        statoPulsanti()
    End Sub

    Private Sub btnPlcStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlcStop.Click
        lblPlcStatus.Text = String.Empty
        mHttp.BeginPLCcontrol(Http.ComandiPLC.StopPLC)
        statoPulsanti()
    End Sub

    Private Sub btnPlcRestart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlcRestart.Click
        lblPlcStatus.Text = String.Empty
        mHttp.BeginPLCcontrol(Http.ComandiPLC.RestartPLC)
        statoPulsanti()
    End Sub

#End Region

End Class
End Namespace
