' A component timer that raises Elapsed at clock instants on a grid. The grid starts at midnight,
' repeats every Interval seconds and is shifted by StartTime, so ticks don't depend on when the
' timer was started. GetNextTime computes the next grid instant. UpdateNextTime stores it in
' mNextTime and sets mInternalTimer to the milliseconds left. When that wait is longer than 8
' seconds, it also arms the one-shot mTempTimer to wake 6 seconds early and measure the wait
' again. Each tick raises Elapsed with the scheduled instant, marshalled through
' SynchronizingObject when needed, then reschedules from that tick or stops, depending on
' AutoReset.
Imports System.Resources
Imports System.ComponentModel
Imports System.ComponentModel.Design

Namespace Controlli

    <DefaultEvent("Elapsed")> _
    <DefaultProperty("Interval")> _
    Public Class SyncTimer
        Inherits Component
        Implements ISupportInitialize

#Region "Private member"

        ''' <summary>
        ''' Main timer; its Interval is only ever set by UpdateNextTime, to the milliseconds
        ''' remaining until mNextTime.
        ''' </summary>
        Private WithEvents mInternalTimer As New System.Timers.Timer()
        Private mInterval As Intervals = Intervals.Seconds_1
        Private mStartTime As TimeSpan = New TimeSpan()
        ''' <summary>
        ''' Until Start runs, this is the next whole second after construction, since the interval
        ''' is 1 second and the start offset is zero at that point.
        ''' </summary>
        Private mNextTime As DateTime = GetNextTime(Now)
        Private mSynchronizingObject As ISynchronizeInvoke
        ''' <summary>
        ''' Helper that wakes shortly before a long wait ends, so the main timer's remaining wait is
        ''' measured again from the current clock.
        ''' </summary>
        Private WithEvents mTempTimer As New System.Timers.Timer()

#End Region

#Region "Constructor"

        Public Sub New()
            ' Fires once per scheduling; UpdateNextTime starts it again each time it needs it.
            mTempTimer.AutoReset = False
        End Sub

#End Region

#Region "Events"

        <System.Timers.TimersDescription("TimerIntervalElapsed")> _
        <Category("Behavior")> _
        Public Event Elapsed As ElapsedEventHandler

        Protected Sub OnElapsed(ByVal signalTime As DateTime)
            Dim args As New ElapsedEventArgs(signalTime)
            Try
                ' A local copy of the delegate keeps the null check and the call on the same set
                ' of handlers.
                Dim handler As ElapsedEventHandler = ElapsedEvent
                If handler IsNot Nothing Then
                    ' If the synchronizing object (such as a form) needs invoking, the handler is
                    ' queued on its thread with BeginInvoke and the timer does not wait for it.
                    ' Otherwise the handler runs on the thread raising the timer event.
                    If mSynchronizingObject IsNot Nothing AndAlso mSynchronizingObject.InvokeRequired Then
                        mSynchronizingObject.BeginInvoke(handler, New Object() {Me, args})
                    Else
                        handler.Invoke(Me, args)
                    End If
                End If
            Catch ex As Exception
            End Try
        End Sub

#End Region

