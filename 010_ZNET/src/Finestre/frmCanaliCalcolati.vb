' Shows the calculated channels of a TWS in a grid and lets the user add, edit and delete them and
' choose the maximum channel count. On load the grid is bound to the view from
' DR.GetChannelsView(True). After each add or edit dialog, the changes in DR.Tabelle are accepted
' and that view is rebuilt and rebound. Deleting a view row also removes the matching row from the
' Channels table through the row-deleting event. UpdateLbl refreshes the counters after every
' change, and lModificato with btnApplica tracks unapplied edits for the IChiusura members.
Imports C1.Win.C1TrueDBGrid

Namespace Finestre
Public Class frmCanaliCalcolati

    Inherits System.Windows.Forms.UserControl
    Implements IChiusura
    ''' <summary>
    ''' Set by any edit and cleared by Apply or Cancel; also read and written through the Modificato
    ''' property.
    ''' </summary>
    Private lModificato As Boolean
    Private mTWS As TWS
    Public Sub New(ByVal plc As TWS)
        MyBase.New()
        InitializeComponent()
        mTWS = plc
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblNomeModulo.Text = TestiNs.TestiLoc.Common.CanaliCalcolati
        tpDR.Text = TestiNs.TestiLoc.Common.CanaliCalcolati

        'Etichette Griglia
        With Me.grd
            .Caption = tpDR.Text
            .Columns("Name").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Nome
            .Columns("Description").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Descrizione
            .Columns("UdMName").Caption = TestiNs.TestiLoc.IntestazioniTabelle.MeasureUnit
            .Columns(14).Caption = TestiNs.TestiLoc.IntestazioniTabelle.TipoDato
            .Columns("Formula").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Formula
        End With

        With cmbMaxChannels
            .DataSource = Config.TabLingua.MaxChannels
            .ValueMember = "ID"
            .DisplayMember = "Nome"
        End With
        'Forzo la SelectedIndexChanged, visto che la SelectedValue in fase di inizializzazione non la forza.
        AddHandler cmbMaxChannels.SelectedIndexChanged, AddressOf cmbMaxChannels_SelectedIndexChanged


        mTable = mTWS.DR.GetChannelsView(True)
        grd.SetDataBinding(mTable, String.Empty, True)
        If mTable.Rows.Count > 0 Then
            With grd.SelectedRows
                .Clear()
                .Add(0)
            End With
        End If
        ' The handler is already attached, so this assignment raises SelectedIndexChanged, which
        ' writes MaxChannels and marks the control modified; the two assignments after UpdateLbl
        ' reset that flag so loading does not count as an edit.
        cmbMaxChannels.SelectedValue = mTWS.Opzioni.MaxChannels
        UpdateLbl()

        Me.lModificato = False
        Me.btnApplica.Enabled = False
    End Sub


    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        mTWS.Opzioni.MaxChannels = cmbMaxChannels.SelectedValue
        UpdateLbl()
        lModificato = False
        btnApplica.Enabled = lModificato
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Applies the combo value before disposing, so OK acts as Apply followed by close.
        btnApplica.PerformClick()
        Me.Dispose()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' Clears the flag without applying; any MaxChannels value the combo handler already wrote
        ' to mTWS stays in place.
        Me.lModificato = False
        Me.btnApplica.Enabled = False
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Reports the data as valid in every case; DatiOK returns this result.
    ''' </summary>
    Private Function OK() As Boolean
        Return True
    End Function

    Private Sub cmbMaxChannels_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The new value reaches mTWS at once, not only on Apply; Apply then repeats the same write
        ' and clears the flag.
        lModificato = True
        btnApplica.Enabled = lModificato
        'Modifico il TWS direttamente
        mTWS.opzioni.MaxChannels = cmbMaxChannels.SelectedValue
        mTWS.DR.Tabelle.AcceptChanges()
        UpdateLbl()
    End Sub

    Private Sub grd_AfterDelete(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.AfterDelete
        lModificato = True
        btnApplica.Enabled = lModificato
        UpdateLbl()
        Me.grd.SelectedRows.Clear()
        ' Keeps the selection near the deleted row: deleting index 4 of 5 rows leaves 4 rows, 4 is
        ' not below 4, so index 3 (the new last row) is selected.
        If Me.mTable.Rows.Count > 0 Then
            If Me.mTable.Rows.Count > mDeletedRow Then
                Me.grd.SelectedRows.Add(mDeletedRow)
            Else
                Me.grd.SelectedRows.Add(Me.mTable.Rows.Count - 1)
            End If
        End If
    End Sub

    Private mDeletedRow As Integer = -1
    'Utilizzo l'IDChannel individuato durante la cancellazione della row, per cancellare la riga associata al canale.
    Private Sub mTable_ChannelsViewRowDeleting(ByVal sender As Object, ByVal e As ZNET.DataRec.ViewDS.ChannelsViewRowChangeEvent) Handles mTable.ChannelsViewRowDeleting
        ' Records the selected grid index before the view row goes, so grd_AfterDelete can
        ' reselect near it, then removes the Channels row with the same IDChannel to keep the
        ' table in step with the view.
        mDeletedRow = grd.SelectedRows(0)
        mTWS.DR.Tabelle.Channels.RemoveChannelsRow(mTWS.DR.Tabelle.Channels.FindByIDChannel(e.Row.IDChannel))
    End Sub

    Private Sub frm_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.F1 Then
            ' The help topic is taken from the Tag of the active tab.
            Config.HTMLHelp.VisualizzaTopic(tc.SelectedTab.Tag.ToString(), Nothing)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(tc.SelectedTab.Tag.ToString(), Nothing)
    End Sub

    Private WithEvents mTable As ZNET.DataRec.ViewDS.ChannelsViewDataTable

    '******************************************************************************************
    '
    ' Interfaccia IChiusura
    '
    '******************************************************************************************

    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOk
        Get
            Return OK()
        End Get
    End Property

    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return Me.lModificato
        End Get
        Set(ByVal Value As Boolean)
            Me.lModificato = Value
        End Set
    End Property

    Public Sub Salva() Implements IChiusura.Salva
        ' Saving does the same work as pressing Apply.
        btnApplica_Click(Nothing, Nothing)
        Return

    End Sub

    ''' <summary>
    ''' True while grd_SelChange is rewriting the selection, so events raised by that rewrite are
    ''' cancelled instead of handled again.
    ''' </summary>
    Private mChangingSelection As Boolean = False
    Private Sub grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.DoubleClick
        Dim frm As frmEditCanaleCalcolato
        Dim l As Integer

        If Me.grd.SelectedRows.Count > 0 Then
            ' l keeps the selected position so the same index can be reselected once the view is
            ' rebuilt.
            l = grd.SelectedRows(0)
            frm = New frmEditCanaleCalcolato(mTWS.DR.Tabelle, mTWS.DR.Tabelle.Channels.FindByIDChannel(mTable(Me.grd.SelectedRows(0)).IDChannel))
        Else
            l = 0
            ' No row opens the edit dialog for a new channel.
            frm = New frmEditCanaleCalcolato(mTWS.DR.Tabelle, Nothing)
        End If

        frm.ShowDialog()
        ' The dialog edits DR.Tabelle directly; the view is then rebuilt and rebound so the grid
        ' shows the edited channels.
        mTWS.DR.Tabelle.AcceptChanges()
        mTable = mTWS.DR.GetChannelsView(True)
        grd.SetDataBinding(mTable, "", True)
        ' Reselects only if that index still exists; on an empty view nothing is selected.
        If l < mTable.Rows.Count Then
            grd.Row = l
            grd.SelectedRows.Clear()
            grd.SelectedRows.Add(l)

        End If
        UpdateLbl()
    End Sub


    Private Sub grd_SelChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.CancelEventArgs) Handles grd.SelChange
        ' Forces a single selected row, the current one; the guard keeps the Clear and Add calls
        ' from triggering this logic again.
        If mChangingSelection Then
            e.Cancel = True
        Else
            mChangingSelection = True
            grd.SelectedRows.Clear()
            grd.SelectedRows.Add(grd.Row)
            mChangingSelection = False
        End If
    End Sub

    Private Sub grd_RowColChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles grd.RowColChange
    End Sub

    Private Sub btnNewChannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewChannel.Click
        Dim frm As frmEditCanaleCalcolato
        Dim l As Integer
        ' After adding a channel, selection returns to the first row.
        l = 0
        frm = New frmEditCanaleCalcolato(mTWS.DR.Tabelle, Nothing)
        frm.ShowDialog()
        mTWS.DR.Tabelle.AcceptChanges()
        mTable = mTWS.DR.GetChannelsView(True)
        grd.SetDataBinding(mTable, String.Empty, True)
        If l < mTable.Rows.Count Then
            grd.Row = l
            grd.SelectedRows.Clear()
            grd.SelectedRows.Add(l)

        End If
        UpdateLbl()
    End Sub


    Private Sub UpdateLbl()
        If mTable Is Nothing Then Return
        ' Calculated channels are the view rows, the rest are plain channels: with 10 channels in
        ' total and 3 calculated, the labels show 7, 10 and 3.
        Dim c As Integer = mTable.Count
        Dim t As Integer = mTWS.DR.Tabelle.Channels.Count
        Dim r As Integer = t - c
        lblCanali.Text = r.ToString
        lblCanaliTotali.Text = t.ToString
        lblCanaliCalcolati.Text = c.ToString

        ' The total is highlighted in bold red once it exceeds the limit, for example 10 channels
        ' against a MaxChannels of 8.
        If t > mTWS.Opzioni.MaxChannels Then
            lblCanaliTotali.ForeColor = Color.Red
            lblCanaliTotali.Font = New Font(lblCanaliTotali.Font, FontStyle.Bold)
        Else
            lblCanaliTotali.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
            lblCanaliTotali.Font = New Font(lblCanaliTotali.Font, FontStyle.Regular)

        End If

    End Sub

    Private Sub btnEliminaCanale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminaCanale.Click
        grd.Delete()
        ' AfterDelete is called directly to refresh the counters and the selection before the TWS
        ' is flagged as modified.
        grd_AfterDelete(Nothing, Nothing)
        mTWS.Modificato = True
    End Sub
End Class
End Namespace
