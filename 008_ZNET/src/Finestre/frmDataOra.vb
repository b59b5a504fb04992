' Reads and sets the date and time of the TWS device over HTTP, using the connection settings of
' the TWS object passed to the constructor. Each button starts an asynchronous Http request and
' then opens the modal mStato wait window. The Http completion, cancellation and failure handlers
' close that window and write to the log. On load the pickers are filled with the PC time and the
' device clock is read. That read also creates mHttp, which the set-clock path needs before it can
' run.
Imports System.Globalization
Imports System.Threading
Imports Landador.Background
Imports ZNET.Config
Imports ZNET.TestiNs

Namespace Finestre
Public Class frmDataOra

    'Private componenti
    Dim WithEvents mHttp As Http
    ''' <summary>
    ''' Modal wait window that stays open while a request runs; every Http outcome handler closes
    ''' it.
    ''' </summary>
    Private WithEvents mStato As Stato = New Stato()
    Private mTWS As TWS
    ''' <summary>
    ''' Log text built in btnSetClock_Click before the request is sent, and written only when
    ''' SetClock completes.
    ''' </summary>
    Private strInfo As String
    Private mLog As Landador.McLog.Log

    '*******************************************************************************************************
    '* Gestione del tasto Help contestiale
    '*******************************************************************************************************
    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F1 Then HTMLHelp.VisualizzaTopic(Me.Tag.ToString(), Nothing)
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        HTMLHelp.VisualizzaTopic(Me.Tag.ToString(), Nothing)
    End Sub

    Public Sub New(ByVal plc As TWS, ByVal logger As Landador.McLog.Log)
        ' Chiamata richiesta dalla finestra di progettazione
        Me.InitializeComponent()
        Me.mTWS = plc
        Me.mLog = logger
    End Sub

#Region "Gestione Http"
    ''' <summary>
    ''' Handles every finished operation: a clock read fills the label, a clock write logs strInfo,
    ''' and the wait window closes in both cases.
    ''' </summary>
    Private Sub mHttp_OperationCompleted(ByVal sender As Object, ByVal e As OperationCompletedEventArgs) Handles mHttp.OperationCompleted
        Dim op As Http.Operazione = e.Operation
        Select Case op
            Case Http.Operazione.GetClock

                'Imposta l'ora
                Dim culture As CultureInfo = GetCultureInfo()
                ' Formats the read clock with the culture from GetCultureInfo, so day and month
                ' names follow that language.
                lblDataOraLette.Text = mHttp.GetClockResult.ToString("dddd, dd MMMM yyyy HH:mm:ss", culture)

            Case Http.Operazione.SetClock

                ' Scrive il log
                mLog.WriteInfo(strInfo)
        End Select

        ' Chiude lo stato di attesa
        mStato.Close()
    End Sub

    Private Sub mStato_Cancel(ByVal sender As Object, ByVal e As EventArgs) Handles mStato.Cancel
        ' Cancels only a running request; the resulting Cancelled event then closes the wait
        ' window.
        If mHttp.IsRunning Then mHttp.Cancel()
    End Sub

    Private Sub mHttp_Cancelled(ByVal sender As Object, ByVal e As System.EventArgs) Handles mHttp.Cancelled
        mStato.Close()
    End Sub

    Private Sub mHttp_Failed(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs) Handles mHttp.Failed
        mLog.WriteError(e.Exception.Message)
        mStato.Close()
    End Sub

    Private Sub mHttp_CommandCompleted(ByVal sender As Object, ByVal e As CommandCompletedEventArgs) Handles mHttp.CommandCompleted
        mLog.WriteInfo(e.Result)
        mStato.Close()
    End Sub

    ''' <summary>
    ''' Builds a fresh Http instance on every call; because the field is WithEvents, the handlers
    ''' move to the new instance.
    ''' </summary>
    Private Sub initHttp()
        With mTWS
            mHttp = New Http(Me, .ConnIndirizzoTCP, .ConnHttpProtocol, .ConnHttpPort, .ConnUser, .ConnPassword, .TimeoutTCP)
            mHttp.TWS = mTWS
        End With
    End Sub
#End Region

#Region "Gestione dei comandi"
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        Me.Text = Me.Text.Replace("TWS", "TWS")
        lblDataOraLetteLbl.Text = lblDataOraLetteLbl.Text.Replace("TWS", "TWS")
        btnPcToTws.Text = btnPcToTws.Text.Replace("TWS", "TWS")

        ' The form is shown first so the modal wait window opened during load appears over it.
        Me.Show()
        ' Order matters: the pickers first get the PC time, then the device clock is read, which
        ' also runs initHttp.
        btnOraPC.PerformClick()
        btnGetClock.PerformClick()
    End Sub

    Private Sub btnGetClock_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGetClock.Click
        initHttp()
        mHttp.BeginGetClock()
        mStato.Show(TestiLoc.Common.LetturaDataOra, WindowOptions.Modal)
    End Sub

    Private Sub btnSetClock_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSetClock.Click
        Dim clock As DateTime

        ' Takes the date part of dtData and the time part of dtOra; for example, date D with dtOra
        ' at 14:30:05 gives D 14:30:05.
        clock = dtData.Value.Date
        clock = clock.Add(dtOra.Value.TimeOfDay)

        strInfo = TestiLoc.Common.EseguitoAggiornamento : strInfo += Format(clock, "dddd, dd MMMM yyyy HH:mm:ss")
        ' Uses the mHttp created by the last btnGetClock_Click; initHttp is not called here.
        mHttp.BeginSetClock(clock)
        mStato.Show(TestiLoc.Common.ModificaDataOra, WindowOptions.Modal)
    End Sub

    Private Sub btnOraPC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOraPC.Click
        ' Both pickers get Now; only the date part of one and the time part of the other are used
        ' when setting.
        dtData.Value = Now()
        dtOra.Value = Now()
    End Sub

    Private Sub btnPcToTws_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPcToTws.Click
        ' Copies the PC time into the pickers, then sends it through the normal set-clock path.
        btnOraPC.PerformClick()
        btnSetClock.PerformClick()
    End Sub
#End Region
End Class
End Namespace
