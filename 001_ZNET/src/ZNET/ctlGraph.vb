' Shows the channels of one selected page as up to eight plotted series and keeps them current.
' Init binds the page, duration and orientation lists once, then fills the series through the
' page-change handler. That handler sorts the page's channel rows by their order field, loads
' digital or analog data into consecutive series, tags each series with its channel ID and gives
' each one a display control. A timer later reloads every shown series by that tag, so both paths
' must apply the same offset or scaling. DisponiElementi lays out the displays and plot area by
' orientation, and the Paint handler of g draws a numbered marker for each series.
Imports EVLETIX
Imports ZNET.DataRec
Imports C1.Win.C1Chart
Imports System.Drawing.Drawing2D
Namespace ZNET
Public Class ctlGraph

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Set once by Init, which runs its body only while mProgetto is Nothing, so later calls with
    ''' another project are ignored.
    ''' </summary>
    Private mTables As DataRecDS
    Private mProgetto As Project
    Private mPaginaSelezionata As DataRecDS.PagesRow
    ''' <summary>
    ''' The selected page's channel rows, sorted by Ordine; g_Paint and the timer treat Nothing or
    ''' an empty array as nothing to draw or refresh.
    ''' </summary>
    Private cpRow() As DataRecDS.ChannelPageRow


    ''' <summary>
    ''' Outer margin used in the layout math; DisponiElementi also scales it by 1.2 and 1.5 before
    ''' rounding, giving 10 and 12 pixels.
    ''' </summary>
    Private Const MARGINE As Integer = 8
    ''' <summary>
    ''' Gap between stacked display controls and between them and their panel edge.
    ''' </summary>
    Private Const MARGINE_ND As Integer = 4
    Private Const LARG As Integer = 16
    Private Const LARG2 As Integer = 8
    ''' <summary>
    ''' Length of a marker's body in the label drawing, also subtracted from the back panel width in
    ''' horizontal layout.
    ''' </summary>
    Private Const ALT As Integer = 20
    Private Const PUNTA As Integer = 8

    Private Const Offset As Integer = 3 'offset tra le visualizzazioni digitali
    ''' <summary>
    ''' Base shift for digital traces; series n is lifted by DigOffset + 1.2 * n so each 0/1 trace
    ''' sits in its own band.
    ''' </summary>
    Private Const DigOffset As Single = 0.2 '20% offset su has e low per digital

    ''' <summary>
    ''' The combo boxes get their data before the handlers are attached, so binding them raises no
    ''' handler; the explicit call below then performs the first fill.
    ''' </summary>
    Public Sub Init(ByVal prj As Project)
        If mProgetto Is Nothing Then
            mProgetto = prj
            mTables = mProgetto.DR.Tabelle

            ''PANNELLO PRINCIPALE
            With Me.cmbPagine
                .DisplayMember = "Name"
                .ValueMember = "IDPage"
                .DataSource = mTables.Pages
                cmbPagine.SelectedValue = mProgetto.SelectedPage
            End With


            'DURATA DEL GRAFICO
            With Me.cmbDurata
                .DisplayMember = "Nome"
                .ValueMember = "ID"
                .DataSource = DataRec.Configuration.GraphDurations
                .SelectedValue = mProgetto.DR.GraphDuration
            End With

            'ORIENTAMENTO DEL GRAFICO
            With Me.cmbOrientamento
                .DisplayMember = "Nome"
                .ValueMember = "ID"
                .DataSource = DataRec.Configuration.Orientamento
                ' The orientation is applied by index, so the stored value must match the position
                ' of the entry in the Orientamento list.
                .SelectedIndex = mProgetto.DR.Orientamento
            End With

            ' The series area is only made visible when there is a page to show.
            If cmbPagine.SelectedValue IsNot Nothing Then
                g.Visible = True
            End If

            cmbPagine_SelectedValueChanged(Nothing, Nothing)
            'Abilito eventi
            AddHandler cmbPagine.SelectedValueChanged, AddressOf Me.cmbPagine_SelectedValueChanged
            AddHandler cmbDurata.SelectedValueChanged, AddressOf Me.cmbDurata_SelectedValueChanged
            AddHandler cmbOrientamento.SelectedIndexChanged, AddressOf Me.cmbOrientamento_SelectedIndexChanged
            AddHandler chkNormalized.CheckedChanged, AddressOf Me.chkNormalized_CheckedChanged
        End If
    End Sub

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds every series for the newly selected page; a failed cast or page lookup resets
    ''' SelectedPage to 0 and leaves the existing series as they were.
    ''' </summary>
    Private Sub cmbPagine_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If cmbPagine.SelectedValue Is Nothing Then
            If cmbPagine.Items.Count > 0 Then
                ' Falls back to the first page when nothing is selected.
                cmbPagine.SelectedIndex = 0
            Else
                mProgetto.SelectedPage = 0
                mPaginaSelezionata = Nothing
                Exit Sub
            End If
        End If
        Try
            mProgetto.SelectedPage = CType(cmbPagine.SelectedValue, Integer)
            mPaginaSelezionata = mTables.Pages.FindByIDPage(mProgetto.SelectedPage)
        Catch ex As Exception
            mProgetto.SelectedPage = 0
            mPaginaSelezionata = Nothing
            Exit Sub
        End Try


        Dim display24Bit As Boolean = (mPaginaSelezionata.Type = PageTypes.Digital)
        ' Setting Checked from the page value makes chkNormalized_CheckedChanged see equal values,
        ' so it changes nothing and raises no TextChanged.
        chkNormalized.Checked = mPaginaSelezionata.Normalized

        ' Digital traces are always drawn with the 0/1 offset, so the normalize option is hidden
        ' for digital pages.
        chkNormalized.Visible = Not display24Bit

        If mPaginaSelezionata.Normalized Then
            g.ChartArea.AxisY.AnnoFormat = CType(4, FormatEnum)
        Else
            g.ChartArea.AxisY.AnnoFormat = CType(2, FormatEnum)
        End If

        ' Array.Sort below reorders these rows by the matching Ordine keys; for example, keys
        ' 3,1,2 put the row with Ordine 1 first.
        cpRow = mTables.Pages.FindByIDPage(mProgetto.SelectedPage).GetChannelPageRows

        'riordiniamo le righe
        Dim ord(cpRow.Length - 1) As Integer
        For i As Integer = 0 To cpRow.Length - 1
            ord(i) = cpRow(i).Ordine
        Next
        Array.Sort(ord, cpRow)

        Dim cd As ChartData = g.ChartGroups(0).ChartData
        Dim timePoints() As DateTime = mProgetto.TimePoints.ToArray
        Dim nSeries As Integer = 0
        Dim dc As Channel
        Dim dc_DataPoints() As Single

        'Modifica 1.4.7 = gestiamo gli ETM (GESTIONE APPOSITA)>= ETM
        Dim d As Integer
        'Ciclo delle serie
        For d = 0 To cpRow.Length - 1

            ' Digital pages plot only digital channels and other pages only non-digital ones.
            ' Rows of the other kind are skipped without taking a series.
            If ChannelIsDigital(cpRow(d).ChannelsRow) = display24Bit Then

                'il canale digitale è aggiunto alla serie
                'inizialmente scegliamo il primo canale disponibile
                'Gestione ETM
                cd.SeriesList(nSeries).Tag = cpRow(d).IDChannel
                ' Series that get a channel are numbered from 0 with no gaps, which lets the timer
                ' reuse the series index as the digital offset index.
                cd.SeriesList(nSeries).Display = SeriesDisplayEnum.Show

                'recuperiamo i dati associati al canale
                dc = mProgetto.Canali(cpRow(d).IDChannel.ToString)
                ' Snapshots of the shared time and data lists are taken so each series gets a
                ' fixed copy of the points.
                dc_DataPoints = dc.DataPoints.ToArray

                cd.SeriesList(nSeries).LineStyle.Color = dc.PenColor

                '--> modifica 1.3.5 == uso di BlockCopy per velocizzare le operazioni di copia
                cd.SeriesList(nSeries).X.CopyDataIn(timePoints)

                ' Digital example: series 2 is lifted by 0.2 + 2.4 = 2.6, so a 0/1 signal moves
                ' between 2.6 and 3.6.
                If display24Bit Then
                    'proporzionantimento
                    cd.SeriesList(nSeries).Y.CopyDataIn(OffsetDigitale(dc_DataPoints, DigOffset + nSeries * 1.2F))
                Else
                    If mPaginaSelezionata.Normalized = True Then
                        'Normalizziamo la visualizzazione den grafico
                        cd.SeriesList(nSeries).Y.CopyDataIn(Scalamento(dc_DataPoints, cpRow(d).ChannelsRow))
                    Else
                        'proporzionantimento
                        cd.SeriesList(nSeries).Y.CopyDataIn(dc_DataPoints)
                    End If
                End If

                'visualizzazione pannello
                Dim nd As NumericalDisplay2 = pnlDisplay.Controls(nSeries)
                ' Display controls are paired with series by position: pnlDisplay.Controls(n)
                ' shows the channel of series n.
                nd.Visible = True
                nd.Canale = modMain.Progetto.Canali(cpRow(d).IDChannel.ToString)

                ' Filling stops when every series slot is used, so extra matching channels on the
                ' page are not shown.
                nSeries += 1
                'Fine dell'aggiunta a 1.4.7 campo modificato > anche cicli i per cd.list.count
                If nSeries = cd.SeriesList.Count Then Exit For

            End If
        Next

        If display24Bit Then

            With g.ChartArea.AxisY
                .Min = 0
                ' With three digital series the axis runs from 0 to 3.8, with OFF labels at 0.2,
                ' 1.4, 2.6 and ON labels at 1.2, 2.4, 3.6, matching each lifted trace.
                .Max = 1.2F * nSeries + DigOffset
                .AnnoMethod = AnnotationMethodEnum.ValueLabels
                .ValueLabels.Clear()
                For i As Integer = 0 To nSeries - 1
                    .ValueLabels.Add(DigOffset + i * 1.2F, "OFF")
                    .ValueLabels.Add(1.2F + i * 1.2F, "ON")
                Next
            End With

            ' Step drawing keeps digital transitions square.
            g.ChartGroups(0).ChartType = Chart2DTypeEnum.Step

        Else
            With g.ChartArea.AxisY
                .AutoMin = True
                .AutoMax = True
                .AnnoMethod = AnnotationMethodEnum.Values
            End With

            g.ChartGroups(0).ChartType = Chart2DTypeEnum.XYPlot
        End If

        ' Slots from nSeries up to 7 are excluded and their displays hidden and cleared, so a page
        ' with fewer channels leaves no trace of the previous page.
        For i As Integer = nSeries To 7
            cd.SeriesList(i).Display = SeriesDisplayEnum.Exclude
            pnlDisplay.Controls(i).Visible = False
            CType(pnlDisplay.Controls(i), NumericalDisplay2).Canale = Nothing
        Next
        DisponiElementi()
    End Sub

    ''' <summary>
    ''' Maps a value to its fraction of the ISTec to FSTec range; with ISTec 4 and FSTec 20, scala
    ''' is 1/16 and a value of 12 becomes 0.5.
    ''' </summary>
    Private Function Scalamento(ByVal v As Single(), ByVal cr As DataRecDS.ChannelsRow) As Single()
        Dim scala As Single = 1.0 / (cr.FSTec - cr.ISTec)

        Dim res(v.Length - 1) As Single

        For i As Integer = 0 To v.Length - 1
            ' Values equal to Single.MaxValue are passed through unscaled.
            If v(i) = Single.MaxValue Then
                res(i) = Single.MaxValue
            Else
                res(i) = (v(i) - CSng(cr.ISTec)) * scala
            End If
        Next

        Return res
    End Function

    ''' <summary>
    ''' Returns a new array, so the channel's own data points are not shifted.
    ''' </summary>
    Private Function OffsetDigitale(ByVal v As Single(), ByVal offsetValue As Single) As Single()
        Dim res(v.Length - 1) As Single
        For i As Integer = 0 To v.Length - 1
            res(i) = v(i) + offsetValue
        Next
        Return res
    End Function

    Private Sub TimerUpdate_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles TimerUpdate.Elapsed
        ' Does nothing until a page with channel rows is loaded and while the control is hidden.
        If mProgetto Is Nothing OrElse cpRow Is Nothing OrElse cpRow.Length = 0 OrElse Not Me.Visible Then Exit Sub

        'refresh
        'Aggiornimento asincrono
        'Modifica 1.4.5 ---> intercettazione per non visualizzazione
        Try
            Dim canale As Channel
            Dim display24Bit As Boolean = (mPaginaSelezionata.Type = PageTypes.Digital)
            Dim cd As ChartData = g.ChartGroups(0).ChartData
            Dim timePoints() As DateTime = mProgetto.TimePoints.ToArray
            Dim dc_DataPoints() As Single

            For i As Integer = 0 To 7
                ' Only series marked Show by the page-change handler are refreshed, and their Tag
                ' holds the channel ID used as the key into Canali.
                If cd.SeriesList(i).Display = SeriesDisplayEnum.Show Then
                    'è attivo quindi posso aggiornarlo
                    canale = mProgetto.Canali(cd.SeriesList(i).Tag.ToString)
                    dc_DataPoints = canale.DataPoints.ToArray

                    cd.SeriesList(i).X.CopyDataIn(timePoints)

                    If display24Bit Then
                        'proporzionantimento
                        cd.SeriesList(i).Y.CopyDataIn(OffsetDigitale(dc_DataPoints, DigOffset + i * 1.2F))
                    Else
                        If mPaginaSelezionata.Normalized = True Then
                            'Normalizziamo la visualizzazione den grafico
                            cd.SeriesList(i).Y.CopyDataIn(Scalamento(dc_DataPoints, canale.ChannelRow))
                        Else
                            'proporzionantimento
                            cd.SeriesList(i).Y.CopyDataIn(dc_DataPoints)
                        End If
                    End If
                End If

            Next

        Catch ex As Exception
        End Try

    End Sub

    Private Sub cmbDurata_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mProgetto.DR.GraphDuration = CType(cmbDurata.SelectedValue, Integer)
        ' Raises TextChanged on this control so its listeners learn that a setting changed.
        OnTextChanged(e)
    End Sub

    Private Sub cmbOrientamento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mProgetto.DR.Orientamento = cmbOrientamento.SelectedIndex '<-Ma è una safe cast? NON lo è
        DisponiElementi()
        OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>L'area dei singoli displays viene disposta in relazione alla orientazione 
    ''' e al numero delle visualizzazioni attive</summary>
    Private Sub DisponiElementi()
        ' Resize can fire before Init, when there is no project to read the orientation from.
        If mProgetto Is Nothing Then Exit Sub

        If mProgetto.DR.Orientamento = Orientations.Horizontal Then

            ' Horizontal orientation inverts the chart area and puts the displays in a band across
            ' the top with the plot below.
            g.ChartArea.Inverted = True

            Dim m As Landador.Controlli.BlendPanel = pnlDisplay
            '
            'posizionamento
            '
            m.Left = MARGINE
            ' Posiziona returns the number of rows it used for the display controls, which sets
            ' the band height; with 2 rows and a control height of 40 the band is 8 + 2 * 44 = 96
            ' pixels.
            m.Width = pnlBack.Width - ALT
            m.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
            '
            'Calcoliamo in numero di elementi per colonna
            '
            Dim rows As Integer = Posiziona(pnlDisplay, MARGINE_ND, _
                                            nd0.Width, nd0.Height, False)
            '
            'Dimensione orizzontale
            '
            m.Height = MARGINE + rows * (nd0.Height + MARGINE_ND)
            '
            'Grafico
            '
            dispContainer.Width = m.Width
            ' The plot area starts right below the display band and fills the rest of the back
            ' panel, minus a 10 pixel bottom margin.
            dispContainer.Top = m.Top + m.Height
            dispContainer.Height = pnlBack.Height - dispContainer.Top - CInt(MARGINE * 1.2)
            'Fine implementazione 1.2.3
            m = Nothing

        Else
            ' Vertical orientation puts a single column of displays at the right edge and lets the
            ' plot fill the space to its left.
            g.ChartArea.Inverted = False
            Dim m As Landador.Controlli.BlendPanel = pnlDisplay
            '
            'dimensionamento principale
            '
            m.Width = nd0.Width + MARGINE + MARGINE_ND
            'posizionamento
            m.Left = pnlBack.Width - CInt(MARGINE * 1.5) - m.Width
            m.Anchor = AnchorStyles.Top Or AnchorStyles.Right Or AnchorStyles.Bottom
            '
            'dimensionamento principale
            '
            m.Height = pnlBack.Height - m.Top - CInt(MARGINE * 1.2)
            'Grafico
            dispContainer.Top = m.Top
            dispContainer.Height = m.Height
            ' The plot area ends where the display column begins.
            dispContainer.Width = m.Left - dispContainer.Left
            m = Nothing

            ' Displays are stacked one per row, each placed one control height plus MARGINE_ND
            ' below the previous one.
            pnlDisplay.Controls(0).Left = MARGINE_ND
            For i As Integer = 1 To 7
                pnlDisplay.Controls(i).Left = MARGINE_ND
                pnlDisplay.Controls(i).Top = pnlDisplay.Controls(i - 1).Top + nd0.Height + MARGINE_ND
            Next

        End If

    End Sub

    ''' <summary>
    ''' Shared by the eight display controls; each one is tied to a series index through its name.
    ''' </summary>
    Private Sub Modificato(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles nd0.TextChanged, nd1.TextChanged, nd2.TextChanged, nd3.TextChanged, _
            nd4.TextChanged, nd5.TextChanged, nd6.TextChanged, nd7.TextChanged

        ' The series index is read from the name after its first two characters, so "nd3" updates
        ' series 3; the names must keep that pattern.
        Dim num As Integer = Integer.Parse(DirectCast(sender, Control).Name.Substring(2))
        ' Reloads the line color from the channel's pen color so the trace matches its display.
        g.ChartGroups(0).ChartData.SeriesList(num).LineStyle.Color = DirectCast(sender, NumericalDisplay2).Canale.PenColor

        OnTextChanged(e)

    End Sub

    Private Sub ctl_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        pnlBack.Blend = New Landador.Controlli.BlendFill(Landador.Controlli.BlendStyle.Vertical_Symmetric, modMain.Render.ToolBarGradientColor2, modMain.Render.ToolBarGradientColor1)

        'impostazione stile grafico a livello impaginazione
        Dim cd As ChartData = g.ChartGroups(0).ChartData
        ' Applies a line thickness of 2 to every series slot, including ones that are empty now.
        For i As Integer = 0 To cd.SeriesList.Count - 1
            cd.SeriesList(i).LineStyle.Thickness = 2
        Next
    End Sub

    Private Sub ctlGraph_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        DisponiElementi()
    End Sub

    ''' <summary>Viene gestita la visualizzazione delle etichette</summary>
    Private Sub g_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles g.Paint

        ' Before any page is loaded there is nothing to label.
        If cpRow Is Nothing Then Exit Sub

        Dim cg As ChartGroup = g.ChartGroups(0)
        Dim x, y As Integer

        With cg

            ' One marker for each series that has both a channel row and a series slot, numbered
            ' from 1 in series order.
            For i As Integer = 0 To Math.Min(cpRow.Length, .ChartData.SeriesList.Count) - 1
                ' Markers are drawn only when the point at that fixed index maps to a coordinate;
                ' otherwise the series gets no marker.
                If .DataIndexToCoord(i, 599, x, y) Then

                    ' An inverted chart area means horizontal layout, where the marker points down
                    ' instead of left.
                    If g.ChartArea.Inverted Then
                        DrawVerticalLabel(e.Graphics, x, y, cg.ChartData.SeriesList(i).LineStyle.Color, i + 1)
                    Else
                        DrawHorizontalLabel(e.Graphics, x, y, cg.ChartData.SeriesList(i).LineStyle.Color, i + 1)
                    End If

                End If
            Next
            cg = Nothing
        End With

    End Sub


    ''' <summary>
    ''' Draws a colored 20 by 16 tag with a point 8 pixels to its left at mid-height, first shifted
    ''' so the point lands near the given coordinate.
    ''' </summary>
    Public Sub DrawHorizontalLabel(ByVal g As Graphics, ByVal x As Integer, ByVal y As Integer, ByVal c As Color, ByVal num As Integer)
        Try '7.2.7
            y -= 8
            x += 31

            Dim sb As New SolidBrush(c)
            Dim pts() As Point = New Point() {New Point(x, y), New Point(x, y + 16), _
                                              New Point(x - ALT, y + 16), _
                                              New Point(x - ALT - 8, y + 8), _
                                              New Point(x - ALT, y)}
            g.FillPolygon(sb, pts)
            sb.Dispose()

            ' Outline and number use the contrasting color from GetInvertedColor so they stay
            ' readable on the fill color.
            Dim p As New Pen(GetInvertedColor(c))
            g.DrawPolygon(p, pts)

            Dim fnt As New Font(Me.Font, FontStyle.Bold)
            Using tb As New SolidBrush(p.Color)
                g.DrawString(num.ToString, fnt, tb, x - 15, y + 1)
            End Using
            fnt.Dispose()

            p.Dispose()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Same marker as DrawHorizontalLabel turned to point down, with the number drawn near its top.
    ''' </summary>
    Public Sub DrawVerticalLabel(ByVal g As Graphics, ByVal x As Integer, ByVal y As Integer, ByVal c As Color, ByVal num As Integer)

        Try '7.2.7
            x -= 8
            y -= 31

            Dim sb As New SolidBrush(c)
            Dim pts() As Point = New Point() {New Point(x, y), New Point(x + 16, y), _
                                              New Point(x + 16, y + ALT), _
                                              New Point(x + 8, y + ALT + 8), _
                                              New Point(x, y + ALT)}
            g.FillPolygon(sb, pts)
            sb.Dispose()

            Dim p As New Pen(GetInvertedColor(c))
            g.DrawPolygon(p, pts)

            Dim fnt As New Font(Me.Font, FontStyle.Bold)
            Using tb As New SolidBrush(p.Color)
                g.DrawString(num.ToString, fnt, tb, x + 4 - 1, y + 5)
            End Using
            fnt.Dispose()

            p.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Picks black for light colors and white for dark ones, using half of the 765 maximum RGB sum
    ''' as the limit; (200, 200, 0) sums to 400 and gets black, (100, 100, 100) sums to 300 and gets
    ''' white.
    ''' </summary>
    Public Shared Function GetInvertedColor(ByVal c As Color) As Color
        If CInt(c.R) + c.G + c.B > 382 Then
            Return Color.Black
        Else
            Return Color.White
        End If
    End Function


    ''' <summary>
    ''' Writes the choice back to the page row and raises TextChanged only when it differs from the
    ''' stored value, so setting the box from the page raises nothing.
    ''' </summary>
    Private Sub chkNormalized_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If mPaginaSelezionata Is Nothing Then Exit Sub
        If chkNormalized.Checked <> mPaginaSelezionata.Normalized Then
            mPaginaSelezionata.Normalized = chkNormalized.Checked
            OnTextChanged(e)
        End If
    End Sub


End Class
End Namespace
