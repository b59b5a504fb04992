' A user control that opens a database file over OLE DB, reads its Channels table and every table
' whose name starts with "DataTable", and plots up to eight pens as chart series. Setting File
' runs the whole load: init creates the logger, openDB maps channels to tables, riempiCombo fills
' the pens' channel lists, and fillDati reads the rows into mDati. Every redraw goes through
' aggiornaGrafico. That method builds the X times with generaTempi and one Y array per pen with
' generaDati, then normalizes or stacks the values and hands them to the chart. All of this works
' inside the shared window mDataStart–mDataEnd, which the time selectors, zoom, restore, report
' and layout code each overwrite. The same state also feeds table reports, CSV export and an XML
' layout string.
Imports Landador.McLog
Imports System.Data.OleDb
Imports C1.C1Report
Imports System.IO
Imports C1.Win.C1Chart
Imports Landador.Controlli
Imports Landador.Utils
Imports System.Text
Imports System.Xml.Serialization

Partial Public Class TrendControl : Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Pens per printed table; StampaReport splits a longer pen list into batches of this many
    ''' value columns, each printed with its own time column.
    ''' </summary>
    Private Const MAX_NUMERO_COLONNE_PER_REPORT As Integer = 4
    ''' <summary>
    ''' Cap on points per series in generaTempi and generaDati. A long window widens the step
    ''' instead of adding points: 86400 s at 10 s sampling would be 8640 steps, so it is capped to
    ''' 1000 and the step becomes 86.4 s.
    ''' </summary>
    Private Const NUM_CAMPIONI_MAX As Integer = 1000
    ''' <summary>
    ''' Base height of the first digital pen's OFF level. Pens are stacked 1.2 apart, so pen n sits
    ''' at 0.2+1.2n when OFF and 1.2+1.2n when ON; with two pens the levels are 0.2/1.2 and 1.4/2.4,
    ''' and the axis top is 2.6.
    ''' </summary>
    Private Const DigOffset As Single = 0.2F

    'Variabili Private
    Private mCtlPenne As List(Of ctlPenna)
    ''' <summary>
    ''' Created by init and recreated for each new file; WriteOnLogger drops messages while this is
    ''' still Nothing.
    ''' </summary>
    Private mLogger As Log
    ''' <summary>
    ''' Set only after the path exists, and emptied again if openDB fails, so an empty value means
    ''' no database is loaded; rbAnalog_CheckedChanged relies on this.
    ''' </summary>
    Private mFile As String

    'Variabili Pubbliche
    Friend Shared mDataStart, mDataEnd As DateTime
    ''' <summary>
    ''' Column 0 is the timestamp and the other columns are channel values. The code treats row 0 as
    ''' the earliest and the last row as the latest, and the generators walk the rows by index, so
    ''' everything relies on the rows arriving in time order.
    ''' </summary>
    Friend mDati As DataTable

    ''' <summary>
    ''' Full span of the file, taken from the first and last rows when File is set; btnRipristina
    ''' puts the window back to it.
    ''' </summary>
    Private mMinDate As Date
    Private mMaxDate As Date

    ''' <summary>
    ''' Kept open for the current file; closed when another file is set, when opening fails, and
    ''' when the control is disposed.
    ''' </summary>
    Private mConn As OleDbConnection
    ''' <summary>
    ''' SamplingTime read from the first Channels row; used as seconds everywhere (AddSeconds), and
    ''' as the step of the line-mode grid.
    ''' </summary>
    Private mSampling As Integer
    ''' <summary>
    ''' Movable triangle on the X axis created by init; MarkerMoved reads its time to show each
    ''' pen's value there.
    ''' </summary>
    Private mValueLabel As ValueLabel
    ''' <summary>
    ''' Drag-zoom corners in data coordinates: X as an OLE automation date, Y as a chart value.
    ''' </summary>
    Private mStartPoint, mEndPoint As PointF
    ''' <summary>
    ''' Drag-zooms done so far; while it is above zero, aggiornaGrafico keeps the Y limits set by
    ''' the zoom instead of resetting them.
    ''' </summary>
    Private mZoom As Integer
    ''' <summary>
    ''' Screen position of the press that started a drag; fixed corner of the reversible frame.
    ''' </summary>
    Private sp As Point
    ''' <summary>
    ''' Size of the frame last drawn from sp, kept so that exactly the same frame can be drawn again
    ''' to erase it.
    ''' </summary>
    Private mRectSize As Size
    Private mDragging As Boolean = False
    ''' <summary>
    ''' Filled by Chart_MouseUp on the first zoom only, with the time selector's interval and range
    ''' as they were before any zoom.
    ''' </summary>
    Private mIntervalloPrecedente As Integer
    Private mDataInizioPrecedente, mDataFinePrecedente As DateTime

    ''' <summary>
    ''' Per pen index 0–7, the values from generaDati before any scaling; MarkerMoved shows these
    ''' rather than the plotted ones.
    ''' </summary>
    Private mValoriReali(7)() As Double
    ''' <summary>
    ''' The values actually copied into the chart: the real ones unchanged, scaled to 0–100, or
    ''' shifted to the pen's digital level.
    ''' </summary>
    Private mValoriNormalizzati(7)() As Double
    ''' <summary>
    ''' For each checked digital pen, its position in the stack (0 for the lowest), written by the
    ''' digital branch of aggiornaGrafico.
    ''' </summary>
    Private mTabellaPenneDigitali(7) As Integer
    ''' <summary>
    ''' Per pen, the selection remembered for digital and for analog mode as two-element Integer
    ''' arrays holding a checked flag and a channel index; Nothing until that pen is first stored.
    ''' </summary>
    Private mSelezioneDigitali(7), mSelezioneAnalogici(7) As Object

    ''' <summary>
    ''' Both start True and openDB clears one per channel kind it meets; one left True means the
    ''' file holds only that kind, and the other mode's radio button is disabled.
    ''' </summary>
    Private mOnlyDigital As Boolean = True
    Private mOnlyAnalog As Boolean = True

    ''' <summary>
    ''' Set through SetReport; supplies pens, colours, dates, printer, logo and which elements to
    ''' print.
    ''' </summary>
    Private mReportSettings As ReportSettings
    Private mNumeroPenne As Integer
    ''' <summary>
    ''' Created anew by each StampaReport call and disposed in its Finally block; generaReport
    ''' rebuilds its layout for every batch.
    ''' </summary>
    Private mReport As C1Report
    ''' <summary>
    ''' One entry per Channels row, pairing the channel name with the data table that holds its
    ''' column; buildQuery looks pens up here.
    ''' </summary>
    Private mChannels As New List(Of ChannelTable)
    ''' <summary>
    ''' Data tables found by openDB; the first one supplies the timestamps for fillDati and
    ''' buildQuery.
    ''' </summary>
    Private mDataTableNames As New List(Of String)


    ''' <summary>
    ''' Values equal cmbNormalizzazione's SelectedIndex, which aggiornaGrafico compares against them
    ''' directly.
    ''' </summary>
    Private Enum TipoNormalizzazione As Integer
        Nessuna = 0
        MaxMin = 1
        FondoScala = 2
    End Enum

    ''' <summary>
    ''' Prefix of the data tables. A file with a table named exactly this keeps all channels in it;
    ''' otherwise channels are spread over DataTable0, DataTable1 and so on.
    ''' </summary>
    Private Const DATA_TABLE_NAME As String = "DataTable"
    ''' <summary>
    ''' Channels per table in the split layout: channel i lives in DataTable(i \ 64), so channel 130
    ''' goes to DataTable2.
    ''' </summary>
    Private Const CHANNELxDATA_TABLE As Integer = 64
    ''' <summary>
    ''' Last tooltip template pushed to the series; the setter compares against it and rewrites the
    ''' series only on a change.
    ''' </summary>
    Private mDstt As String = String.Empty

    Public ReadOnly Property DateStart() As DateTime
        Get
            Return mDataStart
        End Get
    End Property

    Public ReadOnly Property DateEnd() As DateTime
        Get
            Return mDataEnd
        End Get
    End Property

    ''' <summary>
    ''' Both panels fill the control. MouseMove and MouseDown are wired by hand here, while MouseUp
    ''' is wired through Handles.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Chart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlExt.Dock = System.Windows.Forms.DockStyle.Fill

        AddHandler Me.Chart.MouseMove, AddressOf Chart_MouseMove
        AddHandler Me.Chart.MouseDown, AddressOf Chart_MouseDown

    End Sub

    <System.ComponentModel.Editor(GetType(System.Windows.Forms.Design.FileNameEditor), GetType(System.Drawing.Design.UITypeEditor))> _
    Public Property [File]() As String
        Get
            Return mFile
        End Get
        Set(ByVal value As String)

            ' A missing or empty path is ignored, leaving the current file and chart as they are.
            If Not String.IsNullOrEmpty(value) AndAlso System.IO.File.Exists(value) Then
                mFile = value
                ' The restore button stays disabled unless loading reaches the end.
                Me.btnRipristina.Enabled = False
                ' The previous file's connection is closed and its rows dropped before anything of
                ' the new file is read.
                If Not mConn Is Nothing Then
                    mConn.Close()
                    mDati = New DataTable
                    mConn = Nothing
                End If
                ' init must run before openDB: its first call creates the logger that openDB
                ' writes errors to, and later calls move the log next to the new file.
                init()
                mLogger.Cancella()
                ' On failure the connection is released and mFile emptied, so the control reports
                ' no file loaded.
                If openDB() = False Then
                    If Not mConn Is Nothing Then
                        mConn.Close()
                        mConn = Nothing
                    End If
                    Me.btnRipristina.Enabled = False
                    mFile = String.Empty
                    Return
                End If

                ' The pens' channel lists are filled for whichever of analog or digital mode is
                ' currently selected.
                riempiCombo(rbAnalog.Checked)
                ' With onlyTime set, fillDati reads just the first data table over the widest
                ' possible range, only to find the file's first and last timestamp.
                fillDati(Date.MinValue, Date.MaxValue, True)
                ' An empty file gets a 5-second window starting now, so the axis still has a
                ' non-zero width.
                If mDati.Rows.Count > 0 Then
                    mMinDate = mDati.Rows(0).ItemArray(0)
                    mMaxDate = mDati.Rows(mDati.Rows.Count - 1).ItemArray(0)
                Else
                    mMinDate = DateTime.Now
                    mMaxDate = DateTime.Now
                    mMaxDate = mMaxDate.AddSeconds(5)
                End If

                mDataStart = mMinDate
                mDataEnd = mMaxDate

                ' The selector is refreshed with the full span before the redraw. The redraw calls
                ' fillDati again without onlyTime, merging all tables for the window.
                ctlTimeSelect.DoUpdateCtl()
                aggiornaGrafico(rbLineaCont.Checked)
                mLogger.WriteInfo(My.Resources.DBApertoCorrettamente)
                Me.btnRipristina.Enabled = True
            End If

        End Set

    End Property


    Public Overrides Property BackColor() As System.Drawing.Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            ' The colour is passed on to the selectors, legend panel and tab pages, which
            ' otherwise keep their own.
            MyBase.BackColor() = Value
            Me.ctlTimeSelect.BackColor = Value
            Me.ctlSTIstogramma.BackColor = Value
            Me.pnlLegenda.BackColor = Value
            Me.tpLog.BackColor = Value
            Me.tpTempo.BackColor = Value
        End Set
    End Property

    Property SetReport() As ReportSettings
        Get
            Return Me.mReportSettings
        End Get
        Set(ByVal value As ReportSettings)

            Me.mReportSettings = value
            ' Pens are counted up to the first Nothing entry, which ends the count:
            ' {"A","B",Nothing,"C"} gives 2.
            Me.mNumeroPenne = 0
            ' Conta le penne da stampare
            If Not Me.mReportSettings Is Nothing Then
                For Each penna As String In Me.mReportSettings.ListaPenne
                    If Not penna Is Nothing Then
                        Me.mNumeroPenne += 1
                    Else
                        Exit For
                    End If
                Next
            End If
        End Set

    End Property


    ''' <summary>
    ''' Runs the settings checks, prints the chart if requested, then the table. Returns all
    ''' collected error text; an empty string means every requested part was sent to the printer.
    ''' </summary>
    Public Function StampaReport() As String

        ' Controllo delle impostazioni
        ' Controllo del numero delle penne, degli elementi da stampare
        ' Controllo della data iniziale e finale

        Dim messaggioErrore As String = checkImpostazioni(Me.mReportSettings)

        ' Preparazione della stampa del grafico

        If messaggioErrore.Length > 0 Then
            ' Any validation error stops the call before a report object is created.
            Return messaggioErrore
        End If

        ' Creazione del report

        Me.mReport = New C1Report

        Try
        ' The page setup dialog is never shown; it only carries the printer and page settings
        ' taken from the report settings.
        Dim pageSetup As New System.Windows.Forms.PageSetupDialog
        pageSetup.PrinterSettings = Me.mReportSettings.SettingsStampante
        pageSetup.PageSettings = Me.mReportSettings.SettingsStampante.DefaultPageSettings

        If (Me.mReportSettings.StampaElementi And ReportSettings.Elementi.Grafico) Then

            ' The shared window takes the report dates and keeps them after printing.
            Me.mDataStart = Me.mReportSettings.DataIniziale
            Me.mDataEnd = Me.mReportSettings.DataFinale

            pageSetup.PageSettings.Landscape = True

            ' Width and height are swapped from PrintableArea to lay the chart across the
            ' landscape page, with a 20-unit offset. An area 800 wide and 1100 high gives a 1060 ×
            ' 740 rectangle.
            Dim printableArea As New Rectangle(pageSetup.PageSettings.PrintableArea.Left + 20, _
                                                            pageSetup.PageSettings.PrintableArea.Top + 20, _
                                                            pageSetup.PageSettings.PrintableArea.Height - 40, _
                                                            pageSetup.PageSettings.PrintableArea.Width - 60)

            ' The file name appears as chart footer only while printing; it is hidden again after
            ' the select.
            Me.Chart.Footer.Text = System.IO.Path.GetFileName(Me.mFile)
            Me.Chart.Footer.Visible = True

            ' Checking a radio button switches the chart type through rbLineaCont_CheckedChanged
            ' before the chart is printed. PrintDialogUsage False prints without a dialog. A value
            ' matching neither case prints no chart.
            Select Case Me.mReportSettings.Grafico
                Case ReportSettings.TipoGrafico.LineaContinua
                    Me.rbLineaCont.Checked = True
                    Me.Chart.PrintDialogUsage = False
                    Me.Chart.PrintChart(PrintScaleEnum.ScaleToFit, printableArea, pageSetup.PageSettings)
                Case ReportSettings.TipoGrafico.Istogramma
                    Me.rbIstogramma.Checked = True
                    Me.Chart.PrintDialogUsage = False
                    Me.Chart.PrintChart(PrintScaleEnum.ScaleToFit, printableArea, pageSetup.PageSettings)
            End Select

            Me.Chart.Footer.Visible = False

        End If

        If messaggioErrore.Length > 0 Then
            Return messaggioErrore
        End If

        ' Stampa della tabella
        pageSetup.PageSettings.Landscape = False

        If (Me.mReportSettings.StampaElementi And ReportSettings.Elementi.Tabella) Then

            ' Crea la query delle penne
            Dim query As String = String.Empty
            Dim dt As New DataTable

            ' More than four pens are printed as several tables. With six pens, i runs 0 to 1:
            ' pens 0–3, then 4–5, because endIndex is clipped to the list's last index.
            If Me.mNumeroPenne > MAX_NUMERO_COLONNE_PER_REPORT Then
                Dim startIndex, endIndex As Integer
                For i As Integer = 0 To Math.Floor(Me.mNumeroPenne / MAX_NUMERO_COLONNE_PER_REPORT)
                    startIndex = i * MAX_NUMERO_COLONNE_PER_REPORT
                    endIndex = i * MAX_NUMERO_COLONNE_PER_REPORT + MAX_NUMERO_COLONNE_PER_REPORT - 1
                    If endIndex > Me.mReportSettings.ListaPenne.Count - 1 Then
                        endIndex = Me.mReportSettings.ListaPenne.Count - 1
                    End If
                    query = Me.buildQuery(startIndex, endIndex)
                    If query.Length > 0 Then
                        ' Each batch is its own print job: rows are fetched, the layout is rebuilt
                        ' for those columns, and the document is printed.
                        dt = Funzioni.Fill(Nothing, query)
                        Me.generaReport(dt)
                        Me.mReport.Document.PrinterSettings = Me.mReportSettings.SettingsStampante
                        Me.mReport.DataSource.Recordset = dt
                        Me.mReport.Document.Print()
                    Else
                        messaggioErrore = messaggioErrore & ErroriStampa.ErroreStringaQuery & vbCrLf
                    End If
                Next
            Else
                ' Four pens or fewer go into a single query over the whole list.
                query = Me.buildQuery(0, Me.mReportSettings.ListaPenne.Count - 1)
                If query.Length > 0 Then
                    dt = Funzioni.Fill(Nothing, query)
                    Me.generaReport(dt)
                    Me.mReport.Document.PrinterSettings = Me.mReportSettings.SettingsStampante
                    Me.mReport.DataSource.Recordset = dt
                    Me.mReport.Document.Print()
                Else
                    messaggioErrore = messaggioErrore & ErroriStampa.ErroreStringaQuery & vbCrLf
                End If
            End If


        End If

        Finally
            ' mReport is created on every call and disposed here, also when filling or printing throws.
            Me.mReport.Dispose()
        End Try

        ' Holds only query errors here, since validation errors returned earlier.
        Return messaggioErrore

    End Function
    
    Public Function GetChartImage() As Image

        ' All eight series are hidden first, so only pens given a channel below can reappear.
        For j As Integer = 0 To 7
            Me.Chart.ChartGroups(0).ChartData.SeriesList(j).Display = SeriesDisplayEnum.Hide
        Next

        ' The shared window takes the report dates, as in StampaReport.
        Me.mDataStart = mReportSettings.DataIniziale
        Me.mDataEnd = mReportSettings.DataFinale

        For i As Integer = 0 To Me.mReportSettings.ListaPenne.Count - 1
            ' Pens receive the report's channels and colours in list order; the exit stops the
            ' loop once every pen control has one, so extra list entries are ignored.
            Me.mCtlPenne(i).SetCanale(Me.mReportSettings.ListaPenne(i))
            Me.Chart.ChartGroups(0).ChartData.SeriesList(i).LineStyle.Color = Me.mReportSettings.ListaColorePenne(i)
            If i = Me.mCtlPenne.Count - 1 Then
                Exit For
            End If
        Next

        ' Pens past the end of the list get an empty channel; if the list is as long as the pen
        ' list or longer, this loop does not run.
        For i As Integer = Me.mReportSettings.ListaPenne.Count To Me.mCtlPenne.Count - 1
            Me.mCtlPenne(i).SetCanale(String.Empty)
        Next

        ' Choosing the radio button switches the chart between line and bar before the image is
        ' taken.
        Select Case Me.mReportSettings.Grafico
            Case ReportSettings.TipoGrafico.LineaContinua
                Me.rbLineaCont.Checked = True
            Case ReportSettings.TipoGrafico.Istogramma
                Me.rbIstogramma.Checked = True
        End Select

        With Me.Chart

            ' Legend, white background and no border are left on the chart after the call.
            .Legend.Visible = True
            .BackColor = Color.White
            .Style.Border.BorderStyle = C1.Win.C1Chart.BorderStyleEnum.Empty

            Return .GetImage(System.Drawing.Imaging.ImageFormat.Png)

        End With

    End Function

    Private Function checkImpostazioni(ByVal report As ReportSettings) As String

        Dim messaggioErrore As String = String.Empty

        ' With no printer installed, only that message is returned and nothing else is checked.
        If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count = 0 Then
            messaggioErrore = messaggioErrore & ErroriStampa.ErroreStampante
            Return messaggioErrore
        End If

        With report

            ' A Nothing first entry counts as no pens, matching SetReport, which stops counting at
            ' the first Nothing.
            If .ListaPenne.Count = 0 OrElse .ListaPenne(0) Is Nothing Then
                messaggioErrore = messaggioErrore & ErroriStampa.ErrorePenne & vbCrLf
            End If

            ' A start later than the end is an error; equal dates pass.
            If Date.Compare(.DataIniziale, .DataFinale) > 0 Then
                messaggioErrore = messaggioErrore & ErroriStampa.ErroreData & vbCrLf
            End If

            ' StampaElementi is tested elsewhere with And, so it holds flags; Niente means no
            ' element was chosen.
            If .StampaElementi = ReportSettings.Elementi.Niente Then
                messaggioErrore = messaggioErrore & ErroriStampa.ErroreElementi & vbCrLf
            End If

            ' Each message ends with a line break except this last one.
            If Not .SettingsStampante.IsValid Then
                messaggioErrore = messaggioErrore & ErroriStampa.ErroreSettingsStampante
            End If

        End With

        Return messaggioErrore

    End Function

    ''' <summary>
    ''' Builds SELECT T.[TimeStamp], &lt;pens&gt; FROM T WHERE T.[TimeStamp] BETWEEN start AND end, where T is
    ''' the data table of the pens' channels (pens in several tables join theirs on the time); BETWEEN
    ''' includes both ends. Pen names are inserted as given.
    ''' </summary>
    Private Function buildQuery(ByVal startIndex As Integer, ByVal endIndex As Integer) As String

        ' Crea la string della query
        Dim query As String = ""
        Dim penna As String
        Dim tabelle As New List(Of String)
        ' Each pen adds ", name" to the column list and its table once. Pens A in DataTable0 and B
        ' in DataTable1 give tabelle = [DataTable0, DataTable1].
        For i As Integer = startIndex To endIndex
            penna = mReportSettings.ListaPenne(i).ToString
            If Not penna Is Nothing Then
                query = query & ", " & penna
                ' The pen name must equal a ChannelName exactly for its table to be found.
                Dim tabella As String = mChannels.Find(Function(c) c.ChannelName = penna).Table
                If Not tabelle.Contains(tabella) Then tabelle.Add(tabella)
            End If
        Next
        ' With no pen added this leaves SELECT T.[TimeStamp] of the first data table.
        If tabelle.Count = 0 Then tabelle.Add(mDataTableNames(0))
        ' The first table found gives the timestamp column and the WHERE range; the others are
        ' joined to it.
        Dim sorgente As String = tabelle(0)
        For t As Integer = 1 To tabelle.Count - 1
            ' Each further table is nested as an INNER JOIN on the timestamp. Three tables give
            ' ((T0 INNER JOIN T1 ON …) INNER JOIN T2 ON T0.[TimeStamp] = T2.[TimeStamp]), so only
            ' times present in every joined table come back.
            sorgente = "(" & sorgente & " INNER JOIN " & tabelle(t) & " ON " & tabelle(0) & ".[TimeStamp] = " & tabelle(t) & ".[TimeStamp])"
        Next
        query = String.Concat("SELECT ", tabelle(0), ".[TimeStamp]", query, " FROM ", sorgente, " WHERE (", tabelle(0), ".[TimeStamp] BETWEEN ", Funzioni.MDBStrDate(mReportSettings.DataIniziale), " AND ", Funzioni.MDBStrDate(mReportSettings.DataFinale), ")")

        Return query

    End Function

    Private Sub generaReport(ByVal dt As DataTable)
        ' Layout values are in twips, as C1Report uses. Clearing is needed because StampaReport
        ' reuses one report object for all batches.
        Dim c1rep As C1Report = mReport
        c1rep.Clear()
        With c1rep.Layout
            .Orientation = C1.C1Report.OrientationEnum.Portrait
            .PaperSize = System.Drawing.Printing.PaperKind.A4
            .MarginTop = 400
            .MarginBottom = 600
        End With
        ' Only drops the local alias; mReport itself stays in use below.
        c1rep = Nothing

        ' Usable width of the portrait A4 page. Every column gets an equal share: five columns
        ' give CInt(9072 / 5) = 1814.
        Dim docWidth As Integer = 9072
        Dim colWidth As Integer = CInt(docWidth / dt.Columns.Count)
        Dim sec As C1.C1Report.Section = mReport.Sections(SectionTypeEnum.Header)
        Dim fld As C1.C1Report.Field
        Dim nomeAzienda As String = mReportSettings.NomeAzienda

        ' rileva il numero di righe per lo stile explicit (multilinea)
        Dim index As Integer
        Dim numRighe As Integer = 0
        ' Counts the CrLf breaks in the company name, a trailing one included. "A" + CrLf + "B"
        ' gives 1, so the header is 600 high; a name with no break gives 0.
        index = nomeAzienda.IndexOf(vbCrLf)
        While index <> -1
            If index + 1 < nomeAzienda.Length Then
                nomeAzienda = nomeAzienda.Substring(index + 1)
            Else
                Exit While
            End If
            numRighe += 1
            index = nomeAzienda.IndexOf(vbCrLf)
        End While

        ' intestazione: immagine e nome azienda
        Dim logoWidth As Integer = 0
        ' The header height grows to the logo's height when that is taller. Logo sizes are taken
        ' as pixels times 20, so a 100 × 50 logo is 2000 wide and 1000 high.
        Dim sectionHeight As Integer = 600 * numRighe
        If Not (Me.mReportSettings.LogoAzienda Is Nothing) Then

            logoWidth = Me.mReportSettings.LogoAzienda.Width * 20
            If (Me.mReportSettings.LogoAzienda.Height * 20) > sectionHeight Then
                sectionHeight = Me.mReportSettings.LogoAzienda.Height * 20
            End If

        End If

        sec.Height = logoWidth
        sec.Visible = True

        ' The logo sits 100 in from the left and the company name starts 150 past the logo's
        ' width, filling the rest of the page width.
        fld = sec.Fields.Add("FldLogo", "", 100, 0, logoWidth, sectionHeight)
        fld.Picture = Me.mReportSettings.LogoAzienda

        fld = sec.Fields.Add("FldNomeAzienda", Me.mReportSettings.NomeAzienda, logoWidth + 150, 0, docWidth - logoWidth, sectionHeight)
        fld.Font.Size = 18

        ' Intestazione dati (nome penne)
        sec = mReport.Sections(SectionTypeEnum.PageHeader)
        sec.Visible = True
        Dim dataColumn As DataColumn
        ' One yellow, bordered label per column, placed at its column's share of the width and 900
        ' down the page header.
        For Each dataColumn In dt.Columns
            fld = sec.Fields.Add("Lbl" & dataColumn.ColumnName, dataColumn.ColumnName, colWidth * dt.Columns.IndexOf(dataColumn), 900, colWidth - 20, 300)
            fld.BorderStyle = C1.C1Report.BorderStyleEnum.Solid
            fld.BorderColor = Color.Black
            fld.ForeColor = Color.Black
            fld.BackColor = Color.Yellow
            fld.Font.Name = "Arial Narrow"
            fld.Font.Size = 10
            fld.MarginLeft = 150
        Next

        ' Dati
        sec = mReport.Sections(SectionTypeEnum.Detail)
        sec.Visible = True
        Dim dc As DataColumn
        ' Calculated makes the report evaluate the column name as an expression, so each detail
        ' row prints that column's value rather than its name.
        For Each dc In dt.Columns
            fld = sec.Fields.Add("Lbl" & dc.ColumnName, dc.ColumnName, colWidth * dt.Columns.IndexOf(dc), 100, colWidth - 100, 300)
            fld.Align = FieldAlignEnum.CenterBottom
            fld.Calculated = True
            fld.ForeColor = Color.Black
            fld.Font.Name = "Arial Narrow"
            fld.Font.Size = 10
            fld.MarginLeft = 150
        Next

        ' Piè di pagina
        sec = mReport.Sections(SectionTypeEnum.PageFooter)
        sec.Visible = True
        ' "Page" and "Now" are calculated, giving the page number and the print time; the file
        ' name is plain text between them.
        fld = sec.Fields.Add("FldNumeroPagina", "Page", docWidth, 20, 300, 300)
        fld.Calculated = True
        fld = sec.Fields.Add("FldOra", "Now", 0, 20, 2000, 300)
        fld.Calculated = True
        fld = sec.Fields.Add("FldFile", Path.GetFileName(Me.mFile), 2000, 20, 6000, 300)

    End Sub

    ''' <summary>
    ''' Ritorna la lista delle penne selezionate
    ''' </summary>
    Public ReadOnly Property PenneSelezionate() As List(Of String)
        Get
            Dim penne As New List(Of String)
            ' Every control in gbPenne is cast to ctlPenna, so the group box must hold only pen
            ' controls; the list follows the Controls order.
            For Each penna As ctlPenna In gbPenne.Controls
                If penna.Checked Then
                    penne.Add(penna.Canale)
                End If
            Next
            Return penne
        End Get
    End Property