#Region "Public property"

        <Category("Behavior")> _
        <Description("Numero di secondi")> _
        <DefaultValue(GetType(Intervals), "Seconds_1")> _
        <SettingsBindable(True)> _
        Public Property Interval() As Intervals
            Get
                Return mInterval
            End Get
            Set(ByVal value As Intervals)
                ' A running timer is rescheduled at once; a stopped one uses the new value at the
                ' next Start.
                mInterval = value
                If Enabled Then
                    UpdateNextTime(Now)
                End If
            End Set
        End Property

        <SettingsBindable(True)> _
        <Description("Tempo di partenza")> _
        <DefaultValue(GetType(TimeSpan), "")> _
        <Category("Behavior")> _
        Public Property StartTime() As TimeSpan
            Get
                Return mStartTime
            End Get
            Set(ByVal value As TimeSpan)
                ' As with Interval, only a running timer is rescheduled immediately.
                mStartTime = value
                If Enabled Then
                    UpdateNextTime(Now)
                End If
            End Set
        End Property

        <Browsable(False)> _
        Public ReadOnly Property NextTime() As DateTime
            Get
                Return mNextTime
            End Get
        End Property

        <Browsable(False)> _
        Public ReadOnly Property ElapsedTime() As TimeSpan
            Get
                Dim result As TimeSpan
                If Enabled Then
                    ' Elapsed part of the current period, e.g. a 10 s interval at 12:00:07.5 with
                    ' no start offset gives 10 s − 2.5 s = 7.5 s.
                    result = New TimeSpan(0, 0, CInt(mInterval))
                    Return result - TimeToElapse
                End If
                result = New TimeSpan(0L)
                Return result
            End Get
        End Property

        <Browsable(False)> _
        Public ReadOnly Property TimeToElapse() As TimeSpan
            Get
                If Enabled Then
                    ' Recomputed from the clock with GetNextTime instead of read from mNextTime.
                    Return GetNextTime(Now) - Now
                End If
                ' A stopped timer reports the full interval as still to wait.
                Return New TimeSpan(0, 0, CInt(mInterval))
            End Get
        End Property

        <Browsable(False)> _
        <System.Timers.TimersDescription("TimerSynchronizingObject")> _
        <DefaultValue(CType(Nothing, String))> _
        Public Property SynchronizingObject() As ISynchronizeInvoke
            Get
                ' In the designer, with nothing set, it adopts the root component (for example the
                ' form being designed) if it implements ISynchronizeInvoke, and caches it.
                If mSynchronizingObject Is Nothing AndAlso DesignMode Then
                    Dim host As IDesignerHost = CType(GetService(GetType(IDesignerHost)), IDesignerHost)
                    If host IsNot Nothing Then
                        Dim root As Object = host.RootComponent
                        If root IsNot Nothing AndAlso TypeOf root Is ISynchronizeInvoke Then
                            mSynchronizingObject = CType(root, ISynchronizeInvoke)
                        End If
                    End If
                End If
                Return mSynchronizingObject
            End Get
            Set(ByVal value As ISynchronizeInvoke)
                mSynchronizingObject = value
            End Set
        End Property

        <Category("Behavior")> _
        <DefaultValue(False)> _
        <System.Timers.TimersDescription("TimerEnabled")> _
        Public Property Enabled() As Boolean
            Get
                ' Only the main timer defines whether the component runs; the helper timer is not
                ' consulted.
                Return mInternalTimer.Enabled
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    Start()
                Else
                    [Stop]()
                End If
            End Set
        End Property

        <DefaultValue(True)> _
        <Category("Behavior")> _
        <System.Timers.TimersDescription("TimerAutoReset")> _
        Public Property AutoReset() As Boolean
            Get
                Return mInternalTimer.AutoReset
            End Get
            Set(ByVal value As Boolean)
                ' Read back after each tick to choose between rescheduling and stopping.
                mInternalTimer.AutoReset = value
            End Set
        End Property

#End Region

#Region "Public methods"

        Public Sub Start()
            ' The schedule and the main timer's Interval must be set before the timer starts, or
            ' it would run on a stale interval.
            UpdateNextTime(Now)
            mInternalTimer.Start()
        End Sub

        Public Sub [Stop]()
            ' Stops the helper too, so no early wake-up is left pending.
            mTempTimer.Stop()
            mInternalTimer.Stop()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            ' Initialization brackets are passed straight to the main timer.
            mInternalTimer.BeginInit()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInternalTimer.EndInit()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            Try
                If disposing Then
                    ' Both timers are stopped before disposal so neither raises an event during
                    ' teardown.
                    mTempTimer.Stop()
                    mInternalTimer.Stop()
                    mTempTimer.Dispose()
                    mInternalTimer.Dispose()
                End If
            Finally
                MyBase.Dispose(disposing)
            End Try
        End Sub

#End Region

#Region "Private methods"

        ' ricalcola il prossimo istante di scatto e imposta i timer interni
        Private Sub UpdateNextTime(ByVal fromTime As DateTime)
            ' Cancels any pending early wake-up from the previous schedule before a new one is
            ' armed.
            mTempTimer.Stop()
            Dim candidate As DateTime = GetNextTime(fromTime)
            Dim current As DateTime = Now
            ' If the grid instant after fromTime has already passed (e.g. a late tick), the next
            ' instant after the current time is used, so ticks that are missed are skipped.
            If candidate > current Then
                mNextTime = candidate
            Else
                mNextTime = GetNextTime(current)
            End If
            ' Always positive: GetNextTime returns an instant after the current second, so
            ' mNextTime is later than current.
            mInternalTimer.Interval = (mNextTime - current).TotalMilliseconds
            If mInternalTimer.Interval > 8000 Then
                ' E.g. a 20000 ms wait arms the helper for 14000 ms; it then recomputes about 6000
                ' ms, which is under the threshold, so no further helper is armed.
                mTempTimer.Interval = mInternalTimer.Interval - 6000
                mTempTimer.Start()
            End If
        End Sub

        ' calcola il prossimo istante allineato all'intervallo e al tempo di partenza
        Private Function GetNextTime(ByVal fromTime As DateTime) As DateTime
            Dim truncated As DateTime
            Dim seconds As Integer
            Dim midnight As New DateTime(fromTime.Year, fromTime.Month, fromTime.Day, 0, 0, 0, 0)
            truncated = New DateTime(fromTime.Year, fromTime.Month, fromTime.Day, fromTime.Hour, fromTime.Minute, fromTime.Second, 0)
            Dim offset, nextSeconds As Integer
            ' Only StartTime's position in the grid matters: 00:01:00 with a 300 s interval gives
            ' offset 60, the same as 00:06:00.
            Dim startSeconds As Integer = CInt(mStartTime.TotalSeconds)
            seconds = truncated.Hour * 3600 + truncated.Minute * 60 + truncated.Second
            offset = startSeconds Mod CInt(mInterval)
            seconds -= offset
            ' VB's integer division truncates toward zero, so a negative count is pushed down one
            ' interval to act as a floor. E.g. 00:00:30 with offset 60 and interval 300: -30
            ' becomes -330, then (-1 + 1) * 300 + 60 = 60, i.e. 00:01:00 rather than 00:06:00.
            If seconds < 0 Then
                seconds -= CInt(mInterval)
            End If
            ' Worked example: 10:07:23 is 36443 s; minus offset 60 is 36383; 36383 \ 300 = 121;
            ' (121 + 1) * 300 + 60 = 36660, which is 10:11:00. A time exactly on the grid yields
            ' the following instant.
            nextSeconds = (seconds \ CInt(mInterval) + 1) * CInt(mInterval) + offset
            ' Values at or past 86400 roll over to the next day through AddSeconds.
            Return midnight.AddSeconds(nextSeconds)
        End Function

        Private Sub mInternalTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles mInternalTimer.Elapsed
            ' Handlers receive the scheduled grid instant, not the moment the timer actually
            ' fired.
            OnElapsed(mNextTime)
            If AutoReset Then
                ' Scheduling from the tick just handled gives the next grid instant one interval
                ' later, even if this event arrived late.
                UpdateNextTime(mNextTime)
            Else
                [Stop]()
            End If
        End Sub

        Private Sub mTempTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles mTempTimer.Elapsed
            ' An early wake-up that arrives after the timer was stopped is ignored.
            If mInternalTimer.Enabled Then
                UpdateNextTime(Now)
            End If
        End Sub

