Imports System.ComponentModel
Imports System.Threading

Namespace Background

    ''' <summary>Gestore degli eventi con un messaggio di testo.</summary>
    Public Delegate Sub MsgEventHandler(ByVal sender As Object, ByVal e As MsgEventArgs)

    ''' <summary>Gestore degli eventi di avanzamento percentuale.</summary>
    Public Delegate Sub PercentEventHandler(ByVal sender As Object, ByVal e As PercentEventArgs)

    ''' <summary>Argomenti di un evento con un messaggio di testo.</summary>
    Public Class MsgEventArgs
        Inherits EventArgs

        Private ReadOnly mMessage As String

        Public Sub New(ByVal message As String)
            mMessage = message
        End Sub

        Public ReadOnly Property Message() As String
            Get
                Return mMessage
            End Get
        End Property
    End Class

    ''' <summary>Argomenti di un evento di avanzamento (0-100).</summary>
    Public Class PercentEventArgs
        Inherits EventArgs

        Private ReadOnly mPercent As Integer

        Public Sub New(ByVal percent As Integer)
            mPercent = percent
        End Sub

        Public ReadOnly Property Percent() As Integer
            Get
                Return mPercent
            End Get
        End Property
    End Class

    ''' <summary>Sollevata da Start quando l'operazione è già in corso.</summary>
    Public Class AlreadyRunningException
        Inherits InvalidOperationException

        Public Sub New()
            MyBase.New("L'operazione è già in esecuzione.")
        End Sub
    End Class

    ''' <summary>
    ''' Base delle operazioni eseguite in background. La classe derivata implementa DoWork, che
    ''' gira su un thread del pool; Start la avvia. Alla fine è sollevato Completed, oppure
    ''' Cancelled se DoWork ha chiamato AcknowledgeCancel dopo una richiesta di Cancel, oppure
    ''' Failed se DoWork ha sollevato un'eccezione. Con un Target (di solito il form) tutti gli
    ''' eventi sono sollevati sul thread del Target; senza, sul thread dell'operazione.
    ''' </summary>
    Public MustInherit Class AsyncOperation

#Region "Eventi"
        Public Event Started As EventHandler
        Public Event Completed As EventHandler
        Public Event Cancelled As EventHandler
        Public Event Failed As ThreadExceptionEventHandler
        Public Event Log As MsgEventHandler
        Public Event [Error] As MsgEventHandler
        Public Event Progress As MsgEventHandler
        Public Event Percent As PercentEventHandler
#End Region

#Region "Campi"
        Private ReadOnly mTarget As ISynchronizeInvoke
        Private ReadOnly mLock As New Object
        Private mIsRunning As Boolean
        Private mCompleted As Boolean
        Private mCancelRequested As Boolean
        Private mCancelAcknowledged As Boolean
        Private mFailed As Boolean
#End Region

