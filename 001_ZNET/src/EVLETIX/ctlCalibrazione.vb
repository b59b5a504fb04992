' A user control for editing calibration sets held in the project's dataset. A grid lists the
' calibration rows, and for the selected row two list views split the analog channels into those
' already assigned (with order number, M and Q values) and those still available. Init must run
' first: it binds the grid to the project's tables and, through the WithEvents field, starts
' handling project state changes. Selecting a row rebuilds both lists from the ChannelCalib rows,
' and the move and reorder buttons change the list items and those dataset rows together so the
' two stay in step. Each edit raises TextChanged so a host can notice changes.
Imports Landador.Controlli
Imports EVLETIX.Common
Imports EVLETIX.DataRec
Imports EVLETIX.Risorse

Namespace EVLETIX
Public Class ctlCalibrazione
    Private mTables As DataRecDS
    ''' <summary>
    ''' The calibration row for the grid's current data row, or Nothing when only the header is
    ''' selected; the channel buttons, the calibration dialog and the reset all act on it.
    ''' </summary>
    Private mCalibrazioneSelezionta As DataRecDS.CalibRow
    WithEvents mPrj As Project

#Region "Init"
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub Init(ByVal progetto As Project)
        ' Only the first call binds the grid and the project; later calls just refresh which
        ' buttons are enabled.
        If mPrj Is Nothing Then
            mPrj = progetto
            mTables = progetto.DR.Tabelle

            With grd
                .DataMember = String.Empty
                .DataSource = mTables.Calib
                .Cols("IDCalib").Visible = False
                ' Grid row 0 is the fixed header, so grid row n shows table row n-1; this selects
                ' the first data row when one exists and doubles the header's height.
                If .Rows.Count > 1 Then .Select(1, 1)
                .Rows(0).Height = .Rows(0).HeightDisplay * 2
            End With
        End If
        enableBtnDoCalibration()
    End Sub
#End Region

