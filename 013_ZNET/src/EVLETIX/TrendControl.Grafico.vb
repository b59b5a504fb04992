' Turns the loaded data table (mDati, with the timestamp in column 0 and one column per channel)
' into chart series, and drives the zoom, Y-axis and printing interactions of the trend chart.
' generaTempi and generaDati walk the same window from mDataStart to mDataEnd with the same time
' step; generaDati averages each bucket into a value or a Hole, and generaTempi gives the matching
' timestamps. aggiornaGrafico normalises a Penna's values and copies them into its chart series.
' The Y-axis editors and the chart axes sync both ways, and the shared mNoEventi flag stops the
' handlers from re-entering each other. Zooming stores the pre-zoom interval and dates so a right
' click can restore them.
Imports System.Windows
Imports System.Xml
Imports System.IO
Imports C1.Win.C1FlexGrid
Imports C1.Win
Imports C1.Win.C1Chart
Imports C1.Win.C1Input
Imports C1.Win.FlexReport
Imports C1.C1Zip
Imports EVLETIX
Imports EVLETIX.DataRec
Imports Landador.ExcelPrinter
Imports Landador.Widget
Imports Landador.ResourceManager
Imports C1.Util.Win
Imports EVLETIX.Database
Imports Landador
Imports System.Drawing.Printing
Imports Landador.DataSetup
Imports Landador.Extensions

Namespace EVLETIX
Partial Public Class TrendControl
    Inherits System.Windows.Forms.UserControl

