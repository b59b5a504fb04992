Imports System.Data.SQLite
Imports System.Text
Imports System.Linq
Imports System.Drawing
Imports System.IO
Imports C1.Win.C1Chart
Imports Landador.Extensions
Imports Dratefen

Namespace EVLETIX
Partial Public Class TrendControl
    Inherits System.Windows.Forms.UserControl

    'Marker
    Private Function addChartAxisMarker(ax As Axis, isAxisX As Boolean) As ValueLabel
        ax.AnnoMethod = AnnotationMethodEnum.Mixed
        ax.GridMajor.Pattern = LinePatternEnum.None


        ax.OnTop = True
        Dim mValueLabel As ValueLabel = ax.ValueLabels.AddNewLabel()
        With mValueLabel
            .Appearance = ValueLabelAppearanceEnum.ArrowMarker
            .GridLine = True
            .Moveable = True
            .MarkerSize = MAX_NUMERO_PENNE
            .Color = Chart.ChartArea.AxisX.ForeColor
        End With

        If Not isAxisX Then
            'Ruotato
            mValueLabel.NumericValue = (ax.Max + ax.Min) / 2
        Else
            ' Midpoint of the visible range. Example: Min 10 and Max 20 give 15.
            mValueLabel.NumericValue = (ax.Max + ax.Min) / 2
        End If

        ' Moving the marker rebuilds the cursor labels through markerMoved.
        AddHandler mValueLabel.ValueChanged, AddressOf markerMoved

        Return mValueLabel
    End Function

    Private Function getCursorValueFormat() As String
        Dim mSetting As Settings = Setting

        If mSetting.NumeroDecimali = 0 Then
            Return "0"
        Else
            ' With NumeroDecimali = 3 this gives "0.000". A negative count makes New String throw.
            Return "0." & New String("0"c, mSetting.NumeroDecimali)
        End If
    End Function

    Private Sub markerMoved(sender As Object, e As EventArgs)
        If mValueLabel Is Nothing Then Exit Sub

        'Se in modalità di visualizzazione digitale il marker deve essere visibile solo negli offset
        'da gestire
        With Chart.ChartLabels
            .LabelsCollection.Clear()
            lblTime.Text = mValueLabel.DateTimeValue.ToString
            ' Points equal to the chart's Hole value are gaps and get no label.
            Dim mHole As Double = Chart.ChartGroups(0).ChartData.Hole

            With Chart.ChartLabels.AutoArrangement
                .Options = AutoLabelArrangementOptions.Default
                .Method = AutoLabelArrangementMethodEnum.NeighboringPoints
                .Offset = 80
            End With

            ' Labels attach by series index within their chart group, so each group keeps its own
            ' counter. A counter moves for every checked pen of that group.
            Dim mSeriesIndexCh1 As Integer = 0
            Dim mSeriesIndexCh2 As Integer = 0
            For indCh As Integer = 0 To mPenne.Count - 1
                Dim pen As Penna = mPenne(indCh)
                Dim idx As Integer = getNextPointIndex(mPenne(indCh), mValueLabel.DateTimeValue)

                If idx <> -1 AndAlso pen.Checked Then
                    'Point idx has X = label
                    If pen.ValoriReali IsNot Nothing AndAlso idx < pen.ValoriReali.Length AndAlso pen.ValoriReali(idx) <> mHole Then
                        pen.CursorValue = pen.ValoriReali(idx)
                        Dim chartLabel As C1.Win.C1Chart.Label = .LabelsCollection.AddNewLabel()
                        If rbAnalog.Checked Then
                            ' With 2 decimals the format is "{0}: {1:0.00}", so 12.345 shows as
                            ' "name: 12.35".
                            chartLabel.Text = ("{0}: {1:" & getCursorValueFormat() & "}").FormatWith(mPenne(indCh).Canale, pen.CursorValue)
                        Else
                            'Digitale: se ON -> valore 1 else zero
                            If pen.CursorValue <> 0 Then
                                chartLabel.Text = "{0}: ON".FormatWith(mPenne(indCh).Canale)
                            Else
                                chartLabel.Text = "{0}: OFF".FormatWith(mPenne(indCh).Canale)
                            End If
                        End If
                        chartLabel.Style.Font = New Drawing.Font(chartLabel.Style.Font.FontFamily, 10)
                        chartLabel.AttachMethod = AttachMethodEnum.DataIndex
                        If pen.SecondoAsse Then
                            chartLabel.AttachMethodData.GroupIndex = 1
                            chartLabel.AttachMethodData.SeriesIndex = mSeriesIndexCh2
                        Else
                            chartLabel.AttachMethodData.GroupIndex = 0
                            chartLabel.AttachMethodData.SeriesIndex = mSeriesIndexCh1
                        End If
                        chartLabel.AttachMethodData.PointIndex = idx
                        chartLabel.Offset = 50
                        chartLabel.Connected = True
                        chartLabel.Style.ForeColor = pen.Serie.SymbolStyle.Color
                        chartLabel.Style.BackColor = Color.White
                        chartLabel.Style.Border.BorderStyle = BorderStyleEnum.Solid
                        ' The label is created even when hidden, so the checkbox only controls
                        ' visibility.
                        chartLabel.Visible = chkShowGraphLabel.Checked
                    End If
                End If
                If pen.Checked Then
                    If pen.SecondoAsse Then
                        mSeriesIndexCh2 += 1
                    Else
                        mSeriesIndexCh1 += 1
                    End If
                End If
            Next

            'Raggruppa le label su due colonne
            For ind As Integer = 0 To .LabelsCollection.Count - 1
                ' Labels alternate north-west and north-east, which splits them into two columns.
                If ind Mod 2 = 0 Then
                    .LabelsCollection.Item(ind).Compass = LabelCompassEnum.NorthWest
                Else
                    .LabelsCollection.Item(ind).Compass = LabelCompassEnum.NorthEast
                End If
            Next

        End With

        'Aggiorna i valori del marker nella bs
        bsPenne.ResetBindings(False)
    End Sub

    Private Function getNextPointIndex(pen As Penna, x As DateTime) As Integer
        Dim asseX() As DateTime
        If pen.SecondoAsse Then
            If mSeriesList2.Count = 0 Then
                Return -1
            End If
            ' Only the first series of the group is read, because every series in a group gets the
            ' same X array. The array is copied again on every call, once per pen per marker move.
            asseX = mSeriesList2(0).X.CopyDataOut(GetType(DateTime))
        Else
            If mSeriesList1.Count = 0 Then
                Return -1
            End If
            asseX = mSeriesList1(0).X.CopyDataOut(GetType(DateTime))
        End If

        If asseX IsNot Nothing AndAlso asseX.Length > 0 Then
            Dim ret As Integer = -1

            For ind As Integer = 0 To asseX.Length - 1
                ' The match is strictly later, not nearest. With samples at 10:00, 10:01 and 10:02
                ' and the cursor at 10:01, this returns 2. It returns -1 when the cursor is at or
                ' past the last sample.
                If (Date.Compare(asseX(ind), x) > 0) Then
                    ret = ind
                    Exit For
                End If
            Next
            Return ret
        Else
            Return -1
        End If
    End Function

    Private Function openDB() As Boolean
        mConn = New SQLiteConnection(GetConnectionString(mFile))
        mConn.Open()

        Dim mSchema As DataTable = mConn.GetSchema("Columns")

        'Estrapola il nome di tutti i canali per associare correttamente la tabella al canale, soprattutto per gli allarmi
        Dim channelTable = From row In mSchema.AsEnumerable() _
                           Where row("TABLE_NAME").ToString.StartsWith(DATA_TABLE_NAME) _
                                AndAlso row("COLUMN_NAME").ToString.ToLower <> "timestamp" _
                           Select New With { _
                                .TABLE_NAME = row("TABLE_NAME").ToString, _
                                .COLUMN_NAME = row("COLUMN_NAME").ToString _
                           }

        Dim mChannelTableAssociation As New Dictionary(Of String, String)
        For Each r In channelTable
            ' Dictionary.Add throws if the same column name, other than timestamp, appears in two
            ' data tables.
            mChannelTableAssociation.Add(r.COLUMN_NAME, r.TABLE_NAME)
        Next

        'Canali
        mDataTableNames.Clear()

        For Each t As String In GetTables(mConn)
            'Canali
            If t.StartsWith(DATA_TABLE_NAME) Then
                mDataTableNames.Add(t)
            End If
        Next

        'Ordina dati
        mDataTableNames.Sort()

        Dim mSql As String = "SELECT * FROM [Channels]"
        Dim mAdapter As New SQLiteDataAdapter(mSql, mConn)
        Dim mDataTable As New DataTable
        mAdapter.Fill(mDataTable)

        ' The sampling time is read from the first channel row only. An empty Channels table makes
        ' Rows(0) throw.
        mSampling = mDataTable.Rows(0).Item("SamplingTime")
        lblSamplingTime.Text = mSampling.ToString

        Dim mTableName As String = String.Empty

        mAllChannels.Clear()

        mOnlyAnalog = True
        mOnlyDigital = True

        For ind As Integer = 0 To mDataTable.Rows.Count - 1
            Dim row As DataRow = mDataTable.Rows(ind)
            ' Spaces become underscores so the name matches the column names in the data tables.
            Dim nome As String = row("Name").ToString.Replace(" ", "_")
            Dim digitale As Boolean = DirectCast(row("IsDigital"), Boolean)
            mTableName = String.Empty
            If mChannelTableAssociation.ContainsKey(nome) Then
                mTableName = mChannelTableAssociation(nome)
            End If

            Dim chan As New Channel With {
                .Name = nome,
                .Description = row("Description").ToString(),
                .IsDigital = digitale,
                .UdM = row("UdM").ToString(),
                .BeginningScale = DirectCast(row("BeginningScale"), Double),
                .EndScale = DirectCast(row("EndScale"), Double),
                .SamplingTime = DirectCast(row("SamplingTime"), Integer),
                .Table = mTableName
            }
            mAllChannels.Add(chan)

            If digitale Then
                mOnlyAnalog = False
            Else
                mOnlyDigital = False
            End If
        Next

        If mShowMinMax Then
            ' The upper bound is evaluated once, so the _Min/_Max channels appended inside the
            ' loop are not visited.
            For ind As Integer = 0 To mAllChannels.Count - 1
                Dim chan As Channel = mAllChannels(ind)
                If Not chan.IsDigital AndAlso Not chan.Name.EndsWith("_Min") AndAlso Not chan.Name.EndsWith("_Max") Then
                    Dim nome As String = chan.Name & "_Min"
                    Dim channelMin As Channel = getChannelTableFromName(nome)
                    If channelMin Is Nothing Then
                        'Aggiunge il canale
                        'Cerca la tabella associata al canale
                        channelMin = mAllChannels(ind)
                        ' The companion channel copies the source channel's scale, unit and table.
                        Dim ch As New Channel With {
                            .Name = nome,
                            .Description = channelMin.Description,
                            .IsDigital = channelMin.IsDigital,
                            .UdM = channelMin.UdM,
                            .BeginningScale = channelMin.BeginningScale,
                            .EndScale = channelMin.EndScale,
                            .SamplingTime = channelMin.SamplingTime,
                            .Table = channelMin.Table
                        }
                        mAllChannels.Add(ch)
                    End If

                    nome = chan.Name & "_Max"
                    Dim channelMax As Channel = getChannelTableFromName(nome)
                    If channelMax Is Nothing Then
                        'Aggiunge il canale
                        'Cerca la tabella associata al canale
                        channelMax = mAllChannels(ind)
                        Dim ch As New Channel With {
                            .Name = nome,
                            .Description = channelMax.Description,
                            .IsDigital = channelMax.IsDigital,
                            .UdM = channelMax.UdM,
                            .BeginningScale = channelMax.BeginningScale,
                            .EndScale = channelMax.EndScale,
                            .SamplingTime = channelMax.SamplingTime,
                            .Table = channelMax.Table
                        }
                        mAllChannels.Add(ch)
                    End If
                End If
            Next
        End If

        ' The option with no channels is disabled and the other is forced on.
        If mOnlyAnalog Then
            rbAnalog.Checked = True
            rbDigital.Enabled = False
        End If
        If mOnlyDigital Then
            rbDigital.Checked = True
            rbAnalog.Enabled = False
        End If

        mDataTable.Dispose()
        mAdapter.Dispose()

        ' Every path that completes returns True, and failures surface as exceptions.
        Return True
    End Function

    Private Sub getChannels(isAnalog As Boolean)
        mChannels.Clear()

        ' Xor keeps non-digital channels when isAnalog is True and digital ones when it is False.
        mChannels = (From c As Channel In mAllChannels
                     Where c.IsDigital Xor isAnalog
                     Order By c.Name).ToList()
        bsChannels.DataSource = mChannels

        lblNumeroCanali.Text = mChannels.Count.ToString

        grdPenne.Cols(4).Editor = cmbCanale

        setNumeroDecimali()
    End Sub

    Private Function getChannelTableFromName(name As String) As Channel
        For Each ch As Channel In mAllChannels
            If ch.Name = name Then
                Return ch
            End If
        Next
        Return Nothing
    End Function

    Public Sub ExportToCSV(selezionaDate As Boolean, dataIniziale As DateTime, dataFinale As DateTime)
        Dim conn As New SQLiteConnection(GetConnectionString(mFile))
        Dim datasets As New List(Of DataTable)
        Dim ds As DataTable
        Dim condizione As String = String.Empty

        'Costruzione della query che contiene il filtro per la data
        If selezionaDate Then
            ' ORDER BY is added only when filtering by date.
            condizione = " WHERE ([TimeStamp] BETWEEN " & _
                         DbStrDate(dataIniziale) & " AND " & DbStrDate(dataFinale) & _
                         ") ORDER BY [TimeStamp]"
        End If

        If conn IsNot Nothing Then
            Try
                conn.Open()

                'Assume che ci siano i dati e la tabella sia corretta

                'legge le tabelle DatiXXX e DatiXXXH
                Dim mExistDatiTable As Boolean = mDataTableNames.Contains(DATA_TABLE_NAME)

                Dim mDataSql As String = "SELECT * FROM "

                'Scrittura del file
                Dim csv As New StringBuilder

                For ind As Integer = 0 To mDataTableNames.Count - 1
                    ds = New DataTable
                    Dim adapter As New SQLiteDataAdapter(mDataSql & mDataTableNames.Item(ind) & condizione, conn)
                    adapter.Fill(ds)
                    datasets.Add(ds)
                    adapter.Dispose()

                    'Prima riga
                    If ind = 0 Then
                        ' Only the first table contributes column 0. Later tables start at column
                        ' 1, so the first column appears once per line.
                        csv.Append(ds.Columns(0).ToString)
                    End If

                    For c As Integer = 1 To ds.Columns.Count - 1
                        csv.Append(";" & ds.Columns(c).ToString)
                    Next
                Next

                csv.Append(vbCrLf)

                'Righe successive
                For r As Integer = 0 To datasets.Item(0).Rows.Count - 1
                    For ind As Integer = 0 To mDataTableNames.Count - 1
                        If ind = 0 Then
                            csv.Append(datasets(ind).Rows(r)(0).ToString)
                        End If

                        For c As Integer = 1 To datasets(ind).Columns.Count - 1
                            csv.Append(";" & datasets(ind).Rows(r)(c).ToString)
                        Next
                    Next
                    csv.Append(vbCrLf)
                Next

                For ind As Integer = 0 To mDataTableNames.Count - 1
                    datasets(ind).Dispose()
                Next

                datasets.Clear()

                Dim sd As String = Path.GetDirectoryName(File)
                Dim sdFileCSV As String = sd & "\" & Path.GetFileNameWithoutExtension(File)
                Dim num As Integer = 1
                Do
                    ' The file is named after the database with the first free number. For
                    ' example, data.db gives data1.csv, then data2.csv.
                    Dim sdTemp As String = sdFileCSV & num & ".csv"
                    If Not System.IO.File.Exists(sdTemp) Then
                        sdFileCSV = sdTemp
                        Exit Do
                    End If
                    num += 1
                Loop

                'Scrittura di effettiva del file
                Dim writer As New StreamWriter(sdFileCSV)
                writer.Write(csv.ToString)
                writer.Close()
                'scrive su log
                Logger.WriteInfo(TestiLoc.CSVGenerato.FormatWith(sdFileCSV))
                'Finita generazione: messaggio
                MsgBox(TestiLoc.CSVGenerato.FormatWith(sdFileCSV), MsgBoxStyle.Information)
            Catch ex As Exception
                ' A failure is logged and reported with a message box.
                Logger.WriteException(ex.Message)
                MsgBox(TestiLoc.CSVErrore, MsgBoxStyle.Critical)
            Finally
                conn.Dispose()
            End Try
        Else
            Logger.WriteError(TestiLoc.CSVErrore)
            MsgBox(TestiLoc.CSVErrore, MsgBoxStyle.Critical)
        End If
    End Sub

    Private Function getCanaliPerDataTable(canaliSelezionati As List(Of String), tableName As String) As List(Of String)
        Dim result As New List(Of String)

        ' The result follows the order of the selection. Names with no channel in that table are
        ' dropped.
        For Each canale As String In canaliSelezionati
            For Each pennaCanale As Channel In mAllChannels
                If pennaCanale.Name = canale AndAlso pennaCanale.Table = tableName Then
                    result.Add(canale)
                End If
            Next
        Next

        Return result
    End Function

    Private Sub fillDati(dataStart As DateTime, dataEnd As DateTime, canaliSelezionati As List(Of String))
        ' Without a connection or data tables the result is an empty table, and the stored request
        ' is left as it was.
        If mConn Is Nothing OrElse mDataTableNames.Count = 0 Then
            mDati = New DataTable
            Exit Sub
        End If

        ' Static locals keep the previous request between calls. They are updated only after the
        ' data has been loaded.
        Static mCanaliSelezionatiStored As New List(Of String)
        Static mDateStartStored As DateTime
        Static mDateEndStored As DateTime

        'Canali/range date modificati?
        Dim mForceGetDati As Boolean = False
        Dim mDatiRangeEspanso As Boolean = False

        ' Comparison is by position, so the same channels in a different order also force a full
        ' reload.
        If mCanaliSelezionatiStored.Count = 0 OrElse mCanaliSelezionatiStored.Count <> canaliSelezionati.Count Then
            mForceGetDati = True
        Else
            For indCh As Integer = 0 To canaliSelezionati.Count - 1
                If mCanaliSelezionatiStored(indCh) <> canaliSelezionati(indCh) Then
                    mForceGetDati = True
                    Exit For
                End If
            Next

            If Not mForceGetDati Then
                'Verifica il range di date: è espanso all'inizio o alla fine?
                If mDateStartStored = dataStart AndAlso dataEnd = mDateEndStored Then
                    Exit Sub
                ElseIf mDateStartStored = dataStart AndAlso dataEnd > mDateEndStored Then
                    mDatiRangeEspanso = False
                ElseIf dataStart < mDateStartStored AndAlso dataEnd = mDateEndStored Then
                    mDatiRangeEspanso = True
                Else
                    mForceGetDati = True
                End If
            End If
        End If

        If mForceGetDati Then
            'Ricarica i dati con il nuovo range di date/canali selezionati
            mDati?.Dispose()
            mDati = getDati(dataStart, dataEnd, canaliSelezionati)
        Else
            'Espansione: aggiunge il range iniziale
            If mDatiRangeEspanso Then
                ' The head query ends at the old start, so a row at that shared time can come back
                ' twice. The primary key on the first column merges it into one row.
                Dim datiParz As DataTable = getDati(dataStart, mDateStartStored, canaliSelezionati)
                ' Head rows come first and the old rows follow, so the result stays in ascending
                ' time order.
                datiParz.Merge(mDati)
                mDati.Dispose()
                mDati = datiParz
            Else
                'Aggiunge il range finale
                Dim datiParz As DataTable = getDati(mDateEndStored, dataEnd, canaliSelezionati)
                mDati.Merge(datiParz)
                datiParz.Dispose()
            End If
        End If

        'Minimi e massimi: Aggiorna l'elenco dei canali presenti per calcolare i massimi/minimi
        For Each canale As String In canaliSelezionati
            Dim pen As Penna = getPennaFromName(canale)
            If pen IsNot Nothing Then
                Dim valcalc() As Double = Funzioni.ValoriCalcolati(canale, mDati)
                With pen
                    .Max = valcalc(0)
                    .Average = valcalc(1)
                    .Min = valcalc(2)
                    .ValoreIniziale = valcalc(5)
                    .ValoreFinale = valcalc(6)
                End With
            End If
        Next

        'Aggiorna memorizzati per un prossimo eventuale controllo
        mCanaliSelezionatiStored.Clear()
        mCanaliSelezionatiStored.AddRange(canaliSelezionati)
        mDateStartStored = dataStart
        mDateEndStored = dataEnd
    End Sub

    Private Function getDati(dataStart As DateTime, dataEnd As DateTime, canaliSelezionati As List(Of String)) As DataTable
        Dim mStartTime As DateTime = Now
        'Riempie il Datatable con selezione intervallo e canali specificati
        'ad un solo database: se questi canali sono presenti solo in alcuni DB
        'chiede solo ai DB che lo contengono possa essere eseguito un join tra query
        'Con Merge legge solo quelli necessari

        'Canali per DB 0 perchè contiene sempre tutti i canali
        Dim mCanaliPerDBCorr As List(Of String) = getCanaliPerDataTable(canaliSelezionati, mDataTableNames(0))

        ' The first table is always queried, even with no selected channel in it.
        Dim mTmpTable As DataTable = QueryChannels(mConn, mDataTableNames(0), dataStart, dataEnd, mCanaliPerDBCorr)

        ' With a primary key on the first column, Merge matches rows by that value and adds the
        ' other tables' columns to the same row instead of appending new rows.
        mTmpTable.PrimaryKey = New DataColumn() {mTmpTable.Columns(0)}

        Dim dataset2 As DataTable
        For ind As Integer = 1 To mDataTableNames.Count - 1
            'Non tutte le tabelle contengono i canali selezionati
            mCanaliPerDBCorr = getCanaliPerDataTable(canaliSelezionati, mDataTableNames(ind))
            ' Tables holding none of the selected channels are not queried.
            If mCanaliPerDBCorr.Count > 0 Then
                dataset2 = QueryChannels(mConn, mDataTableNames(ind), dataStart, dataEnd, mCanaliPerDBCorr)
                dataset2.PrimaryKey = New DataColumn() {dataset2.Columns(0)}
                mTmpTable.Merge(dataset2)
                dataset2.Dispose()
            End If
        Next

        If Logger IsNot Nothing Then
            Logger.WriteTrace("Richiesta dati: " & dataStart.ToString & " - " & dataEnd.ToString & " - ms: " & (Now - mStartTime).TotalMilliseconds)
        End If
        Return mTmpTable
    End Function

    Private Property dataSeriesTooltipText As String
        Get
            Return mDstt
        End Get
        Set(value As String)
            ' Series are updated only when the text changes, and only in group 0.
            If mDstt = value Then Exit Property
            mDstt = value
            For Each series As ChartDataSeries In Chart.ChartGroups(0).ChartData.SeriesList
                series.TooltipText = mDstt
            Next
        End Set
    End Property

    Private Sub updateMarker(markerAlCentro As Boolean)
        With Chart.ChartLabels
            .LabelsCollection.Clear()
        End With

        If mValueLabel IsNot Nothing Then
            'Se non al centro verifica se
            If Not (Not markerAlCentro AndAlso mValueLabel.DateTimeValue >= DateTime.FromOADate(mAsseX.Min)) OrElse mValueLabel.DateTimeValue > DateTime.FromOADate(mAsseX.Max) Then
                mValueLabel.DateTimeValue = DateTime.FromOADate((mAsseX.Max + mAsseX.Min) / 2)
                lblTime.Text = mValueLabel.DateTimeValue.ToString
            End If
        End If
    End Sub

    Private Sub toDebug(s As String)
        Dim bStamp As Boolean = True
        If bStamp Then
            Debug.WriteLine(Now.ToString("HH.mm.ss:fff") & " - " & s)
        End If
    End Sub

    Private Sub aggiornaGraficoGlobale(Optional markerAlCentro As Boolean = False)
        ' The flag blocks re-entry while doUpdateCtl runs, so control events it raises that call
        ' back into this method return at once.
        If DesignMode OrElse mAggiornaGraficoGlobale Then Exit Sub 'Soppressione evento gestione control
        If mSeriesList1 Is Nothing Then Exit Sub  'Se controllo non inizializzato esce subito
        mAggiornaGraficoGlobale = True

        doUpdateCtl(markerAlCentro)

        mAggiornaGraficoGlobale = False

        addUdm()
        bsPenne.ResetBindings(False)
        ' With no selected pens the chart series are left as they were.
        If PenneSelezionateObj.Count = 0 Then Exit Sub

        toDebug("aggiornaGraficoGlobale 1")
        fillDati(mDataStart, mDataEnd, PenneSelezionate)

        Dim mAsseXVal() As DateTime = generaTempi(mSampling)

        mAsseX.SetMinMax(mDataStart, mDataEnd)

        mAsseY1.Text = cmbUdm1.Text
        mAsseY2.Text = cmbUdm2.Text
        mAsseY2.Rotation = mAsseY1.Rotation

        mSeriesList1.Clear()
        mSeriesList2.Clear()

        Dim penneSel As List(Of Penna) = PenneSelezionateObj

        For Each pen As Penna In penneSel
            If pen.SecondoAsse Then
                mSeriesList2.Add(pen.Serie)
            Else
                mSeriesList1.Add(pen.Serie)
            End If
        Next

        'imposta il primo asse se l'asse due è pieno ma il primo
        'è vuoto cosa assolutamente possibile se il secondo asse
        'e asse destro
        Dim s As ChartDataSeries
        ' An empty group takes the other group's series and title. Then both axes have data, and
        ' getNextPointIndex finds a series for any selected pen whatever its axis.
        If mSeriesList1.Count = 0 Then
            For Each s In mSeriesList2
                mSeriesList1.Add(s)
            Next
            mAsseY1.Text = mAsseY2.Text
        End If
        If mSeriesList2.Count = 0 Then
            For Each s In mSeriesList1
                mSeriesList2.Add(s)
            Next
            mAsseY2.Text = mAsseY1.Text
        End If

        'Una parte delle serie avrà ValoriNormalizzati non eguali a double.MinValue e quelli
        'saranno quelli visualizzati

        'Esegue questi passi perchè per il grafico il valore = 0 e dataTable = particolare
        'valore corrisponde ad un punto chart in cui valore = minumun
        'Mentre per il punto di interruzione (double.NaN) corrisponde NaN in modo da mostrare gap

        'Resetta i valori di ciascuna serie

        'In una prima fase, le x della prima serie sono sostituite con i nuovi valori
        For Each s In mSeriesList1
            ' Every series gets the same X values. Cursor lookups and label point indexes depend
            ' on this.
            s.X.CopyDataIn(mAsseXVal)
        Next

        'In una prima fase, le x della seconda serie sono sostituite con i nuovi valori
        For Each s In mSeriesList2
            s.X.CopyDataIn(mAsseXVal)
        Next

        For ind As Integer = 0 To penneSel.Count - 1
            aggiornaGrafico(penneSel(ind))
        Next


        'Assi: asse 0 asse principale
        If Not rbAnalog.Checked Then
            'Digitale
            'Nell'asse inserisce i valori che indicano spento/off
            'Che sono tutte linee diverse all'interno dello stesso grafico, (visualizzazione "a gradino")
            'che hanno serie diverse con Y 0 o 1 opportunamente traslate
            'if penna visibile on  altrimenti 0
            Dim asse As Axis
            Dim gb As Control
            Dim min As Single = 0
            Dim max As Single
            Dim inx As Int32

            'asse primo asse
            asse = mAsseY1
            gb = gbFS1

            ' The scale settings are disabled in digital mode.
            gb.Enabled = False

            'Imposta i limiti
            min = 0
            ' Each digital pen gets a band 1.2 high. With 3 pens the axis top is 3.6 + DigOffset.
            max = 1.2F * penneSel.Count + DigOffset
            asse.Min = min
            asse.Max = max

            'Imposta la modalità di visualizzazione
            asse.AnnoMethod = AnnotationMethodEnum.ValueLabels

            'Cancella le vecchie label
            asse.ValueLabels.Clear()

            'Imposta le label che indicano e distanziano i dati digital in relazione
            'al tag
            For inx = 0 To penneSel.Count - 1
                'Label per ciascuna penna selezionata
                asse.ValueLabels.Add(DigOffset + (inx * 1.2F), "OFF")
                ' The OFF label for pen inx sits at DigOffset + 1.2 * inx and the ON label at 1.2
                ' * (inx + 1).
                asse.ValueLabels.Add(1.2F + (inx * 1.2F), "ON")
            Next

            asse = Nothing

            'asse secondo asse
            asse = mAsseY2
            gb = gbFS2

            gb.Enabled = False

            'Imposta i limiti
            min = 0
            max = 1.2F * penneSel.Count + DigOffset
            asse.Min = min
            asse.Max = max

            'Imposta la modalità di visualizzazione
            asse.AnnoMethod = AnnotationMethodEnum.ValueLabels

            'Cancella le vecchie label
            asse.ValueLabels.Clear()

            'Imposta le label che indicano e distanziano i dati digital in relazione
            'al tag
            For inx = 0 To penneSel.Count - 1
                'Label per ciascuna penna selezionata
                asse.ValueLabels.Add(DigOffset + (inx * 1.2F), "OFF")
                asse.ValueLabels.Add(1.2F + (inx * 1.2F), "ON")
            Next

            asse = Nothing

            'Reimposta tutti i valori penne da zero a cmq.Count
            '
            Dim indxPen As Int32 = 0
            For inx = 0 To mSeriesList1.Count - 1
                'imposta tutti i valori vanno da zero a cmq.Count
                mSeriesList1(inx).Y.Clear()
            Next
            'Per ogni  penna imposta tutti i valori  a zero in modo da
            'resettarle
            'Disegna le serie per quante penne sono state selezionate
            '
            For Each pen As Penna In mPenne
                'Esegue questi passi perchè per il grafico il valore = 0 e dataTable = particolare
                'valore corrisponde ad un punto chart in cui valore = minumun
                'Mentre per il punto di interruzione (double.NaN) corrisponde NaN in modo da mostrare gap
                If pen.Checked Then
                    ' indxPen counts only checked pens. The nth checked pen in mPenne order is
                    ' shifted to DigOffset + n * 1.2.
                    If Not pen.ValoriReali Is Nothing Then
                        'la penna deve corrispondere all'offset in cui indxPen,
                        'rappresenta la penna


                        pen.ValoriNormalizzati = offsetDigitale(pen.ValoriReali, DigOffset + (indxPen * 1.2F))
                    End If

                    '
                    'Incrementa il valore
                    indxPen += 1
                End If

                pen.Serie.LineStyle.Color = pen.Colore
                pen.Serie.SymbolStyle.Color = pen.Colore

                'Afferra i valori memorizzati in ValoriNormalizzati e questi sono stato opportunamente trasformati
                'rispetto ai booleani veri

                'Aggiunge i dati della penna al grafico
                If Not pen.ValoriReali Is Nothing Then
                    ' Y data is copied for every pen that has values, checked or not.
                    pen.Serie.Y.CopyDataIn(pen.ValoriNormalizzati)
                End If
            Next

            ' imposta il grafico a gradino
            Chart.ChartGroups(0).ChartType = Chart2DTypeEnum.Step
        End If

        ' The handler ignores its arguments. It is called here to rebuild the cursor labels for
        ' the new data.
        markerMoved(Nothing, Nothing)

        setNumeroDecimali()

        toDebug("aggiornaGraficoGlobale 2")
    End Sub

End Class
End Namespace
