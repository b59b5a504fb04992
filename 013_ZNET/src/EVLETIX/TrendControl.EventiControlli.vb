' Handles the time window, the pen grid, printing and CSV export of a trend chart control. The
' date pickers and the back/forward buttons move mDataStart and mDataEnd inside mMinDate..mMaxDate
' and then call aggiornaGraficoGlobale, while doUpdateCtl writes the window back into the pickers
' under the mUpdateCtl guard. The pen grid is bound to mPenne through bsPenne, and edits, sorts,
' deletions and colour changes rebind it and redraw the chart. Both exports read mDati and write
' semicolon-separated files next to File. Printing loads a FlexReport layout from an XML resource
' and prints one job per group of four selected pens.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports System.Xml
Imports C1.Win.C1Chart
Imports C1.Win.C1Document
Imports C1.Win.FlexReport
Imports Landador
Imports Landador.Data
Imports Landador.Extensions

Namespace EVLETIX
Partial Public Class TrendControl
  Inherits UserControl

  Friend WithEvents pnlTimeSelect As Panel
  Friend WithEvents btnAvanti As Button
  Friend WithEvents btnIndietro As Button
  Friend WithEvents cmbIntervallo As ComboBox
  Private WithEvents dtpTimeEnd As DateTimePicker
  Private WithEvents dtpDateEnd As DateTimePicker
  Private WithEvents dtpTimeStart As DateTimePicker
  Private WithEvents dtpDateStart As DateTimePicker
  Friend WithEvents txtNome As TextBox
  Friend WithEvents chkVisible As CheckBox
  Friend WithEvents grdPenne As C1.Win.C1FlexGrid.C1FlexGrid
  Friend WithEvents bsPenne As BindingSource
  Friend WithEvents cmbCanale As ComboBox

  ''' <summary>
  ''' Its file name without extension names the printed reports.
  ''' </summary>
  Dim mFile As String
  ''' <summary>
  ''' Column 0 holds the timestamp, and each channel has a column named after the channel with
  ''' spaces turned into underscores; both exports read it this way.
  ''' </summary>
  Friend mDati As DataTable

  ' stampa tabella valori
  Private Sub printTabellaValori()
    ' Starts as Nothing, so the layout is loaded from the TV resource on each call.
    Dim xml As XmlDocument = Nothing


    ' Number of value columns in the report layout, matching fields lblVal1..lblVal4 and
    ' ctl1..ctl4.
    Const maxpen = 4
    Dim fr As New C1FlexReport
    Dim filename = IO.Path.GetFileNameWithoutExtension(mFile)
    With fr
      If xml Is Nothing Then
        xml = New XmlDocument
        xml.LoadXml(My.Resources.TV)
      End If
      .Load(xml, "Values Report")
      Dim mydt As DataTable

      If modMain.Setting.LogoAzienda IsNot Nothing Then
        With getField(fr, "imgLogo")
          .Picture = modMain.Setting.LogoAzienda
          .Visible = True
        End With
      End If

      getField(fr, "lblCompany").Text = modMain.Setting.NomeAzienda
      getField(fr, "txtPage").Text = Testi.TestiReport.rptPage
      getField(fr, "lblTitle").Text = Testi.TestiReport.rptReportValori
      getField(fr, "lblTitleBottom").Text = filename

      Dim lst As New List(Of String)

      lst.Clear()

      ' The data for the whole selected window is bound once, and every print group reuses the
      ' same recordset.
      mydt = getDati(mDataStart, mDataEnd, PenneSelezionate)
      .DataSource.Recordset = mydt

      Dim per1 = 0

      ' Walks the selected pens in groups of four. With 6 pens, i=0 fills fields 1-4 with pens
      ' 0-3, and i=4 fills fields 1-2 with pens 4-5 and hides fields 3-4. This gives two print
      ' jobs, numbered 1 and 2.
      For i = 0 To PenneSelezionate.Count - 1 Step maxpen
        per1 += 1
        For j = 0 To maxpen - 1


          If i + j < PenneSelezionate.Count Then

            Dim name = PenneSelezionateObj(i + j).Channel.Name

            getField(fr, "lblVal" & (j + 1)).Text = name
            getField(fr, "ctl" & (j + 1)).Text = name
            getField(fr, "ctl" & (j + 1)).Format = "###0.000"


          Else
            ' Only the last group can be partial, so a field hidden here is never needed again in
            ' a later pass.
            fr.Fields("lblVal" & (j + 1)).Visible = False
            fr.Fields("ctl" & (j + 1)).Visible = False
          End If

        Next

        ' The group number per1 keeps the job names of consecutive groups distinct.
        .ReportName = StringExtensions.FormatWith("{0} - {1} {2}", filename, Testi.TestiReport.rptReportValori, per1)

        .Generate()

        ' Each group is generated and printed as its own job.
        .Print(getPrintOptions())

      Next


    End With
  End Sub

  Private Function getField(fr As C1FlexReport, name As String) As Field
    Return fr.Fields(name)
  End Function

  ' restituisce le opzioni di stampa
  Private Function getPrintOptions() As C1PrintOptions
    Dim opt As New C1PrintOptions
    With opt
      ' Printer choice and page setup come from the application settings instead of a print
      ' dialog.
      .PrinterSettings = modMain.Setting.GetPrinterSettings()
    End With
    Return opt
  End Function

  ' cambia intervallo
  Private Sub cmbIntervallo_SelectedValueChanged(sender As Object, e As EventArgs)
    ' Reruns the end-picker logic, so the start is recomputed back from the current end using the
    ' newly chosen length.
    dtpDateEnd_ValueChanged(sender, e)
  End Sub

  Private Sub dtpTimeStart_ValueChanged(sender As Object, e As EventArgs) Handles dtpTimeStart.ValueChanged
    ' Moving the start pushes the end forward by the interval, capped at mMaxDate. Example: 3600
    ' at 10:00 gives an end of 11:00.
    Dim sec = CInt(cmbIntervallo.SelectedValue)
    mDataStart = dtpTimeStart.Value
    Dim t = nuovaData(mDataStart, mDataEnd, sec)
    If t > mMaxDate Then t = mMaxDate
    mDataEnd = t
    aggiornaGraficoGlobale(False)
  End Sub

  Private Sub dtpTimeEnd_ValueChanged(sender As Object, e As EventArgs) Handles dtpTimeEnd.ValueChanged
    Dim sec = CInt(cmbIntervallo.SelectedValue) '2 nel cmbIntervallo c'è sempre il valore espresso in secondi
    mDataEnd = dtpTimeEnd.Value
    ' Moving the end pulls the start back by the interval, floored at mMinDate.
    Dim t = nuovaData(mDataEnd, mDataStart, -sec)
    If t < mMinDate Then t = mMinDate
    mDataStart = t
    aggiornaGraficoGlobale(False)
  End Sub

  Private Sub dtpDateStart_ValueChanged(sender As Object, e As EventArgs) Handles dtpDateStart.ValueChanged
    Dim sec = CInt(cmbIntervallo.SelectedValue)
    mDataStart = dtpDateStart.Value
    Dim t = nuovaData(mDataStart, mDataEnd, sec)
    If t > mMaxDate Then t = mMaxDate
    mDataEnd = t
    aggiornaGraficoGlobale(False)
  End Sub

  Private Sub dtpDateEnd_ValueChanged(sender As Object, e As EventArgs) Handles dtpDateEnd.ValueChanged
    Dim sec = CInt(cmbIntervallo.SelectedValue) '2 nel cmbIntervallo c'è sempre il valore espresso in secondi
    mDataEnd = dtpDateEnd.Value
    Dim t = nuovaData(mDataEnd, mDataStart, -sec)
    If t < mMinDate Then t = mMinDate
    mDataStart = t
    aggiornaGraficoGlobale(False)
  End Sub

  ' calcola nuova data da mDataStart oppure mDataEnd
  Private Function nuovaData(d1 As Date, d2 As Date, int As Integer) As Date
    If Math.Abs(int) = 5 Then
      If int < 0 Then
        If d2.Subtract(d1).TotalSeconds < int Then Return d2
        Return d1.AddSeconds(int)
      Else
        If d2.Subtract(d1).TotalSeconds > int Then Return d2
        Return d1.AddSeconds(int)
      End If
    Else
      Return d1.AddSeconds(int)
    End If
  End Function

  ' seleziona valori indietro/avanti
  Private Sub btnAvantiVeloce_Click(sender As Object, e As EventArgs) Handles btnAvanti.Click, btnAvantiVeloce.Click
    ' The step is half the current span for the fast button and a quarter for btnAvanti. Example:
    ' a 3600 s window moves 1800 s or 900 s.
    Dim nps = mDataEnd.Subtract(mDataStart)
    Dim nTotSec = nps.TotalSeconds
    Dim np = nTotSec / 2
    Dim timeRange = CInt(cmbIntervallo.SelectedValue)
    If sender Is btnAvanti Then
      np /= 2
    End If
    ' Any step is at least 2 seconds, even for very short windows.
    If np < 2 Then np = 2
    ' Trims the step so the end stops at mMaxDate. Once the end is already there the step is 0 and
    ' nothing happens.
    If mDataEnd.AddSeconds(np) >= mMaxDate Then
      np = (mMaxDate - mDataEnd).TotalSeconds
    End If
    If np = 0 Then Exit Sub
    ' Only the start is shifted here; the end moves too only when the selected interval value is
    ' 5.
    mDataStart = mDataStart.AddSeconds(np)
    If timeRange = 5 Then mDataEnd = mDataEnd.AddSeconds(np)
    aggiornaGraficoGlobale(False)
  End Sub

  Private Sub btnIndietro_Click(sender As Object, e As EventArgs) Handles btnIndietro.Click, btnIndietroVeloce.Click
    Dim nps = mDataEnd.Subtract(mDataStart)
    Dim nTotSec = nps.TotalSeconds
    Dim np = nTotSec / 2
    Dim timeRange = CInt(cmbIntervallo.SelectedValue)

    If sender Is btnIndietro Then
      np /= 2
    End If
    If np < 2 Then np = 2 'anche se ho cliccato indietro veloce, se l'intervallo è minore avanzo di 2 secondi
    ' Trims the step so the start stops at mMinDate, mirroring the forward button.
    If mDataStart.AddSeconds(-np) <= mMinDate Then
      np = (mDataStart - mMinDate).TotalSeconds
    End If
    If np = 0 Then Exit Sub
    mDataStart = mDataStart.AddSeconds(-np)
    If timeRange = 5 Then mDataEnd = mDataEnd.AddSeconds(-np)
    aggiornaGraficoGlobale(False)
  End Sub

  ' aggiorna controlli
  Private Sub doUpdateCtl(Optional markerAlCentro As Boolean = False)
    ' mUpdateCtl blocks re-entry while the pickers are written. While it is set, pennaModificata
    ' also skips its series update.
    If mUpdateCtl Then Exit Sub
    mUpdateCtl = True
    SetDateTimePikerValue(dtpDateStart, mDataStart)
    SetDateTimePikerValue(dtpTimeStart, mDataStart)
    SetDateTimePikerValue(dtpDateEnd, mDataEnd)
    SetDateTimePikerValue(dtpTimeEnd, mDataEnd)
    Dim sec = CInt(cmbIntervallo.SelectedValue)
    ' When the span no longer equals the selected interval, the combo falls back to its first
    ' item. Example: 3600 selected with a 1800 s span resets it.
    If (mDataEnd - mDataStart).TotalSeconds <> sec Then
      If cmbIntervallo.Items.Count > 0 Then cmbIntervallo.SelectedIndex = 0
    End If
    mUpdateCtl = False
    ' Runs after the flag is cleared so the marker update is not suppressed.
    updateMarker(markerAlCentro)
  End Sub

  ' setta la data di minima/massima
  Private Sub setMinMaxDate(dateMin As Date, dateMax As Date)
    mUpdateCtl = True
    pnlTimeSelect.Enabled = True
    ' The start pickers take dateMin and the end pickers take dateMax, so the full available range
    ' is shown.
    SetDateTimePikerMinMax(dtpDateStart, dateMin, dateMax) : dtpDateStart.Value = dateMin
    SetDateTimePikerMinMax(dtpTimeStart, dateMin, dateMax) : dtpTimeStart.Value = dateMin
    SetDateTimePikerMinMax(dtpDateEnd, dateMin, dateMax) : dtpDateEnd.Value = dateMax
    SetDateTimePikerMinMax(dtpTimeEnd, dateMin, dateMax) : dtpTimeEnd.Value = dateMax
    ' Shows the current mDataEnd in general date/time format.
    lblAggiornamento.Text = mDataEnd.ToString("G")
    mUpdateCtl = False
    aggiornaGraficoGlobale(False)
  End Sub

  Private Sub setMaxDate(dateMin As Date, dateMax As Date, aggiornaDataFinale As Boolean)
    mUpdateCtl = True
    SetDateTimePikerMinMax(dtpDateStart, dateMin, dateMax)
    SetDateTimePikerMinMax(dtpTimeStart, dateMin, dateMax)
    SetDateTimePikerMinMax(dtpDateEnd, dateMin, dateMax)
    SetDateTimePikerMinMax(dtpTimeEnd, dateMin, dateMax)

    ' With interval 5 only the end jumps to dateMax and the window grows. Otherwise the window
    ' slides and keeps its length. Example: 10:00-11:00 with dateMax 12:30 becomes 11:30-12:30.
    If aggiornaDataFinale Then
      Dim sec = CInt(cmbIntervallo.SelectedValue)
      If sec = 5 Then
        mDataEnd = dateMax
      Else
        Dim inter As TimeSpan = mDataEnd - mDataStart
        mDataEnd = dateMax
        mDataStart = mDataEnd - inter
      End If
    End If
    lblAggiornamento.Text = mDataEnd.ToString("G")
    mUpdateCtl = False
    aggiornaGraficoGlobale(False)
  End Sub

  Private Sub txtNome_TextChanged(sender As Object, e As EventArgs) Handles txtNome.TextChanged
    ' Keeps the caption of the hosting container equal to the trend name.
    Me.Parent.Text = txtNome.Text
  End Sub

  ''' <summary>
  ''' Exports every row of mDati for the checked pens. It writes three header rows (column names,
  ''' descriptions, units) and then one row per timestamp.
  ''' </summary>
  Private Sub btnEsporta1_Click(sender As Object, e As EventArgs) Handles btnEsporta1.Click
    Dim build As New StringBuilder
    ' Only the names row has a first cell. The description and unit rows start with ';', which
    ' lines them up under the channel columns.
    build.Append(mDati.Columns(0).ToString())

    Dim i As Integer
    Dim canali As New List(Of String)
    Dim canale As String
    Dim colint As String = String.Empty
    Dim udmint As String = String.Empty
    Dim drptacsv As String = String.Empty

    For i = 0 To mPenne.Count - 1
      If mPenne(i).Checked Then
        ' Underscores make the name match the mDati column and the channel lookup.
        canale = mPenne(i).Canale.Replace(" "c, "_"c)

        colint += ";" + canale

        canali.Add(canale)

        Dim ch = getChannelFromName(canale)
        If ch.Description.IsNotEmptyOrWhiteSpace Then
          ' A leading '=' is stripped from descriptions.
          drptacsv += ";" + ch.Description.TrimStart("=")
        Else
          drptacsv += ";"
        End If

        If ch.UdM.IsNotEmptyOrWhiteSpace Then
          udmint += ";" + ch.UdM
        Else
          udmint += ";"
        End If
      End If
    Next
    build.AppendLine(colint)
    build.AppendLine(drptacsv)
    build.AppendLine(udmint)


    For j = 0 To mDati.Rows.Count - 1
      Dim txt = mDati.Rows(j)(0).ToString
      For i = 0 To canali.Count - 1
        ' Null values give an empty cell. Non-null values are unboxed as Double, so channel
        ' columns must hold Double, and they are written in the current culture's number format.
        If mDati.Rows(j).IsNull(canali(i)) Then
          txt += ";"
        Else
          Dim val As Double = DirectCast(mDati.Rows(j)(canali(i)), Double)
          txt += ";" + val.ToString
        End If
      Next
      build.AppendLine(txt)
    Next

    ' Picks the first unused name File_1_N.csv with N from 1. Example: trend.xyz gives
    ' trend_1_1.csv, then trend_1_2.csv.
    Dim dir = IO.Path.GetDirectoryName(File)
    Dim f1 = dir + "\" + IO.Path.GetFileNameWithoutExtension(File) + "_1_"
    i = 1
    Dim fnew As String
    Do
      fnew = f1 & i & ".csv"
      If Not IO.File.Exists(fnew) Then
        f1 = fnew
        Exit Do
      End If
      i += 1
    Loop

    Dim sw As New StreamWriter(f1)
    sw.Write(build.ToString)
    sw.Close()

    modMain.Logger.WriteInfo(TestiLoc.CSVGenerato.FormatWith(f1))
    MsgBox(TestiLoc.CSVGenerato.FormatWith(f1), MsgBoxStyle.Information)
  End Sub

  ''' <summary>
  ''' Only one export window exists at a time; Closed clears this field so the next click creates a
  ''' new one.
  ''' </summary>
  Private WithEvents mFrmEsporta As frmEsporta

  Private Sub btnEsporta2_Click(sender As Object, e As EventArgs) Handles btnEsporta2.Click
    If mFrmEsporta Is Nothing Then
      mFrmEsporta = New frmEsporta(Me)
      mFrmEsporta.Show(Me)
    Else
      mFrmEsporta.Activate()
    End If
  End Sub

  Private Sub mFrmEsporta_Closed(sender As Object, e As EventArgs) Handles mFrmEsporta.Closed
    mFrmEsporta = Nothing
  End Sub

  ''' <summary>
  ''' Same header layout as btnEsporta1, but only rows strictly between dataIniziale and dataFinale
  ''' are used, and the file suffix is _2_. AggiornaDati(True) runs before any row is read.
  ''' </summary>
  Public Sub Esporta2(dataIniziale As Date, dataFinale As Date, media As Boolean)
    AggiornaDati(True)
    Dim build As New StringBuilder()
    Dim canali As New List(Of String)
    Dim colint As String = String.Empty
    Dim canale As String
    Dim i As Integer
    Dim udmint As String = String.Empty
    Dim drptacsv As String = String.Empty

    build.Append(mDati.Columns(0).ToString())
    For i = 0 To mPenne.Count - 1
      If mPenne(i).Checked Then
        canale = mPenne(i).Canale.Replace(" "c, "_"c)

        colint += ";" + canale

        canali.Add(canale)

        Dim ch = getChannelFromName(canale)
        If ch.Description.IsNotEmptyOrWhiteSpace Then
          drptacsv += ";" + ch.Description.TrimStart("=")
        Else
          drptacsv += ";"
        End If

        If ch.UdM.IsNotEmptyOrWhiteSpace Then
          udmint += ";" + ch.UdM
        Else
          udmint += ";"
        End If


      End If
    Next
    build.AppendLine(colint)
    build.AppendLine(drptacsv)
    build.AppendLine(udmint)

    ' Averaging writes a single row: each channel's mean over its non-null values, stamped with
    ' the latest included timestamp. Example: 2, null, 4 gives 6/2 = 3. A channel with no values
    ' writes 0. With no rows in range, the stamp is dataIniziale.
    If media Then
      Dim somme(canali.Count - 1) As Double
      Dim conta(canali.Count - 1) As Integer
      Dim nterm As Integer = 0
      Dim datamax As Date = Date.MinValue
      For j = 0 To mDati.Rows.Count - 1
        ' Column 0 must hold Date values, because DirectCast does not convert.
        Dim mydate = DirectCast(mDati.Rows(j)(0), Date)
        If mydate > dataIniziale AndAlso mydate < dataFinale Then

          If datamax < mydate Then datamax = mydate
          nterm += 1
          For i = 0 To canali.Count - 1
            If Not mDati.Rows(j).IsNull(canali(i)) Then
              somme(i) += CDbl(mDati.Rows(j)(canali(i)))
              conta(i) += 1
            End If
          Next
        End If
      Next
      If nterm > 0 Then
        For i = 0 To canali.Count - 1
          If conta(i) > 0 Then somme(i) /= conta(i)
        Next
      Else
        datamax = dataIniziale
      End If

      build.Append(datamax.ToString)
      For i = 0 To canali.Count - 1
        build.Append(";" & somme(i).ToString)
      Next
      build.Append(ControlChars.CrLf)

    Else
      For j = 0 To mDati.Rows.Count - 1
        Dim mydate = DirectCast(mDati.Rows(j)(0), Date)
        If mydate > dataIniziale AndAlso mydate < dataFinale Then
          build.Append(mydate.ToString)
          For i = 0 To canali.Count - 1
            ' Nulls come out as empty cells, since DBNull converts to an empty string.
            build.Append(";" & mDati.Rows(j)(canali(i)).ToString)
          Next
          build.Append(ControlChars.CrLf)
        End If
      Next
    End If

    Dim dir = IO.Path.GetDirectoryName(File)
    ' Same numbering scheme as the first export, giving File_2_N.csv.
    Dim f1 = dir + "\" + IO.Path.GetFileNameWithoutExtension(File) + "_2_"
    Dim fnew As String
    Dim i1 As Integer = 1

    Do
      fnew = f1 & i1 & ".csv"
      If Not IO.File.Exists(fnew) Then
        f1 = fnew
        Exit Do
      End If
      i1 += 1
    Loop

    Dim sw As New StreamWriter(f1)
    sw.Write(build.ToString)
    sw.Close()
    modMain.Logger.WriteInfo(TestiLoc.CSVGenerato.FormatWith(f1))

    MessageBox.Show(TestiLoc.CSVGenerato.FormatWith(f1), "Trend Viewer", MessageBoxButtons.OK, MessageBoxIcon.Information)


  End Sub

  ''' <summary>
  ''' Set while chkVisible rewrites every pen, so setChkVisible does nothing until the loop ends.
  ''' </summary>
  Private mVisibleCheckAll As Boolean

  Private Sub chkVisible_CheckedChanged(sender As Object, e As EventArgs) Handles chkVisible.CheckedChanged
    ' Ignoring Indeterminate means that setChkVisible showing a mixed state does not check or
    ' uncheck all pens.
    If chkVisible.CheckState = CheckState.Indeterminate Then Exit Sub
    Dim visible = chkVisible.Checked
    mVisibleCheckAll = True

    For Each p In mPenne
      p.Checked = visible
    Next

    mVisibleCheckAll = False
    setChkVisible()
    aggiornaGraficoGlobale(False)
  End Sub

  Private Sub setChkVisible()
    If mVisibleCheckAll Then Exit Sub

    ' any stays True only when no pen is checked. An empty mPenne leaves all True and shows
    ' Checked.
    Dim all As Boolean = True
    Dim any As Boolean = True

    For Each p In mPenne
      If p.Checked Then
        any = False
        Exit For
      End If
    Next

    For Each p In mPenne
      If Not p.Checked Then
        all = False
        Exit For
      End If
    Next

    If all Then
      chkVisible.CheckState = CheckState.Checked
    ElseIf any Then
      chkVisible.CheckState = CheckState.Unchecked
    Else
      chkVisible.CheckState = CheckState.Indeterminate
    End If

  End Sub