#Region "Costruttori"
        Protected Sub New()
            Me.New(Nothing)
        End Sub

        ''' <summary>
        ''' target: l'oggetto (di solito un form) sul cui thread sono sollevati gli eventi.
        ''' </summary>
        Protected Sub New(ByVal target As ISynchronizeInvoke)
            mTarget = target
        End Sub
#End Region

#Region "Proprietà"
        ''' <summary>Oggetto sul cui thread sono sollevati gli eventi (Nothing: thread dell'operazione).</summary>
        Public ReadOnly Property Target() As ISynchronizeInvoke
            Get
                Return mTarget
            End Get
        End Property

        ''' <summary>True da Start fino al termine (completata, annullata o fallita).</summary>
        Public ReadOnly Property IsRunning() As Boolean
            Get
                SyncLock mLock
                    Return mIsRunning
                End SyncLock
            End Get
        End Property

        ''' <summary>True quando l'ultima esecuzione è terminata in uno qualsiasi dei modi.</summary>
        Public ReadOnly Property IsDone() As Boolean
            Get
                SyncLock mLock
                    Return mCompleted OrElse mCancelAcknowledged OrElse mFailed
                End SyncLock
            End Get
        End Property

        ''' <summary>True dopo Cancel (fino a Start o ResetCancel): DoWork deve controllarlo, fermarsi e chiamare AcknowledgeCancel.</summary>
        Public ReadOnly Property CancelRequested() As Boolean
            Get
                SyncLock mLock
                    Return mCancelRequested
                End SyncLock
            End Get
        End Property
#End Region

#Region "Avvio e annullamento"
        ''' <summary>
        ''' Avvia DoWork su un thread del pool. Solleva AlreadyRunningException se l'operazione è
        ''' già in corso.
        ''' </summary>
        Protected Sub Start()
            SyncLock mLock
                If mIsRunning Then Throw New AlreadyRunningException()
                mIsRunning = True
                mCompleted = False
                mCancelRequested = False
                mCancelAcknowledged = False
                mFailed = False
            End SyncLock
            fire(StartedEvent, New Object() {Me, EventArgs.Empty})
            ThreadPool.QueueUserWorkItem(AddressOf esegui)
        End Sub

        ''' <summary>
        ''' Chiede di annullare l'operazione; DoWork decide quando fermarsi. La richiesta resta
        ''' valida (CancelRequested) fino al prossimo Start o a ResetCancel, anche per i metodi
        ''' chiamati direttamente senza Start.
        ''' </summary>
        Public Overridable Sub Cancel()
            SyncLock mLock
                mCancelRequested = True
            End SyncLock
        End Sub

        ''' <summary>Ritira una richiesta di annullamento, prima di riusare l'oggetto.</summary>
        Public Sub ResetCancel()
            SyncLock mLock
                mCancelRequested = False
            End SyncLock
        End Sub

        ''' <summary>
        ''' Chiamato da DoWork quando si ferma per una richiesta di Cancel: l'operazione termina
        ''' come annullata e non come completata.
        ''' </summary>
        Protected Sub AcknowledgeCancel()
            SyncLock mLock
                If Not mIsRunning OrElse mCancelAcknowledged Then Return
                mCancelAcknowledged = True
                mIsRunning = False
                Monitor.PulseAll(mLock)
            End SyncLock
            OnCancelled()
        End Sub

        Private Sub esegui(ByVal stato As Object)
            Try
                DoWork()
            Catch ex As Exception
                Dim fallita As Boolean
                SyncLock mLock
                    ' Un'eccezione dopo l'annullamento confermato non conta come errore.
                    fallita = Not mCancelAcknowledged
                    If fallita Then
                        mFailed = True
                        mIsRunning = False
                        Monitor.PulseAll(mLock)
                    End If
                End SyncLock
                If fallita Then OnFailed(ex)
                Return
            End Try
            Dim completata As Boolean
            SyncLock mLock
                completata = Not mCancelAcknowledged
                If completata Then
                    mCompleted = True
                    mIsRunning = False
                    Monitor.PulseAll(mLock)
                End If
            End SyncLock
            If completata Then OnCompleted()
        End Sub
#End Region

#Region "Da implementare"
        ''' <summary>Il lavoro dell'operazione, eseguito in background.</summary>
        Protected MustOverride Sub DoWork()
#End Region

#Region "Notifiche"
        ''' <summary>Solleva Completed (sul thread del Target).</summary>
        Protected Overridable Sub OnCompleted()
            fire(CompletedEvent, New Object() {Me, EventArgs.Empty})
        End Sub

        Protected Overridable Sub OnCancelled()
            fire(CancelledEvent, New Object() {Me, EventArgs.Empty})
        End Sub

        Protected Overridable Sub OnFailed(ByVal ex As Exception)
            fire(FailedEvent, New Object() {Me, New ThreadExceptionEventArgs(ex)})
        End Sub

        ''' <summary>Solleva Log con il messaggio.</summary>
        Protected Sub OnLog(ByVal msg As String)
            fire(LogEvent, New Object() {Me, New MsgEventArgs(msg)})
        End Sub

        ''' <summary>Solleva Error con il messaggio; l'operazione continua.</summary>
        Protected Sub OnError(ByVal msg As String)
            fire(ErrorEvent, New Object() {Me, New MsgEventArgs(msg)})
        End Sub

        ''' <summary>Solleva Progress con la descrizione del passo in corso.</summary>
        Protected Sub OnProgress(ByVal msg As String)
            fire(ProgressEvent, New Object() {Me, New MsgEventArgs(msg)})
        End Sub

        ''' <summary>Solleva Percent con la percentuale completata.</summary>
        Protected Sub OnPercent(ByVal percent As Integer)
            fire(PercentEvent, New Object() {Me, New PercentEventArgs(percent)})
        End Sub

        ''' <summary>
        ''' Invoca il delegato dell'evento: sul thread del Target se c'è (senza attendere),
        ''' altrimenti subito.
        ''' </summary>
        Private Sub fire(ByVal d As [Delegate], ByVal args() As Object)
            If d Is Nothing Then Return
            If mTarget Is Nothing Then
                d.DynamicInvoke(args)
            Else
                mTarget.BeginInvoke(d, args)
            End If
        End Sub
#End Region

    End Class

End Namespace