#End Region

#Region "Enum"

        ''' <summary>
        ''' Rappresenta l'intervallo che viene scandito il Timer.
        ''' Solamente un numero di secondi che divide 86400 in modo intero successivamente
        ''' alla divisione di 60 e di 3600.
        ''' </summary>
        ''' <remarks></remarks>
        Public Enum Intervals As Integer
            ''' <summary>
            ''' 1 secondo.
            ''' </summary>
            ''' <remarks></remarks>
            Seconds_1 = 1

            ''' <summary>
            ''' 2 secondi.
            ''' </summary>
            ''' <remarks></remarks>
            Seconds_2 = 2

            ''' <summary>
            ''' 3 secondi.
            ''' </summary>
            ''' <remarks></remarks>
            Seconds_3 = 3

            ''' <summary>
            ''' 4 secondi.
            ''' </summary>
            ''' <remarks></remarks>
            Seconds_4 = 4

            ''' <summary>
            ''' 5 secondi.
            ''' </summary>
            ''' <remarks></remarks>
            Seconds_5 = 5

            ''' <summary>
            ''' 6 secondi.
            ''' </summary>
            ''' <remarks></remarks>
            Seconds_6 = 6

            ''' <summary>
            ''' 10 secondi.
            ''' </summary>
            ''' <remarks></remarks>
            Seconds_10 = 10

            ''' <summary>
            ''' 12 secondi.
            ''' </summary>
            ''' <remarks></remarks>
            Seconds_12 = 12

            ''' <summary>
            ''' 15 secondi.
            ''' </summary>
            ''' <remarks></remarks>
            Seconds_15 = 15

            ''' <summary>
            ''' 20 secondi.
            ''' </summary>
            ''' <remarks></remarks>
            Seconds_20 = 20

            ''' <summary>
            ''' 30 secondi.
            ''' </summary>
            ''' <remarks></remarks>
            Seconds_30 = 30

            'Minuti
            Minutes_1 = 60 * 1
            Minutes_2 = 60 * 2
            Minutes_3 = 60 * 3
            Minutes_4 = 60 * 4
            Minutes_5 = 60 * 5
            Minutes_6 = 60 * 6
            Minutes_10 = 60 * 10
            Minutes_12 = 60 * 12
            Minutes_15 = 60 * 15
            Minutes_20 = 60 * 20
            Minutes_30 = 60 * 30

            'ore
            Hours_1 = 60 * 60 * 1
            Hours_2 = 60 * 60 * 2
            Hours_3 = 60 * 60 * 3
            Hours_4 = 60 * 60 * 4
            Hours_6 = 60 * 60 * 6
            Hours_8 = 60 * 60 * 8
            Hours_12 = 60 * 60 * 12
            ''' <summary>
            ''' Hours_24 is 86400: one tick per day, at midnight shifted by StartTime.
            ''' </summary>
            Hours_24 = 60 * 60 * 24
            ''' <summary>
            ''' Sec has the same value as Seconds_1, so both names select the one-second interval.
            ''' </summary>
            Sec = Seconds_1
        End Enum

#End Region

    End Class

End Namespace
