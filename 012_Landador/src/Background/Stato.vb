Imports System.ComponentModel

Namespace Background

    ''' <summary>
    ''' Finestra di attesa di un'operazione in background: messaggio, barra di avanzamento o di
    ''' attività e pulsante Annulla, secondo le WindowOptions date a Show. Premere Annulla
    ''' solleva Cancel; chi ha avviato l'operazione la annulla e chiama Close. Show torna
    ''' solo dopo Close.
    ''' Si può usare da qualsiasi thread: la finestra è aggiornata sul thread che l'ha aperta, e
    ''' una Close che arriva da un altro thread, anche prima che la finestra si veda, fa tornare Show.
    ''' </summary>
    Public Class Stato
        Inherits Component

#Region "Eventi"
        ''' <summary>L'utente ha premuto Annulla.</summary>
        Public Event Cancel As EventHandler
#End Region

#Region "Campi"
        Private WithEvents mForm As frmStatus
        Private mText As String = String.Empty
        Private mPercent As Single
        Private mOptions As WindowOptions = WindowOptions.ProgressBar
        ''' <summary>Finestre disabilitate da un'apertura Modal, riabilitate da Close.</summary>
        Private ReadOnly mDisabilitate As New List(Of Form)
        ''' <summary>Thread che apre la finestra (quello che ha creato l'oggetto, fino alla prima Show).</summary>
        Private mThreadFinestra As Threading.Thread = Threading.Thread.CurrentThread
        ''' <summary>Close chiesta da un altro thread quando la finestra non poteva riceverla: la esegue Show.</summary>
        Private mChiusuraRichiesta As Boolean
#End Region

#Region "Proprietà"
        ''' <summary>Messaggio mostrato nella finestra.</summary>
        Public Property Text() As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = If(value, String.Empty)
                sulThreadForm(AddressOf aggiorna)
            End Set
        End Property

        ''' <summary>Avanzamento 0-100 mostrato dalla barra.</summary>
        Public Property Percent() As Single
            Get
                Return mPercent
            End Get
            Set(ByVal value As Single)
                mPercent = Math.Max(0, Math.Min(100, value))
                sulThreadForm(AddressOf aggiorna)
            End Set
        End Property

        ''' <summary>Aspetto della finestra alla prossima Show senza opzioni.</summary>
        Public Property Options() As WindowOptions
            Get
                Return mOptions
            End Get
            Set(ByVal value As WindowOptions)
                mOptions = value
                sulThreadForm(AddressOf aggiorna)
            End Set
        End Property

#End Region

#Region "Apertura e chiusura"
        Public Sub Show(ByVal text As String)
            Show(text, mOptions)
        End Sub

        ''' <summary>
        ''' Apre (o aggiorna, se già aperta) la finestra con il messaggio e le opzioni date.
        ''' Con WindowOptions.None non mostra nulla.
        ''' </summary>
        Public Sub Show(ByVal text As String, ByVal options As WindowOptions)
            mText = If(text, String.Empty)
            mOptions = options
            If options = WindowOptions.None Then Return
            If mForm IsNot Nothing AndAlso Not mForm.IsDisposed AndAlso mForm.InvokeRequired Then
                mForm.BeginInvoke(New Action(Of String, WindowOptions)(AddressOf Show), text, options)
                Return
            End If
            mThreadFinestra = Threading.Thread.CurrentThread
            If mForm Is Nothing OrElse mForm.IsDisposed Then
                mForm = New frmStatus()
                mForm.StartPosition = FormStartPosition.CenterScreen
                mForm.ShowInTaskbar = False
                mForm.TopMost = True
            End If
            aggiorna()
            If (options And WindowOptions.Modal) = WindowOptions.Modal AndAlso mDisabilitate.Count = 0 Then
                For Each f As Form In Application.OpenForms
                    If f IsNot mForm AndAlso f.Enabled Then mDisabilitate.Add(f)
                Next
                For Each f As Form In mDisabilitate
                    f.Enabled = False
                Next
            End If
            If mForm.Visible Then
                mForm.BringToFront()
                Return
            End If
            ' Come una finestra di dialogo: Show torna quando l'operazione chiude la finestra, così
            ' il chiamante legge subito il risultato (es. ModuloResult dopo BeginReadConfigModulo).
            Dim finestra As frmStatus = mForm
            finestra.Show()
            finestra.BringToFront()
            Do While Not finestra.IsDisposed AndAlso finestra.Visible
                If mChiusuraRichiesta Then Close()
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            Loop
        End Sub

        ''' <summary>Chiude la finestra e riabilita le finestre bloccate.</summary>
        Public Sub Close()
            Dim aperta As frmStatus = mForm
            If aperta IsNot Nothing AndAlso Not aperta.IsDisposed AndAlso aperta.InvokeRequired Then
                Try
                    aperta.BeginInvoke(New MethodInvoker(AddressOf Close))
                Catch ex As InvalidOperationException
                    ' La finestra è stata chiusa nel frattempo.
                End Try
                Return
            End If
            If Threading.Thread.CurrentThread IsNot mThreadFinestra Then
                mChiusuraRichiesta = True
                Return
            End If
            mChiusuraRichiesta = False
            For Each f As Form In mDisabilitate
                If Not f.IsDisposed Then f.Enabled = True
            Next
            mDisabilitate.Clear()
            If mForm IsNot Nothing AndAlso Not mForm.IsDisposed Then
                mForm.Close()
                mForm.Dispose()
            End If
            mForm = Nothing
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
#End Region

#Region "Funzioni private"
        Private Sub sulThreadForm(ByVal azione As MethodInvoker)
            If mForm Is Nothing OrElse mForm.IsDisposed Then Return
            If mForm.InvokeRequired Then
                mForm.BeginInvoke(azione)
            ElseIf Threading.Thread.CurrentThread Is mThreadFinestra Then
                azione()
            End If
        End Sub

        ''' <summary>Porta testo, barra e pulsante della finestra allo stato corrente.</summary>
        Private Sub aggiorna()
            If mForm Is Nothing OrElse mForm.IsDisposed Then Return
            Dim conBarra As Boolean = (mOptions And WindowOptions.ProgressBar) = WindowOptions.ProgressBar
            Dim conAttivita As Boolean = Not conBarra AndAlso (mOptions And WindowOptions.ActivityBar) = WindowOptions.ActivityBar
            mForm.lblStatus.Text = mText
            mForm.lblStatus.Visible = True
            mForm.ProgressBar.Visible = conBarra
            If conBarra Then mForm.ProgressBar.Value = CInt(mPercent)
            mForm.ActBar.Visible = conAttivita
            mForm.lblActBar.Visible = conAttivita
            mForm.btnAnnulla.Visible = (mOptions And WindowOptions.ShowCancel) = WindowOptions.ShowCancel
        End Sub

        Private Sub mForm_Completed() Handles mForm.Completed
            RaiseEvent Cancel(Me, EventArgs.Empty)
        End Sub
#End Region

    End Class

End Namespace
