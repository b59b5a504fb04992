' Lets the user edit two lists held by a TWS object, counters and contascatti, through two grids
' bound to typed DataTables in DsTab, then write the changes back. Load copies each collection
' into its table in order, so table row k starts out matching collection item k. Grid edits, the
' add dialogs and the delete menus only change the tables and set mModificato, which enables
' Apply. btnApplica_Click (also run by OK and by Salva) writes the tables back to mTWS using that
' row-to-item alignment.
Imports ZNet.TestiNs
Imports DratefenServer

Public Class frmFunzioniAutomazione
  Implements IChiusura

  ''' <summary>
  ''' Dirty flag shared by every edit handler; it gates btnApplica_Click and is exposed through
  ''' IChiusura.Modificato.
  ''' </summary>
  Private mModificato As Boolean
  Private mTWS As TWS

  Public Sub New(ByVal t As TWS)
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call
    Me.mTWS = t

  End Sub

  Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    With Me.grdContatori
      .Columns("ContatoreRitentivo").Caption = TestiLoc.IntestazioniTabelle.ContatoreRitentivo
      .Columns("ContatoreFisico").Caption = TestiLoc.IntestazioniTabelle.ContatoreFisico
      .Columns("IngressoFisico").Caption = TestiLoc.IntestazioniTabelle.IngressoFisico
      .Columns("IsContatoreFisico").Caption = TestiLoc.IntestazioniTabelle.IsContatoreFisico
      .Columns("Reset").Caption = TestiLoc.IntestazioniTabelle.Reset
    End With

    With Me.grdContascatti
      .Columns("Ore").Caption = TestiLoc.IntestazioniTabelle.Ore
      .Columns("Min").Caption = TestiLoc.IntestazioniTabelle.Min
      .Columns("Sec").Caption = TestiLoc.IntestazioniTabelle.Sec
      .Columns("Avviamenti").Caption = TestiLoc.IntestazioniTabelle.Avviamenti
      .Columns("Reset").Caption = TestiLoc.IntestazioniTabelle.Reset
      .Columns("Input").Caption = TestiLoc.IntestazioniTabelle.Input
    End With

    ' Rows are added in collection order; btnApplica_Click depends on this to match row k with
    ' item k.
    For Each c As Contatore In Me.mTWS.Contatori
      With c
        Me.DsTab.Contatori.AddContatoriRow(.ContatoreRitentivo, .ContatoreFisico, .IngressoFisico, .IsContatoreFisico, .Reset)
      End With
    Next
    ' Marks the loaded rows Unchanged, so only later user edits show up as Modified, Added or
    ' Deleted in RowState.
    Me.DsTab.Contatori.AcceptChanges()

    For Each c As Contascatti In Me.mTWS.Contascatti
      With c
        Me.DsTab.Contascatti.AddContascattiRow(.Ore, .Min, .Sec, .Avviamenti, .Reset, .Input)
      End With
    Next
    Me.DsTab.Contascatti.AcceptChanges()

    Me.mModificato = False
    Me.btnApplica.Enabled = False

    Me.tc.SelectedIndex = 0
  End Sub

  Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
    ' Does nothing unless something changed since load or the last apply.
    If Me.mModificato Then

      Dim riga As Integer = 0
      Dim ccont As New ContatoreCollection
      ' Walks the original items by position. Deleted rows stay in the table until AcceptChanges,
      ' so indices stay aligned, and the Deleted branch reads no fields from the row.
      For Each c As Contatore In Me.mTWS.Contatori
        With Me.DsTab.Contatori(riga)
          Select Case .RowState
            Case DataRowState.Unchanged
            Case DataRowState.Modified
              c.ContatoreRitentivo = .ContatoreRitentivo
              c.ContatoreFisico = .ContatoreFisico
              c.IsContatoreFisico = .IsContatoreFisico
              c.IngressoFisico = .IngressoFisico
              c.Reset = .Reset

            Case DataRowState.Deleted
              ' Removal is deferred to a side list because removing from the collection while
              ' enumerating it would break the For Each.
              ccont.Add(c)
          End Select
          riga += 1
        End With
      Next
      ' Rows beyond the original count are the ones appended by btnAdd_Click. Example: 3 items,
      ' row 1 deleted and one row added: rows 0 and 2 are handled above, riga ends at 3, row 3
      ' becomes a new Contatore, AcceptChanges drops row 1, and removing item 1 leaves 3 items
      ' that match the 3 remaining rows.
      For k As Integer = riga To Me.DsTab.Contatori.Count - 1
        With Me.DsTab.Contatori(k)
          Dim ntr As New Contatore
          ntr.ContatoreRitentivo = .ContatoreRitentivo
          ntr.ContatoreFisico = .ContatoreFisico
          ntr.IsContatoreFisico = .IsContatoreFisico
          ntr.IngressoFisico = .IngressoFisico
          ntr.Reset = .Reset
          Me.mTWS.Contatori.Add(ntr)
        End With
      Next
      ' Resets all RowStates and drops deleted rows, so a second apply does not repeat these
      ' changes.
      Me.DsTab.Contatori.AcceptChanges()
      For Each c As Contatore In ccont
        Me.mTWS.Contatori.Remove(c)
      Next

      ' Same positional write-back as for counters, applied to the contascatti table and
      ' collection.
      Dim cscat As New ContascattiCollection
      riga = 0
      For Each c As Contascatti In Me.mTWS.Contascatti
        With Me.DsTab.Contascatti(riga)
          Select Case .RowState
            Case DataRowState.Unchanged
            Case DataRowState.Modified
              c.Ore = .Ore
              c.Min = .Min
              c.Sec = .Sec
              c.Avviamenti = .Avviamenti
              c.Reset = .Reset
              c.Input = .Input

            Case DataRowState.Deleted
              cscat.Add(c)
          End Select
          riga += 1
        End With
      Next
      For k As Integer = riga To Me.DsTab.Contascatti.Count - 1
        With Me.DsTab.Contascatti(k)
          Dim ntr As New Contascatti
          ntr.Ore = .Ore
          ntr.Min = .Min
          ntr.Sec = .Sec
          ntr.Avviamenti = .Avviamenti
          ntr.Reset = .Reset
          ntr.Input = .Input
          Me.mTWS.Contascatti.Add(ntr)
        End With
      Next
      Me.DsTab.Contascatti.AcceptChanges()
      For Each c As Contascatti In cscat
        Me.mTWS.Contascatti.Remove(c)
      Next

      Me.mModificato = False
      Me.btnApplica.Enabled = Me.mModificato
    End If
  End Sub

  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    ' Applies pending changes before closing; if nothing was modified the apply is a no-op.
    Me.btnApplica_Click(Nothing, Nothing)
    Me.Close()
  End Sub

  Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
    ' Clears the flag so Modificato reads False after cancelling; the table edits are never copied
    ' into mTWS.
    Me.mModificato = False
    Me.btnApplica.Enabled = False
    Me.Close()
  End Sub

  Private Function OK() As Boolean
    Return True
  End Function

  Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
    If e.KeyCode = Keys.F1 Then
      ' The help topic is taken from the selected tab page's Tag, so every tab page needs a Tag
      ' set.
      Config.HTMLHelp.VisualizzaTopic(tc.SelectedPage.Tag.ToString(), Nothing)
    End If
  End Sub

  Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
    Config.HTMLHelp.VisualizzaTopic(tc.SelectedPage.Tag.ToString(), Nothing)
  End Sub


  ''' <summary>
  ''' Any edit, insert or delete made directly in either grid marks the form dirty.
  ''' </summary>
  Private Sub grd_AfterUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdContatori.AfterUpdate, grdContascatti.AfterUpdate, grdContascatti.AfterInsert, grdContatori.AfterInsert, grdContascatti.AfterDelete, grdContatori.AfterDelete
    Me.mModificato = True
    Me.btnApplica.Enabled = Me.mModificato
  End Sub

  Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
    ' Tab index 0 holds the counters grid; any other tab is treated as contascatti.
    If Me.tc.SelectedIndex = 0 Then
      ' The new row starts with empty fields and is only added to the table if the edit dialog
      ' returns OK, so it lands at the end with RowState Added.
      Dim r As DS.DsVariabili.ContatoriRow = DsTab.Contatori.NewRow
      With r
        .ContatoreRitentivo = ""
        .ContatoreFisico = ""
        .IngressoFisico = ""
        .IsContatoreFisico = False
        .Reset = ""
      End With
      Dim frm As New frmEditContatore(r, Me.mTWS)
      If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
        Me.DsTab.Contatori.AddContatoriRow(r)
        Me.grdContatori.Refresh()
      End If
      frm.Dispose()
    Else
      Dim r As DS.DsVariabili.ContascattiRow = DsTab.Contascatti.NewRow
      With r
        .Ore = ""
        .Min = ""
        .Sec = ""
        .Avviamenti = ""
        .Reset = ""
        .Input = ""
      End With
      Dim frm As New frmEditContascatti(r, Me.mTWS)
      If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
        Me.DsTab.Contascatti.AddContascattiRow(r)
        Me.grdContascatti.Refresh()
      End If
      frm.Dispose()
    End If
    Me.mModificato = True
    Me.btnApplica.Enabled = Me.mModificato
  End Sub

  Private Sub grdContatori_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdContatori.DoubleClick
    ' Row is -1 when the grid has no current row.
    If Me.grdContatori.Row > -1 Then
      ' The dialog edits the bound DataRow in place, so on OK the row becomes Modified and is
      ' picked up by the next apply.
      Dim frm As New frmEditContatore(CType(CType(Me.grdContatori(Me.grdContatori.Row), DataRowView).Row, DS.DsVariabili.ContatoriRow), Me.mTWS)
      If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
        Me.grdContatori.Refresh()
        Me.mModificato = True
        Me.btnApplica.Enabled = Me.mModificato
      End If
      frm.Dispose()
    End If
  End Sub

  Private Sub grdContascatti_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdContascatti.DoubleClick
    If Me.grdContascatti.Row > -1 Then
      Dim frm As New frmEditContascatti(CType(CType(Me.grdContascatti(Me.grdContascatti.Row), DataRowView).Row, DS.DsVariabili.ContascattiRow), Me.mTWS)
      If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
        Me.grdContascatti.Refresh()
        Me.mModificato = True
        Me.btnApplica.Enabled = Me.mModificato
      End If
      frm.Dispose()
    End If
  End Sub

  Private Sub mnuCancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCancella.Click
    ' Deletes from the last selected row back to the first, so removing a row does not shift the
    ' positions of selections still waiting to be deleted.
    For k As Integer = Me.grdContatori.SelectedRows.Count - 1 To 0 Step -1
      Me.grdContatori.Row = Me.grdContatori.SelectedRows.Item(k)
      Me.grdContatori.Delete()
    Next
    Me.mModificato = True
    Me.btnApplica.Enabled = Me.mModificato
  End Sub

  Private Sub CM_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CM.Popup
    ' Shows the delete item only when at least one counter row is selected.
    Me.mnuCancella.Visible = Me.grdContatori.SelectedRows.Count > 0
  End Sub

  Private Sub mnuCancellaD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCancellaD.Click
    For k As Integer = Me.grdContascatti.SelectedRows.Count - 1 To 0 Step -1
      Me.grdContascatti.Row = Me.grdContascatti.SelectedRows.Item(k)
      Me.grdContascatti.Delete()
    Next
    Me.mModificato = True
    Me.btnApplica.Enabled = Me.mModificato
  End Sub

  Private Sub CMD_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD.Popup
    ' Same rule for the contascatti context menu.
    Me.mnuCancellaD.Visible = Me.grdContascatti.SelectedRows.Count > 0
  End Sub

#Region " IChiusura "

  Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
    Get
      ' OK always returns True, so the data is always reported as valid.
      Return Me.OK
    End Get
  End Property

  Public Property Modificato() As Boolean Implements IChiusura.Modificato
    Get
      Return mModificato
    End Get
    Set(ByVal Value As Boolean)
      mModificato = Value
    End Set
  End Property

  Public Sub Salva() Implements IChiusura.Salva
    ' Saving through IChiusura runs the same write-back as the Apply button.
    Me.btnApplica_Click(Nothing, Nothing)
  End Sub

#End Region
End Class
