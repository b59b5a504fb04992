''' <summary>
''' A user control for picking a time window: paired date and time pickers for the start and end, a
''' combo of intervals, and four buttons that slide the window. Each picker handler writes the
''' edited bound into TrendControl.mDataStart or mDataEnd and derives the other bound through
''' nuovaData, using the combo's SelectedValue as seconds. DoUpdateCtl then copies both shared
''' fields back into all four pickers, and TextChanged is raised to notify the host. The mUpdateCtl
''' flag stops those write-backs from re-entering the handlers.
''' </summary>
Friend Class ctlTimeSelect

#Region " Proprietà "
    Friend Property DataInizio() As DateTime
        Get
            Return DateStart.Value
        End Get
        Set(ByVal Value As DateTime)
            ' Both pickers get the full value, so the date picker and the time picker for one
            ' bound stay equal.
            DateStart.Value = Value
            TimeStart.Value = Value
        End Set
    End Property
    Friend Property DataFine() As DateTime
        Get
            Return DateEnd.Value
        End Get
        Set(ByVal Value As DateTime)
            DateEnd.Value = Value
            TimeEnd.Value = Value
        End Set
    End Property
    ''' <summary>
    ''' This works with the combo's list position, while the handlers read SelectedValue as the
    ''' number of seconds.
    ''' </summary>
    Friend Property Intervallo() As Integer
        Get
            Return cmbBoxInt.SelectedIndex()
        End Get
        Set(ByVal Value As Integer)
            cmbBoxInt.SelectedIndex = Value
        End Set
    End Property

#End Region

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' Inizializza gli intervalli
        Funzioni.SetDataSourceCombo(cmbBoxInt, Config.Tabelle.Intervalli)

        ' Aggiunge il gestione dell'evento change per la combo
        AddHandler cmbBoxInt.SelectedValueChanged, AddressOf cmbBoxInt_SelectedValueChanged

        ' Inizializa i campi data con la data/ora corrente 
        DateStart.Value = Now
        ' The end pickers start out equal to each other, copied from whatever DateEnd already
        ' holds.
        TimeStart.Value = DateStart.Value
        TimeEnd.Value = DateEnd.Value
    End Sub

#Region " Programmatori "
    ''' <summary>
    ''' This is true only while DoUpdateCtl writes the pickers, so the ValueChanged handlers that
    ''' its assignments fire exit at once instead of recursing.
    ''' </summary>
    Private mUpdateCtl As Boolean = False
    Friend mSampling As Integer