#Region "Calibration"

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        With mTables.Calib
            ' The new name is the localized text followed by the new row count, so with two rows
            ' it ends in "3".
            .AddCalibRow(Risorse.Testi.Calibration & (.Rows.Count + 1), 2)
        End With
        ' Opens the editor on column 1 of the newly added last row so the user can rename it at
        ' once.
        grd.StartEditing(grd.Rows.Count - 1, 1)
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' RowSel 0 is the header row, so there is no data row to delete.
        If grd.RowSel < 1 Then Return
        mTables.Calib.Rows.RemoveAt(grd.RowSel - 1)
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub grd_SelChange(ByVal sender As Object, ByVal e As EventArgs) Handles grd.SelChange
        If grd.RowSel > 0 Then
            ' Collects the channels already linked to this calibration so the second loop lists
            ' only the remaining ones.
            Dim AlreadySelected As New ArrayList
            mCalibrazioneSelezionta = mTables.Calib(grd.RowSel - 1)

            With mCalibrazioneSelezionta
                lvCanaliSelezionati.Items.Clear()
                lvCanaliNonSelezionati.Items.Clear()
                For Each chC As DataRecDS.ChannelCalibRow In .GetChannelCalibRows()
                    If Not ChannelIsDigital(chC.ChannelsRow) Then
                        Dim num As Integer = chC.Ordine
                        Dim lvItem As New ListViewItem(num.ToString())
                        lvItem.SubItems.Add(chC.ChannelsRow.Name)
                        lvItem.SubItems.Add(chC.ChannelsRow.CalibM.ToString("0.00"))
                        lvItem.SubItems.Add(chC.ChannelsRow.CalibQ.ToString("0.00"))
                        lvItem.Tag = chC
                        lvCanaliSelezionati.Items.Add(lvItem)
                        AlreadySelected.Add(chC.ChannelsRow)
                    Else
                        ' Digital channels found linked to the calibration are removed from it
                        ' instead of being shown.
                        mTables.ChannelCalib.RemoveChannelCalibRow(chC)
                    End If
                Next
                Dim lvItemNS As ListViewItem
                For Each row As DataRecDS.ChannelsRow In mTables.Channels
                    If Not ChannelIsDigital(row) Then
                        If Not AlreadySelected.Contains(row) Then
                            lvItemNS = New ListViewItem(row.Name)
                            lvItemNS.Tag = row
                            lvCanaliNonSelezionati.Items.Add(lvItemNS)
                        End If
                    End If
                Next
            End With
        Else
            mCalibrazioneSelezionta = Nothing
        End If
        ' The list views and their buttons are shown only while a calibration is selected.
        lvCanaliNonSelezionati.Visible = (mCalibrazioneSelezionta IsNot Nothing)
        lvCanaliSelezionati.Visible = lvCanaliNonSelezionati.Visible
        btnDX.Visible = lvCanaliNonSelezionati.Visible
        btnGiu.Visible = lvCanaliNonSelezionati.Visible
        btnSU.Visible = lvCanaliNonSelezionati.Visible
        btnSX.Visible = lvCanaliNonSelezionati.Visible
        lblCanaliSelezionati.Visible = lvCanaliNonSelezionati.Visible
        lblCanaliNonSelezionati.Visible = lvCanaliNonSelezionati.Visible
        btnDoCalibration.Visible = lvCanaliNonSelezionati.Visible
    End Sub

    Private Sub btnSX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSX.Click
        With lvCanaliNonSelezionati
            Dim i As Integer
            ' The count is read once at the start. Each pass takes item 0 because removing it at
            ' the end of the pass moves the next selected item into first place.
            For i = 0 To .SelectedItems.Count - 1
                Dim newRow As DataRecDS.ChannelCalibRow = mTables.ChannelCalib.NewChannelCalibRow
                newRow.ChannelsRow = .SelectedItems(0).Tag
                newRow.CalibRow = mCalibrazioneSelezionta
                ' Each new channel goes to the end of the order: with three channels assigned, the
                ' new one gets 4.
                newRow.Ordine = lvCanaliSelezionati.Items.Count + 1
                mTables.ChannelCalib.AddChannelCalibRow(newRow)

                Dim lvItem As New ListViewItem(newRow.Ordine.ToString())
                lvItem.SubItems.Add(newRow.ChannelsRow.Name)
                lvItem.SubItems.Add(newRow.ChannelsRow.CalibM.ToString("0.00"))
                lvItem.SubItems.Add(newRow.ChannelsRow.CalibQ.ToString("0.00"))
                lvItem.Tag = newRow
                lvCanaliSelezionati.Items.Add(lvItem)

                .Items.Remove(.SelectedItems(0))
            Next

        End With
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnDX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDX.Click
        With lvCanaliSelezionati
            Dim i As Integer
            ' Same pattern as btnSX_Click: item 0 is taken on each pass because the previous pass
            ' removed it from the selection.
            For i = 0 To .SelectedItems.Count - 1
                Dim row As DataRecDS.ChannelCalibRow = .SelectedItems(0).Tag
                Dim lvItem As New ListViewItem(row.ChannelsRow.Name)
                lvItem.Tag = row.ChannelsRow
                lvCanaliNonSelezionati.Items.Add(lvItem)

                mTables.ChannelCalib.RemoveChannelCalibRow(row)
                .Items.Remove(.SelectedItems(0))

            Next
            ' Renumbers what is left to 1..n so the order stays unbroken: removing the second of
            ' three leaves 1 and 2.
            For Each lvItem As ListViewItem In .Items
                lvItem.Text = (lvItem.Index + 1).ToString
                CType(lvItem.Tag, DataRecDS.ChannelCalibRow).Ordine = lvItem.Index + 1
            Next
        End With
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnSU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSU.Click
        Dim items As ListView.SelectedListViewItemCollection = lvCanaliSelezionati.SelectedItems
        ' Only the first selected item moves, and nothing happens when it is already at the top.
        If items.Count > 0 AndAlso items(0).Index > 0 Then
            Dim currItem As ListViewItem = items(0)
            Dim prevItem As ListViewItem = lvCanaliSelezionati.Items(currItem.Index - 1)
            ' Swaps order numbers with the item above: an item at index 2 (order 3) becomes 2 and
            ' the one above becomes 3. Sort then rearranges the list using the control's sorting
            ' settings.
            currItem.Text = currItem.Index.ToString
            CType(currItem.Tag, DataRecDS.ChannelCalibRow).Ordine = currItem.Index
            prevItem.Text = (currItem.Index + 1).ToString
            CType(prevItem.Tag, DataRecDS.ChannelCalibRow).Ordine = currItem.Index + 1
            lvCanaliSelezionati.Sort()
        End If
        ' Raised even when no item moved.
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnGiu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGiu.Click
        Dim items As ListView.SelectedListViewItemCollection = lvCanaliSelezionati.SelectedItems
        If items.Count > 0 AndAlso items(0).Index < lvCanaliSelezionati.Items.Count - 1 Then
            Dim currItem As ListViewItem = items(0)
            Dim nextItem As ListViewItem = lvCanaliSelezionati.Items(currItem.Index + 1)
            ' Moving down: an item at index 1 (order 2) becomes 3 and the item below becomes 2.
            currItem.Text = (currItem.Index + 2).ToString
            CType(currItem.Tag, DataRecDS.ChannelCalibRow).Ordine = currItem.Index + 2
            nextItem.Text = (currItem.Index + 1).ToString
            CType(nextItem.Tag, DataRecDS.ChannelCalibRow).Ordine = currItem.Index + 1
            lvCanaliSelezionati.Sort()
        End If
        OnTextChanged(EventArgs.Empty)
    End Sub

