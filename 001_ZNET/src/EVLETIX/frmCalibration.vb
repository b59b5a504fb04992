' Runs an interactive calibration of a set of channels against up to five reference points, then
' fits a linear correction for each channel. A timer repeatedly calls updateUI, which adds each
' channel's current reading to a running average and shows it in the column for the current point
' (mStep). Each event from the bottom control moves mStep on and resets the averages. Once every
' point has a reading, calcolaCalibrazione computes the fit, calibrated values and errors and
' enables OK. cmdOK then writes the slope, offset and date back to each channel row.
Imports Landador.Utils

Namespace EVLETIX
Friend Class frmCalibration

    ''' <summary>
    ''' Holds the per-channel running averages, one for each entry of mCalibrazione.ChannelCalib and
    ''' kept parallel to mCtlCalibRows by index; updateUI and btn_Click lock on this list while they
    ''' read or replace its entries.
    ''' </summary>
    Private mProgetto As Project
    Private mCalibrazione As Calib.Calibrazione
    Private mCtlCalibRows As New List(Of ctlCalibRow)
    Private mMedie As New List(Of Media)

    ''' <summary>
    ''' Zero-based index of the calibration point now being measured; a value past Punti - 1 means
    ''' every point has been captured.
    ''' </summary>
    Private mStep As Integer = 0

    Public Sub New(ByVal progetto As Project, ByVal calibrazione As DataRec.DataRecDS.CalibRow)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        mProgetto = progetto
        ' Add any initialization after the InitializeComponent() call.
        mCalibrazione = New Calib.Calibrazione(mProgetto, calibrazione)

        ' The designer lays out five point columns, so the form narrows by one column width for
        ' each unused point; for example, Punti = 3 removes two widths.
        Me.Width -= Me.ctlCalibRow0.Misure(0).Width * (5 - mCalibrazione.CalibRow.Punti)

    End Sub

    Private Sub frmLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconDataRecorder
        Me.Text = " Calibrazione: " & mCalibrazione.CalibRow.Name & " - Punti di calibrazione: " & mCalibrazione.CalibRow.Punti

        ' Setting the value raises ValueChanged, but the handler changes nothing because the value
        ' is already equal.
        txtDurataCalibrazione.Value = mProgetto.DR.DurataCalibrazione

        For i As Integer = 0 To 4
            CType(ctlCalibTop.CtlCalibIntestazioni(i).Titolo, Label).Text = "Punto " & i + 1
            ctlCalibTop.CtlCalibIntestazioni(i).txtValore.Enabled = False
        Next

        mCtlCalibRows.Add(ctlCalibRow0)
        mMedie.Add(New Media(mProgetto.DR.DurataCalibrazione))
        Dim ctlCalibRow As ctlCalibRow = ctlCalibRow0

        ' The designer provides the first row; each further channel gets a new row placed directly
        ' below the previous one, plus its own average.
        For i As Integer = 1 To mCalibrazione.ChannelCalib.Count - 1
            Dim ctlCalibRowN As New ctlCalibRow
            ctlCalibRowN.Left = 0
            ctlCalibRowN.Top = ctlCalibRow.Top + ctlCalibRow.Height
            mCtlCalibRows.Add(ctlCalibRowN)
            pnlRow.Controls.Add(ctlCalibRowN)
            ctlCalibRow = ctlCalibRowN

            mMedie.Add(New Media(mProgetto.DR.DurataCalibrazione))
        Next

        ' The form grows by one row height for each channel after the first, capped at 15; for
        ' example, 20 channels add 15 heights, not 19.
        Dim numRows As Integer = mCalibrazione.ChannelCalib.Count - 1
        If numRows > 15 Then numRows = 15
        Me.Height += ctlCalibRow0.Height * numRows

        For row As Integer = 0 To mCalibrazione.ChannelCalib.Count - 1
            CType(mCtlCalibRows(row).ctlDescrizione.Titolo, Label).Text = mCalibrazione.ChannelCalib(row).Canale.ChannelRow.Name
        Next

        'Nascondo i punti non utilizzati
        For i As Integer = mCalibrazione.CalibRow.Punti To 4
            ' Hides the header, button and measurement cell of every column from Punti up to the
            ' fixed maximum index 4.
            Me.ctlCalibTop.CtlCalibIntestazioni(i).Visible = False
            Me.ctlCalibBottom.Buttons(i).Visible = False
            'row
            For Each ctlCalibRow In mCtlCalibRows
                ctlCalibRow.Misure(i).Visible = False
            Next
        Next
    End Sub

    Private Sub cmdAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
    End Sub
#Region "Step 1"
    'Step 1
    Private Sub tmr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr.Tick
        updateUI()
    End Sub

    ''' <summary>
    ''' ctlIntestazione stays Nothing once mStep reaches Punti, but it is only dereferenced when i =
    ''' mStep, which cannot happen then because i &lt; Punti.
    ''' </summary>
    Private Sub updateUI()
        Dim ctlIntestazione As ctlCalibIntestazione = Nothing
        If mStep < mCalibrazione.CalibRow.Punti Then ctlIntestazione = Me.ctlCalibTop.CtlCalibIntestazioni(mStep)
        'Disabilito le text box dei punti di calibrazione
        For i As Integer = 0 To mCalibrazione.CalibRow.Punti - 1
            If i = mStep Then
                CType(Me.ctlCalibTop.CtlCalibIntestazioni(i).Titolo, Label).ForeColor = Drawing.Color.Red
                ' Enables and focuses the current point's text box only on the first tick, so
                ' later ticks do not steal focus back.
                If Not ctlIntestazione.txtValore.Enabled Then
                    ctlIntestazione.txtValore.Enabled = True
                    ctlIntestazione.txtValore.Focus()
                End If
                ' The confirm button for the current point needs a valid reference value, and only
                ' the first channel's average is checked for readiness.
                Me.ctlCalibBottom.Buttons(i).Enabled = ctlIntestazione.txtValore.IsValid AndAlso mMedie(0).IsOK
            Else
                CType(Me.ctlCalibTop.CtlCalibIntestazioni(i).Titolo, Label).ForeColor = Drawing.SystemColors.ControlText
                Me.ctlCalibBottom.Buttons(i).Enabled = False
                Me.ctlCalibTop.CtlCalibIntestazioni(i).txtValore.Enabled = False
            End If
        Next

        ' After the last point, the header state is still refreshed, but no more readings are
        ' averaged.
        If mStep > mCalibrazione.CalibRow.Punti - 1 Then Exit Sub

        'Calcolo le medie
        SyncLock mMedie
            For i As Integer = 0 To mCalibrazione.ChannelCalib.Count - 1
                'Calcolo le medie e le visualizzo nella griglia
                Dim Media As Media = mMedie(i)
                Media.Add(mCalibrazione.ChannelCalib(i).Canale.RowValue)
                ' The Tag keeps the unrounded average, and calcolaCalibrazione reads it back from
                ' there instead of parsing the two-decimal text.
                CType(mCtlCalibRows(i).Misure(mStep).lblRow, Label).Text = Media.Valore.ToString("0.00")
                CType(mCtlCalibRows(i).Misure(mStep).lblRow, Label).Tag = Media.Valore
                Media = Nothing
            Next
        End SyncLock
    End Sub

    ''' <summary>
    ''' Each event moves on to the next point and starts new averages with the current duration, so
    ''' the next point's readings do not include earlier samples.
    ''' </summary>
    Private Sub btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctlCalibBottom.TextChanged
        mStep += 1
        SyncLock mMedie
            For i As Integer = 0 To mMedie.Count - 1
                mMedie(i) = New Media(mProgetto.DR.DurataCalibrazione)
            Next
        End SyncLock
        updateUI()
        ' Runs the fit once, on the event that moves past the last point.
        If mStep > mCalibrazione.CalibRow.Punti - 1 Then
            'calcola calibrazione
            calcolaCalibrazione()
        End If
    End Sub

    Private Sub calcolaCalibrazione()
        '1) Calcolo
        'creo la matrice con le letture sul convertitore.
        '[canale][riga]: canale indice sul canale, riga indice sul punto di calibrazione.
        Dim matrice(mCalibrazione.ChannelCalib.Count - 1) As List(Of Double)

        'carico la matri.
        For numCh As Integer = 0 To mCalibrazione.ChannelCalib.Count - 1
            Dim letture As New List(Of Double)
            For calPoint As Integer = 0 To mCalibrazione.CalibRow.Punti - 1
                ' Copies each channel's final averaged reading for each point from the label Tag
                ' into the calibration model.
                mCalibrazione.ChannelCalib(numCh).Misure(calPoint).ValoreRow = CType(CType(mCtlCalibRows(numCh).Misure(calPoint).lblRow, Label).Tag, Double)
            Next
        Next

        'Setto i valori di calibrazione
        For calPoint As Integer = 0 To mCalibrazione.CalibRow.Punti - 1
            ' Each reference value is taken from the text the user typed into the header box for
            ' that point.
            mCalibrazione.ValoriCalibrazione(calPoint) = CType(Me.ctlCalibTop.CtlCalibIntestazioni(calPoint).txtValore, System.Windows.Forms.TextBox).Text
        Next

        If mCalibrazione.CalibRow.Punti = 1 Then
            For numCh As Integer = 0 To mCalibrazione.ChannelCalib.Count - 1
                Dim ChannelCalib As Calib.ChannelCalib = mCalibrazione.ChannelCalib(numCh)
                ' With one point, the first argument is the difference between the reference and
                ' the averaged reading, and the second is 1. This is the same argument order that
                ' the general case uses for Q and M.
                ChannelCalib.LT = New LinearTransformation(mCalibrazione.ValoriCalibrazione(0) - ChannelCalib.Misure(0).ValoreRow, 1) 'Funzione lineare
                ChannelCalib.Misure(0).ValoreCalibrato = ChannelCalib.LT.F(ChannelCalib.Misure(0).ValoreRow)
                ChannelCalib.Misure(0).Errore = ChannelCalib.Misure(0).ValoreCalibrato - mCalibrazione.ValoriCalibrazione(0)
                ChannelCalib = Nothing
            Next
        ElseIf mCalibrazione.CalibRow.Punti = 2 Then
            For numCh As Integer = 0 To mCalibrazione.ChannelCalib.Count - 1
                Dim channelCalib = mCalibrazione.ChannelCalib(numCh)
                ' With two points, the transformation is built directly from both averaged
                ' readings and both reference values.
                channelCalib.LT = New LinearTransformation(channelCalib.Misure(0).ValoreRow, channelCalib.Misure(1).ValoreRow, mCalibrazione.ValoriCalibrazione(0), mCalibrazione.ValoriCalibrazione(1)) 'Funzione lineare
                channelCalib.Misure(0).ValoreCalibrato = channelCalib.LT.F(channelCalib.Misure(0).ValoreRow)
                channelCalib.Misure(0).Errore = channelCalib.Misure(0).ValoreCalibrato - mCalibrazione.ValoriCalibrazione(0)
                channelCalib.Misure(1).ValoreCalibrato = channelCalib.LT.F(channelCalib.Misure(1).ValoreRow)
                channelCalib.Misure(1).Errore = channelCalib.Misure(1).ValoreCalibrato - mCalibrazione.ValoriCalibrazione(1)
                channelCalib = Nothing
            Next
        Else
            Dim numCalibPoint As Integer = mCalibrazione.CalibRow.Punti
            For numCh As Integer = 0 To mCalibrazione.ChannelCalib.Count - 1
                Dim ChannelCalib As Calib.ChannelCalib = mCalibrazione.ChannelCalib(numCh)
                Dim Med_X, Med_Y As Double
                Med_X = 0 : Med_Y = 0
                ' Least-squares fit of the reference values against the raw readings. Med_X is the
                ' mean of the references and Med_Y the mean of the readings, despite the names.
                For calPoint As Integer = 0 To numCalibPoint - 1
                    Med_X = Med_X + mCalibrazione.ValoriCalibrazione(calPoint)
                    Med_Y = Med_Y + ChannelCalib.Misure(calPoint).ValoreRow
                Next
                Med_X = Med_X / numCalibPoint
                Med_Y = Med_Y / numCalibPoint
                Dim Var_X, Cov_XY As Double
                Var_X = 0 : Cov_XY = 0
                For calPoint As Integer = 0 To numCalibPoint - 1
                    ' Var_X sums squared deviations of the raw readings, so M is the covariance of
                    ' reference and reading divided by the variance of the readings.
                    Var_X = Var_X + (ChannelCalib.Misure(calPoint).ValoreRow - Med_Y) ^ 2
                    Cov_XY = Cov_XY + (mCalibrazione.ValoriCalibrazione(calPoint) - Med_X) * (ChannelCalib.Misure(calPoint).ValoreRow - Med_Y)
                Next
                Var_X = Var_X / numCalibPoint
                Cov_XY = Cov_XY / numCalibPoint
                ' Example: references 0, 10, 20 and readings 1, 2, 3 give Med_X = 10, Med_Y = 2,
                ' Var_X = 2/3 and Cov_XY = 20/3. That gives M = 10 and Q = 10 - 10*2 = -10.
                Dim M As Double = Cov_XY / Var_X
                Dim Q As Double = Med_X - M * Med_Y
                ChannelCalib.LT = New LinearTransformation(Q, M)
                For calPoint As Integer = 0 To numCalibPoint - 1
                    ChannelCalib.Misure(calPoint).ValoreCalibrato = ChannelCalib.LT.F(ChannelCalib.Misure(calPoint).ValoreRow)
                    ' Errore is the calibrated value minus the reference, so a positive value
                    ' means the corrected reading is above the reference.
                    ChannelCalib.Misure(calPoint).Errore = ChannelCalib.Misure(calPoint).ValoreCalibrato - mCalibrazione.ValoriCalibrazione(calPoint)
                Next
                ChannelCalib = Nothing
            Next
        End If

        For numCh As Integer = 0 To mCalibrazione.ChannelCalib.Count - 1
            For calPoint As Integer = 0 To mCalibrazione.CalibRow.Punti - 1
                With mCalibrazione.ChannelCalib(numCh).Misure(calPoint)
                    ' Shows the calibrated value and the error under each channel's measurement
                    ' cell, rounded to two decimals.
                    CType(mCtlCalibRows(numCh).Misure(calPoint).lblCalib, Label).Text = .ValoreCalibrato.ToString("0.00")
                    CType(mCtlCalibRows(numCh).Misure(calPoint).lblErr, Label).Text = .Errore.ToString("0.00")
                End With
            Next
        Next

        ' OK only becomes available here, so cmdOK_Click can rely on every channel having an LT.
        Me.cmdOK.Enabled = True
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        'Aggiorno i coefficienti di calibrazione
        For numCh As Integer = 0 To mCalibrazione.ChannelCalib.Count - 1
            With mCalibrazione.ChannelCalib(numCh)
                ' Stores the fitted slope and offset on the channel row, together with the current
                ' local time as the calibration date.
                .Canale.ChannelRow.CalibM = .LT.M
                .Canale.ChannelRow.CalibQ = .LT.Q
                .Canale.ChannelRow.DataCalibrazione = Now
            End With
        Next

        ' Marks the project as modified before closing, so the new coefficients count as unsaved
        ' changes.
        FormMain.Modificato = True
        Me.Close()
    End Sub

    Private Sub txtDurataCalibrazione_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDurataCalibrazione.ValueChanged
        ' Skips work if the event is raised before the constructor has assigned mProgetto.
        If mProgetto Is Nothing Then Exit Sub
        Dim value As Integer = Decimal.ToInt32(txtDurataCalibrazione.Value)
        If mProgetto.DR.DurataCalibrazione <> value Then
            mProgetto.DR.DurataCalibrazione = value

            For i As Integer = 0 To mMedie.Count - 1
                ' Averages already in progress take the new sample count immediately instead of
                ' being recreated.
                mMedie(i).NumeroCampioni = value
            Next

            FormMain.Modificato = True
        End If
    End Sub
#End Region


End Class
End Namespace