#Region "pulsanti data iniziale/finale"

  Private Sub btnToDataIniziale_Click(sender As Object, e As EventArgs) Handles btnToDataIniziale.Click
    ' The new bound is the timestamp of the value label; without one the click is ignored.
    If mValueLabel Is Nothing Then Exit Sub
    mDataStart = mValueLabel.DateTimeValue
    aggiornaGraficoGlobale(True)
  End Sub

  Private Sub btnToDataFinale_Click(sender As Object, e As EventArgs) Handles btnToDataFinale.Click
    If mValueLabel Is Nothing Then Exit Sub
    mDataEnd = mValueLabel.DateTimeValue
    aggiornaGraficoGlobale(True)
  End Sub

#End Region

  Private Function getPennaFromRow(row As Integer) As Penna
    With grdPenne
      ' Returns Nothing for fixed header rows and for positions outside the grid, such as -1.
      If row >= .Rows.Fixed AndAlso row < .Rows.Count Then
        Return CType(.Rows(row).DataSource, Penna)
      Else
        Return Nothing
      End If
    End With
  End Function

#Region "FlexGrid Penne"

  ''' <summary>
  ''' Assigning a channel to the pen on the current row also makes it visible, then rebinds and
  ''' redraws.
  ''' </summary>
  Private Sub cmbCanale_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCanale.SelectedIndexChanged
    Dim p = getPennaFromRow(grdPenne.Row)
    If p Is Nothing Then Exit Sub
    If cmbCanale.SelectedItem IsNot Nothing Then
      p.SetCanale(CType(cmbCanale.SelectedItem, Channel))
      p.Checked = True
      aggiornaPenne()
    End If
  End Sub

  ' disegna le celle dei colori
  Private Sub grdPenne_OwnerDrawCell(sender As Object, e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles grdPenne.OwnerDrawCell
    ' Only cells holding a Color are drawn here. An empty colour keeps the default drawing, and
    ' the swatch is inset 4 px horizontally and 2 px vertically.
    If TypeOf grdPenne(e.Row, e.Col) Is Color Then
      Dim clr As Color = CType(grdPenne(e.Row, e.Col), Color)
      If clr = Nothing Then Exit Sub
      e.DrawCell(C1.Win.C1FlexGrid.DrawCellFlags.Background Or C1.Win.C1FlexGrid.DrawCellFlags.Border)
      Dim rc As Rectangle = e.Bounds
      rc.Inflate(-4, -2)
      Using br As New SolidBrush(clr)
        e.Graphics.FillRectangle(br, rc)
        e.Graphics.DrawRectangle(Pens.Black, rc)
      End Using

    End If
  End Sub

  ' gestisce il click della selezione del colore delle penne
  Private Sub grdPenne_CellButtonClick(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdPenne.CellButtonClick
    Dim dlg As New ColorDialog
    Dim clr As Color = CType(grdPenne(e.Row, e.Col), Color)
    ' Cells with an empty colour open no dialog.
    If clr = Nothing Then Exit Sub
    dlg.Color = clr
    If dlg.ShowDialog() = DialogResult.OK Then
      grdPenne(e.Row, e.Col) = dlg.Color
      Dim p = getPennaFromRow(e.Row)
      pennaModificata(p)
    End If
  End Sub

  ''' <summary>
  ''' Matches by reference and returns -1 when the series is absent.
  ''' </summary>
  Private Function getIndexSerie(seriesList As ChartDataSeriesCollection, serie As ChartDataSeries) As Integer
    For i = 0 To seriesList.Count - 1
      If seriesList(i) Is serie Then Return i
    Next
    Return -1
  End Function

  ' aggiorna la penna in base allo stato checked
  Private Sub pennaModificata(penna As Penna)
    ' Skipped in the designer and before the series list exists. The tri-state check box is still
    ' refreshed whenever mSeriesList1 exists.
    If DesignMode Then Exit Sub
    If mSeriesList1 Is Nothing Then Exit Sub
    If Not mUpdateCtl Then
      With penna
        'se non è selezionata la modalità analogiche le serie sono tutte nel primo asse
        If Not rbAnalog.Checked Then
          penna.SecondoAsse = False
        Else
          .Serie.Label = .Canale
          .Serie.TooltipText = dataSeriesTooltipText
          .Serie.Display = SeriesDisplayEnum.Show
          .Serie.LineStyle.Color = .Colore
          .Serie.SymbolStyle.Color = .Colore
        End If

      End With
    End If
    setChkVisible()

  End Sub

  Private Sub grdPenne_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdPenne.AfterEdit
    aggiornaPenne()
  End Sub

  Private Sub aggiornaPenne()
    ' The pen is taken from the current row, then the grid is rebound, the series updated and the
    ' chart redrawn.
    Dim p = getPennaFromRow(grdPenne.Row)
    bsPenne.ResetBindings(False)
    pennaModificata(p)

    aggiornaGraficoGlobale(False)
  End Sub

  Private Sub aggiungiPenna()
    ' Each new pen gets a spline series, 2 px thick and without symbols. The grid is rebound
    ' before the series is assigned.
    Dim p As New Penna(Me)
    mPenne.Add(p)
    bsPenne.ResetBindings(False)

    With p
      .Serie = New ChartDataSeries()
      With .Serie
        .FitType = FitTypeEnum.Spline
        .LineStyle.Thickness = 2
        .SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.None
      End With
    End With
  End Sub

  Private Sub grdPenne_BeforeDeleteRow(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdPenne.BeforeDeleteRow
    ' The grid's own delete is cancelled. Only the pen on the top selected row is removed from
    ' mPenne, and the grid follows on rebinding.
    e.Cancel = True
    deleteSelectionRows(True)
  End Sub

  Private Sub deleteSelectionRows(Optional unaSola As Boolean = False)
    Dim row1 As Integer, row2 As Integer
    Dim p As Penna, i As Integer

    If grdPenne.Selection.IsValid = False Then Exit Sub

    If unaSola Then
      row2 = grdPenne.Selection.TopRow
    Else
      row2 = grdPenne.Selection.BottomRow
    End If

    row1 = grdPenne.Selection.TopRow

    ' Visits rows from bottom to top. Example: selection rows 3-5 removes the pens of rows 5, 4
    ' and 3, while unaSola removes only row 3.
    For i = row2 To row1 Step -1
      p = getPennaFromRow(i)
      mPenne.Remove(p)
    Next
    grdPenne.Selection.Clear(C1.Win.C1FlexGrid.ClearFlags.All)

    bsPenne.ResetBindings(False)
    aggiornaGraficoGlobale(False)
  End Sub

  ' disegna il tasto della colonna ordinata
  Private Sub grdPenne_AfterSort(sender As Object, e As C1.Win.C1FlexGrid.SortColEventArgs) Handles grdPenne.AfterSort
    grdPenne.ShowSortAt(e.Order, e.Col)
  End Sub

  ' ordina la grid delle penne
  Private Sub grdPenne_BeforeSort(sender As Object, e As C1.Win.C1FlexGrid.SortColEventArgs) Handles grdPenne.BeforeSort
    ' ComparaPenna.Default is configured with the column and then used to sort mPenne. The grid
    ' shows the new order after rebinding.
    Dim pc = ComparaPenna.Default
    Select Case CType(e.Col, GridPenneColumns)
      Case GridPenneColumns.Checked, GridPenneColumns.Canale, GridPenneColumns.UdM, GridPenneColumns.Descrizione, GridPenneColumns.CursorValue, GridPenneColumns.Average, GridPenneColumns.Max, GridPenneColumns.Min
        pc.OrdinaPer(CType(e.Col, GridPenneColumns))
      Case Else
        ' Columns not listed cannot be sorted.
        e.Cancel = True
        Exit Sub
    End Select
    mPenne.Sort(ComparaPenna.Default)
    bsPenne.ResetBindings(False)

    aggiornaGraficoGlobale(False)
  End Sub

  ' gestisce il contextmenu
  Private Sub grd_MouseDown(sender As Object, e As MouseEventArgs) Handles grdPenne.MouseDown
    Dim grd = DirectCast(sender, C1.Win.C1FlexGrid.C1FlexGrid)

    If e.Button = Windows.Forms.MouseButtons.Right Then
      With grd
        .Focus()
        Dim hti = .HitTest(e.X, e.Y)
        ' Right-clicking a row outside the selection selects it, while a click inside keeps a
        ' multi-row selection for deletion. A click off the data rows sets Row to -1, so
        ' cms_Opening cancels the menu.
        If hti.Row >= .Rows.Fixed AndAlso Not .Selection.ContainsRow(hti.Row) Then
          .Col = hti.Column : .Row = hti.Row
        ElseIf Not (hti.Row >= .Rows.Fixed AndAlso hti.Row < .Rows.Count) Then
          .Row = -1
        End If
      End With
    End If
  End Sub
#End Region

  Private Sub chkShowGraphLabel_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowGraphLabel.CheckedChanged
    ' Calls markerMoved with no arguments, so the chart labels are redrawn.
    markerMoved(Nothing, Nothing)
  End Sub

  ' cancella riga
  Private Sub miCancella_Click(sender As Object, e As EventArgs) Handles miCancella.Click
    ' Unlike the Delete key, this removes every selected row.
    deleteSelectionRows()
  End Sub


  Private Sub cms_Opening(sender As Object, e As CancelEventArgs) Handles cms.Opening
    Dim p = getPennaFromRow(grdPenne.Row)
    ' No menu opens unless the current row holds a pen.
    If p Is Nothing Then e.Cancel = True
  End Sub


End Class
End Namespace