#Region "Dati per grafico"

    ''' <summary>
    ''' Splits the window from mDataStart to mDataEnd into equal steps and emits one value per step:
    ''' the average of the non-null rows up to that step's end, or the chart Hole where there are
    ''' none. It returns the one-element fallback array when the sampling time is 0, the table is
    ''' empty, the Penna is unchecked or it has no channel.
    ''' </summary>
    Private Function generaDati(ByVal penna As Penna, ByVal samplingTime As Integer) As Double()
        If samplingTime <> 0 AndAlso mDati.Rows.Count > 0 AndAlso penna.Checked AndAlso Not String.IsNullOrEmpty(penna.Canale) Then
            Dim valore As Double
            Dim vals As New List(Of Double)()
            ' Column names in mDati use underscores where the channel name has spaces.
            Dim colonna As String = penna.Canale.Replace(" "c, "_"c)
            'trova timerange
            Dim timeRange As Double = mDataEnd.Subtract(mDataStart).TotalSeconds
            ' Hole is the value the chart treats as a missing point, so every gap in the output
            ' uses it.
            valore = Chart.ChartGroups(0).ChartData.Hole
            ' Example: a 3600 s window sampled every 1 s gives 3600, which is capped to 1000
            ' below, so timeStep becomes 3.6 s; sampled every 10 s it gives 360 steps of 10 s.
            Dim numSamples As Double = Math.Round(timeRange / samplingTime)
            'limita a 1000 campioni per canale
            If numSamples > 1000 Then
                numSamples = 1000
            End If
            'individuiamo timeSpan per ogni intervallo
            Dim timeStep As Double = timeRange / numSamples
            ' With equal start and end dates, timeRange and numSamples are both 0 and 0/0 is NaN,
            ' so the step falls back to the sampling time; a capped step is never shorter than the
            ' sampling time.
            If timeStep < samplingTime OrElse Double.IsNaN(timeStep) OrElse Double.IsInfinity(timeStep) Then timeStep = samplingTime
            'variabili di appoggio
            Dim dataCursor As DateTime = mDataStart.AddSeconds(timeStep)
            Dim cursor As Integer = 0
            Dim sampleVal As Object
            'prima condizione
            'controllo per vedere se il primo record nel db è posizionato perprio ad inizio data
            If CDate(mDati.Rows(0)(0)) = dataCursor.AddSeconds(-timeStep) Then
                sampleVal = mDati.Rows(0)(colonna)
                If sampleVal Is DBNull.Value Then
                    vals.Add(valore)
                Else
                    vals.Add(CDbl(sampleVal))
                End If
                cursor += 1
            End If
            'ciclo fintantoche la data dei campioni è <= data fine e fintantoche non ho esaurito i record a disposizione
            While dataCursor <= mDataEnd AndAlso cursor < mDati.Rows.Count
                Dim samplesCnt As Integer = 0
                Dim timeSampleTotal As Double = 0
                With mDati
                    'condizione 2 per i campionamenti senza dati
                    While CDate(.Rows(cursor)(0)) > dataCursor
                        ' A row exactly 1 s before or after the bucket end stops the Hole filling,
                        ' so that row is averaged into the current bucket.
                        If erroreTempi(.Rows(cursor)(0), dataCursor) Then
                            Exit While
                        End If
                        vals.Add(valore)
                        dataCursor = dataCursor.AddSeconds(timeStep)
                    End While
                    'condizione 3 - cursor è compreso tra dataCursor Start e dataCursor End e ho ancora record disponibili
                    While (cursor < .Rows.Count AndAlso CDate(.Rows(cursor)(0)) <= dataCursor)
                        If Not .Rows(cursor)(colonna) Is DBNull.Value Then
                            timeSampleTotal += CDbl(.Rows(cursor)(colonna))
                            samplesCnt += 1
                        End If
                        cursor += 1
                    End While
                    ' A nonzero count means the bucket had data; example: values 4 and 6 give 5,
                    ' while a bucket with only nulls gives a Hole.
                    If samplesCnt Then
                        timeSampleTotal /= samplesCnt
                    Else
                        timeSampleTotal = valore
                    End If
                    'qui la logica suggerisce che lo sample va aggiunto
                    vals.Add(timeSampleTotal)
                    ' The cursor moves one step after each bucket, even when the bucket had no
                    ' rows.
                    dataCursor = dataCursor.AddSeconds(timeStep)
                End With
            End While
            'Per i canali digitali i valori validi vengono portati a 0 o 1
            For i As Integer = 0 To (vals.Count - 1)
                ' Holes stay as they are; in digital mode the other values snap to 0 or 1 at 0.5,
                ' so 0.4 becomes 0 and 0.7 becomes 1.
                If Not vals(i) = valore Then
                    If rbDigital.Checked Then
                        If vals(i) < 0.5 Then
                            vals(i) = 0
                        Else
                            vals(i) = 1
                        End If
                    End If
                End If
            Next
            Return vals.ToArray()
        End If
        ' VB array bounds are upper bounds, so this is a one-element array holding 0, not an empty
        ' one.
        Return New Double(0) {}
    End Function

    ''' <summary>
    ''' True when the row time is exactly one second off the bucket end either way; on any other
    ''' input the function ends without Return and so yields False.
    ''' </summary>
    Private Function erroreTempi(ByVal DataIndex As DateTime, ByVal DataCursor As DateTime) As Boolean
        If DataCursor.AddSeconds(1) = DataIndex OrElse DataCursor.AddSeconds(-1) = DataIndex Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' Builds the time stamps for the steps, using the same step size and bucket walk as generaDati
    ''' but without the one-second tolerance.
    ''' </summary>
    Private Function generaTempi(ByVal samplingTime As Integer) As DateTime()
        If samplingTime <> 0 AndAlso mDati.Rows.Count > 0 Then
            Dim time As New List(Of DateTime)()
            'trova timerange
            Dim timeRange As Double = mDataEnd.Subtract(mDataStart).TotalSeconds
            Dim numSamples As Double = Math.Round(timeRange / samplingTime)
            Dim dataCursor As DateTime
            Dim cnt As Integer
            ' Avoids the 0/0 that generaDati guards against through its NaN check.
            If numSamples = 0 Then numSamples = 1   'evita il caso in cui chart ha date inizio e fine uguali (rende 0 sia timeRange che numSamples)
            'limita a 1000 campioni per canale
            If numSamples > 1000 Then numSamples = 1000
            'individuiamo timeSpan per ogni intervallo
            Dim timeStep As Double = timeRange / numSamples
            ' With equal dates timeStep is 0 here, so it becomes the sampling time.
            If timeStep < samplingTime Then timeStep = samplingTime
            'prima condizione
            dataCursor = mDataStart
            cnt = 0
            'controllo per vedere se il primo record nel db è posizionato perprio ad inizio data
            If CDate(mDati.Rows(0)(0)) = dataCursor Then
                time.Add(dataCursor)
                cnt += 1
            End If
            dataCursor = dataCursor.AddSeconds(timeStep)
            'ciclo fintantoche la data dei campioni è <= data fine e fintantoche non ho esaurito i record a disposizione
            While dataCursor <= mDataEnd AndAlso cnt < mDati.Rows.Count
                With mDati
                    'condizione 2 per i campionamenti senza dati
                    While CDate(.Rows(cnt).Item(0)) > dataCursor
                        time.Add(dataCursor)
                        dataCursor = dataCursor.AddSeconds(timeStep)
                    End While
                    'condizione 3 - cursor è compreso tra dataCursor Start e dataCursor End e ho ancora record disponibili
                    While cnt < .Rows.Count AndAlso CDate(.Rows(cnt).Item(0)) <= dataCursor
                        cnt += 1
                    End While
                    'qui la logica suggerisce che lo sample va aggiunto
                    time.Add(dataCursor)
                    dataCursor = dataCursor.AddSeconds(timeStep)
                End With
            End While
            Return time.ToArray()
        End If
        Return New DateTime(0) {}
    End Function

#End Region