#End Region

    ''' <summary>
    ''' Changing the interval recomputes the window as if the start date had been edited, which
    ''' keeps the start and moves the end.
    ''' </summary>
    Private Sub cmbBoxInt_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        DateStart_ValueChanged(sender, e)
    End Sub

    Private Sub TimeStart_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimeStart.ValueChanged
        If mUpdateCtl Then
            Exit Sub
        End If

        Dim Int As Integer = cmbBoxInt.SelectedValue

        ' The start is the edited bound here, so the end is derived from it.
        TrendControl.mDataStart = TimeStart.Value
        TrendControl.mDataEnd = nuovaData(TrendControl.mDataStart, TrendControl.mDataEnd, Int)
        DoUpdateCtl()

        ' Raising TextChanged is how the host learns that the window changed.
        OnTextChanged(e)
    End Sub

    Private Sub TimeEnd_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimeEnd.ValueChanged
        If mUpdateCtl Then
            Exit Sub
        End If

        Dim Int As Integer = cmbBoxInt.SelectedValue

        TrendControl.mDataEnd = TimeEnd.Value
        ' The interval is negated so that the start is derived backwards from the new end.
        TrendControl.mDataStart = nuovaData(TrendControl.mDataEnd, TrendControl.mDataStart, -Int)
        DoUpdateCtl()

        OnTextChanged(e)
    End Sub

    ''' <summary>
    ''' The Finally resets the flag even if a picker rejects a value, for example one outside its
    ''' MinDate or MaxDate; otherwise every later edit would be ignored.
    ''' </summary>
    Friend Sub DoUpdateCtl()
        mUpdateCtl = True
        Try
            DateStart.Value = TrendControl.mDataStart
            TimeStart.Value = TrendControl.mDataStart
            DateEnd.Value = TrendControl.mDataEnd
            TimeEnd.Value = TrendControl.mDataEnd
        Finally
            mUpdateCtl = False
        End Try
    End Sub

    Private Sub DateStart_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateStart.ValueChanged
        If mUpdateCtl Then
            Exit Sub
        End If

        Dim Int As Integer = cmbBoxInt.SelectedValue

        TrendControl.mDataStart = DateStart.Value
        TrendControl.mDataEnd = nuovaData(TrendControl.mDataStart, TrendControl.mDataEnd, Int)
        DoUpdateCtl()

        OnTextChanged(e)
    End Sub

    Private Sub DateEnd_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEnd.ValueChanged
        If mUpdateCtl Then
            Exit Sub
        End If

        Dim Int As Integer = cmbBoxInt.SelectedValue

        TrendControl.mDataEnd = DateEnd.Value
        TrendControl.mDataStart = nuovaData(TrendControl.mDataEnd, TrendControl.mDataStart, -Int)
        DoUpdateCtl()

        OnTextChanged(e)
    End Sub

    ''' <summary>
    ''' d1 is the bound just set and d2 is the other bound's old value. For any interval except ±5,
    ''' the span is fixed: start 10:00:00 with 60 gives an end of 10:01:00.
    ''' </summary>
    Private Function nuovaData(ByVal d1 As DateTime, ByVal d2 As DateTime, ByVal int As Integer) As DateTime

        If Math.Abs(int) <> 5 Then
            Return d1.AddSeconds(int)
        End If

        ' With -5, the old start is kept if it lies more than 5 s before the new end. Otherwise it
        ' is set to exactly 5 s before the end.
        If int < 0 Then
            Dim ts As TimeSpan = d2.Subtract(d1)
            If ts.TotalSeconds < int Then Return d2
            Return d1.AddSeconds(int)
        End If

        ' With 5, the end is free but at least 5 s after the start. Start 10:00:00 with old end
        ' 10:00:03 gives 3 < 5, so the result is 10:00:05. With old end 10:01:00 it stays
        ' 10:01:00.
        Dim ts2 As TimeSpan = d2.Subtract(d1)
        If ts2.TotalSeconds > int Then Return d2
        Return d1.AddSeconds(int)
    End Function

    Private Sub btnAvantiVeloce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAvantiVeloce.Click
        Dim ts As TimeSpan = DateEnd.Value.Subtract(DateStart.Value)

        ' The step is refused if it would pass TimeEnd.MaxDate, meaning less room than half the
        ' span or under 2 s.
        If (TimeEnd.MaxDate - TimeEnd.Value).TotalSeconds < ts.TotalSeconds / 2 OrElse (TimeEnd.MaxDate - TimeEnd.Value).TotalSeconds < 2 Then
            Exit Sub
        End If
        Dim Int As Integer = cmbBoxInt.SelectedValue
        ' Spans under 4 s move by a fixed 2 s; otherwise by half the span, for example 60 s moves
        ' by 30 s. Setting TimeStart fires its handler, which for fixed intervals also moves the
        ' end.
        If ts.TotalSeconds < 4 Then
            TimeStart.Value = TimeStart.Value.AddSeconds(2)
            ' With interval 5, the start handler keeps a wide enough end in place, so the end must
            ' be shifted explicitly to slide the window.
            If Int = 5 Then
                TimeEnd.Value = TimeEnd.Value.AddSeconds(2)
            End If
        Else
            TimeStart.Value = TimeStart.Value.AddSeconds(ts.TotalSeconds / 2)
            If Int = 5 Then
                TimeEnd.Value = TimeEnd.Value.AddSeconds(ts.TotalSeconds / 2)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same scheme as the fast step, using a quarter of the span (minimum 1 s) and the same MaxDate
    ''' check.
    ''' </summary>
    Private Sub btnAvanti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAvanti.Click
        Dim ts As TimeSpan = DateEnd.Value.Subtract(DateStart.Value)

        If (TimeEnd.MaxDate - TimeEnd.Value).TotalSeconds < ts.TotalSeconds / 4 OrElse (TimeEnd.MaxDate - TimeEnd.Value).TotalSeconds < 1 Then Exit Sub
        Dim Int As Integer = cmbBoxInt.SelectedValue
        If ts.TotalSeconds < 4 Then
            TimeStart.Value = TimeStart.Value.AddSeconds(1)
            If Int = 5 Then
                TimeEnd.Value = TimeEnd.Value.AddSeconds(1)
            End If
        Else
            TimeStart.Value = TimeStart.Value.AddSeconds(ts.TotalSeconds / 4)
            If Int = 5 Then
                TimeEnd.Value = TimeEnd.Value.AddSeconds(ts.TotalSeconds / 4)
            End If
        End If
    End Sub

    Private Sub btnIndietro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIndietro.Click
        Dim ts As TimeSpan = DateEnd.Value.Subtract(DateStart.Value)

        ' Room is measured back to TimeStart.MinDate, because the start is the bound that moves
        ' backwards.
        If (TimeStart.Value - TimeStart.MinDate).TotalSeconds < ts.TotalSeconds / 4 OrElse (TimeStart.Value - TimeStart.MinDate).TotalSeconds < 1 Then
            Exit Sub
        End If
        Dim Int As Integer = cmbBoxInt.SelectedValue
        If ts.TotalSeconds < 4 Then
            TimeStart.Value = TimeStart.Value.AddSeconds(-1)
            If Int = 5 Then
                TimeEnd.Value = TimeEnd.Value.AddSeconds(-1)
            End If
        Else
            TimeStart.Value = TimeStart.Value.AddSeconds(-ts.TotalSeconds / 4)
            If Int = 5 Then
                TimeEnd.Value = TimeEnd.Value.AddSeconds(-ts.TotalSeconds / 4)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This mirrors the fast forward step: half the span, or 2 s for spans under 4 s, bounded by
    ''' TimeStart.MinDate.
    ''' </summary>
    Private Sub btnIndietroVeloce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIndietroVeloce.Click

        Dim ts As TimeSpan = DateEnd.Value.Subtract(DateStart.Value)

        If (TimeStart.Value - TimeStart.MinDate).TotalSeconds < ts.TotalSeconds / 2 OrElse (TimeStart.Value - TimeStart.MinDate).TotalSeconds < 2 Then
            Exit Sub
        End If
        Dim Int As Integer = cmbBoxInt.SelectedValue
        If ts.TotalSeconds < 4 Then
            TimeStart.Value = TimeStart.Value.AddSeconds(-2)
            If Int = 5 Then
                TimeEnd.Value = TimeEnd.Value.AddSeconds(-2)
            End If
        Else
            TimeStart.Value = TimeStart.Value.AddSeconds(-ts.TotalSeconds / 2)
            If Int = 5 Then
                TimeEnd.Value = TimeEnd.Value.AddSeconds(-ts.TotalSeconds / 2)
            End If
        End If
    End Sub
End Class