#Region "PageSetupDialog, PrinterDialog, printChart"

    ''' <summary>
    ''' Visualizza il dialog box PageSetup Di C1Chart
    ''' </summary>
    Public Sub PageSetup()
        Chart.PageSetup()
    End Sub
    ''' <summary>
    ''' Visualizza il dialog box PrintSetup Di C1Chart
    ''' </summary>
    Public Sub PrinterSetup()
        Chart.PrintSetup()
    End Sub
    ''' <summary>
    ''' Stampa il grafico con la scala indicata
    ''' </summary>
    Public Sub Print(ByVal tipo As C1.Win.C1Chart.PrintScaleEnum)
        ' Prints the chart as currently displayed, using the given scaling.
        Chart.PrintChart(tipo)
    End Sub
    Public Sub Print()
        Chart.PrintChart()
    End Sub

#End Region
    Public Sub WriteOnLogger(ByVal str As String, ByVal tipo As Landador.McLog.TipoLog)
        ' Messages before the first file is set are dropped, because init has not yet created the
        ' logger.
        If mLogger Is Nothing Then
            ' il programma è partito ma non è stato ancora definito il file doc_locale
            Return
        End If
        mLogger.Scrivi(str, tipo)
        ' A collapsed bottom panel is expanded and the log tab brought forward, so each written
        ' message becomes visible.
        If csBottom.IsCollapsed Then
            csBottom.ToggleState()
        End If
        Me.tpLog.Show()
    End Sub


#Region "Init & DB startup"
    Private Overloads Sub init()
        ' A Static local in an instance method is kept per control instance, so the one-time setup
        ' below runs on the first file set on each control.
        Static primaVolta As Boolean = True
        If primaVolta Then
            ' The mode handler is attached only here, so switching line/histogram before the first
            ' file is loaded does nothing.
            AddHandler Me.rbLineaCont.CheckedChanged, AddressOf rbLineaCont_CheckedChanged
            ' Pen controls are gathered from gbPenne, starting at CtlPenna0.
            mCtlPenne = ControlUtils.GetControlList(Of ctlPenna)(Me.gbPenne, Me.CtlPenna0)
            ' The log file is written next to the database, which is why the logger is recreated
            ' whenever a new file is set.
            mLogger = New Landador.McLog.Log("Log - Debug", IO.Path.GetDirectoryName(mFile) & "\TrendControl.log", Me.lvErrori)
            Dim seriesList As ChartDataSeriesCollection = Me.Chart.ChartGroups(0).ChartData.SeriesList
            Dim cds As ChartDataSeries
            ' Exactly eight series are created, one per pen; their indices 0–7 match the pens'
            ' Indice and the eight-slot arrays.
            For i As Integer = 0 To 7
                cds = seriesList.AddNewSeries
                cds.LineStyle.Thickness = 1
                cds.SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.None
            Next
            With Me.Chart
                .ToolTip.Enabled = True
                ' C1Chart fills {#TEXT}, {#XVAL} and {#YVAL} per point. The property setter pushes
                ' the template to the eight series just created.
                Me.dataSeriesTooltipText = "{#TEXT}" & vbCrLf & My.Resources.Tempo & " = {#XVAL}" & vbCrLf & My.Resources.Valore & " = {#YVAL}"
                .ChartArea.AxisX.TooltipText = My.Resources.Tempo
                .ChartArea.AxisY.TooltipText = My.Resources.Valori
                .ToolTip.SelectAction = SelectActionEnum.MouseOver
            End With

            Me.mb.SetSandBarMenu(Me.lvErrori, Me.ctmnuLog)
            Me.Chart.ToolTip.PlotElement = PlotElementEnum.Series
            ' The marker's X value is a date, so it starts at the time selector's start.
            mValueLabel = AddChartAxisMarker(Me.Chart.ChartArea.AxisX, True)
            mValueLabel.DateTimeValue = ctlTimeSelect.DataInizio
            Funzioni.SetDataSourceCombo(cmbNormalizzazione, Config.Tabelle.TipiNormalizzazione)
            ' Index 0 selects Nessuna, no normalization.
            cmbNormalizzazione.SelectedIndex = 0
            primaVolta = False
        Else
            ' Later files keep all the wiring and only get a fresh logger in the new file's
            ' folder.
            mLogger.Dispose()
            mLogger = New Landador.McLog.Log("Log - Debug", IO.Path.GetDirectoryName(mFile) & "\TrendControl.log", Me.lvErrori)

        End If
    End Sub

    Private Sub TrendControl_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' The database connection is released together with the control.
        If Not mConn Is Nothing Then
            mConn.Close()
            mConn = Nothing
        End If
    End Sub

    Private Sub TrendControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Function AddChartAxisMarker(ByVal ax As Axis, ByVal isAxisX As Boolean) As ValueLabel
        ' set tracking axis properties
        ax.AnnoMethod = AnnotationMethodEnum.Mixed
        ax.GridMajor.Pattern = LinePatternEnum.Solid
        ax.OnTop = True

        ' add moveable tracking line
        Dim lbl As ValueLabel = ax.ValueLabels.AddNewLabel()
        lbl.Appearance = ValueLabelAppearanceEnum.TriangleMarker
        lbl.GridLine = True
        lbl.Moveable = True
        lbl.MarkerSize = 20
        lbl.Color = Color.Black
        ' Both branches start the marker halfway along the axis.
        If Not isAxisX Then
            lbl.NumericValue = (ax.Max + ax.Min) / 2
        Else
            lbl.NumericValue = (ax.Max + ax.Min) / 2
        End If
        ' handle marker event (& repaint)
        AddHandler lbl.ValueChanged, AddressOf MarkerMoved
        Return lbl
    End Function

    Private Sub MarkerMoved(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cl As ChartLabels = Me.Chart.ChartLabels
        ' clear labels collection
        cl.LabelsCollection.Clear()

        Dim chartData As ChartData = Me.Chart.ChartGroups(0).ChartData
        ' recalculate series orientation/labels
        Me.lblTime.Text = mValueLabel.DateTimeValue.ToString
        Dim series As ChartDataSeries
        For i As Integer = 0 To 7
            series = Me.Chart.ChartGroups(0).ChartData.SeriesList(i)
            Dim mousePos As Point = Me.Chart.PointToClient(Control.MousePosition)
            Dim lbl As C1.Win.C1Chart.Label = cl.LabelsCollection.AddNewLabel
            ' The label attaches to the first sample strictly after the marker time, so it shows
            ' the next point, not the nearest; -1 means the marker is at or past the last point.
            Dim indexPoint As Integer = Me.GetNextPointIndex(mValueLabel.DateTimeValue)
            ' The i-th control in gbPenne is taken as pen i; only checked pens get a visible
            ' label.
            If indexPoint <> -1 AndAlso DirectCast(gbPenne.Controls(i), ctlPenna).Checked Then
                If Not mValoriReali(i) Is Nothing AndAlso mValoriReali(i).Length > indexPoint AndAlso mValoriReali(i)(indexPoint) <> Me.Chart.ChartGroups(0).ChartData.Hole Then
                    ' The unscaled value, rounded to three decimals: 3.14159 becomes CInt(3141.59)
                    ' / 1000 = 3.142. Holes and indices past the array give an empty label.
                    lbl.Text = (CInt(mValoriReali(i)(indexPoint) * 1000)) / 1000
                Else
                    lbl.Text = ""
                End If
                lbl.AttachMethod = AttachMethodEnum.DataIndex
                lbl.AttachMethodData.GroupIndex = 0
                lbl.AttachMethodData.SeriesIndex = i
                lbl.AttachMethodData.PointIndex = indexPoint
                lbl.Offset = 1
                lbl.Connected = True
                lbl.Style.ForeColor = series.SymbolStyle.Color
                lbl.Style.BackColor = Color.White
                lbl.Style.Border.BorderStyle = C1.Win.C1Chart.BorderStyleEnum.Dashed
                lbl.Visible = True

                ' SineWave arrangement with automatic compass spreads the labels so labels of pens
                ' close in value don't overlap.
                Me.Chart.ChartLabels.AutoArrangement.Options = AutoLabelArrangementOptions.Default
                Me.Chart.ChartLabels.AutoArrangement.Method = AutoLabelArrangementMethodEnum.SineWave
                For Each lbl In cl.LabelsCollection
                    lbl.Compass = LabelCompassEnum.Auto
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Ritorna l'indice del primo punto successivo a x
    ''' </summary>
    Private Function GetNextPointIndex(ByVal x As DateTime) As Integer
        ' Reads the X values of series 0; aggiornaGrafico copies the same times into every series,
        ' so one series stands for all.
        Dim dates() As DateTime = Me.Chart.ChartGroups(0).ChartData(0).X.CopyDataOut(GetType(DateTime))
        If Not dates Is Nothing AndAlso dates.Length > 0 Then
            Dim index As Integer = -1
            ' Linear scan for the first time greater than x. With 10:00, 10:01, 10:02 and x =
            ' 10:01, the result is 2.
            For i As Integer = 0 To dates.Length - 1
                If dates(i) > x Then
                    index = i
                    Exit For
                End If
            Next
            Return index
        Else
            Return -1
        End If
    End Function