#Region "Gestione assi Y"

    ''' <summary>
    ''' Handles any change to the first axis's auto checkboxes or limit editors; if the second axis
    ''' group is disabled, the second axis gets the same settings.
    ''' </summary>
    Private Sub modifica_AsseY1(ByVal sender As Object, ByVal e As EventArgs) Handles chkAutoIS1.CheckedChanged, chkAutoFS1.CheckedChanged, neIS1.ValueChanged, neFS1.ValueChanged
        ' mNoEventi is set while the code itself writes these controls, so the writes do not run
        ' this handler again.
        If mNoEventi Then Exit Sub
        Dim valIS As Double = 0
        ' An empty editor counts as 0.
        If Not neIS1.ValueIsDbNull Then
            valIS = neIS1.Value
        End If
        Dim valFs As Double = 0
        If Not neFS1.ValueIsDbNull Then
            valFs = neFS1.Value
        End If
        settingsAsseY1(chkAutoIS1.Checked, chkAutoFS1.Checked, valIS, valFs)
        If Not gbFS2.Enabled Then
            settingsAsseY2(chkAutoIS1.Checked, chkAutoFS1.Checked, valIS, valFs)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of modifica_AsseY2 for the second axis: its settings are copied to the first axis
    ''' when that axis group is disabled.
    ''' </summary>
    Private Sub modifica_AsseY2(ByVal sender As Object, ByVal e As EventArgs) Handles chkAutoIS2.CheckedChanged, chkAutoFS2.CheckedChanged, neIS2.ValueChanged, neFS2.ValueChanged
        If mNoEventi Then Exit Sub
        Dim valIS As Double = 0
        If Not neIS2.ValueIsDbNull Then
            valIS = neIS2.Value
        End If
        Dim valFs As Double = 0
        If Not neFS2.ValueIsDbNull Then
            valFs = neFS2.Value
        End If
        settingsAsseY2(chkAutoIS2.Checked, chkAutoFS2.Checked, valIS, valFs)
        If Not gbFS1.Enabled Then
            settingsAsseY1(chkAutoIS2.Checked, chkAutoFS2.Checked, valIS, valFs)
        End If
    End Sub

    ''' <summary>
    ''' Writes the wanted auto flags and limits into the first-axis controls and then applies them
    ''' to the chart axis; the manual limit is written only when auto is off, so an auto editor
    ''' keeps its shown value.
    ''' </summary>
    Private Sub settingsAsseY1(ByVal autoIS As Boolean, ByVal autoFS As Boolean, ByVal valIS As Double, ByVal valFS As Double)
        ' Suppresses the CheckedChanged and ValueChanged handlers that the writes below would
        ' fire.
        mNoEventi = True
        If autoIS Then
            chkAutoIS1.Checked = True
        Else
            chkAutoIS1.Checked = False
            neIS1.Value = valIS
        End If
        If autoFS Then
            chkAutoFS1.Checked = True
        Else
            chkAutoFS1.Checked = False
            neFS1.Value = valFS
        End If
        ' setAsseY1 reads the controls just written, so it must run after them.
        setAsseY1()
        mNoEventi = False
    End Sub

    ''' <summary>
    ''' Same as settingsAsseY1, for the second axis and its controls.
    ''' </summary>
    Private Sub settingsAsseY2(ByVal autoIS As Boolean, ByVal autoFS As Boolean, ByVal valIS As Double, ByVal valFS As Double)
        mNoEventi = True
        If autoIS Then
            chkAutoIS2.Checked = True
        Else
            chkAutoIS2.Checked = False
            neIS2.Value = valIS
        End If
        If autoFS Then
            chkAutoFS2.Checked = True
        Else
            chkAutoFS2.Checked = False
            neFS2.Value = valFS
        End If
        setAsseY2()
        mNoEventi = False
    End Sub

    ''' <summary>
    ''' Pushes the checkboxes onto the first Y axis: an auto limit is copied back into its disabled
    ''' editor, and a manual limit is taken from the editor unless the editor is empty.
    ''' </summary>
    Private Sub setAsseY1()
        ' Nothing is applied before the X axis exists.
        If mAsseX Is Nothing Then Exit Sub
        With mAsseY1
            .AutoMax = chkAutoFs1.Checked
            .AutoMin = chkAutoIs1.Checked
            neFS1.Enabled = Not chkAutoFs1.Checked
            neIS1.Enabled = Not chkAutoIs1.Checked
            If .AutoMax Then
                neFS1.Value = .Max
            Else
                If Not neFS1.ValueIsDbNull Then
                    .Max = neFS1.Value
                End If
            End If
            If .AutoMin Then
                neIS1.Value = .Min
            Else
                If Not neIS1.ValueIsDbNull Then
                    .Min = neIS1.Value
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reads the axis back into the controls, so the editors show the limits the chart computed for
    ''' auto mode; the editors' Enabled state is left as it is.
    ''' </summary>
    Private Sub getAsseY1()
        mNoEventi = True
        With mAsseY1
            chkAutoFS1.Checked = .AutoMax
            chkAutoIS1.Checked = .AutoMin
            If .AutoMax Then neFS1.Value = .Max
            If .AutoMin Then neIS1.Value = .Min
        End With
        mNoEventi = False
    End Sub

    ''' <summary>
    ''' Same as setAsseY1, for the second Y axis.
    ''' </summary>
    Private Sub setAsseY2()
        If mAsseX Is Nothing Then Exit Sub
        With mAsseY2
            .AutoMax = chkAutoFs2.Checked
            .AutoMin = chkAutoIs2.Checked
            neFS2.Enabled = Not chkAutoFs2.Checked
            neIS2.Enabled = Not chkAutoIs2.Checked
            If .AutoMax Then
                neFS2.Value = .Max
            Else
                If Not neFS2.ValueIsDbNull Then
                    .Max = neFS2.Value
                End If
            End If
            If .AutoMin Then
                neIS2.Value = .Min
            Else
                If Not neIS2.ValueIsDbNull Then
                    .Min = neIS2.Value
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same as getAsseY1, for the second Y axis.
    ''' </summary>
    Private Sub getAsseY2()
        mNoEventi = True
        With mAsseY2
            chkAutoFS2.Checked = .AutoMax
            chkAutoIS2.Checked = .AutoMin
            If .AutoMax Then neFS2.Value = .Max
            If .AutoMin Then neIS2.Value = .Min
        End With
        mNoEventi = False
    End Sub

