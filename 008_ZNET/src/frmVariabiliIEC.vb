''' <summary>
''' Edits the IEC variable list of a TWS object through a grid bound to a typed DataTable, and
''' writes the edits back to `mPlcTWS.IEC870.Variabili` only when Apply, OK or Salva runs `applica`.
''' On load the table is filled from the collection in the same order, and `AcceptChanges` is
''' called, so row states afterwards show only user edits. `applica` relies on that order: row N
''' maps to variable N, and rows past the end of the collection are new. Add and change events on
''' the table, and deletes from the context menu, set the modified flag and enable Apply. The
''' dialogs for editing a row share the same dataset.
''' </summary>
Public Class frmVariabiliIEC
    Implements ZNET.IChiusura

    Private lModificato As Boolean
    Private mPlcTWS As TWS
    ''' <summary>
    ''' WithEvents lets the table's events reach `modifica`. It is only assigned at the end of
    ''' `caricaTabella`, so the rows added while loading raise none of the handlers below.
    ''' </summary>
    Private WithEvents mTabVarIEC As DS.DsVariabili.VarIECDataTable

    Public Sub New(ByVal t As TWS)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mPlcTWS = t

    End Sub


    ''' <summary>
    ''' Adds one row per variable in collection order, so each row's index equals its variable's
    ''' index in the collection, which `applica` needs.
    ''' </summary>
    Private Sub caricaTabella(ByVal tab As DS.DsVariabili.VarIECDataTable, ByVal vars As VariabiliIEC)
        Dim v As VariableIEC
        For Each v In vars
            With v
                tab.AddVarIECRow(.TypeID, .Address, .Quantity, .Threshold, .LowLimit, .HiLimit, .VariableName)
            End With
        Next
        mTabVarIEC = tab
    End Sub


    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Me.DesignMode Then Exit Sub

        caricaTabella(DsVar.VarIEC, mPlcTWS.IEC870.Variabili)

        ' Marks every loaded row as Unchanged, so `applica` copies back only rows the user later
        ' modified, added or deleted.
        DsVar.VarIEC.AcceptChanges()

        lModificato = False
        btnApplica.Enabled = False

        tc.SelectedIndex = 0

    End Sub


    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        applica()
    End Sub


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Applies the pending edits, if any, before closing.
        btnApplica_Click(Nothing, Nothing)
        Me.Close()
    End Sub


    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' Clearing the flag leaves the collection untouched, and the edits in the table are not
        ' applied.
        lModificato = False
        btnApplica.Enabled = False
        Me.Close()
    End Sub


    ''' <summary>
    ''' Rows marked Deleted stay in the table until `AcceptChanges`, so row index and variable index
    ''' stay aligned during the first loop. For example, with 3 variables, deleting row 1 and adding
    ''' one row gives 4 rows: rows 0 to 2 map to the variables, and row 3 is appended as a new
    ''' variable.
    ''' </summary>
    Private Sub applica()
        If Not lModificato Then Exit Sub

        Dim i As Integer
        Dim riga As DS.DsVariabili.VarIECRow
        Dim var As VariableIEC

        'rimette le cose come sono in mPLCTWS
        Dim count As Integer = 0
        Dim count2 As Integer = 0
        Dim varsNP As New VariabiliIEC

        ' Only the RowState of a Deleted row is read here, since its field values are no longer
        ' readable. The variable is queued in `varsNP` rather than removed, because changing the
        ' collection while enumerating it would break the For Each.
        For Each var In mPlcTWS.IEC870.Variabili
            riga = DsVar.VarIEC(count)
            With riga
                Select Case .RowState
                    Case DataRowState.Unchanged
                    Case DataRowState.Modified
                        var.TypeID = .TypeID
                        var.Address = .Address
                        var.Quantity = .Quantity
                        var.Threshold = .Threshold
                        var.LowLimit = .LowLimit
                        var.HiLimit = .HiLimit
                        var.VariableName = .VariableName
                    Case DataRowState.Deleted
                        varsNP.Add(var)
                End Select
            End With
            count += 1
        Next

        ' Rows past the last existing variable were added by the user, and each one becomes a new
        ' variable appended to the collection.
        For i = count To DsVar.VarIEC.Count - 1
            riga = DsVar.VarIEC(i)
            var = New VariableIEC
            With riga
                var.TypeID = .TypeID
                var.Address = .Address
                var.Quantity = .Quantity
                var.Threshold = .Threshold
                var.LowLimit = .LowLimit
                var.HiLimit = .HiLimit
                var.VariableName = .VariableName
                mPlcTWS.IEC870.Variabili.Add(var)
            End With
        Next

        ' Drops the Deleted rows and resets all states, so that after the removals below the table
        ' and the collection line up again by index.
        DsVar.VarIEC.AcceptChanges()

        'ripulisce la collezione mPlcTWS.IEC870.Variabili
        For Each var In varsNP
            mPlcTWS.IEC870.Variabili.Remove(var)
        Next

        lModificato = False
        btnApplica.Enabled = lModificato

    End Sub


    ''' <summary>
    ''' Always returns True, so `DatiOK` is always True.
    ''' </summary>
    Private Function OK() As Boolean
        'controllo della validità dei dati inseriti
        'Se ci sono errori ritorna False

        Return True
    End Function


    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.F1 Then
            ' The Tag of the selected page gives the help topic.
            Config.HTMLHelp.VisualizzaTopic(tc.SelectedPage.Tag.ToString, Nothing)
        End If
    End Sub


    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(tc.SelectedPage.Tag.ToString, Nothing)
    End Sub


    Private Sub grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.DoubleClick
        Dim frm As frmEditVarIEC
        If grd.SelectedRows.Count > 0 Then
            ' Passes the selected row index, or -1 when nothing is selected.
            frm = New frmEditVarIEC(mPlcTWS, DsVar, grd.SelectedRows(0))
        Else
            frm = New frmEditVarIEC(mPlcTWS, DsVar, -1)
        End If
        frm.ShowDialog()
    End Sub


    Private Sub grd_SelChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.CancelEventArgs) Handles grd.SelChange
        'gestione selezione multipla
        grd.SelectedRows.Clear()
        ' Keeps the selection to the current row only.
        grd.SelectedRows.Add(grd.Row)
    End Sub


    Private Sub grd_RowColChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles grd.RowColChange
        'gestione selezione multipla
        grd.SelectedRows.Clear()
        grd.SelectedRows.Add(grd.Row)
    End Sub


    Private Sub btnAddVariable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddVariable.Click
        Dim frm As New frmEditVarIEC(mPlcTWS, DsVar, -1)
        frm.ShowDialog()
    End Sub


    Private Sub mnuCancella_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCancella.Click
        Dim i As Integer
        ' Makes each selected row current, then deletes it, working from the last selected row
        ' down.
        For i = grd.SelectedRows.Count - 1 To 0 Step -1
            grd.Row = grd.SelectedRows(i)
            grd.Delete()
        Next
        lModificato = True
        btnApplica.Enabled = lModificato

    End Sub


    Private Sub CM_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CM.Popup
        ' The Delete item is only shown when some row is selected.
        mnuCancella.Visible = (grd.SelectedRows.Count > 0)
    End Sub