#End Region
  
  Private Function openDB() As Boolean
        ' Exceptions from opening the file reach the File setter; only a failure of GetSchema is
        ' turned into False.
        mConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & mFile & ";")
        mConn.Open()

        Dim schema As DataTable
        Try
            schema = mConn.GetSchema()
        Catch ex As Exception
            mLogger.WriteError(My.Resources.ErroreAperturaDB)
            Return False
        End Try

        ' Rileva le tabelle dati
        mDataTableNames.Clear()
        For Each tableName As String In Funzioni.GetTables(mConn)
            ' Only tables whose names start with the prefix are kept, in the order GetTables
            ' returns them.
            If tableName.StartsWith(DATA_TABLE_NAME) Then
                mDataTableNames.Add(tableName)
            End If
        Next

        ' Rileva se esiste la vecchia tabella dei dati
        Dim oldDataTableName As Boolean = mDataTableNames.Contains(DATA_TABLE_NAME)

        Dim strQuery As String

        strQuery = "select * from Channels"
        Dim da As New OleDbDataAdapter(strQuery, mConn)
        Dim dt As New DataTable
        da.Fill(dt)

        ' Imposta il periodo di campionamento
        mSampling = dt.Rows(0).Item("SamplingTime")
        Me.ctlTimeSelect.mSampling = mSampling

        ' Per ogni dataRow aggiunge il canale alla lista di canali con il giusto nome della tabella
        Dim nomeTabella As String = String.Empty
        Me.mChannels.Clear()
        Me.mOnlyAnalog = True
        Me.mOnlyDigital = True

        Dim dr As DataRow
        Dim isDigital As Boolean
        Dim j As Integer

        For i As Integer = 0 To dt.Rows.Count - 1
            ' In the split layout the table suffix follows the channel's row position: rows 0–63
            ' go to DataTable0, 64–127 to DataTable1.
            If Not oldDataTableName Then
                j = i \ TrendControl.CHANNELxDATA_TABLE
                nomeTabella = j.ToString
            End If
            dr = dt.Rows(i)
            isDigital = dr.Item("IsDigital")
            Me.mChannels.Add(New ChannelTable(dr.Item("Name").ToString, TrendControl.DATA_TABLE_NAME & nomeTabella, isDigital))
            If isDigital Then
                Me.mOnlyAnalog = False
            Else
                Me.mOnlyDigital = False
            End If
        Next

        ' A file with only one kind selects that mode and disables the other radio button.
        If Me.mOnlyAnalog Then
            Me.rbAnalog.Checked = True
            Me.rbDigital.Enabled = False
        End If

        If Me.mOnlyDigital Then
            Me.rbDigital.Checked = True
            Me.rbAnalog.Enabled = False
        End If

        dt.Dispose()

        da.Dispose()

        Return True

    End Function

    Private Sub riempiCombo(ByVal isAnalog As Boolean)
        If Not mConn Is Nothing Then

            Dim strQuery As String = "select * from Channels"
            ' The filter follows rbAnalog.Checked at the moment of the call.
            If Me.rbAnalog.Checked Then
                strQuery = strQuery & " where IsDigital=false"
            Else
                strQuery = strQuery & " where IsDigital=true"
            End If

            Dim da As New System.Data.OleDb.OleDbDataAdapter(strQuery, mConn)
            Dim dt As New System.Data.DataTable
            da.Fill(dt)

            For Each penna As ctlPenna In Me.mCtlPenne
                ' Each pen gets its own DataView over the same rows rather than sharing a single
                ' view with the other pens.
                Dim dv As New DataView(dt)
                penna.ListaCanali = dv
            Next

        End If

    End Sub

   
    ''' <summary>
    ''' Writes every data table as one semicolon-separated text file next to the database, with the
    ''' .csv extension.
    ''' </summary>
    Public Sub ExportToCSV()

        ' Inizializza la connessione
        Dim Conn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Me.File & ";")

        ' Inizializza la lista dei datatable per mantenere le tabelle del db
        Dim dt As DataTable
        Dim dtables As New List(Of DataTable)

        If Not Conn Is Nothing Then

            ' Apre la connessione
            Conn.Open()

            ' Rileva se esiste la vecchia tabella dei dati
            Dim oldDataTableName As Boolean = mDataTableNames.Contains(DATA_TABLE_NAME)


            ' Estrae dalle tabelle la stringa di query
            Dim strQuery As String = "SELECT * FROM "

            ' Inizializza il dataadapter
            Dim da As New OleDbDataAdapter(strQuery, Conn)

            ' Inizializza lo stringbuilder per memorizzare l'output
            Dim sb As New StringBuilder

            ' Legge le tabelle e crea l'intestazione delle colonne
            For t As Integer = 0 To Me.mDataTableNames.Count - 1
                dt = New DataTable
                ' Each whole table is loaded; the full export is built in memory before anything
                ' is written.
                da = New OleDbDataAdapter(strQuery & Me.mDataTableNames(t), Conn)
                da.Fill(dt)
                dtables.Add(dt)
                da.Dispose()
                ' The header takes every column of the first table and, from the other tables, all
                ' columns after column 0, so the shared timestamp appears once. DataTable0
                ' (TimeStamp, A, B) and DataTable1 (TimeStamp, C) give "TimeStamp;A;B;C".
                If t = 0 Then
                    sb.Append(dt.Columns(0).ToString)
                End If
                For c As Integer = 1 To dt.Columns.Count - 1
                    sb.Append(";" & dt.Columns(c).ToString)
                Next
            Next

            sb.Append(vbCrLf)

            ' Memorizza i dati
            For i As Integer = 0 To dtables(0).Rows.Count - 1
                ' Rows are combined by position, not by timestamp: line i joins row i of every
                ' table. Each further table therefore needs at least as many rows as the first, in
                ' the same time order.
                For t As Integer = 0 To Me.mDataTableNames.Count - 1
                    If t = 0 Then
                        sb.Append(dtables(t).Rows(i).Item(0).ToString)
                    End If
                    For c As Integer = 1 To dtables(t).Columns.Count - 1
                        ' Values are written with ToString, so their format follows the current
                        ' culture.
                        sb.Append(";" & dtables(t).Rows(i).Item(c).ToString)
                    Next
                Next
                sb.Append(vbCrLf)
            Next

            ' Dispone il dtables
            For t As Integer = 0 To Me.mDataTableNames.Count - 1
                dtables(t).Dispose()
            Next

            dtables.Clear()
            Conn.Close()

            ' Scrive la stringa nel file
            Dim sw As New StreamWriter(Path.ChangeExtension(Me.File, ".csv"))
            sw.Write(sb.ToString)
            sw.Close()
            ' Success is both logged and shown in a message box, with the full path of the CSV.
            Me.WriteOnLogger(My.Resources.CSVGeneratoFormat(IO.Path.ChangeExtension(Me.File, ".csv")), TipoLog.Attenzione)
            MsgBox(My.Resources.CSVGeneratoFormat(IO.Path.ChangeExtension(Me.File, ".csv")), MsgBoxStyle.Information)

        Else
            Me.WriteOnLogger(My.Resources.CSVErrore, TipoLog.Errore)
            MsgBox(My.Resources.CSVErrore, MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub fillDati(ByVal dataStart As Date, ByVal dataEnd As Date, ByVal onlyTime As Boolean)

        ' Verifica che la connessione sia aperta e che esista almeno una tabella dati
        If mConn Is Nothing OrElse Me.mDataTableNames.Count = 0 Then
            Me.mDati = New DataTable
            Return
        End If

        ' The first table sets the rows; queryAnalog is given the window bounds.
        Me.mDati = Funzioni.queryAnalog(mConn, Me.mDataTableNames(0), dataStart, dataEnd)

        ' For the span lookup only the first table is needed, and it gets no key.
        If onlyTime Then
            Return
        End If

        ' Imposta la chiave primaria
        Me.mDati.PrimaryKey = New DataColumn() {Me.mDati.Columns(0)}

        Dim dtl As DataTable
        For i As Integer = 1 To Me.mDataTableNames.Count - 1
            dtl = Funzioni.queryAnalog(mConn, Me.mDataTableNames(i), dataStart, dataEnd)
            dtl.PrimaryKey = New DataColumn() {dtl.Columns(0)}
            Me.mDati.Merge(dtl)
        Next

    End Sub

    Private Property dataSeriesTooltipText() As String
        Get
            Return mDstt
        End Get
        Set(ByVal Value As String)
            ' The template is pushed to every series only when it changes.
            If mDstt <> Value Then
                mDstt = Value
                Dim s As C1.Win.C1Chart.ChartDataSeries
                For Each s In Chart.ChartGroups(0).ChartData.SeriesList
                    s.TooltipText = mDstt
                Next
            End If
        End Set
    End Property

#Region "Process Data and talk to the chart"

#Region "Eventi generati dai controlli"

    Private Sub ctlTimeSelect_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctlTimeSelect.TextChanged
        ' Acts only in line mode with automatic update on; otherwise the change waits for
        ' btnAggiorna.
        If Me.rbLineaCont.Checked AndAlso Me.cbAggAuto.Checked Then
            aggiornaGrafico(True)
            Me.Chart.ChartLabels.LabelsCollection.Clear()
            mDataStart = ctlTimeSelect.DataInizio
            mDataEnd = ctlTimeSelect.DataFine
            ' Se il marker è fuori dall'intervallo lo porta nel mezzo
            If Not mValueLabel Is Nothing AndAlso (mValueLabel.DateTimeValue < DateTime.FromOADate(Me.Chart.ChartArea.AxisX.Min) OrElse mValueLabel.DateTimeValue > DateTime.FromOADate(Me.Chart.ChartArea.AxisX.Max)) Then
                mValueLabel.DateTimeValue = DateTime.FromOADate((Me.Chart.ChartArea.AxisX.Max + Me.Chart.ChartArea.AxisX.Min) / 2)
            End If
        End If

    End Sub

    Private Sub ctlSTIstogramma_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctlSTIstogramma.TextChanged
        ' Histogram settings redraw only in histogram mode with automatic update on.
        If Me.rbIstogramma.Checked AndAlso Me.cbAggAuto.Checked Then
            aggiornaGrafico(False)
        End If

    End Sub

    Private Sub ctlPenna_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtlPenna0.TextChanged, CtlPenna1.TextChanged, CtlPenna2.TextChanged, CtlPenna3.TextChanged, CtlPenna4.TextChanged, CtlPenna5.TextChanged, CtlPenna6.TextChanged, CtlPenna7.TextChanged

        ' One handler serves all eight pens; sender identifies which one, and its Indice selects
        ' the series and array slots.
        Dim p As ctlPenna = DirectCast(sender, ctlPenna)
        Dim seriesList As ChartDataSeriesCollection = Me.Chart.ChartGroups(0).ChartData.SeriesList

        ' Nothing is drawn before a file has loaded rows.
        If Not mDati Is Nothing AndAlso mDati.Rows.Count > 0 Then

            ' Memorizza la configurazione delle penne (analogiche vs digitali, canali, penne)
            If Me.rbDigital.Checked Then
                Me.Chart.ChartGroups(0).ChartData.SeriesList(p.Indice).Y.Clear()
                If p.Checked Then
                    ' The selection for the current mode is remembered as {1, channel index} when
                    ' checked and {0, 0} when not.
                    Me.mSelezioneDigitali(p.Indice) = New Integer() {1, p.IndiceCanaleSelezionato}
                Else
                    Me.mSelezioneDigitali(p.Indice) = New Integer() {0, 0}
                End If
            Else
                If p.Checked Then
                    Me.mSelezioneAnalogici(p.Indice) = New Integer() {1, p.IndiceCanaleSelezionato}
                Else
                    Me.mSelezioneAnalogici(p.Indice) = New Integer() {0, 0}
                End If
            End If

            ' The series label is the channel name, which the tooltip shows through {#TEXT}.
            Me.Chart.ChartGroups(0).ChartData.SeriesList(p.Indice).Label = p.Canale
            ' Genera i dati del canale
            aggiornaGrafico(p.Indice, p)

            ' A checked pen is shown in its colour and an unchecked one hidden; series without
            ' points are left as they are.
            If seriesList(p.Indice).PointData.Length > 0 Then
                If p.Checked Then
                    seriesList(p.Indice).Display = SeriesDisplayEnum.Show
                    seriesList(p.Indice).LineStyle.Color = p.ColorePenna
                    seriesList(p.Indice).SymbolStyle.Color = p.ColorePenna
                Else
                    seriesList(p.Indice).Display = SeriesDisplayEnum.Hide
                End If
            End If

        End If

    End Sub
   
    Private Sub aggiornaGrafico(ByVal lineaContinua As Boolean)

        ' The rows for the current window are reloaded from every data table.
        Me.fillDati(mDataStart, mDataEnd, False)

        Dim tempi() As DateTime

        If lineaContinua Then
            ' Line mode steps by the sampling time. Histogram mode steps by the selected number of
            ' hours: a value of 2 gives 7200-second bars.
            tempi = Me.generaTempi(mSampling)
        Else
            Dim tempoStart As Integer = CInt(Me.ctlSTIstogramma.cbFrequenza.SelectedValue) * 3600
            tempi = Me.generaTempi(tempoStart)
        End If

        ' The X axis spans exactly the shared window.
        Me.Chart.ChartArea.AxisX.SetMinMax(mDataStart, mDataEnd)

        Dim cds As ChartDataSeries

        For Each cds In Me.Chart.ChartGroups(0).ChartData.SeriesList
            ' Every series gets the same X times, which GetNextPointIndex and the digital branch
            ' rely on.
            cds.X.CopyDataIn(tempi)
        Next

        ' Only checked pens are regenerated; unchecked ones keep whatever their series already
        ' holds.
        For Each penna As ctlPenna In gbPenne.Controls
            If penna.Checked Then
                aggiornaGrafico(penna.Indice, penna)
            End If
        Next

    End Sub

    Private Function generaDati(ByVal penna As ctlPenna, ByVal samplingTime As Integer) As Double()

        ' A zero step or an empty window skips to the one-element result at the end.
        If samplingTime <> 0 AndAlso mDati.Rows.Count > 0 Then

            Dim dataArr As New ArrayList
            Dim nomeColumn As String
            Dim c As Integer

            ' Spaces in the channel name become underscores to match the column name: "Temp Forno"
            ' reads "Temp_Forno".
            nomeColumn = penna.Canale.Replace(" "c, "_"c)

            Dim totalSeconds As Double = mDataEnd.Subtract(mDataStart).TotalSeconds
            ' Steps in the window. 3600 s at 10 s sampling gives 360 steps of 10 s; over 1000
            ' steps the step widens instead.
            Dim interval As Double = Math.Round(totalSeconds / samplingTime)

            If interval > NUM_CAMPIONI_MAX Then interval = NUM_CAMPIONI_MAX

            Dim stepSize As Double = totalSeconds / interval

            ' The step never drops below the sampling time. A zero-length window gives 0/0 = NaN,
            ' which also falls back to the sampling time.
            If stepSize < samplingTime Or Double.IsNaN(stepSize) Then stepSize = samplingTime

            ' The first bucket ends one step after the start. Each bucket takes the rows after the
            ' previous bucket's end up to and including its own end, and yields one value.
            Dim currentDate As Date = mDataStart.AddSeconds(stepSize)
            Dim cnt As Integer = 0

            If Me.rbIstogramma.Checked Then
                ' modalità istogramma

                If rbMax.Checked Then
                    ' Histogram reads the channel's _Max or _Min column, chosen by rbMax.
                    nomeColumn = nomeColumn & "_Max"
                Else
                    nomeColumn = nomeColumn & "_Min"
                End If

                While currentDate <= mDataEnd AndAlso cnt < mDati.Rows.Count

                    Dim minimo As Double = Double.NegativeInfinity
                    Dim massimo As Double = Double.PositiveInfinity

                    ' fino al cambio di data
                    While currentDate < mDati.Rows(cnt).Item(0)
                        ' riempi delle celle vuote
                        dataArr.Add(Chart.ChartGroups(0).ChartData.Hole)
                        currentDate = currentDate.AddSeconds(stepSize)
                    End While

                    While cnt < mDati.Rows.Count AndAlso mDati.Rows(cnt).Item(0) <= currentDate
                        If Not mDati.Rows(cnt).Item(nomeColumn) Is DBNull.Value Then
                            ' minimo ends as the largest value of the bucket and massimo as the
                            ' smallest, so with rbMax checked the bucket's largest value is added.
                            If minimo < mDati.Rows(cnt).Item(nomeColumn) Then
                                minimo = mDati.Rows(cnt).Item(nomeColumn)
                            End If
                            If massimo > mDati.Rows(cnt).Item(nomeColumn) Then
                                massimo = mDati.Rows(cnt).Item(nomeColumn)
                            End If
                        End If
                        cnt += 1
                    End While

                    If rbMax.Checked Then
                        dataArr.Add(minimo)
                    Else
                        dataArr.Add(massimo)
                    End If

                    currentDate = currentDate.AddSeconds(stepSize)
                End While
            Else
                ' modalità linea continua

                If mDati.Rows(0).Item(0) = currentDate.AddSeconds(-stepSize) Then
                    dataArr.Add(mDati.Rows(0).Item(nomeColumn))
                    cnt += 1
                End If
                While currentDate <= mDataEnd AndAlso cnt < mDati.Rows.Count

                    Dim contatoreValue As Integer = 0
                    Dim somma As Double = 0

                    While currentDate < mDati.Rows(cnt).Item(0)
                        ' If the next row lies exactly one second from the cursor, hole filling
                        ' stops and the averaging below finishes that step instead.
                        If erroreTempi(mDati.Rows(cnt).Item(0), currentDate) Then
                            Exit While
                        End If
                        dataArr.Add(Chart.ChartGroups(0).ChartData.Hole)
                        currentDate = currentDate.AddSeconds(stepSize)
                    End While

                    ' Line mode plots the mean of the non-null values in the bucket: 4 at 10:00:03
                    ' and 6 at 10:00:07, in a bucket ending at 10:00:10, give 5. A bucket with
                    ' only nulls becomes a hole.
                    While cnt < mDati.Rows.Count AndAlso mDati.Rows(cnt).Item(0) <= currentDate
                        If Not mDati.Rows(cnt).Item(nomeColumn) Is DBNull.Value Then
                            somma = somma + CType(mDati.Rows(cnt).Item(nomeColumn), Double)
                            contatoreValue = contatoreValue + 1
                        End If
                        cnt += 1
                    End While

                    If contatoreValue <> 0 Then
                        somma = somma / contatoreValue
                    Else
                        somma = Me.Chart.ChartGroups(0).ChartData.Hole
                    End If

                    dataArr.Add(somma)
                    currentDate = currentDate.AddSeconds(stepSize)
                End While
            End If

            Dim dataArrDouble(dataArr.ToArray.Length - 1) As Double
            For c = 0 To dataArr.ToArray.Length - 1
                ' Nulls become holes. In digital mode a non-hole value is turned to 0 or 1 at 0.5,
                ' so an averaged 0.4 plots as 0 and 0.7 as 1.
                If (Not dataArr(c) Is DBNull.Value) Then

                    If Me.rbDigital.Checked Then
                        If CType(dataArr(c), Single) <> Me.Chart.ChartGroups(0).ChartData.Hole Then
                            If CType(dataArr(c), Single) < 0.5 Then
                                dataArrDouble(c) = 0
                            Else
                                dataArrDouble(c) = 1
                            End If
                        Else
                            dataArrDouble(c) = Me.Chart.ChartGroups(0).ChartData.Hole
                        End If
                    Else
                        dataArrDouble(c) = CType(dataArr(c), Single)
                    End If

                Else
                    dataArrDouble(c) = Me.Chart.ChartGroups(0).ChartData.Hole
                End If
            Next

            Return dataArrDouble

        Else

            ' Without data or step, a one-element array holding 0 is returned, so the caller never
            ' gets Nothing.
            Dim d(0) As Double
            Return d

        End If

    End Function

    Private Function erroreTempi(ByVal DataIndex As Date, ByVal DataCursor As Date) As Boolean

        ' True only for an exact one-second difference either way; 1.5 seconds does not count.
        Return DataCursor.AddSeconds(1) = DataIndex OrElse DataCursor.AddSeconds(-1) = DataIndex

    End Function

    ''' <summary>
    ''' Builds the X times with the same stepping as generaDati, so that the X and Y arrays keep the
    ''' same length.
    ''' </summary>
    Private Function generaTempi(ByVal samplingTime As Integer) As DateTime()

        Dim dates As New ArrayList
        Dim totalSeconds As Double = mDataEnd.Subtract(mDataStart).TotalSeconds

        If samplingTime <> 0 AndAlso mDati.Rows.Count > 0 Then

            Dim interval As Double = Math.Round(totalSeconds / samplingTime)
            ' Unlike generaDati, a window shorter than half a step is given one step.
            If interval = 0 Then interval = 1
            If interval > NUM_CAMPIONI_MAX Then interval = NUM_CAMPIONI_MAX
            Dim stepSize As Double = totalSeconds / interval
            If stepSize < samplingTime Then stepSize = samplingTime

            Dim currentDate As Date = mDataStart
            Dim cnt As Integer = 0

            ' The window start is added only when the first row sits exactly on it, the same case
            ' generaDati handles.
            If mDati.Rows(0).Item(0) = currentDate Then
                dates.Add(currentDate.ToString)
                cnt += 1
            End If

            currentDate = currentDate.AddSeconds(stepSize)

            While currentDate <= mDataEnd AndAlso cnt < mDati.Rows.Count
                ' Steps that end before the next row still get a time, where generaDati puts a
                ' hole.
                While mDati.Rows(cnt).Item(0) > currentDate
                    dates.Add(currentDate.ToString)
                    currentDate = currentDate.AddSeconds(stepSize)
                End While
                While cnt < mDati.Rows.Count AndAlso mDati.Rows(cnt).Item(0) <= currentDate
                    cnt += 1
                End While
                dates.Add(currentDate.ToString)
                currentDate = currentDate.AddSeconds(stepSize)
            End While

            ' Times were stored as strings and are converted back here, so fractions of a second
            ' are lost.
            Dim datesArr(dates.ToArray.Length - 1) As DateTime
            For c As Integer = 0 To dates.ToArray.Length - 1
                datesArr(c) = dates(c)
            Next
            Return datesArr

        Else

            ' Fallback of one default DateTime, mirroring the single value in generaDati.
            Dim d(0) As DateTime
            Return d

        End If

    End Function

    Private Sub aggiornaGrafico(ByVal index As Integer, ByVal penna As ctlPenna)

        If rbLineaCont.Checked Then

            ' modalità tempo assoluto

            ' Modifica i parametri dell'asse Y per rimuovere eventuali valori precedentemente impostati dalla modalità istogramma
            With Me.Chart.ChartArea.AxisY
                ' Clears fixed limits left by histogram mode before the line is drawn.
                .AutoMin = True
                .AutoMax = True
                .AnnoMethod = AnnotationMethodEnum.Values
            End With

            Me.Chart.ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.XYPlot

            ' The raw values are kept apart, so MarkerMoved can show real values even when the
            ' chart plots scaled ones.
            mValoriReali(index) = generaDati(penna, mSampling)

            If rbAnalog.Checked Then

                ' Analogici
                Select Case cmbNormalizzazione.SelectedIndex

                    Case TipoNormalizzazione.Nessuna

                        mValoriNormalizzati(index) = mValoriReali(index)

                        ' Lo zoom è attivo e lo svuotamento dello zoom avviene a parte
                        ' a meno che non si passi dalla vista istogramma a lineaContinua
                        If mZoom <= 0 Then
                            Me.Chart.ChartArea.AxisY.AutoMax = True
                            Me.Chart.ChartArea.AxisY.AutoMin = True
                        End If
                    Case TipoNormalizzazione.MaxMin

                        mValoriNormalizzati(index) = Normalizzazione(mValoriReali(index), penna, TipoNormalizzazione.MaxMin)
                        If mZoom <= 0 Then
                            ' Scaled values are percentages, so the axis is fixed to 0–100.
                            Me.Chart.ChartArea.AxisY.Max = 100
                            Me.Chart.ChartArea.AxisY.Min = 0
                        End If

                    Case TipoNormalizzazione.FondoScala

                        mValoriNormalizzati(index) = Normalizzazione(mValoriReali(index), penna, TipoNormalizzazione.FondoScala)
                        If mZoom <= 0 Then
                            Me.Chart.ChartArea.AxisY.Max = 100
                            Me.Chart.ChartArea.AxisY.Min = 0
                        End If

                End Select

            Else

                Dim count As Integer
                Dim nPenne As Integer = 0
                ' Counts checked pens, which sets how many OFF/ON levels the axis shows.
                For Each tempPenna As ctlPenna In Me.gbPenne.Controls
                    If tempPenna.Checked Then
                        nPenne += 1
                    End If
                Next

                With Me.Chart.ChartArea.AxisY
                    .Min = 0
                    ' Axis height and labels follow the DigOffset stacking: three pens give a top
                    ' of 3.8 and OFF/ON labels at 0.2/1.2, 1.4/2.4 and 2.6/3.6.
                    .Max = 1.2F * nPenne + DigOffset
                    .AnnoMethod = AnnotationMethodEnum.ValueLabels
                    .ValueLabels.Clear()
                    For i As Integer = 0 To nPenne - 1
                        .ValueLabels.Add(DigOffset + (i * 1.2F), "OFF")
                        .ValueLabels.Add((1.2F + (i * 1.2F)), "ON")
                    Next
                End With

                For i As Integer = 0 To nPenne - 1
                    ' Clears the first nPenne series before the pens are restacked.
                    Me.Chart.ChartGroups(0).ChartData.SeriesList(i).Y.Clear()
                Next

                For Each p As ctlPenna In gbPenne.Controls

                    Dim indice As Integer = p.Indice

                    If p.Checked Then
                        ' Stack positions follow the pens' order in gbPenne, not their indices:
                        ' with pens 1, 4 and 6 checked, they get positions 0, 1 and 2 and offsets
                        ' 0.2, 1.4 and 2.6.
                        mValoriNormalizzati(indice) = offsetDigitale(mValoriReali(indice), DigOffset + (count * 1.2F))
                        mTabellaPenneDigitali(indice) = count
                        count += 1
                    End If

                    With Me.Chart.ChartGroups(0).ChartData
                        Dim dataSeries As C1.Win.C1Chart.ChartDataSeries = .SeriesList(0)
                        ' Every pen gets the X times of series 0, so its Y values line up with the
                        ' shared times.
                        Dim dates() As Date = dataSeries.X.CopyDataOut()
                        .SeriesList(indice).LineStyle.Color = p.ColorePenna
                        .SeriesList(indice).X.CopyDataIn(dates)
                        .SeriesList(indice).Y.CopyDataIn(mValoriNormalizzati(indice))
                    End With
                Next
                ' Step drawing keeps the 0/1 signals square instead of sloped.
                Me.Chart.ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Step

            End If

        Else

            ' Mostra l'istogramma
            ' Ricava i minuti da mostrare come istogramma
            Dim tempoStart As Integer = CInt(Me.ctlSTIstogramma.cbFrequenza.SelectedValue) * 3600
            With Me.Chart.ChartArea.AxisY
                .AutoMax = True
                .AutoMin = True
            End With
            mValoriReali(index) = generaDati(penna, tempoStart)
            mValoriNormalizzati(index) = mValoriReali(index)

        End If

        ' Sends the pen's final values to its series; an empty array hides the series.
        valueToChart(index, mValoriNormalizzati(index))

    End Sub

    Private Function offsetDigitale(ByVal v() As Double, ByVal offset As Single) As Double()

        Dim d(v.Length - 1) As Double
        For i As Integer = 0 To v.Length - 1
            ' Holes are copied unchanged so that gaps stay gaps after shifting.
            If v(i) <> Me.Chart.ChartGroups(0).ChartData.Hole Then
                d(i) = v(i) + offset
            Else
                d(i) = v(i)
            End If
        Next

        Return d

    End Function

    Private Function Normalizzazione(ByVal dati() As Double, ByVal penna As ctlPenna, ByVal tipo As TipoNormalizzazione) As Double()

        Dim final(dati.Length - 1) As Double
        Dim limiteSuperiore As Double
        Dim limiteInferiore As Double

        ' Rileva i limiti della normalizzazione
        Select Case tipo

            ' Max/min scaling takes its limits from the data, ignoring holes: 20, 30 and 40 become
            ' 0, 50 and 100.
            Case TipoNormalizzazione.MaxMin

                ' Rileva il minimo e il massimo
                limiteSuperiore = Double.NegativeInfinity
                limiteInferiore = Double.PositiveInfinity
                For i As Integer = 0 To dati.Length - 1
                    If dati(i) > limiteSuperiore AndAlso dati(i) <> Me.Chart.ChartGroups(0).ChartData.Hole Then
                        limiteSuperiore = dati(i)
                    End If
                    If dati(i) < limiteInferiore AndAlso dati(i) <> Me.Chart.ChartGroups(0).ChartData.Hole Then
                        limiteInferiore = dati(i)
                    End If
                Next

            Case TipoNormalizzazione.FondoScala

                ' Trova il fondoscala della penna
                limiteInferiore = penna.BeginScale
                limiteSuperiore = penna.EndScale

        End Select

        ' Normalizza i dati
        For i As Integer = 0 To dati.Length - 1
            If dati(i) <> Me.Chart.ChartGroups(0).ChartData.Hole Then
                ' Equal limits, such as constant data in max/min mode, divide by zero; for Double
                ' this yields NaN or infinity rather than an exception.
                final(i) = 100 * (dati(i) - limiteInferiore) / (limiteSuperiore - limiteInferiore)
            Else
                final(i) = dati(i)
            End If

        Next

        Return final
    End Function

    Private Sub cbNormalizzazione_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNormalizzazione.SelectedIndexChanged
        ' A new normalization redraws in line mode, the only mode in which the combo is enabled.
        aggiornaGrafico(True)
    End Sub

    Private Sub valueToChart(ByVal indexPenna As Integer, ByVal d As Double())
        With Me.Chart.ChartGroups(0).ChartData
            ' Nothing or an empty array hides the pen; otherwise its Y values are replaced and the
            ' series shown.
            If (d Is Nothing) OrElse (d.Length = 0) Then
                .SeriesList(indexPenna).Display = SeriesDisplayEnum.Hide
            Else
                .SeriesList(indexPenna).Y.CopyDataIn(d)
                .SeriesList(indexPenna).Display = SeriesDisplayEnum.Show
            End If
        End With
    End Sub
#End Region

    Private Sub btnAggiorna_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAggiorna.Click

        ' Manual redraw of the current mode, used when automatic update is off.
        aggiornaGrafico(rbLineaCont.Checked)

    End Sub

    Private Sub rbLineaCont_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Gestisce gli elementi del UI specifici dell'istogramma
        If rbLineaCont.Checked Then
            ' Gestisce i dati relativi alla modalità a linea continua
            Me.Chart.ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.XYPlot
            ' Unchecking also raises CheckedChanged, so this single handler covers both
            ' directions. The window is taken from whichever selector the new mode uses.
            Me.ctlTimeSelect.Visible = True
            Me.ctlSTIstogramma.Visible = False
            mDataStart = Me.ctlTimeSelect.DataInizio
            mDataEnd = Me.ctlTimeSelect.DataFine
            Me.gbMaxMinIst.Enabled = False
            Me.lblNorm.Enabled = True
            Me.cmbNormalizzazione.Enabled = True
            Me.lblTime.Enabled = True
            Me.btnOraDx.Enabled = True
            Me.btnOraSx.Enabled = True
            ' In line mode the marker is placed midway through the selected range.
            mValueLabel.DateTimeValue = DateTime.FromOADate((Me.ctlTimeSelect.DataInizio.ToOADate + Me.ctlTimeSelect.DataFine.ToOADate) / 2)
        Else
            ' Gestisce i dati relativi alla modalità a istogramma
            Me.Chart.ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Bar
            Me.Chart.ChartGroups(0).Bar.ClusterWidth = 500
            Me.ctlTimeSelect.Visible = False
            Me.ctlSTIstogramma.Visible = True
            ' The histogram starts at midnight of the line-mode start day.
            Me.ctlSTIstogramma.DataInizio = ctlTimeSelect.DataInizio.Date
            mDataStart = Me.ctlSTIstogramma.DataInizio
            mDataEnd = Me.ctlSTIstogramma.DataFine
            Me.gbMaxMinIst.Enabled = True
            ' In histogram mode the marker goes to OLE date 0, outside any data window, and analog
            ' mode is forced.
            mValueLabel.DateTimeValue = DateTime.FromOADate(0)
            Me.lblNorm.Enabled = False
            Me.cmbNormalizzazione.Enabled = False
            Me.rbAnalog.Checked = True
            Me.lblTime.Enabled = False
            Me.lblTime.Text = ""
            Me.btnOraDx.Enabled = False
            Me.btnOraSx.Enabled = False
        End If

        ' L'opzione digitale è abilitata solo nella modalità a linea continua
        Me.rbDigital.Enabled = Me.rbLineaCont.Checked

        ' The chart is rebuilt in the new mode over the new window.
        aggiornaGrafico(Me.rbLineaCont.Checked)

    End Sub

#End Region

    Private Sub rbMax_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbMax.CheckedChanged
        ' Also raised when rbMax loses its check to the other option, so both choices redraw the
        ' histogram.
        aggiornaGrafico(False)
    End Sub

    Private Sub rbOrizzontale_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbOrizzontale.CheckedChanged
        ' The chart axes are swapped whenever rbOrizzontale is not checked.
        Chart.ChartArea.Inverted = Not (rbOrizzontale.Checked)
    End Sub

    Private Sub mnuCMCancella_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCMCancella.Activate
        mLogger.Cancella()
    End Sub
    Private Sub mnuCMAutoscroll_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCMAutoscroll.Activate
        ' Toggles log autoscroll and keeps the menu check mark in step with the logger.
        mLogger.Autoscroll = Not (mLogger.Autoscroll)
        mnuCMAutoscroll.Checked = mLogger.Autoscroll
    End Sub

#Region "Gestione del layout"

    Public Function GetLayout() As String
        Dim Ucf As New Impostazioni
        Dim ip As New ImpostazioniPenne
        ' Log column widths are saved in column order; SetLayout restores them by the same index.
        Dim lvICW(Me.lvErrori.Columns.Count - 1) As Integer
        For i As Integer = 0 To Me.lvErrori.Columns.Count - 1
            lvICW(i) = Me.lvErrori.Columns(i).Width
        Next
        Ucf.lvErroriColumnsWidths = lvICW

        Dim coloriPenne(7) As Integer
        Dim analogPenneChecked(7) As Boolean
        Dim analogcanaliSelezionati(7) As Integer
        Dim digitalPenneChecked(7) As Boolean
        Dim digitalcanaliSelezionati(7) As Integer
        Dim selezioneAnalogici(), selezioneDigitali() As Integer
        For i As Integer = 0 To 7
            coloriPenne(i) = DirectCast(gbPenne.Controls(i), ctlPenna).ColorePenna.ToArgb
            ' The remembered selections are read as {flag, channel}; a non-zero flag counts as
            ' checked, and a pen never stored is saved as unchecked on channel 0.
            selezioneAnalogici = DirectCast(mSelezioneAnalogici(DirectCast(gbPenne.Controls(i), ctlPenna).Indice), Integer())
            If selezioneAnalogici Is Nothing Then
                analogPenneChecked(i) = False
                analogcanaliSelezionati(i) = 0
            Else
                analogPenneChecked(i) = selezioneAnalogici(0)
                analogcanaliSelezionati(i) = selezioneAnalogici(1)
            End If
            selezioneDigitali = DirectCast(mSelezioneDigitali(DirectCast(gbPenne.Controls(i), ctlPenna).Indice), Integer())
            If selezioneDigitali Is Nothing Then
                digitalPenneChecked(i) = False
                digitalcanaliSelezionati(i) = 0
            Else
                digitalPenneChecked(i) = selezioneDigitali(0)
                digitalcanaliSelezionati(i) = selezioneDigitali(1)
            End If
        Next

        ip.ColoriPenne = coloriPenne
        ip.PenneCheckedAnalog = analogPenneChecked
        ip.CanaliSelezionatiAnalog = analogcanaliSelezionati
        ip.PenneCheckedDigital = digitalPenneChecked
        ip.CanaliSelezionatiDigital = digitalcanaliSelezionati
        ip.AnalogChecked = Me.rbAnalog.Checked

        Ucf.ImpPenne = ip
        Ucf.ValoriNormalizzati = Me.cmbNormalizzazione.SelectedIndex
        Ucf.LineaContinuaSelezionata = Me.rbLineaCont.Checked
        Ucf.Orientamento = Me.rbOrizzontale.Checked

        With Ucf.ImpOrarioLC
            .DataIniziale = Me.ctlTimeSelect.DataInizio
            .DataFinale = Me.ctlTimeSelect.DataFine
            .Intervallo = Me.ctlTimeSelect.Intervallo
        End With

        With Ucf.ImpOrarioIST
            .DataIniziale = Me.ctlSTIstogramma.DataInizio
            .Intervallo = Me.ctlSTIstogramma.Intervallo
            .Scala = Me.ctlSTIstogramma.Scala
        End With

        ' On a serialization error the exception text is shown and whatever the writer holds is
        ' still returned.
        Dim sw As StringWriter = New StringWriter
        Dim xmlSerializerTrend As New XmlSerializer(Ucf.GetType)
        Try
            xmlSerializerTrend.Serialize(sw, Ucf)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Return sw.ToString
    End Function

    Public Function SetLayout(ByVal UserSet As String) As Boolean
        Dim sr As StringReader = New StringReader(UserSet)
        ' togliere manualmente "clsImpostazioni xmlns:xsd="http://www.w3.org/2001/XMLSchema" xmlns:xsi="http://www.w3.org/2001/XMLSchema-instance"" dopo l'apertura del tag
        ' e aggiungere "/clsImpostazioni" alla chiusura del tag

        Dim xmlSerializerTrend As New XmlSerializer(GetType(Impostazioni))
        Dim Ucf As Impostazioni
        Dim readerSettings As New System.Xml.XmlReaderSettings
        ' DTDs are refused and no resolver is set, so the XML cannot pull in external entities.
        ' Any parse failure returns False before the control is changed.
        readerSettings.DtdProcessing = System.Xml.DtdProcessing.Prohibit
        readerSettings.XmlResolver = Nothing
        Try
            Ucf = xmlSerializerTrend.Deserialize(System.Xml.XmlReader.Create(sr, readerSettings))
        Catch ex As Exception
            Return False
        End Try

        '--------------------
        'set parametri grafici per il log degli errori
        For i As Integer = 0 To Me.lvErrori.Columns.Count - 1
            ' Assumes the saved layout holds at least as many widths as the log has columns.
            Me.lvErrori.Columns(i).Width = Ucf.lvErroriColumnsWidths(i)
        Next

        '--------------------
        'aggiornamento dei parametri delle penne
        If (Ucf.ImpPenne.AnalogChecked) Then
            Me.rbAnalog.Checked = True
        Else
            Me.rbDigital.Checked = True
        End If

        For i As Integer = 0 To 7
            DirectCast(gbPenne.Controls(i), ctlPenna).ColorePenna = Color.FromArgb(Ucf.ImpPenne.ColoriPenne(i))
            If (Ucf.ImpPenne.AnalogChecked) Then
                DirectCast(gbPenne.Controls(i), ctlPenna).Checked = Ucf.ImpPenne.PenneCheckedAnalog(i)
                DirectCast(gbPenne.Controls(i), ctlPenna).IndiceCanaleSelezionato = Ucf.ImpPenne.CanaliSelezionatiAnalog(i)
                ' Stored as {-1 or 0, channel}; -1 is True converted to Integer.
                mSelezioneAnalogici(i) = New Integer() {CInt(IIf(Ucf.ImpPenne.PenneCheckedAnalog(i), -1, 0)), Ucf.ImpPenne.CanaliSelezionatiAnalog(i)}
            Else
                DirectCast(gbPenne.Controls(i), ctlPenna).Checked = Ucf.ImpPenne.PenneCheckedDigital(i)
                DirectCast(gbPenne.Controls(i), ctlPenna).IndiceCanaleSelezionato = Ucf.ImpPenne.CanaliSelezionatiDigital(i)
                mSelezioneDigitali(i) = New Integer() {CInt(IIf(Ucf.ImpPenne.PenneCheckedDigital(i), -1, 0)), Ucf.ImpPenne.CanaliSelezionatiDigital(i)}
            End If
        Next


        '--------------------
        'aggiornamento dei parametri standard
        'parametri P&P
        If (Ucf.Orientamento) Then
            Me.rbOrizzontale.Checked = True
        Else
            Me.rbVerticale.Checked = True
        End If

        ' Changing the index raises SelectedIndexChanged, which redraws the chart in line mode.
        cmbNormalizzazione.SelectedIndex = Ucf.ValoriNormalizzati

        'parametri tempo
        With Ucf.ImpOrarioLC
            ctlTimeSelect.DataInizio = .DataIniziale
            ctlTimeSelect.DataFine = .DataFinale
            ctlTimeSelect.Intervallo = .Intervallo
            ctlTimeSelect.DoUpdateCtl()
        End With

        With Ucf.ImpOrarioIST
            ' The histogram's start is written to its date picker directly.
            ctlSTIstogramma.DateStart.Value = .DataIniziale
            ctlSTIstogramma.Intervallo = .Intervallo
            ctlSTIstogramma.Scala = .Scala
        End With

        'parametri grafici
        If (Ucf.LineaContinuaSelezionata) Then
            ' Setting the radio button runs rbLineaCont_CheckedChanged when the mode changes; the
            ' window is then taken from the matching selector either way.
            rbLineaCont.Checked = True
            mDataStart = Me.ctlTimeSelect.DataInizio
            mDataEnd = Me.ctlTimeSelect.DataFine
        Else
            rbIstogramma.Checked = True
            mDataStart = Me.ctlSTIstogramma.DataInizio
            mDataEnd = Me.ctlSTIstogramma.DataFine
        End If

        Return True
    End Function

#End Region

#Region "chart functions (zoom, etc)"

    Private Function isMouseInPlotArea(ByVal p As System.Drawing.Point) As Boolean
        ' Bounds are inclusive and in chart client coordinates, the same as the mouse event's
        ' location.
        Return p.X >= Chart.ChartArea.PlotArea.Location.X AndAlso p.X <= Chart.ChartArea.PlotArea.Location.X + Chart.ChartArea.PlotArea.Size.Width AndAlso p.Y >= Chart.ChartArea.PlotArea.Location.Y AndAlso p.Y <= Chart.ChartArea.PlotArea.Location.Y + Chart.ChartArea.PlotArea.Size.Height
    End Function

    ''' <summary>
    ''' Starts a drag-zoom in line mode: a left press inside the plot area keeps the data point under
    ''' the mouse as one corner of the zoom and the screen point as the corner of the frame drawn.
    ''' </summary>
    Private Sub Chart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Zoom works only in line mode, with the left button, starting inside the plot area.
        If Not rbLineaCont.Checked OrElse e.Button <> System.Windows.Forms.MouseButtons.Left OrElse Not isMouseInPlotArea(e.Location) Then Return
        ' X comes back as an OLE automation date and Y as a chart value.
        Me.Chart.ChartGroups(0).CoordToDataCoord(e.X, e.Y, mStartPoint.X, mStartPoint.Y)
        Me.sp = Me.Chart.PointToScreen(e.Location)
        ' The size starts empty, so the first erase on MouseMove covers nothing visible.
        Me.mRectSize = Size.Empty
        mDragging = True
    End Sub

    ''' <summary>
    ''' While a drag-zoom runs, moves the dashed frame from the press point to the mouse: the old
    ''' frame is drawn again to remove it, then the new one is drawn.
    ''' </summary>
    Private Sub Chart_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not mDragging Then Return
        ' A reversible frame inverts the screen, so drawing the previous rectangle again erases
        ' it.
        ControlPaint.DrawReversibleFrame(New Rectangle(Me.sp, Me.mRectSize), SystemColors.Control, FrameStyle.Dashed)
        Dim p As Point = Me.Chart.PointToScreen(e.Location)
        Me.mRectSize = New Size(p.X - Me.sp.X, p.Y - Me.sp.Y)
        ControlPaint.DrawReversibleFrame(New Rectangle(Me.sp, Me.mRectSize), SystemColors.Control, FrameStyle.Dashed)
    End Sub

    Private Sub Chart_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Chart.MouseUp
        If rbLineaCont.Checked Then
            ' The right button ends a drag without zooming.
            If e.Button = System.Windows.Forms.MouseButtons.Right Then
                mDragging = False
                Return
            End If

            If mDragging Then
                ' The time selector's settings are saved before the first zoom only, so repeated
                ' zooms keep the original ones.
                If mZoom = 0 Then
                    mIntervalloPrecedente = Me.ctlTimeSelect.Intervallo
                    mDataInizioPrecedente = Me.ctlTimeSelect.DataInizio
                    mDataFinePrecedente = Me.ctlTimeSelect.DataFine
                End If

                Me.ctlTimeSelect.Intervallo = 0
                Dim mousePos As Point
                mousePos = Me.Chart.PointToClient(Control.MousePosition)
                Me.Chart.ChartGroups(0).CoordToDataCoord(mousePos.X, mousePos.Y, mEndPoint.X, mEndPoint.Y)

                ' Negative Y values are raised to 0, so a zoom never shows values below zero.
                If mEndPoint.Y < 0 Then mEndPoint.Y = 0
                If mStartPoint.Y < 0 Then mStartPoint.Y = 0

                Me.Chart.ChartArea.AxisY.AutoMin = False
                Me.Chart.ChartArea.AxisY.AutoMax = False
                ' Corners are ordered so that Min < Max whatever the drag direction: dragging from
                ' 12:00 back to 11:00 gives an axis from 11:00 to 12:00 and the matching window.
                If mEndPoint.X >= mStartPoint.X Then
                    Me.Chart.ChartArea.AxisX.Max = mEndPoint.X
                    Me.Chart.ChartArea.AxisX.Min = mStartPoint.X
                    mDataStart = DateTime.FromOADate(mStartPoint.X)
                    mDataEnd = DateTime.FromOADate(mEndPoint.X)
                Else
                    Me.Chart.ChartArea.AxisX.Max = mStartPoint.X
                    Me.Chart.ChartArea.AxisX.Min = mEndPoint.X
                    mDataStart = DateTime.FromOADate(mEndPoint.X)
                    mDataEnd = DateTime.FromOADate(mStartPoint.X)
                End If

                If mEndPoint.Y >= mStartPoint.Y Then
                    ' The Y range is zoomed only for analog pens; the digital stack keeps its
                    ' fixed axis.
                    If rbAnalog.Checked Then
                        Me.Chart.ChartArea.AxisY.Max = mEndPoint.Y
                        Me.Chart.ChartArea.AxisY.Min = mStartPoint.Y
                    End If
                Else
                    If rbAnalog.Checked Then
                        Me.Chart.ChartArea.AxisY.Max = mStartPoint.Y
                        Me.Chart.ChartArea.AxisY.Min = mEndPoint.Y
                    End If
                End If
                ' The selector shows the zoomed window; with mZoom now above zero, later redraws
                ' keep the zoomed Y limits.
                Me.ctlTimeSelect.DoUpdateCtl()

                mZoom += 1

                ' Drawing the last frame once more erases it from the screen.
                Dim r As New Rectangle(Me.sp, Me.mRectSize)
                ControlPaint.DrawReversibleFrame(r, SystemColors.Control, FrameStyle.Dashed)

                mDragging = False
            End If
        End If

    End Sub

    Private Sub rbAnalog_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAnalog.CheckedChanged

        ' Nothing happens until a file is loaded; both directions of the mode change come through
        ' here.
        If Not Me.mFile = "" Then

            ' Memorizza la selezione delle penne
            Dim canaliArr(1) As Integer
            For Each p As ctlPenna In Me.gbPenne.Controls
                ' The mode being left is remembered as {channel index, -1 or 0}: when analog is
                ' now checked, the pens held digital choices.
                canaliArr = New Integer() {p.IndiceCanaleSelezionato, CInt(IIf(p.Checked, -1, 0))}
                If Me.rbAnalog.Checked Then
                    Me.mSelezioneDigitali(p.Indice) = canaliArr
                Else
                    Me.mSelezioneAnalogici(p.Indice) = canaliArr
                End If

                If Me.Chart.ChartGroups(0).ChartData.SeriesList.Count > 0 Then
                    ' Old Y values are cleared so the previous mode's curves do not stay on
                    ' screen.
                    Me.Chart.ChartGroups(0).ChartData.SeriesList(p.Indice).Y.Clear()
                End If

            Next

            ' The channel lists are refilled for the new mode before the saved channel indices are
            ' applied.
            riempiCombo(Me.rbAnalog.Checked)

            For Each p As ctlPenna In Me.gbPenne.Controls

                Dim penneSelezionate() As Integer

                p.Checked = False
                If Me.rbAnalog.Checked Then
                    penneSelezionate = DirectCast(mSelezioneAnalogici(p.Indice), Integer())
                Else
                    penneSelezionate = DirectCast(mSelezioneDigitali(p.Indice), Integer())
                End If
                ' Each pen takes back the channel and check state last remembered for the new
                ' mode, or channel 0 unchecked if none was stored.
                If Not penneSelezionate Is Nothing Then
                    p.IndiceCanaleSelezionato = penneSelezionate(0)
                    p.Checked = CBool(penneSelezionate(1))
                Else
                    p.IndiceCanaleSelezionato = 0
                    p.Checked = False
                End If
            Next

            Me.cmbNormalizzazione.Enabled = Me.rbAnalog.Checked
            ' Normalization and histograms are enabled only in analog mode.
            Me.rbIstogramma.Enabled = Me.rbAnalog.Checked

            For Each p As ctlPenna In Me.gbPenne.Controls
                p.frmValoriEnabled = Me.rbAnalog.Checked
            Next

        End If

    End Sub

    ''' <summary>
    ''' Sposta il marker indietro di un secondo.
    ''' </summary>
    Private Sub btnOraSx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOraSx.Click
        If Not mValueLabel Is Nothing Then
            mValueLabel.DateTimeValue = mValueLabel.DateTimeValue.AddSeconds(-1)
            ' Calling MarkerMoved refreshes the time text and value labels for the new position.
            MarkerMoved(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Sposta il marker avanti di un secondo.
    ''' </summary>
    Private Sub btnOraDx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOraDx.Click
        If Not mValueLabel Is Nothing Then
            mValueLabel.DateTimeValue = mValueLabel.DateTimeValue.AddSeconds(1)
            MarkerMoved(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Ritorna all'originale senza aver fatto lo zoom
    ''' </summary>
    Private Sub btnRipristina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRipristina.Click

        ' The window goes back to the file's full span taken when it was loaded.
        mDataStart = mMinDate
        mDataEnd = mMaxDate

        Me.ctlTimeSelect.DoUpdateCtl()

        ' Redraws the current mode over the full span; btnRipristina_Click itself leaves the zoom
        ' counter unchanged.
        aggiornaGrafico(Me.rbLineaCont.Checked)


    End Sub

#End Region

End Class
