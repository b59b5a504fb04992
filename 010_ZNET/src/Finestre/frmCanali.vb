' Lists the channel view in a grid and lets the user open one channel in the editor, add one, add
' many from the scan dialog, delete one, and set the channel limit option. On load, and after each
' editor or scan dialog, the code accepts the table changes, fetches the view again, rebinds the
' grid, restores a row selection and refreshes the counters. A grid deletion removes the matching
' row of the underlying Channels table through the view's deleting event. Through IChiusura a host
' can read and reset the modified flag, check the data and ask it to save.
Imports ZNET.DataRec
Imports C1.Win.C1TrueDBGrid
Imports Eyefinder
Namespace Finestre
Public Class frmCanali
    Inherits UserControl
    Implements IChiusura

    ''' <summary>
    ''' Set by a limit change or a grid deletion and cleared by apply, cancel and load; it drives
    ''' the apply button and the Modificato property.
    ''' </summary>
    Dim lModificato As Boolean
    Private mTWS As ZNET.TWS
    ''' <summary>
    ''' Declared WithEvents so the deleting event of the view can be handled; it is replaced each
    ''' time the grid is rebound.
    ''' </summary>
    Private WithEvents mTable As ViewDS.ChannelsViewDataTable
    ''' <summary>
    ''' Index of the row selected when a deletion started, so the selection can be restored at the
    ''' same place; -1 until the first deletion.
    ''' </summary>
    Private mDeletedRow As Integer = -1
    ''' <summary>
    ''' Guards against SelChange re-entering while the selection is rebuilt in code.
    ''' </summary>
    Private mChangingSelection As Boolean = False
    ''' <summary>
    ''' Font created here for the total label and disposed when replaced.
    ''' </summary>
    Private mFontTotali As System.Drawing.Font

    Public Sub New(ByVal tws As ZNET.TWS)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mTWS = tws
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        lblNomeModulo.Text = TestiNs.TestiLoc.Common.Canali
        tpDR.Text = TestiNs.TestiLoc.Common.Canali
        With grd
            .Caption = tpDR.Text
            .Columns("Name").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Nome
            .Columns("Description").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Descrizione
            .Columns("UdMName").Caption = TestiNs.TestiLoc.IntestazioniTabelle.MeasureUnit
            .Columns("ISIng").Caption = TestiNs.TestiLoc.IntestazioniTabelle.ISIng
            .Columns("FSIng").Caption = TestiNs.TestiLoc.IntestazioniTabelle.FSIng
            .Columns("ISTec").Caption = TestiNs.TestiLoc.IntestazioniTabelle.ISTec
            .Columns("FSTec").Caption = TestiNs.TestiLoc.IntestazioniTabelle.FSTec

        End With
        With cmbMaxChannels
            .DataSource = Config.TabLingua.MaxChannels
            .ValueMember = "ID"
            .DisplayMember = "Nome"
        End With
        ' The handler is attached after the data source is set; the SelectedValue assignment below
        ' still raises it, which is why the flag and the apply button are reset at the end.
        AddHandler cmbMaxChannels.SelectedIndexChanged, AddressOf cmbMaxChannels_SelectedIndexChanged

        mTable = mTWS.DR.GetChannelsView(False)

        grd.SetDataBinding(mTable, String.Empty, True)

        If mTable.Rows.Count > 0 Then
            grd.SelectedRows.Clear()
            grd.SelectedRows.Add(0)
        End If


        cmbMaxChannels.SelectedValue = mTWS.Opzioni.MaxChannels
        updateLbl()

        lModificato = False
        btnApplica.Enabled = False
    End Sub

    Private Sub btnApplica_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        'Updates
        mTWS.Opzioni.MaxChannels = cmbMaxChannels.SelectedValue

        mTWS.DR.Tabelle.AcceptChanges()

        updateLbl()

        lModificato = False
        btnApplica.Enabled = False
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Saves the limit option before the control is disposed.
        btnApplica.PerformClick()
        Me.Dispose()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        lModificato = False
        btnApplica.Enabled = False
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Always true, so DatiOK never reports invalid data.
    ''' </summary>
    Private Function OK() As Boolean

        Return True
    End Function

    Private Sub cmbMaxChannels_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' A limit change is written to the options and the tables are accepted at once, not on
        ' apply.
        lModificato = True
        btnApplica.Enabled = lModificato
        mTWS.Opzioni.MaxChannels = cmbMaxChannels.SelectedValue


        mTWS.DR.Tabelle.AcceptChanges()
        updateLbl()
    End Sub


    Private Sub grd_AfterDelete(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.AfterDelete

        lModificato = True
        btnApplica.Enabled = lModificato


        updateLbl()


        ' Picks the same index again, or the last row when the deleted one was at the end: with 5
        ' rows and index 4 deleted, 4 rows remain, 4 > 4 fails, and row 3 is selected.
        grd.SelectedRows.Clear()

        If mTable.Rows.Count > 0 Then
            If mTable.Rows.Count > mDeletedRow Then
                grd.SelectedRows.Add(mDeletedRow)
            Else
                grd.SelectedRows.Add(mTable.Rows.Count - 1)

            End If
        End If

    End Sub

    Private Sub mTable_ChannelsViewRowDeleting(ByVal sender As Object, ByVal e As ViewDS.ChannelsViewRowChangeEvent) Handles mTable.ChannelsViewRowDeleting
        ' Needs a selected grid row, since the first selection entry is read.
        mDeletedRow = grd.SelectedRows(0)
        ' The view is a separate table, so the channel with the same ID is removed from Channels
        ' by hand.
        mTWS.DR.Tabelle.Channels.RemoveChannelsRow(mTWS.DR.Tabelle.Channels.FindByIDChannel(e.Row.IDChannel))

    End Sub

    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' The help topic comes from the Tag of the current tab.
        If e.KeyCode = Windows.Forms.Keys.F1 Then Config.HTMLHelp.VisualizzaTopic(tc.SelectedTab.Tag.ToString, Nothing)
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(tc.SelectedTab.Tag.ToString, Nothing)
    End Sub

    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            Return OK()
        End Get

    End Property

    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return lModificato
        End Get
        Set(ByVal Value As Boolean)
            lModificato = Value
        End Set
    End Property

    Public Sub Salva() Implements IChiusura.Salva
        ' Passes no sender or arguments because the click handler uses neither.
        btnApplica_Click(Nothing, Nothing)
    End Sub

    Private Sub updateLbl()
        If mTable Is Nothing Then Exit Sub
        ' The view count, the full Channels count and their difference fill the three labels: 120
        ' channels with 100 in the view show 20 as computed.
        Dim aPoolSize As Integer = mTable.Count

        Dim aChannelSize As Integer = mTWS.DR.Tabelle.Channels.Count
        Dim aCalcSize As Integer = aChannelSize - aPoolSize
        Me.lblCanali.Text = aPoolSize.ToString
        lblCanaliTotali.Text = aChannelSize.ToString()
        Me.lblCanaliCalcolati.Text = aCalcSize.ToString

        ' Highlights the total when it passes a positive limit: 120 against a limit of 100 turns
        ' red and bold; a limit of 0 never highlights.
        If aChannelSize > mTWS.Opzioni.MaxChannels AndAlso mTWS.Opzioni.MaxChannels > 0 Then
            lblCanaliTotali.ForeColor = System.Drawing.Color.Red
            ImpostaFontTotali(System.Drawing.FontStyle.Bold)
        Else
            lblCanaliTotali.ForeColor = System.Drawing.Color.FromKnownColor(Drawing.KnownColor.ControlText)
            ImpostaFontTotali(System.Drawing.FontStyle.Regular)
        End If


    End Sub

    Private Sub ImpostaFontTotali(ByVal aStile As System.Drawing.FontStyle)
        Dim aVecchio As System.Drawing.Font = mFontTotali
        ' Built from the label's current font, so only the style changes.
        mFontTotali = New System.Drawing.Font(Me.lblCanaliTotali.Font, aStile)
        lblCanaliTotali.Font = mFontTotali
        ' The old font is disposed only after the label holds the new one.
        If aVecchio IsNot Nothing Then aVecchio.Dispose()
    End Sub

    Private Sub grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.DoubleClick
        Dim aRow As Integer


        Dim lfrm As frmEditCanale

        If grd.SelectedRows.Count > 0 Then
            aRow = grd.SelectedRows(0)
            ' With no selection the editor gets no row, as for a new channel.
            lfrm = New frmEditCanale(mTWS.DR.Tabelle, Me.mTWS, Nothing, mTWS.DR.Tabelle.Channels.FindByIDChannel(mTable(aRow).IDChannel))
        Else
            aRow = 0
            lfrm = New frmEditCanale(mTWS.DR.Tabelle, Me.mTWS, Nothing, Nothing)
        End If


        lfrm.ShowDialog()
        lfrm.Dispose()

        ' The editor may have changed the tables, so the view is rebuilt and rebound before the
        ' row is reselected.
        mTWS.DR.Tabelle.AcceptChanges()

        mTable = mTWS.DR.GetChannelsView(False)

        grd.SetDataBinding(mTable, String.Empty, True)


        ' The old index is reused only while it still exists in the new view.
        If aRow < mTable.Rows.Count Then
            grd.Row = aRow
            grd.SelectedRows.Clear()
            grd.SelectedRows.Add(aRow)
        End If

        updateLbl()
    End Sub

    Private Sub grd_SelChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.CancelEventArgs) Handles grd.SelChange
        'fix casini multi selection
        If mChangingSelection = True Then e.Cancel = True : Exit Sub
        mChangingSelection = True
        grd.SelectedRows.Clear()
        grd.SelectedRows.Add(grd.Row)
        mChangingSelection = False
    End Sub

    Private Sub grd_RowColChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles grd.RowColChange

    End Sub

    Private Sub btnNewChannel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewChannel.Click

        Dim lfrm As frmEditCanale = New frmEditCanale(mTWS.DR.Tabelle, Me.mTWS, Nothing, Nothing)
        ' The first row is selected after the rebuild, not the new channel.
        Dim aRow As Integer = 0
        lfrm.ShowDialog()
        lfrm.Dispose()

        mTWS.DR.Tabelle.AcceptChanges()

        mTable = mTWS.DR.GetChannelsView(False)

        grd.SetDataBinding(mTable, String.Empty, True)


        If aRow < mTable.Rows.Count Then
            grd.Row = aRow
            grd.SelectedRows.Clear()
            grd.SelectedRows.Add(aRow)
        End If

        updateLbl()
        ' Marks the whole workspace as changed.
        mTWS.Modificato = True

    End Sub

    Private Sub btnAddChannels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddChannels.Click
        Dim aCurrentRow As Integer = grd.Row

        '*** PARTE COMPLESSA, SCANSIONE FILE.
        Dim frm As New frmAddChannels(ZNET.modMain.PlcTWS)
        If frm.ShowDialog = DialogResult.OK Then

            MsgBox("Canali aggiornati: " & frm.NumVarUpdated & vbCrLf & vbCrLf & "Canali aggiunti:   " & frm.NumVarAdded)

            mTWS.DR.Tabelle.AcceptChanges()
            mTable = mTWS.DR.GetChannelsView(False)
            grd.SetDataBinding(mTable, String.Empty, True)
            updateLbl()

            ' Keeps the old position but clamps it to the last row when the view got shorter.
            If mTable.Rows.Count <= aCurrentRow Then
                aCurrentRow = mTable.Rows.Count - 1
            End If


            grd.Row = aCurrentRow
            grd.SelectedRows.Clear()
            grd.SelectedRows.Add(aCurrentRow)
            mTWS.Modificato = True

        End If
        frm.Dispose()

    End Sub

    Private Sub btnEliminaCanale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminaCanale.Click

        grd.Delete()
        ' The handler is called directly as well, so the counters and selection are refreshed
        ' after the delete.
        grd_AfterDelete(Nothing, Nothing)
        mTWS.Modificato = True
    End Sub
End Class
End Namespace
