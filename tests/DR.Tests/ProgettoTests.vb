Imports System.IO
Imports ZNET
Imports ZNET.DataRec
Imports Xunit

''' <summary>
''' The recording jobs of the DataRecorder as its Project and Channel classes run them: Modbus polling, formula
''' channels, the per-window average/min/max written to the data file, the alarm bands, and the
''' licence check that gates acquisition.
''' </summary>
Public Class ProgettoTests

    ''' <summary>
    ''' A demo project with an analog channel "Livello" (raw 0..1000 to 0..100) with alarm bands
    ''' 10/20/80/90, and a formula channel "Doppio" = Livello * 2 + 1.
    ''' </summary>
    Private Function Progetto() As Project
        Dim dr As New DataRecorder(Path.Combine(Path.GetTempPath(), "DR.Tests.zdr"))
        dr.DemoMode = True
        Dim t As DataRecDS = dr.Tabelle
        t.Channels.Rows.Add(Riga(t.Channels, 1, "Livello", False, ""))
        t.Channels.Rows.Add(Riga(t.Channels, 2, "Doppio", True, "Livello * 2 + 1"))
        Return New Project(dr, New Control())
    End Function

    Private Function Riga(ByVal t As DataTable, ByVal id As Integer, ByVal nome As String, ByVal formula As Boolean, ByVal exp As String) As DataRow
        Dim r As DataRow = t.NewRow
        For Each c As DataColumn In t.Columns
            If c.DataType Is GetType(Boolean) Then
                r(c) = False
            ElseIf c.DataType Is GetType(String) Then
                r(c) = ""
            ElseIf c.DataType Is GetType(Date) Then
                r(c) = Date.Now
            Else
                r(c) = 0
            End If
        Next
        r("IDChannel") = id : r("Name") = nome : r("Enabled") = True : r("SlaveNumber") = 1 : r("Address") = id
        r("IDDataType") = Modbus.TipoDiDati.eINT : r("IDRegisterType") = Modbus.TipoVariabiliModbus.modbusOutputRegister
        r("ISIng") = 0 : r("FSIng") = 1000 : r("ISTec") = 0 : r("FSTec") = 100
        r("ISFormula") = formula : r("Formula") = exp
        r("AlarmEnabled") = True : r("LowLow") = 10 : r("Low") = 20 : r("High") = 80 : r("HighHigh") = 90
        r("IDUdM") = DBNull.Value
        Return r
    End Function

    ''' <summary>
    ''' A new download folder under the temporary folder, with the program's log in it.
    ''' </summary>
    Private Function CartellaProva() As String
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "DR.Tests." & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(cartella)
        modMain.Logger = New Landador.McLog.Log("Log - Debug", Path.Combine(cartella, "DR.log"), New ListView())
        Return cartella
    End Function

    Private Sub Leggi(ByVal c As Channel, ByVal grezzo As Integer)
        c.Value = grezzo
        c.Valido = True
    End Sub

    <Fact>
    Public Sub CanaleCalcolato_ValutaLaFormulaSuiValoriScalati()
        Dim p As Project = Progetto()
        Leggi(p.Canali("1"), 250)           ' 25.0 in engineering units

        Dim doppio As Channel = p.Canali("2")
        doppio.UpdateValue()

        Assert.True(doppio.Valido)
        Assert.Equal(51.0, doppio.ScaledValue, 6)
    End Sub

    <Fact>
    Public Sub CanaleCalcolato_FormulaErrataRendeIlCanaleNonValido()
        Dim p As Project = Progetto()
        p.Canali("2").ChannelRow.Formula = "Livello * (2"
        Leggi(p.Canali("1"), 250)

        p.Canali("2").UpdateValue()

        Assert.False(p.Canali("2").Valido)
    End Sub

    <Fact>
    Public Sub Campionamento_MediaMinimoMassimoDellaFinestra()
        Dim c As Channel = Progetto().Canali("1")
        c.SamplingReset()
        For Each grezzo As Integer In {100, 400, 250}
            Leggi(c, grezzo)
            c.SamplingSample()
        Next

        Assert.True(c.SamplingIsValid)
        Assert.Equal(75.0, c.SamplingSum, 6)
        Assert.Equal(10.0, c.SamplingMin, 6)
        Assert.Equal(40.0, c.SamplingMax, 6)
    End Sub

    <Fact>
    Public Sub Campionamento_UnCampioneNonValidoInvalidaLaFinestraFinoAlReset()
        Dim c As Channel = Progetto().Canali("1")
        c.SamplingReset()
        Leggi(c, 100)
        c.SamplingSample()
        c.Valido = False
        c.SamplingSample()
        Leggi(c, 300)
        c.SamplingSample()
        Assert.False(c.SamplingIsValid)

        c.SamplingReset()
        c.SamplingSample()
        Assert.True(c.SamplingIsValid)
        Assert.Equal(30.0, c.SamplingSum, 6)
    End Sub

    <Fact>
    Public Sub Allarmi_PassaggioDiBandaScriveUnEventoSoloAlCambio()
        Dim c As Channel = Progetto().Canali("1")
        c.TimeStamp = New Date(2013, 4, 12, 8, 30, 0)

        Leggi(c, 850)                        ' 85: High band
        Assert.True(c.AlarmWrite)
        Assert.Equal(AlarmTypes.High, c.AlarmType)
        Assert.Contains("'Livello'", c.AlarmQuery)
        Assert.EndsWith("ON')", c.AlarmQuery)
        Assert.False(c.AlarmWrite)           ' same band: no new event

        Leggi(c, 500)                        ' back inside the bands
        Assert.True(c.AlarmWrite)
        Assert.Equal(AlarmTypes.None, c.AlarmType)
        Assert.EndsWith("OFF')", c.AlarmQuery)
    End Sub

    <Fact>
    Public Sub Modbus_RichiestaDiLetturaERispostaDecodificata()
        Dim c As Channel = Progetto().Canali("1")

        ' Holding register 1 of slave 1: TCP header with the counter as transaction id, then the PDU.
        Assert.Equal(New Byte() {0, 5, 0, 0, 0, 6, 1, 3, 0, 0, 0, 1}, Modbus.DriverModbus.ComandoLettura(Modbus.Protocollo.ModbusTCP, c, 5))
        ' The serial frame ends with the Modbus CRC, low byte first.
        Assert.Equal(New Byte() {1, 3, 0, 0, 0, 1, &H84, &HA}, Modbus.DriverModbus.ComandoLettura(Modbus.Protocollo.ModbusRTU, c, 0))

        Dim risposta() As Byte = {0, 5, 0, 0, 0, 5, 1, 3, 2, &HFF, &H9C}
        Assert.False(Modbus.DriverModbus.CodiceDiErrore(Modbus.Protocollo.ModbusTCP, risposta))   ' False: a valid reply
        Modbus.DriverModbus.ValoreVariabile(Modbus.Protocollo.ModbusTCP, risposta, c)
        Assert.Equal(-100, CInt(c.Value))
        Assert.Equal(-10.0, c.ScaledValue, 6)

        ' An exception reply (function code with the high bit set) is rejected.
        Assert.True(Modbus.DriverModbus.CodiceDiErrore(Modbus.Protocollo.ModbusTCP, New Byte() {0, 5, 0, 0, 0, 3, 1, &H83, 2}))
    End Sub

    <Fact>
    Public Sub Modbus_RichiesteDiScritturaDiCoilERegistriDoppi()
        Dim c As Channel = Progetto().Canali("1")
        c.ChannelRow.IDRegisterType = Modbus.TipoVariabiliModbus.modbusOutputCoil
        c.ChannelRow.IDDataType = Modbus.TipoDiDati.eDIGIT
        c.ValoreDaScrivere = True
        ' Force single coil 1 of slave 1: FF 00 turns it on.
        Assert.Equal(New Byte() {0, 5, 0, 0, 0, 6, 1, 5, 0, 0, &HFF, 0}, Modbus.DriverModbus.ComandoScrittura(Modbus.Protocollo.ModbusTCP, c, 5))
        ' A coil of a word type: force multiple coils, one coil, one data byte.
        c.ChannelRow.IDDataType = Modbus.TipoDiDati.eINT
        Assert.Equal(New Byte() {0, 5, 0, 0, 0, 8, 1, &HF, 0, 0, 0, 1, 1, 1}, Modbus.DriverModbus.ComandoScrittura(Modbus.Protocollo.ModbusTCP, c, 5))

        ' A REAL written to two holding registers reads back as the same value, in the channel's word order.
        c.ChannelRow.IDRegisterType = Modbus.TipoVariabiliModbus.modbusOutputRegister
        c.ChannelRow.IDDataType = Modbus.TipoDiDati.eREAL
        c.ValoreDaScrivere = 1.5
        Dim cmd() As Byte = Modbus.DriverModbus.ComandoScrittura(Modbus.Protocollo.ModbusTCP, c, 5)
        Dim risposta() As Byte = {0, 5, 0, 0, 0, 7, 1, 3, 4, cmd(13), cmd(14), cmd(15), cmd(16)}
        Modbus.DriverModbus.ValoreVariabile(Modbus.Protocollo.ModbusTCP, risposta, c)
        Assert.Equal(1.5, CDbl(c.Value), 6)
    End Sub

    <Fact>
    Public Sub Licenza_SenzaChiaveNonConcedeLAcquisizione()
        Assert.False(modMain.LicenzaOK())
    End Sub

    ''' <summary>
    ''' Play and Stop under it-IT, once Livello holds its first value: by default in demo mode, where Livello reads a
    ''' steady 95.5 (HighHigh band), which the Project writes as '95,5', and Doppio 192. Returns the recording written
    ''' in the folder.
    ''' </summary>
    Private Function Registra(ByVal cartella As String, Optional ByVal p As Project = Nothing) As String
        If p Is Nothing Then
            p = Progetto()
            p.Canali("1").ChannelRow.Description = "=955"
        End If
        With p.DR
            .CartellaDownload = cartella : .SamplingTime = 1 : .SavingTime = 1 : .IsAutomaticReport = False
        End With
        Globalization.CultureInfo.DefaultThreadCurrentCulture = New Globalization.CultureInfo("it-IT")
        Try
            p.Connetti()
            Assert.True(Threading.SpinWait.SpinUntil(Function() p.Canali("1").Valido, 5000))
            p.StartRecording()
            Threading.Thread.Sleep(4500)
            p.StopRecording()
            p.Disconnetti()
        Finally
            Globalization.CultureInfo.DefaultThreadCurrentCulture = Nothing
        End Try
        Return Directory.GetFiles(cartella, "*.mdb").Single()
    End Function

    ''' <summary>
    ''' The recording is read back by 016's trend (the chart image DR prints on Stop, drawn at 1500x1000 off screen:
    ''' the chart fills it) and by its alarm view. Livello reads a steady 100 and Doppio 201: the axis runs from 100
    ''' to 250, and Livello is drawn on the frame's bottom line.
    ''' </summary>
    <Fact>
    Public Sub Registrazione_TrendEAllarmiDi016RileggonoIlFile()
        Dim cartella As String = CartellaProva()
        Dim p As Project = Progetto()
        p.Canali("1").ChannelRow.Description = "=1000"
        Dim file As String = Registra(cartella, p)

        Using trend As New EVLETIX.TrendControl()
            trend.Width = 1500 : trend.Height = 1000
            trend.File = file
            Assert.True(trend.DateEnd > trend.DateStart)
            Dim rs As New EVLETIX.ReportSettings With {.DataIniziale = trend.DateStart, .DataFinale = trend.DateEnd}
            rs.ListaPenne.Add("Livello") : rs.ListaColorePenne.Add(Color.Red)
            rs.ListaPenne.Add("Doppio") : rs.ListaColorePenne.Add(Color.Blue)
            trend.SetReport = rs
            Using img As Bitmap = CType(trend.GetChartImage(), Bitmap)
                Assert.True(img.Width > 1000)
                ' Up the middle column from below, Livello's red comes before the frame's grey.
                Dim colonna = Enumerable.Range(0, img.Height).Reverse().Select(Function(y) img.GetPixel(img.Width \ 2, y).ToArgb())
                Assert.Equal(Color.Red.ToArgb(), colonna.First(Function(c) c = Color.Red.ToArgb() OrElse c = Color.Gray.ToArgb()))
            End Using
            Dim chart As C1.Win.C1Chart.C1Chart = CType(trend.Controls.Find("Chart", True)(0), C1.Win.C1Chart.C1Chart)
            Dim valori() As Double = CType(chart.ChartGroups(0).ChartData.SeriesList(0).Y.CopyDataOut(GetType(Double)), Double())
            Assert.Contains(100.0, valori)
        End Using

        Using f As New Form(), allarmi As New EVLETIX.AlarmControl()
            f.Controls.Add(allarmi)
            f.Show()
            allarmi.File = file
            Dim canali As ListBox = CType(allarmi.Controls.Find("ListaCanali", True)(0), ListBox)
            Assert.Equal({"Livello", "Doppio"}, canali.Items.Cast(Of Object).Select(Function(o) o.ToString()))
            canali.SelectedIndex = 0
            CType(allarmi.Controls.Find("btnAggiornaLista", True)(0), Button).PerformClick()
            Dim eventi As DataTable = CType(CType(allarmi.Controls.Find("FlexGrid", True)(0), C1.Win.C1FlexGrid.C1FlexGrid).DataSource, DataTable)
            Assert.Equal(1, eventi.Rows.Count)
            Assert.Equal("Livello", eventi.Rows(0)("Channel"))
            Assert.EndsWith("ON", CStr(eventi.Rows(0)("Event")))
        End Using
        Directory.Delete(cartella, True)
    End Sub

    ''' <summary>
    ''' The alarm view of a recording, with no saved layout: after "Aggiorna lista" the date, channel and event columns
    ''' keep a readable width, not the 0 of a layout never set.
    ''' </summary>
    <Fact>
    Public Sub Allarmi_ColonneLeggibiliSenzaLayoutSalvato()
        Dim cartella As String = CartellaProva()
        Dim file As String = Registra(cartella)
        Using f As New Form(), allarmi As New EVLETIX.AlarmControl()
            f.Controls.Add(allarmi)
            f.Show()
            allarmi.File = file
            CType(allarmi.Controls.Find("ListaCanali", True)(0), ListBox).SelectedIndex = 0
            CType(allarmi.Controls.Find("btnAggiornaLista", True)(0), Button).PerformClick()
            Dim griglia As C1.Win.C1FlexGrid.C1FlexGrid = CType(allarmi.Controls.Find("FlexGrid", True)(0), C1.Win.C1FlexGrid.C1FlexGrid)
            Assert.Equal(1, CType(griglia.DataSource, DataTable).Rows.Count)
            For c As Integer = 0 To 2
                Assert.True(griglia.Cols(c).Width > 50, griglia.Cols(c).Caption & ": " & griglia.Cols(c).Width)
            Next
        End Using
        Directory.Delete(cartella, True)
    End Sub

    ''' <summary>
    ''' Play on the Modbus stand-in with Livello already at 95 (above its HighHigh 90): polled every 3 s, its next reply
    ''' comes after the once-a-second timer has run, and the recording's Alarm table holds its ON row, as well as that
    ''' of the formula channel Doppio, which the timer writes.
    ''' </summary>
    <Fact>
    Public Sub Registrazione_UnCanaleGiaInAllarmeAlPlayScriveIlSuoOn()
        Dim cartella As String = CartellaProva()
        Dim seme As String = Path.Combine(cartella, "seme.json")
        File.WriteAllText(seme, "{""moduli"": [{""indirizzo"": 1, ""registri"": {""0"": 950}}]}")
        Dim porta As Integer
        Dim slave As Process = StandInModbus.Avvia(seme, porta)
        Dim mdb As String
        Try
            Dim p As Project = Progetto()
            With p.DR
                .DemoMode = False : .Protocollo = ConnectionType.TCP : .TCPAddress = "127.0.0.1" : .TCPPort = porta
            End With
            p.RefreshTime = 3000
            mdb = Registra(cartella, p)
        Finally
            If Not slave.HasExited Then slave.Kill()
            slave.Dispose()
        End Try
        Dim eventi As New List(Of String)
        Using conn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & mdb), cmd As New Mono.Data.Sqlite.SqliteCommand("SELECT Channel, Event FROM Alarm ORDER BY Channel", conn)
            conn.Open()
            Using r = cmd.ExecuteReader()
                While r.Read()
                    eventi.Add(r.GetString(0) & " " & r.GetString(1))
                End While
            End Using
        End Using
        Directory.Delete(cartella, True)
        Assert.Equal({"Doppio Altissimo ON", "Livello Altissimo ON"}, eventi)
    End Sub

    ''' <summary>
    ''' True when the control, scrolled to by every scrolling panel that holds it (as its scroll bars would), lies
    ''' whole inside the client area of each of its parents.
    ''' </summary>
    Private Function Raggiungibile(ByVal c As Control) As Boolean
        Dim p As Control = c.Parent
        Do While p IsNot Nothing
            Dim s As ScrollableControl = TryCast(p, ScrollableControl)
            If s IsNot Nothing AndAlso s.AutoScroll Then
                Dim r As Rectangle = s.RectangleToClient(c.Parent.RectangleToScreen(c.Bounds))
                Dim dx As Integer = If(r.Right > s.ClientSize.Width, r.Right - s.ClientSize.Width, Math.Min(r.Left, 0))
                Dim dy As Integer = If(r.Bottom > s.ClientSize.Height, r.Bottom - s.ClientSize.Height, Math.Min(r.Top, 0))
                s.AutoScrollPosition = New Point(dx - s.AutoScrollPosition.X, dy - s.AutoScrollPosition.Y)
            End If
            p = p.Parent
        Loop
        Dim schermo As Rectangle = c.Parent.RectangleToScreen(c.Bounds)
        p = c.Parent
        Do While p IsNot Nothing
            If Not p.RectangleToScreen(p.ClientRectangle).Contains(schermo) Then Return False
            p = p.Parent
        Loop
        Return True
    End Function

    ''' <summary>
    ''' The trend view on a 1280x1000 form: the controls of every pen and every group of the legend, and those of the
    ''' Tempo tab, can be reached without moving the splitters; pen 8 set to Doppio and made visible draws it,
    ''' also after Ripristina.
    ''' </summary>
    <Fact>
    Public Sub Trend_LegendaETempoRaggiungibiliSulForm()
        Dim cartella As String = CartellaProva()
        Dim file As String = Registra(cartella)
        Using f As New Form() With {.Size = New Size(1280, 1000)}, trend As New EVLETIX.TrendControl() With {.Dock = DockStyle.Fill}
            f.Controls.Add(trend)
            f.Show()
            trend.File = file
            Application.DoEvents()
            Dim legenda As Control = trend.Controls.Find("pnlLegenda", True)(0)
            Dim tempo As Control = trend.Controls.Find("tpTempo", True)(0)
            Dim nonRaggiunti As New List(Of String)
            For Each radice As Control In {legenda, tempo}
                Dim daVedere As New Stack(Of Control)(radice.Controls.Cast(Of Control))
                Do While daVedere.Count > 0
                    Dim c As Control = daVedere.Pop()
                    If Not c.Visible Then Continue Do
                    If c.Controls.Count = 0 AndAlso Not Raggiungibile(c) Then nonRaggiunti.Add(c.Parent.Name & "." & c.Name)
                    For Each figlio As Control In c.Controls
                        daVedere.Push(figlio)
                    Next
                Loop
            Next
            Assert.Empty(nonRaggiunti)

            Dim penna8 As Control = trend.Controls.Find("CtlPenna7", True)(0)
            Dim canale As ComboBox = CType(penna8.Controls.Find("cmbPenna", True)(0), ComboBox)
            Dim visibile As CheckBox = CType(penna8.Controls.Find("cbVisible", True)(0), CheckBox)
            Dim ripristina As Button = CType(trend.Controls.Find("btnRipristina", True)(0), Button)
            Assert.True(Raggiungibile(canale) AndAlso Raggiungibile(visibile) AndAlso Raggiungibile(ripristina))
            canale.SelectedIndex = 1
            visibile.Checked = True
            Dim inizio As Date = trend.DateStart
            ripristina.PerformClick()
            Assert.Equal(inizio, trend.DateStart)
            Dim serie As C1.Win.C1Chart.ChartDataSeries = CType(trend.Controls.Find("Chart", True)(0), C1.Win.C1Chart.C1Chart).ChartGroups(0).ChartData.SeriesList(7)
            Assert.Equal(C1.Win.C1Chart.SeriesDisplayEnum.Show, serie.Display)
            Assert.Contains(192.0, CType(serie.Y.CopyDataOut(GetType(Double)), Double()))
        End Using
        Directory.Delete(cartella, True)
    End Sub

    ''' <summary>
    ''' The Tempo tab of a trend view with no file yet, interval "Libero", start now and the end set to the pickers' last
    ''' day: a step back, or a fast one, would take the start before the pickers' first day, and is skipped.
    ''' </summary>
    <Fact>
    Public Sub Trend_PassiIndietroOltreIlPrimoGiornoSaltati()
        Using f As New Form() With {.Size = New Size(1280, 1000)}, trend As New EVLETIX.TrendControl() With {.Dock = DockStyle.Fill}
            f.Controls.Add(trend)
            f.Show()
            Application.DoEvents()
            CType(trend.Controls.Find("DateEnd", True)(0), DateTimePicker).Value = New Date(9998, 12, 31)
            Dim inizio As DateTimePicker = CType(trend.Controls.Find("TimeStart", True)(0), DateTimePicker)
            Dim prima As Date = inizio.Value
            CType(trend.Controls.Find("btnIndietro", True)(0), Button).PerformClick()
            CType(trend.Controls.Find("btnIndietroVeloce", True)(0), Button).PerformClick()
            Assert.Equal(prima, inizio.Value)
        End Using
    End Sub

    ''' <summary>
    ''' Periodic schedule, 4 h period, started an hour ago: the window is open now, so the scheduler starts recording.
    ''' </summary>
    <Fact>
    Public Sub Schedulatore_OrarioPeriodicoRegistraNellaFinestraInCorso()
        Dim cartella As String = CartellaProva()
        Dim p As Project = Progetto()
        With p.DR
            .CartellaDownload = cartella : .IsAutomaticReport = False
            .OrarioPeriodicoAbilitato = True : .Periodo = 4 : .Ora = Now.AddHours(-1)
        End With
        p.Connetti()
        p.SchedulerStarted = True
        Threading.Thread.Sleep(2500)
        Dim registra As Boolean = p.Recording
        p.SchedulerStarted = False
        p.StopRecording()
        p.Disconnetti()
        Directory.Delete(cartella, True)
        Assert.True(registra)
    End Sub

    ''' <summary>
    ''' A scheduler never started is stopped (as closing the project does): nothing to stop, no exception.
    ''' </summary>
    <Fact>
    Public Sub Schedulatore_FermatoSenzaEssereAvviato()
        Dim p As Project = Progetto()
        p.SchedulerStarted = False
        Assert.False(p.SchedulerStarted)
    End Sub

    ''' <summary>
    ''' The main form reopens its project while the scheduler runs: the closed project's scheduler stops with it.
    ''' </summary>
    <Fact>
    Public Sub Schedulatore_SiFermaConIlProgettoChiuso()
        Dim cartella As String = CartellaProva()
        Dim file As String = Path.Combine(cartella, "Prova.zdr")
        Progetto().DR.Save(file)
        Dim apri As Reflection.MethodInfo = GetType(frmMain).GetMethod("apriProgetto", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using f As New frmMain()
            apri.Invoke(f, {file})
            Dim chiuso As Project = modMain.Progetto
            chiuso.SchedulerStarted = True
            apri.Invoke(f, {file})
            Assert.False(chiuso.SchedulerStarted)
        End Using
        Directory.Delete(cartella, True)
    End Sub

    ''' <summary>
    ''' The Display page as frmMain opens it, on a page with Livello at 95 (above its HighHigh 90): the channel's box
    ''' (the display, fixed at 244x80) holds its value and its alarm lamps, and the tick lights HH.
    ''' </summary>
    <Fact>
    Public Sub Display_IlValoreELeSpieDelCanaleStannoNelSuoRiquadro()
        Dim p As Project = Progetto()
        Dim pagina As DataRecDS.PagesRow = p.DR.Tabelle.Pages.AddPagesRow("Impianto", PageTypes.Analog, False, False, False)
        p.DR.Tabelle.ChannelPage.AddChannelPageRow(pagina.IDPage, 1, 1)
        p.SelectedPage = pagina.IDPage
        Leggi(p.Canali("1"), 950)
        Assert.True(p.Canali("1").AlarmWrite)
        modMain.Progetto = p                 ' as frmMain's open sets it: the displays take their channels there
        Using f As New Form(), display As New ctlDisplay()
            f.Size = New Size(800, 600)
            display.Dock = DockStyle.Fill
            f.Controls.Add(display)
            display.Init(p)
            f.Show()
            Dim fine As Date = Now.AddSeconds(1.5)
            While Now < fine
                Application.DoEvents()
            End While
            Dim disp As Control = display.Controls.Find("disp0", True)(0)
            Dim hh As Control = disp.Controls.Find("lblHighHigh", True)(0)
            Dim riquadro As Rectangle = disp.ClientRectangle
            Assert.Equal(New Size(244, 80), riquadro.Size)
            Dim valore As Control = disp.Controls.Find("lblValore", True)(0)
            Assert.True(riquadro.Contains(valore.Bounds), valore.Bounds.ToString())
            Assert.True(riquadro.Contains(hh.Parent.Bounds), hh.Parent.Bounds.ToString())
            Assert.True(hh.Visible)
            Assert.Equal(Color.Red, hh.BackColor)
        End Using
    End Sub

    ''' <summary>
    ''' The general settings of a serial project: clearing the COM port's text, or typing a letter in it, keeps the port
    ''' set; typing 5 sets port 5.
    ''' </summary>
    <Fact>
    Public Sub Generale_PortaCOMCancellataOConLettereTieneLaPorta()
        Dim p As Project = Progetto()
        p.DR.Protocollo = ConnectionType.Serial
        p.DR.COMPort = 3 : p.DR.Baudrate = 9600
        Using f As New Form(), generale As New ctlGenerale()
            f.Controls.Add(generale)
            f.Show()
            generale.DR2Ctl(p)
            Dim porta As ComboBox = CType(generale.Controls.Find("cmbPortaCOM", True)(0), ComboBox)
            porta.Text = ""
            porta.Text = "x"
            Assert.Equal(3, p.DR.COMPort)
            porta.Text = "5"
            Assert.Equal(5, p.DR.COMPort)
        End Using
    End Sub

    ''' <summary>
    ''' The general settings of a serial project out of demo mode, locked as frmMain locks them while connected
    ''' (EditEnabled False): the line's baud rate, parity, data bits and stop bits are locked with its COM port.
    ''' </summary>
    <Fact>
    Public Sub Generale_DaConnessoLaLineaSerialeEBloccata()
        Dim p As Project = Progetto()
        p.DR.Protocollo = ConnectionType.Serial : p.DR.DemoMode = False
        Using f As New Form(), generale As New ctlGenerale()
            f.Controls.Add(generale)
            f.Show()
            generale.DR2Ctl(p)
            generale.EditEnabled = False
            For Each nome As String In {"cmbPortaCOM", "cmbBaudrate", "cmbParity", "cmbDataBits", "cmbStopBits"}
                Assert.False(generale.Controls.Find(nome, True)(0).Enabled, nome)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' The channel-groups view: the pages grid shows a page's name in column 1 and its type, by the page-type list, in
    ''' column 2, as ctlPagine indexes them; IDPage is hidden.
    ''' </summary>
    <Fact>
    Public Sub Pagine_LaGrigliaMostraNomeETipoDellaPagina()
        Dim t As DataRecDS = New DataRecorder(Path.Combine(Path.GetTempPath(), "DR.Tests.zdr")).Tabelle
        t.Pages.AddPagesRow("Impianto", 1, False, False, False)
        Using f As New Form(), pagine As New ctlPagine()
            f.Controls.Add(pagine)
            f.Show()
            pagine.Init(t)
            Dim griglia As DataGridView = CType(pagine.Controls.Find("grdPagine", True)(0), DataGridView)
            Assert.Equal("Impianto", griglia.Rows(0).Cells(1).FormattedValue)
            Assert.Equal(Configuration.TipiPagina.Select("ID = 1")(0)("Nome"), griglia.Rows(0).Cells(2).FormattedValue)
            Assert.False(griglia.Columns("IDPage").Visible)
        End Using
    End Sub

End Class