#Region " Implementazione IChiusura "

    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            Return OK()
        End Get
    End Property


    ''' <summary>
    ''' Setting this does not change the Apply button.
    ''' </summary>
    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return lModificato
        End Get
        Set(ByVal Value As Boolean)
            lModificato = Value
        End Set
    End Property


    Public Sub Salva() Implements IChiusura.Salva
        applica()
    End Sub

#End Region

    'La funzione seguente va invocata ogni volta che vengono apportate delle modifiche
    'controlli del form collegati ad oggetti db dall'utente
    Private Sub modifica()
        lModificato = True
        btnApplica.Enabled = lModificato
    End Sub

    ''' <summary>
    ''' Adding, changing or deleting any row marks the form as modified.
    ''' </summary>
    Private Sub mTabVarIEC_TableNewRow(ByVal sender As System.Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles mTabVarIEC.TableNewRow
        modifica()
    End Sub

    Private Sub mTabVarIEC_VarIECRowChanged(ByVal sender As System.Object, ByVal e As ZNET.DS.DsVariabili.VarIECRowChangeEvent) Handles mTabVarIEC.VarIECRowChanged
        modifica()
    End Sub

    Private Sub mTabVarIEC_VarIECRowDeleted(ByVal sender As System.Object, ByVal e As ZNET.DS.DsVariabili.VarIECRowChangeEvent) Handles mTabVarIEC.VarIECRowDeleted
        modifica()
    End Sub

End Class