#End Region

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        ' Closing disposes the control itself, not its parent form.
        Me.Dispose()
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        With bp.Style.Blend
            .Style = Landador.Controlli.BlendStyle.Vertical
            .StartColor = GradientColor2
            .FinishColor = GradientColor1
        End With
        lvCanaliSelezionati.HeaderBackColor = GradientColor1

        With grd
            .Styles("Fixed").BackColor = GradientColor1
            .Cols("Name").Caption = Testi.Name
            .Cols("Punti").Caption = Testi.Punti
        End With
        chCanale.Text = Testi.Name
    End Sub

    Private Sub grdPagine_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grd.AfterEdit
        ' After an edit in column 2, the channel lists are rebuilt by running the selection
        ' handler again; every edit reports a change.
        If e.Col = 2 Then
            grd_SelChange(Nothing, Nothing)
        End If

        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub enableBtnDoCalibration()
        ' Running a calibration needs a project that is connected and not recording; adding,
        ' deleting and resetting need only that it is not recording.
        btnDoCalibration.Enabled = (mPrj IsNot Nothing) AndAlso (Not mPrj.Recording) AndAlso (mPrj.Stato = StatoEnum.Connesso)
        btnAdd.Enabled = (mPrj IsNot Nothing) AndAlso (Not mPrj.Recording)
        btnDelete.Enabled = btnAdd.Enabled
        btnCalibCancel.Enabled = btnAdd.Enabled
    End Sub

    Private Sub mPrj_StateChanged(sender As Object, e As StateChangedEventArgs) Handles mPrj.StateChanged
        enableBtnDoCalibration()
    End Sub

    Private Sub btnDoCalibration_Click(sender As Object, e As EventArgs) Handles btnDoCalibration.Click
        ' Shows the dialog modally for the selected calibration, then rebuilds the lists so they
        ' show the updated M and Q values.
        Dim frm As New frmCalibration(mPrj, mCalibrazioneSelezionta)
        frm.ShowDialog(Me.ParentForm)
        frm.Dispose()
        grd_SelChange(Nothing, Nothing)
    End Sub

    Private Sub btnCalibCancel_Click(sender As Object, e As EventArgs) Handles btnCalibCancel.Click
        If mCalibrazioneSelezionta Is Nothing Then Return
        ' Sets M to 1 and Q to 0 for each channel in the selected calibration and stamps the
        ' current time as its calibration date.
        For Each row As DataRecDS.ChannelCalibRow In mCalibrazioneSelezionta.GetChannelCalibRows()
            With row.ChannelsRow
                .CalibM = 1.0
                .CalibQ = 0.0
                .DataCalibrazione = Now
            End With
        Next
        ' Logs the reset under the calibration's name, then refreshes the lists and reports the
        ' change.
        Logger.WriteInfo("Calibrazione " & mCalibrazioneSelezionta.Name & " cancellata.")
        grd_SelChange(Nothing, Nothing)
        OnTextChanged(EventArgs.Empty)
    End Sub
End Class
End Namespace
