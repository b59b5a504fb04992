' Drives a periodic Sample event from one SyncTimer in two phases. Start arms a one-shot tick
' after the saving interval. That first tick raises a sample with both flags False, then rearms
' the timer to repeat at the sampling interval. Each later tick is counted, and every (savingTime
' \ samplingTime)-th one is flagged as a saving tick, so listeners can sample on every tick and
' save less often. mStarting and mSamplingNumber carry the state from Start into the Elapsed
' handler.
Namespace ZNET
Public Class SamplingTimer
    ' Samp; timer that will execute handler every mSamplingTime seconds
    ' every mSavingTime = (mSamplingTime * n), for server saving  
    Private mSamplingTime As Integer = 1
    Private mSavingTime As Integer = 30
    ''' <summary>
    ''' True between Start and the first tick, telling the Elapsed handler to switch from the
    ''' one-shot delay to repeating sampling.
    ''' </summary>
    Private mStarting As Boolean
    Private mSamplingNumber As Integer
    Private WithEvents mSyncTimer As New Landador.Controlli.SyncTimer
    Public Event Sample As SampleEventHandler

    Sub New(ByVal samplingTime As Integer, ByVal savingTime As Integer)
        mSamplingTime = samplingTime
        mSavingTime = savingTime
    End Sub

    Public ReadOnly Property Enabled() As Boolean
        Get
            Return mSyncTimer.Enabled
        End Get
    End Property

    Public Sub Start()
        mSyncTimer.AutoReset = False
        Try
            ' The first tick waits a full saving interval; if this assignment throws, the error
            ' and the value are logged and an interval of 1 is used instead.
            mSyncTimer.Interval = CType(mSavingTime, Landador.Controlli.SyncTimer.Intervals)
        Catch ex As Exception
            modMain.Logger.WriteException("Eccezione gestita: " & ex.ToString)
            modMain.Logger.WriteException("Saving Time: " & mSavingTime.ToString)
            mSyncTimer.Interval = 1 'Secondo
        End Try
        mStarting = True
        mSyncTimer.Start()
    End Sub

    Public Sub [Stop]()
        mSyncTimer.Stop()
    End Sub

    Protected Overridable Sub OnSample(ByVal e As SampleEventArgs)
        RaiseEvent Sample(Me, e)
    End Sub
    Private Sub mSyncTimer_Elapsed(ByVal sender As Object, ByVal e As Landador.Controlli.ElapsedEventArgs) Handles mSyncTimer.Elapsed
        If mStarting Then
            mStarting = False
            mSamplingNumber = 0
            OnSample(New SampleEventArgs(e.SignalTime, False, False))
            mSyncTimer.AutoReset = True
            mSyncTimer.Interval = CType(mSamplingTime, Landador.Controlli.SyncTimer.Intervals)
            mSyncTimer.Start()
        Else
            mSamplingNumber += 1
            ' Integer division: with sampling 1 and saving 30, every 30th tick saves; with 7 and
            ' 30 the quotient is 4, so every 4th tick saves. A saving time below the sampling time
            ' gives 0, which the counter never equals after incrementing, so no tick is flagged
            ' for saving.
            If mSamplingNumber = (mSavingTime \ mSamplingTime) Then
                mSamplingNumber = 0
                OnSample(New SampleEventArgs(e.SignalTime, True, True))
            Else
                OnSample(New SampleEventArgs(e.SignalTime, True, False))
            End If
        End If
    End Sub
End Class
Public Class SampleEventArgs
    Inherits System.EventArgs
    Private mSignalTime As Date
    Private mSampling As Boolean
    Private mSaving As Boolean
    Friend Sub New(ByVal signalTime As Date, ByVal sampling As Boolean, ByVal saving As Boolean)
        mSignalTime = signalTime
        mSampling = sampling
        mSaving = saving
    End Sub
    Public ReadOnly Property SignalTime() As Date
        Get
            Return mSignalTime
        End Get
    End Property
    Public ReadOnly Property Sampling() As Boolean
        Get
            Return mSampling
        End Get
    End Property
    Public ReadOnly Property Saving() As Boolean
        Get
            Return mSaving
        End Get
    End Property
    Public Overrides Function ToString() As String
        Return String.Format("SignalTime: {0}, Sampling: {1}, Saving: {2}", _
            mSignalTime.ToString(), mSampling, mSaving)
    End Function
End Class
End Namespace