#End Region

#Region "Generazione Dati e Grafico"

    ''' <summary>
    ''' Refreshes one Penna: sets its colour, rebuilds its real values and, in analog mode,
    ''' normalises them and copies them into its chart series; in digital mode nothing is copied
    ''' into the series here.
    ''' </summary>
    Private Sub aggiornaGrafico(ByVal penna As Penna)
        With penna
            mAsseY1.AnnoMethod = AnnotationMethodEnum.Values
            mAsseY2.AnnoMethod = AnnotationMethodEnum.Values
            .Serie.LineStyle.Color = .Colore
            .Serie.SymbolStyle.Color = .Colore
            .ValoriReali = generaDati(penna, mSampling)
            If rbAnalog.Checked Then
                ' Combo index 0 keeps raw values, 1 scales by the data min and max, 2 by the
                ' Penna's begin and end scale, 3 around its zero value; any other index keeps raw
                ' values.
                Select Case cmbNormalizzazione.SelectedIndex
                    Case 0
                        .ValoriNormalizzati = .ValoriReali
                    Case 1
                        .ValoriNormalizzati = normalizzazione(penna, TipoNormalizzazione.MaxMin)
                    Case 2
                        .ValoriNormalizzati = normalizzazione(penna, TipoNormalizzazione.FondoScala)
                    Case 3
                        .ValoriNormalizzati = normalizzazione(penna, TipoNormalizzazione.ZeroCentrale)
                    Case Else
                        .ValoriNormalizzati = .ValoriReali
                End Select
                valueToChart(penna, .ValoriNormalizzati)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns a new array with the offset added to every non-Hole value, for example [0, 1, Hole]
    ''' with offset 2 gives [2, 3, Hole]; the input array is not changed.
    ''' </summary>
    Private Function offsetDigitale(ByVal v As Double(), ByVal offset As Single) As Double()
        Dim newArray(v.Length - 1) As Double
        For i As Integer = 0 To v.Length - 1
            If Not v(i) = Chart.ChartGroups(0).ChartData.Hole Then
                newArray(i) = v(i) + offset
            Else
                newArray(i) = v(i)
            End If
        Next
        Return newArray
    End Function

    ''' <summary>
    ''' Maps the Penna's real values onto a percentage scale and leaves Holes unchanged.
    ''' </summary>
    Private Function normalizzazione(ByVal penna As Penna, ByVal tipo As TipoNormalizzazione) As Double()
        Dim i As Integer
        Dim arr As Double()
        arr = penna.ValoriReali
        Dim normalizzato(arr.Length - 1) As Double
        Dim max As Double
        Dim min As Double
        Dim hole As Double = Chart.ChartGroups(0).ChartData.Hole
        Select Case tipo
            ' Scans only non-Hole values; example: data 10..30 puts 20 at 50.
            Case TipoNormalizzazione.MaxMin
                max = Double.NegativeInfinity
                min = Double.PositiveInfinity
                For i = 0 To (arr.Length - 1)
                    If arr(i) > max AndAlso Not arr(i) = hole Then
                        max = arr(i)
                    End If
                    If arr(i) < min AndAlso Not arr(i) = hole Then
                        min = arr(i)
                    End If
                Next
            ' Uses the configured scale; example: BeginScale 0 and EndScale 200 put 50 at 25.
            Case TipoNormalizzazione.FondoScala
                min = penna.BeginScale
                max = penna.EndScale
            Case TipoNormalizzazione.ZeroCentrale
                min = penna.BeginScale
                max = penna.EndScale
        End Select
        ' Zero-centred mode measures from ZeroValue in units of Range; example: ZeroValue 50 and
        ' Range 25 put 75 at 100 and 25 at -100, so values below zero come out negative.
        If tipo = TipoNormalizzazione.ZeroCentrale Then
            Dim valNull As Double = penna.ZeroValue
            Dim range As Double = penna.Range
            For i = 0 To (arr.Length - 1)
                If Not arr(i) = hole Then
                    normalizzato(i) = (100 * (arr(i) - valNull)) / range
                Else
                    normalizzato(i) = arr(i)
                End If
            Next
        Else
            For i = 0 To (arr.Length - 1)
                If Not arr(i) = hole Then
                    normalizzato(i) = (100 * (arr(i) - min)) / (max - min)
                Else
                    normalizzato(i) = arr(i)
                End If
            Next
        End If
        Return normalizzato
    End Function

    ''' <summary>
    ''' Changing the normalisation changes which grid columns show, then redraws every series.
    ''' </summary>
    Private Sub cmbNormalizzazione_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbNormalizzazione.SelectedIndexChanged
        'Imposto colonne griglia secondo la normalizzazione
        impostaColonneNormalizzazione()
        aggiornaGraficoGlobale(False)
    End Sub

    Private Sub impostaColonneNormalizzazione()
        ' Grid columns 5 and 6 are shown only in zero-centred mode (index 3).
        Dim isZeroMun As Boolean = (cmbNormalizzazione.SelectedIndex = 3)
        With grdPenne
            .Cols(5).Visible = isZeroMun
            .Cols(6).Visible = isZeroMun
        End With
    End Sub


    ''' <summary>
    ''' A null or empty array hides the series; the one-element fallback from generaDati has length
    ''' 1, so it is shown.
    ''' </summary>
    Private Sub valueToChart(ByVal penna As Penna, ByVal d As Double())
        With penna.Serie
            If Not d Is Nothing AndAlso d.Length > 0 Then
                .Y.CopyDataIn(d)
                .Display = SeriesDisplayEnum.Show
            Else
                .Display = SeriesDisplayEnum.Hidden
            End If
        End With
    End Sub

#End Region

#Region "btnAggiorna"

    Private Sub btnAggiorna_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAggiorna.Click
        aggiornaGraficoGlobale(False)
    End Sub

#End Region

    ''' <summary>
    ''' Switches to the line view: XY plot, time selection visible, window taken from the date
    ''' pickers, and the value marker placed at the middle of the window.
    ''' </summary>
    Private Sub rbLineaCont_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        Chart.ChartGroups(0).ChartType = Chart2DTypeEnum.XYPlot
        pnlTimeSelect.Visible = True
        mDataStart = dtpDateStart.Value
        mDataEnd = dtpDateEnd.Value
        cmbNormalizzazione.Enabled = True
        lblTime.Enabled = True
        btnOraDx.Enabled = True
        btnOraSx.Enabled = True
        ' The midpoint is the mean of the OLE dates, so 10:00 and 12:00 put the marker at 11:00.
        mValueLabel.DateTimeValue = Date.FromOADate((mDataStart.ToOADate() + mDataEnd.ToOADate()) / 2)
        aggiornaGraficoGlobale(False)
    End Sub

    Private Sub rbOrizzontale_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbOrizzontale.CheckedChanged
        ' Checking the radio button turns off the chart's inversion, and unchecking it turns
        ' inversion on.
        Chart.ChartArea.Inverted = Not rbOrizzontale.Checked
    End Sub

#Region "Zoom"

    ''' <summary>
    ''' Inclusive bounds check in chart client coordinates, so points on the plot edge count as
    ''' inside.
    ''' </summary>
    Private Function isMouseInPlotArea(ByVal p As Point) As Boolean
        With Chart.ChartArea.PlotArea
            Return (p.X >= .Location.X AndAlso p.X <= .Location.X + .Size.Width) AndAlso (p.Y >= .Location.Y AndAlso p.Y <= .Location.Y + .Size.Height)
        End With
    End Function

    ''' <summary>
    ''' A right click in the plot area undoes any zoom and ends a drag. A left press starts a
    ''' drag-rectangle zoom, recording the start point in data coordinates.
    ''' </summary>
    Private Sub Chart_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Chart.MouseDown
        If File.IsNotEmptyOrWhiteSpace Then
            Dim m As Point = MousePosition
            ' MousePosition is in screen coordinates, while the plot-area check and the data
            ' conversion need chart client coordinates.
            m = Chart.PointToClient(m)
            If isMouseInPlotArea(m) Then
                If e.Button = MouseButtons.Right Then
                    If mZoom > 0 Then
                        If rbAnalog.Checked Then
                            mAsseX.Max = mDataEnd.ToOADate
                            mAsseX.Min = mDataStart.ToOADate
                            settingsAsseY1(True, True, 0, 0)
                            settingsAsseY2(True, True, 0, 0)
                        End If
                        mZoom = 0
                        ' Puts back the interval and dates saved when the first zoom level began.
                        cmbIntervallo.SelectedIndex = mIntervalloPrecedente
                        mDataStart = mDataInizioPrecedente
                        mDataEnd = mDataFinePrecedente
                        aggiornaGraficoGlobale(False)
                    End If
                    mDragging = False
                    Exit Sub
                Else
                    'Solo se intervallo massimo è maggiore di un minuto è possibile utilizzare zoom
                    With mAsseX
                        Dim timeRange As TimeSpan = Date.FromOADate(.Max) - Date.FromOADate(.Min)
                        ' Zoom is refused when the visible X range is under 61 s.
                        If timeRange.TotalSeconds < 61 Then Exit Sub
                    End With
                    ' The rubber band is drawn in screen coordinates, so the unconverted position
                    ' is kept.
                    mMousePosition = Control.MousePosition
                    If mPrimoAsse Then
                        Chart.ChartGroups(0).CoordToDataCoord(m.X, m.Y, mStartPointX, mStartPointY1)
                        ' With only one axis group active, its Y value is copied to the other so
                        ' both start points are defined.
                        If Not mSecondoAsse Then mStartPointY2 = mStartPointY1
                    End If
                    If mSecondoAsse Then
                        Chart.ChartGroups(1).CoordToDataCoord(m.X, m.Y, mStartPointX, mStartPointY2)
                        If Not mPrimoAsse Then mStartPointY1 = mStartPointY2
                    End If
                    ' Rounding to the configured decimals keeps the manual axis limits in the
                    ' editors' precision.
                    mStartPointY1 = Math.Round(mStartPointY1, Setting.NumeroDecimali)
                    mStartPointY2 = Math.Round(mStartPointY2, Setting.NumeroDecimali)
                    mRectSize = New Size(0, 0)
                    ' A reversible frame is drawn by XOR, so drawing the same rectangle again
                    ' erases it; MouseMove and MouseUp depend on this.
                    ControlPaint.DrawReversibleFrame(New Rectangle(mMousePosition, mRectSize), SystemColors.Control, FrameStyle.Thick)
                    mDragging = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' While dragging, erases the previous frame by redrawing it, then draws the new one from the
    ''' start point to the pointer; the cursor becomes a cross over the plot area.
    ''' </summary>
    Private Sub Chart_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Chart.MouseMove
        If mDragging Then
            ControlPaint.DrawReversibleFrame(New Rectangle(mMousePosition, mRectSize), SystemColors.Control, FrameStyle.Thick)
            Dim tmp As Point = MousePosition
            mRectSize = New Size(tmp.X - mMousePosition.X, tmp.Y - mMousePosition.Y)
            ControlPaint.DrawReversibleFrame(New Rectangle(mMousePosition, mRectSize), SystemColors.Control, FrameStyle.Thick)
        End If
        Dim p As Point = Chart.PointToClient(MousePosition)
        If isMouseInPlotArea(p) Then
            Chart.Cursor = Cursors.Cross
        Else
            Chart.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' A right button release only cancels the drag. A left release over a drag of more than 50 px
    ''' in both directions zooms to the rectangle; a smaller drag only erases the frame.
    ''' </summary>
    Private Sub Chart_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Chart.MouseUp
        If e.Button = MouseButtons.Right Then
            mDragging = False
            Exit Sub
        Else
            If mDragging Then
                ' Only the first zoom level saves the interval and dates, so a right click returns
                ' to the view from before any zoom.
                If mZoom = 0 Then
                    mIntervalloPrecedente = cmbIntervallo.SelectedIndex
                    mDataInizioPrecedente = dtpDateStart.Value
                    mDataFinePrecedente = dtpDateEnd.Value
                End If
                Dim mDatiUp As Point
                mDatiUp = MousePosition
                If (Math.Abs(mDatiUp.X - mMousePosition.X) > 50 AndAlso Math.Abs(mDatiUp.Y - mMousePosition.Y) > 50) Then
                    mDatiUp = Chart.PointToClient(mDatiUp)
                    ' Index 0 of the interval combo is the custom interval.
                    cmbIntervallo.SelectedIndex = 0 'Seleziono intervallo personalizzato
                    With Chart.ChartArea
                        If mPrimoAsse Then
                            Chart.ChartGroups(0).CoordToDataCoord(mDatiUp.X, mDatiUp.Y, mEndPointX, mEndPointY1)
                            If Not mSecondoAsse Then mEndPointY2 = mEndPointY1
                        End If
                        If mSecondoAsse Then
                            Chart.ChartGroups(1).CoordToDataCoord(mDatiUp.X, mDatiUp.Y, mEndPointX, mEndPointY2)
                            If Not mPrimoAsse Then mEndPointY1 = mEndPointY2
                        End If
                        mEndPointY1 = Math.Round(mEndPointY1, Setting.NumeroDecimali)
                        mEndPointY2 = Math.Round(mEndPointY2, Setting.NumeroDecimali)
                        ' Orders the X limits whichever way the drag went, and copies them into
                        ' the data window.
                        If mEndPointX >= mStartPointX Then
                            .AxisX.Max = mEndPointX
                            .AxisX.Min = mStartPointX
                            mDataStart = Date.FromOADate(mStartPointX)
                            mDataEnd = Date.FromOADate(mEndPointX)
                        Else
                            .AxisX.Max = mStartPointX
                            .AxisX.Min = mEndPointX
                            mDataStart = Date.FromOADate(mEndPointX)
                            mDataEnd = Date.FromOADate(mStartPointX)
                        End If
                        ' Enforces a 60 s minimum window; example: 10:00:00 to 10:00:30 becomes
                        ' 10:00:00 to 10:01:00.
                        If (mDataEnd - mDataStart).TotalSeconds < 60 Then mDataEnd = mDataStart.AddSeconds(60)
                        ' The Y limits are ordered as well and set as manual limits, so each axis
                        ' shows the dragged band.
                        If mEndPointY1 >= mStartPointY1 Then
                            settingsAsseY1(False, False, mStartPointY1, mEndPointY1)
                        Else
                            settingsAsseY1(False, False, mEndPointY1, mStartPointY1)
                        End If
                        If mEndPointY2 >= mStartPointY2 Then
                            settingsAsseY2(False, False, mStartPointY2, mEndPointY2)
                        Else
                            settingsAsseY2(False, False, mEndPointY2, mStartPointY2)
                        End If
                    End With
                    mZoom += 1
                    ' The last frame is erased before the redraw, so no XOR residue stays on
                    ' screen.
                    ControlPaint.DrawReversibleFrame(New Rectangle(mMousePosition, mRectSize), SystemColors.Control, FrameStyle.Thick)
                    aggiornaGraficoGlobale(False)
                Else
                    ControlPaint.DrawReversibleFrame(New Rectangle(mMousePosition, mRectSize), SystemColors.Control, FrameStyle.Thick)
                End If
                mDragging = False
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Runs on every plot repaint, so the editors follow the limits the chart calculates in auto
    ''' mode.
    ''' </summary>
    Private Sub chart_PaintPlotArea(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Chart.PaintPlotArea
        getAsseY1()
        getAsseY2()
    End Sub

    ''' <summary>
    ''' With a file loaded, switching between analog and digital resets the Penna list to a single
    ''' new entry, redraws, reloads the channel list for the chosen mode, and in analog mode
    ''' restores auto axes and the XY plot.
    ''' </summary>
    Private Sub rbAnalog_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbAnalog.CheckedChanged
        If mFile.IsNotEmptyOrWhiteSpace Then
            'inizializza il grafico
            mPenne.Clear()
            aggiungiPenna()
            bsPenne.ResetBindings(False)
            aggiornaGraficoGlobale(False)
            'trova i canali
            getChannels(rbAnalog.Checked)
            ' Normalisation applies only to analog values, and grid column 3 is shown only in
            ' analog mode.
            cmbNormalizzazione.Enabled = rbAnalog.Checked
            If rbAnalog.Checked Then
                settingsAsseY1(True, True, 0, 0)
                settingsAsseY2(True, True, 0, 0)
                Chart.ChartGroups(0).ChartType = Chart2DTypeEnum.XYPlot
            End If
            grdPenne.Cols(3).Visible = rbAnalog.Checked
        End If
    End Sub

    ''' <summary>
    ''' Moves the value marker 5 s back and then refreshes it through markerMoved.
    ''' </summary>
    Private Sub btnOraSx_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOraSx.Click
        If Not mValueLabel Is Nothing Then
            mValueLabel.DateTimeValue = mValueLabel.DateTimeValue.AddSeconds(-5)
            markerMoved(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Moves the value marker 5 s forward and then refreshes it through markerMoved.
    ''' </summary>
    Private Sub btnOraDx_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOraDx.Click
        If Not mValueLabel Is Nothing Then
            mValueLabel.DateTimeValue = mValueLabel.DateTimeValue.AddSeconds(+5)
            markerMoved(sender, e)
        End If
    End Sub

    Private Sub btnRipristina_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRipristina.Click
        ripristinaDate()
    End Sub

    ''' <summary>
    ''' Restores the window to the full range mMinDate..mMaxDate and redraws.
    ''' </summary>
    Private Sub ripristinaDate()
        mDataStart = mMinDate
        mDataEnd = mMaxDate
        aggiornaGraficoGlobale(False)
    End Sub

#Region "Aggiungi Penne"

    Private Sub btnAddPen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddPen.Click
        aggiungiPenna()
        aggiornaGraficoGlobale(False)
    End Sub

    ''' <summary>
    ''' Replaces the current list with one checked Penna per channel; mPenne(t) relies on the list
    ''' starting empty, so the t-th aggiungiPenna call fills index t.
    ''' </summary>
    Private Sub btnAddAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddAll.Click
        mPenne.Clear()
        Dim chh As Channel
        For t As Integer = 0 To (mChannels.Count - 1)
            chh = mChannels(t)
            aggiungiPenna()
            With mPenne(t)
                .SetCanale(chh)
                .Checked = True
                If Setting.ColoriCasuali Then
                    ' Random.Next has an exclusive upper bound, so each colour component lies in
                    ' 0..254 and the colour is always opaque.
                    .Colore = getRandomColor()
                End If
            End With
        Next
        bsPenne.ResetBindings(False)
        addUdm()
        aggiornaGraficoGlobale(False)
    End Sub

    Private Function getRandomColor() As Color
        Return Color.FromArgb(255, mRnd.Next(0, 255), mRnd.Next(0, 255), mRnd.Next(0, 255))
    End Function

#End Region

#Region "Print Report Canali"

    Private Sub btnPrintCanali_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrintCanali.Click
        printReportCanali()
    End Sub

    ''' <summary>
    ''' Loads the "Channels Report" definition from the TV XML resource, fills the logo and
    ''' localised labels, binds bsPenne so each Penna gives one row, then generates and prints.
    ''' </summary>
    Private Sub printReportCanali()
        Dim rpt As New C1FlexReport()
        With rpt
            Dim xml As New XmlDocument()
            xml.LoadXml(My.Resources.TV)
            ' The file name without its extension is used both as the bottom title and in the
            ' report name.
            Dim tit As String = Path.GetFileNameWithoutExtension(mFile)
            .Load(xml, "Channels Report")
            ' The logo field is made visible only when a logo is configured.
            If Not Setting.LogoAzienda Is Nothing Then
                With CType(getField(rpt, "imgLogo"), Field)
                    .Picture = Setting.LogoAzienda
                    .Visible = True
                End With
            End If
            CType(getField(rpt, "lblCompany"), Field).Text = Setting.NomeAzienda
            CType(getField(rpt, "lblCanale"), Field).Text = TestiLoc.Canale
            CType(getField(rpt, "lblUdm"), Field).Text = TestiLoc.GridPenneColumnsUdM
            CType(getField(rpt, "lblDescrizione"), Field).Text = Landador.Testi.TestiComuni.Descrizione
            CType(getField(rpt, "lblAverage"), Field).Text = TestiLoc.GridPenneColumnsAverage
            CType(getField(rpt, "lblMax"), Field).Text = TestiLoc.GridPenneColumnsMax
            CType(getField(rpt, "lblMin"), Field).Text = TestiLoc.GridPenneColumnsMin
            .DataSource.Recordset = bsPenne
            CType(getField(rpt, "lblTitle"), Field).Text = Testi.TestiReport.rptCanali
            CType(getField(rpt, "lblTitleBottom"), Field).Text = tit
            CType(getField(rpt, "txtPage"), Field).Text = Testi.TestiReport.rptPage
            .ReportName = "{0} - {1}".FormatWith(tit, Testi.TestiReport.rptReportCanali)
            .Generate()
            .Print(getPrintOptions())
        End With
    End Sub

#End Region

#Region "Print GraphReport"

    Private Sub btnPrintGraph_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrintGraph.Click
        printGraphReport()
    End Sub

    ''' <summary>
    ''' Renders the chart to a 1600x800 PNG, places it in the "Graph Report" layout with the logo
    ''' and titles, and prints it; the image and the report are disposed when printing ends.
    ''' </summary>
    Private Sub printGraphReport()
        Dim xml As XmlDocument = Nothing
        Dim graphSize As New Size(1600, 800)
        Using chartImage As Image = Chart.GetImage(System.Drawing.Imaging.ImageFormat.Png, graphSize)
        Using rpt As New C1FlexReport()
        Dim tit As String = Path.GetFileNameWithoutExtension(mFile)
        With rpt
            ' xml is always Nothing at this point, so the definition is loaded on every call.
            If xml Is Nothing Then
                xml = New XmlDocument()
                xml.LoadXml(My.Resources.TV)
            End If
            .Load(xml, "Graph Report")
            If Not Setting.LogoAzienda Is Nothing Then
                With CType(getField(rpt, "imgLogo"), Field)
                    .Picture = Setting.LogoAzienda
                    .Visible = True
                End With
            End If
            CType(getField(rpt, "lblCompany"), Field).Text = Setting.NomeAzienda
            CType(getField(rpt, "txtPage"), Field).Text = Testi.TestiReport.rptPage
            ' The picture has to be set before Generate so the generated pages include it.
            CType(getField(rpt, "chart"), Field).Picture = chartImage
            CType(getField(rpt, "lblTitle"), Field).Text = Testi.TestiReport.rptGrafico
            CType(getField(rpt, "lblTitleBottom"), Field).Text = tit
            .Generate()
            .ReportName = "{0} - {1}".FormatWith(tit, Testi.TestiReport.rptGrafico)
            .Print(getPrintOptions())
        End With
        End Using
        End Using
    End Sub

#End Region
#Region "Print Value"

    ''' <summary>
    ''' Prints the values table through printTabellaValori.
    ''' </summary>
    Private Sub btnPrintValue_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrintValue.Click
        printTabellaValori()
    End Sub

#End Region

End Class
End Namespace
