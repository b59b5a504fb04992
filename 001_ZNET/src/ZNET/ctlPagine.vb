' User control that edits the page list of a DataRecDS and the ordered channels assigned to each
' page. Init binds the grid to the Pages table. Each grid selection rebuilds two list views from
' that page's ChannelPage rows: assigned channels and unassigned channels of the same digital
' kind. The arrow buttons move channels between the lists or reorder them, writing straight into
' ChannelPage and its Ordine values. Every edit raises TextChanged so the host can tell that the
' data has changed.
Imports Landador.Utility

Namespace ZNET
Public Class ctlPagine

#Region " Windows Form Designer generated code "

    'Richiesto da Progettazione Windows Form
    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Shared dataset, set only by the first Init call. Every handler below uses it, so Init must
    ''' run before any user action.
    ''' </summary>
    Private mTables As DataRec.DataRecDS
    ''' <summary>
    ''' Page whose channels are shown in the two list views. It is Nothing when no data row is
    ''' selected, and then the lists and arrow buttons are hidden.
    ''' </summary>
    Private mPaginaSelezionata As DataRec.DataRecDS.PagesRow

    ''' <summary>
    ''' Only the first call binds the grid. Later calls are ignored, even if they pass a different
    ''' dataset.
    ''' </summary>
    Public Sub Init(ByVal tables As DataRec.DataRecDS)
        If mTables Is Nothing Then
            mTables = tables
            With grdPagine
                .DataMember = String.Empty
                .DataSource = mTables.Pages
                .Cols("IDPage").Visible = False
                ' Grid row 0 is the header, so row 1 is the first page. It is selected only when
                ' at least one page exists.
                If .Rows.Count > 1 Then .Select(1, 1)
                Dim allColumns As String() = {"Nome"}
                ' Column 2 holds the page type ID and shows the matching "Nome" from TipiPagina
                ' instead of the raw number.
                .Cols(2).DataMap = New C1.Win.C1FlexGrid.MultiColumnDictionary(DataRec.Configuration.TipiPagina, "ID", allColumns, 0)
                .Cols(1).Width = 100
                .Cols(2).Width = 70
                .Cols(3).Width = 70
                .Cols(4).Width = 60
                .Rows(0).Height = .Rows(0).HeightDisplay * 3
            End With
        End If
    End Sub

    Private Sub btnAddPagina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPagina.Click
        With mTables.Pages
            ' The default name adds the new position. With 3 pages, the new one gets the Pagina
            ' text followed by 4. It starts as type 1.
            .AddPagesRow(Risorse.Testi.Pagina & (.Rows.Count + 1), 1, False, False, False)
        End With
        ' Opens the name cell of the new last grid row so the user can rename it at once.
        grdPagine.StartEditing(grdPagine.Rows.Count - 1, 1)
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnDeletePagina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePagina.Click
        If grdPagine.RowSel > 0 Then
            ' Grid rows are offset by one because of the header, so grid row 3 removes table row
            ' 2.
            mTables.Pages.Rows.RemoveAt(grdPagine.RowSel - 1)
        End If
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub grdPagine_SelChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdPagine.SelChange
        Dim li As Windows.Forms.ListViewItem
        Dim DaEscludere As New ArrayList
        Dim IsDigital As Boolean
        If grdPagine.RowSel > 0 Then
            mPaginaSelezionata = mTables.Pages(grdPagine.RowSel - 1)
            ' A page with no type is treated as type 1 and saved as such. Type 0 marks a digital
            ' page.
            If mPaginaSelezionata.IsTypeNull Then mPaginaSelezionata.Type = 1
            IsDigital = mPaginaSelezionata.Type = 0
            With mPaginaSelezionata
                lvCanaliSelezionati.Items.Clear()
                lvCanaliNonSelezionati.Items.Clear()
                For Each r As DataRec.DataRecDS.ChannelPageRow In .GetChannelPageRows()
                    If IsDigital = ChannelIsDigital(r.ChannelsRow) Then
                        Dim Ordine As Integer = r.Ordine
                        li = New Windows.Forms.ListViewItem(Ordine.ToString)
                        li.SubItems.Add(r.ChannelsRow.Name)
                        li.Tag = r
                        lvCanaliSelezionati.Items.Add(li)
                        DaEscludere.Add(r.ChannelsRow)
                    Else
                        ' An assigned channel whose kind no longer matches the page type is
                        ' deleted from ChannelPage, so changing a page's type drops those
                        ' assignments.
                        mTables.ChannelPage.RemoveChannelPageRow(r)
                    End If
                Next
                For Each rCN As DataRec.DataRecDS.ChannelsRow In mTables.Channels
                    ' Channels already on the page are skipped, so each matching channel appears
                    ' in only one of the two lists.
                    If IsDigital = ChannelIsDigital(rCN) AndAlso DaEscludere.Contains(rCN) = False Then
                        li = New Windows.Forms.ListViewItem(rCN.Name)
                        li.Tag = rCN
                        lvCanaliNonSelezionati.Items.Add(li)
                    End If
                Next
            End With
        Else
            mPaginaSelezionata = Nothing
        End If
        ' The lists, arrows and labels are shown only while a page is selected.
        lvCanaliNonSelezionati.Visible = Not (mPaginaSelezionata Is Nothing)
        lvCanaliSelezionati.Visible = lvCanaliNonSelezionati.Visible
        btnDX.Visible = lvCanaliNonSelezionati.Visible
        btnGiu.Visible = lvCanaliNonSelezionati.Visible
        btnSU.Visible = lvCanaliNonSelezionati.Visible
        btnSX.Visible = lvCanaliNonSelezionati.Visible
        Label2.Visible = lvCanaliNonSelezionati.Visible
        Label3.Visible = lvCanaliNonSelezionati.Visible
    End Sub

    Private Sub btnSX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSX.Click
        With lvCanaliNonSelezionati.SelectedItems
            ' The loop always takes Item(0) because removing that item from the list also removes
            ' it from SelectedItems. The count is read once, so every originally selected item is
            ' moved.
            For i As Integer = 0 To .Count - 1
                Dim Riga As DataRec.DataRecDS.ChannelPageRow
                Riga = mTables.ChannelPage.NewChannelPageRow
                Riga.ChannelsRow = DirectCast(.Item(0).Tag, DataRec.DataRecDS.ChannelsRow)
                Riga.PagesRow = mPaginaSelezionata
                ' New assignments go to the end. With 2 channels already assigned, this one gets
                ' Ordine 3.
                Riga.Ordine = lvCanaliSelezionati.Items.Count + 1
                mTables.ChannelPage.AddChannelPageRow(Riga)
                Dim li As New Windows.Forms.ListViewItem(Riga.Ordine.ToString)
                li.SubItems.Add(Riga.ChannelsRow.Name)
                li.Tag = Riga
                lvCanaliSelezionati.Items.Add(li)
                lvCanaliNonSelezionati.Items.Remove(.Item(0))
            Next
        End With
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnDX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDX.Click
        With lvCanaliSelezionati.SelectedItems
            For i As Integer = 0 To .Count - 1
                Dim Riga As DataRec.DataRecDS.ChannelPageRow
                Riga = DirectCast(.Item(0).Tag, DataRec.DataRecDS.ChannelPageRow)
                Dim li As New Windows.Forms.ListViewItem(Riga.ChannelsRow.Name)
                li.Tag = Riga.ChannelsRow
                lvCanaliNonSelezionati.Items.Add(li)
                mTables.ChannelPage.RemoveChannelPageRow(Riga)
                lvCanaliSelezionati.Items.Remove(.Item(0))
            Next
        End With
        ' Renumbers the remaining items 1..n to close gaps. After removing the second of three
        ' items, the old third becomes 2.
        For Each li As Windows.Forms.ListViewItem In lvCanaliSelezionati.Items
            li.Text = (li.Index + 1).ToString
            DirectCast(li.Tag, DataRec.DataRecDS.ChannelPageRow).Ordine = li.Index + 1
        Next
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnSU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSU.Click
        Dim i As Windows.Forms.ListViewItem
        With lvCanaliSelezionati.SelectedItems
            If .Count > 0 AndAlso .Item(0).Index > 0 Then
                ' Swaps with the item above. For a selection at index 2, the selected item gets 2
                ' and the one at index 1 gets 3. Sort then reorders the view by these texts.
                .Item(0).Text = .Item(0).Index.ToString
                DirectCast(.Item(0).Tag, DataRec.DataRecDS.ChannelPageRow).Ordine = .Item(0).Index
                i = lvCanaliSelezionati.Items(.Item(0).Index - 1)
                i.Text = (.Item(0).Index + 1).ToString
                DirectCast(i.Tag, DataRec.DataRecDS.ChannelPageRow).Ordine = .Item(0).Index + 1
                lvCanaliSelezionati.Sort()
            End If
        End With
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnGiu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGiu.Click
        Dim i As Windows.Forms.ListViewItem
        With lvCanaliSelezionati.SelectedItems
            If .Count > 0 AndAlso .Item(0).Index < lvCanaliSelezionati.Items.Count - 1 Then
                ' Mirror of the move up. For a selection at index 1, the selected item gets 3 and
                ' the one at index 2 gets 2.
                .Item(0).Text = (.Item(0).Index + 2).ToString
                DirectCast(.Item(0).Tag, DataRec.DataRecDS.ChannelPageRow).Ordine = .Item(0).Index + 2
                i = lvCanaliSelezionati.Items(.Item(0).Index + 1)
                i.Text = (.Item(0).Index + 1).ToString
                DirectCast(i.Tag, DataRec.DataRecDS.ChannelPageRow).Ordine = .Item(0).Index + 1
                lvCanaliSelezionati.Sort()
            End If
        End With
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        ' Closing disposes the control itself rather than hiding it.
        Dispose()
    End Sub

    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'La seguente colora il fondo della pagina
        bp.Blend = New Landador.Controlli.BlendFill(Landador.Controlli.BlendStyle.Horizontal, Render.ToolBarGradientColor2, Render.ToolBarGradientColor1)
        ' The grid's fixed cells take the same colour as the gradient's end, so they blend with
        ' the background.
        grdPagine.Styles("Fixed").BackColor = Render.ToolBarGradientColor1
    End Sub

    Private Sub grdPagine_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdPagine.AfterEdit
        ' Column 2 is the page type. Re-running the selection handler rebuilds both lists for the
        ' new type and removes channel assignments that no longer match.
        If e.Col = 2 Then grdPagine_SelChange(Nothing, Nothing)
        OnTextChanged(EventArgs.Empty)
    End Sub

End Class
End Namespace
