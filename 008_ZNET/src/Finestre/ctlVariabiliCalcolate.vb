' Edits the computed variables of the telecontrol held by a TWS object. On load each variable
' becomes a row of a typed DataTable that is bound to the grid. New, edit, delete and CSV import
' change only that table and call modifica. Apply, OK and Salva then rebuild the telecontrol's
' collection from the table in fromFrm. Names are checked against the standard variables, the bit
' variables and the rows already present, and grid cells turn red when NomeVar does not resolve.
Imports Dratefen
Imports Dratefen.Common
Imports Dratefen.Common.FormUtility
Imports ZNET.TestiNs
Imports Landador.Extensions


Namespace Finestre
''' <summary>
''' Through IChiusura the host can read DatiOK and Modificato and can call Salva.
''' </summary>
Public Class ctlVariabiliCalcolate
    Implements IChiusura

    Private mEP As New ErrorProvider(Me)
    ''' <summary>
    ''' Set by modifica and cleared by load, Apply and Cancel. fromFrm rebuilds the collection only
    ''' while this is True.
    ''' </summary>
    Private mModificato As Boolean
    ''' <summary>
    ''' Supplies the collection that is both read on load and rewritten on apply, plus the name
    ''' lookups and the log.
    ''' </summary>
    Private mTWS As TWS
    Private Const FilterCSV As String = "File CSV (*.csv)|*.csv"
    ''' <summary>
    ''' The first import line must equal this text after trimming. Its four ';'-separated fields
    ''' also set how many columns every data line must have.
    ''' </summary>
    Private Const IMP_EXP_INTESTAZIONE As String = "Name;NomeVar;Calcolo;Description"
    Private Const IMP_EXP_SEP As String = ";"

    Public Sub New(tws As TWS)

        InitializeComponent()
        mTWS = tws
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        intestazioneColonne()
        caricaTabella(DsVar.VarCalcolata, mTWS.Telecontrollo.VariabiliCalcolate)
        ' Loaded rows are accepted so they start as Unchanged, which lets later edits and
        ' deletions show in RowState.
        DsVar.VarCalcolata.AcceptChanges()
        mModificato = False
        btnApplica.Enabled = False
    End Sub
    Private Sub intestazioneColonne()
        miCancella.Text = TestiLoc.Common.cmCancella
        miEsporta.Text = TestiLoc.Common.cmEsporta
        miImporta.Text = TestiLoc.Common.cmImporta
        With grd
            .Columns("Nome").Caption = TestiLoc.IntestazioniTabelle.Nome
            .Columns("NomeVar").Caption = TestiLoc.IntestazioniTabelle.Variabile
            .Columns("Descrizione").Caption = TestiLoc.IntestazioniTabelle.Descrizione
            .Columns("Calcolo").Caption = TestiLoc.IntestazioniTabelle.Calcolo
        End With
    End Sub


    ''' <summary>
    ''' The arguments go in the order of AddVarCalcolataRow's parameters (Nome, Descrizione, Calcolo
    ''' text, NomeVar), not the order of the CSV columns.
    ''' </summary>
    Private Sub caricaTabella(table As DS.DsVariabili.VarCalcolataDataTable, vars As Variabili.Variables)
        For Each var As Variabili.Variable In vars
            table.AddVarCalcolataRow(var.Nome, var.Descrizione, var.CalcoloToString, var.NomeVar)
        Next
    End Sub

    Private Sub toFrm()
    End Sub

    ''' <summary>
    ''' Any change made without modifica is not written back, because mModificato gates the rebuild.
    ''' </summary>
    Private Sub fromFrm()
        If mModificato Then
            Dim var As Variabili.Variable
            Dim i As Integer = 0
            ' The collection is emptied and refilled, so rows removed from the table disappear
            ' from the telecontrol.
            mTWS.Telecontrollo.VariabiliCalcolate.Clear()
            ' AcceptChanges physically removes rows marked Deleted, so the loop below never reads
            ' the fields of a deleted row, which would throw.
            DsVar.VarCalcolata.AcceptChanges()
            For i = 0 To DsVar.VarCalcolata.Count - 1
                Dim row As DS.DsVariabili.VarCalcolataRow = DsVar.VarCalcolata(i)
                var = New Variabili.Variable()
                With var
                    .Enabled = True
                    .Nome = row.Nome
                    .NomeVar = row.NomeVar
                    ' Calcolo is stored as text and parsed back here. Text that is neither a
                    ' TipoCalcolo name nor a number makes Enum.Parse throw, and the rebuild stops
                    ' partway.
                    .Calcolo = DirectCast([Enum].Parse(GetType(Variabili.TipoCalcolo), row.Calcolo), Variabili.TipoCalcolo)
                    .Descrizione = row.Descrizione
                    .TipoDato = Variabili.TipiDatoVar.REAL
                End With
                mTWS.Telecontrollo.VariabiliCalcolate.Add(var)
            Next
        End If
        ' This is set even when mModificato was False.
        mTWS.Modificato = True
    End Sub


    Private Sub eventiValidazione(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub modifica()
        mModificato = True
        ' Apply is enabled only while OK is enabled too.
        btnApplica.Enabled = btnOK.Enabled AndAlso mModificato
    End Sub

    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        fromFrm()
        mModificato = False
        btnApplica.Enabled = False
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' PerformClick raises Click only on an enabled button, so with no pending change OK just
        ' disposes the control.
        btnApplica.PerformClick()
        Me.Dispose()
    End Sub
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' The table edits are dropped without reaching the telecontrol.
        mModificato = False
        btnApplica.Enabled = False
        Me.Dispose()
    End Sub

    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If (e.KeyCode = Windows.Forms.Keys.F1) Then
            ' The help topic comes from the selected tab's Tag, which must be set or ToString
            ' fails.
            Config.HTMLHelp.VisualizzaTopic(tc.SelectedTab.Tag.ToString(), Nothing)
        End If
    End Sub
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(tc.SelectedTab.Tag.ToString(), Nothing)
    End Sub
#Region " IChiusura "
    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            ' Data counts as valid exactly when the OK button is enabled.
            Return btnOK.Enabled
        End Get
    End Property

    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return mModificato
        End Get
        Set(ByVal value As Boolean)
            mModificato = value
        End Set
    End Property

    Public Sub Salva() Implements IChiusura.Salva
        ' Like OK, this saves only if Apply is currently enabled.
        btnApplica.PerformClick()
    End Sub
#End Region

    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        Dim variabile As New Variabili.Variable
        ' The dialog fills the new Variable directly and also receives the table. A row is added
        ' only when the dialog returns OK.
        Dim f As New frmEditVariabileCalcolata(variabile, mTWS, DsVar.VarCalcolata)
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            With variabile
                DsVar.VarCalcolata.AddVarCalcolataRow(.Nome, .Descrizione, .CalcoloToString, .NomeVar)
            End With
            ' Rebind makes the grid show the newly added row.
            grd.Rebind(True)
            modifica()
        End If
    End Sub


    Private Sub grd_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles grd.MouseDoubleClick
        Dim col As Integer, row As Integer
        If CType(sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid).CellContaining(e.X, e.Y, row, col) Then
            Dim varRow As DS.DsVariabili.VarCalcolataRow = getVarFromRow(row)
            ' A detached Variable is built from the row so that a cancelled dialog leaves the row
            ' untouched.
            Dim var As New Variabili.Variable() With {.Enabled = True, .Nome = varRow.Nome, .NomeVar = varRow.NomeVar, .Calcolo = DirectCast([Enum].Parse(GetType(Variabili.TipoCalcolo), varRow.Calcolo), Variabili.TipoCalcolo), .Descrizione = varRow.Descrizione, .TipoDato = Variabili.TipiDatoVar.REAL}
            Dim f As New frmEditVariabileCalcolata(var, mTWS, DsVar.VarCalcolata)
            If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' On OK the edited values are copied back into the same DataRow, which marks it
                ' Modified.
                varRow.Nome = var.Nome
                varRow.NomeVar = var.NomeVar
                varRow.Calcolo = var.CalcoloToString
                varRow.Descrizione = var.Descrizione
                modifica()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A right-click moves the current row to the clicked cell, or to -1 outside the cells, so the
    ''' context menu acts on what was clicked.
    ''' </summary>
    Private Sub grd_MouseDown(sender As Object, e As MouseEventArgs) Handles grd.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim grd As C1.Win.C1TrueDBGrid.C1TrueDBGrid = CType(sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid)
            grd.Focus()
            Dim col As Integer, row As Integer
            If grd.CellContaining(e.X, e.Y, row, col) Then
                grd.Row = row
            Else
                grd.Row = -1
            End If
        End If
    End Sub

    Private Sub miCancella_Click(sender As Object, e As EventArgs) Handles miCancella.Click
        With grd
            'Cancella le righe selezionate
            If .SelectedRows.Count = 0 Then .Delete()
            For i As Integer = .SelectedRows.Count - 1 To 0 Step -1
                '1. seleziona la riga...
                .Row = .SelectedRows(i)
                '2. la cancella
                .Delete()
            Next i
        End With
        ' This runs even when nothing was deleted.
        modifica()
    End Sub

    Private Sub cms_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cms.Opening
        With grd
            Dim col As Integer, row As Integer
            Dim mouseLocation As Point = .PointToClient(Windows.Forms.Control.MousePosition)
            ' Delete is offered when the pointer is over a cell or rows are selected.
            miCancella.Enabled = .CellContaining(mouseLocation.X, mouseLocation.Y, col, row) OrElse .SelectedRows.Count > 0
        End With
        ' Rows.Count includes rows marked Deleted, so Export can be enabled when every row has
        ' been removed.
        miEsporta.Enabled = DsVar.VarCalcolata.Rows.Count > 0
    End Sub

    Private Sub miEsporta_Click(sender As Object, e As EventArgs) Handles miEsporta.Click
        Dim dialog As New SaveFileDialog()
        dialog.Filter = FilterCSV
        dialog.FilterIndex = 1
        dialog.RestoreDirectory = True
        If dialog.ShowDialog() = DialogResult.OK Then
            Try
                Dim exportStr As String = getExportStr(DsVar.VarCalcolata)
                Landador.Utils.FileUtils.WriteToFile(exportStr, dialog.FileName, True)
                ' Write and format errors are logged, not shown in a dialog.
                mTWS.Log.WriteInfo("File {0} esportato con successo.".FormatWith(dialog.FileName))
            Catch ex As Exception
                mTWS.Log.WriteError(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes the header, then one line per row with fields in header order. For example, Nome T1,
    ''' NomeVar V1, Calcolo Max and Descrizione d give "T1;V1;Max;d".
    ''' </summary>
    Private Function getExportStr(vars As DS.DsVariabili.VarCalcolataDataTable) As String
        Dim res As String = IMP_EXP_INTESTAZIONE & vbCrLf
        For Each row As DS.DsVariabili.VarCalcolataRow In vars
            ' Rows marked Deleted are skipped, because reading their fields would throw.
            If row.RowState = DataRowState.Deleted Then Continue For
            res &= row.Nome & ";" & row.NomeVar & ";" & row.Calcolo.ToString() & ";" & row.Descrizione & vbCrLf
        Next

        Return res
    End Function

    Private Sub miImporta_Click(sender As Object, e As EventArgs) Handles miImporta.Click
        Dim dialog As New OpenFileDialog()
        dialog.Filter = FilterCSV
        dialog.FilterIndex = 1
        dialog.RestoreDirectory = True
        dialog.CheckFileExists = True
        dialog.Multiselect = False

        If dialog.ShowDialog() = DialogResult.OK Then
            Try
                Dim readStr As String = Landador.Utils.FileUtils.ReadFromFile(dialog.FileName)
                doImport(readStr)
            Catch ex As Exception
                mTWS.Log.WriteError(ex.Message)
            End Try
            ' Rebind and modifica run even when the read or the import failed.
            grd.Rebind(True)
            modifica()
        End If

    End Sub

    Private Sub doImport(s As String)
        Dim vars As DS.DsVariabili.VarCalcolataDataTable = DsVar.VarCalcolata
        ' Lines are split on CRLF and blank lines are dropped. A file that uses only LF arrives as
        ' one line and is ignored.
        Dim rows() As String = s.Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)

        Dim cols() As String = New String() {IMP_EXP_SEP}
        ' At least the header and one data line are required. Otherwise, or when the header
        ' differs, the table is left as it was.
        If rows.Length >= 2 Then
            If rows(0).Trim() = IMP_EXP_INTESTAZIONE Then
                'salta l'intestazione
                Dim numCols As Integer = IMP_EXP_INTESTAZIONE.Split(cols, StringSplitOptions.None).Length
                ' The import replaces the table rather than merging. Clearing and accepting
                ' removes the old rows outright.
                vars.Clear()
                vars.AcceptChanges()
                For i As Integer = 1 To rows.Length - 1
                    ' Lines that do not split into exactly four fields are logged and skipped, and
                    ' the import carries on.
                    cols = rows(i).Trim().Split(IMP_EXP_SEP.ToCharArray(), StringSplitOptions.None)
                    If cols.Length = numCols Then
                        Dim errStr As String = String.Empty
                        If Not tryGetVarFromRow(cols, vars, errStr) Then
                            mTWS.Log.WriteError(TestiLoc.Common.ImportErrorCSV & ": " & errStr)
                        End If
                    Else
                        mTWS.Log.WriteError(TestiLoc.Common.ImportErrorCSV)
                    End If
                Next
                Exit Sub
            Else
                mTWS.Log.WriteError(TestiLoc.Common.ImportErrorCSV)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds a Variable from one CSV line and adds it as a row only if its name is free. On
    ''' failure it returns False with the reason in errorStr.
    ''' </summary>
    Private Function tryGetVarFromRow(cols() As String, vars As DS.DsVariabili.VarCalcolataDataTable, ByRef errorStr As String) As Boolean
        Dim var As New Variabili.Variable()
        Try
            errorStr = System.String.Empty
            With var
                .Enabled = True
                .Nome = cols(0).Trim()
                .NomeVar = cols(1).Trim()
                ' The Calcolo field is not trimmed, and IsDefined with a string matches exact
                ' names only. A surrounding space, a different case or a numeric value therefore
                ' falls back to Min.
                If [Enum].IsDefined(GetType(Variabili.TipoCalcolo), cols(2)) Then
                    .Calcolo = DirectCast([Enum].Parse(GetType(Variabili.TipoCalcolo), cols(2)), Variabili.TipoCalcolo)
                Else
                    .Calcolo = Variabili.TipoCalcolo.Min
                End If
                .Descrizione = cols(3).Trim()
                .TipoDato = Variabili.TipiDatoVar.REAL
            End With
        Catch ex As Exception
            errorStr = ex.Message
            Return False
        End Try
        ' Checking against the table also rejects a name repeated later in the same file, because
        ' earlier lines are already rows.
        If isNomeOK(var.Nome) Then
            vars.AddVarCalcolataRow(var.Nome, var.Descrizione, var.CalcoloToString, var.NomeVar)
        Else
            errorStr = TestiLoc.Allarme.NomeVariabileErrato.FormatWith(var.Nome)
            Return False
        End If
        Return True
    End Function

    Private Sub grd_OwnerDrawCell(sender As Object, e As C1.Win.C1TrueDBGrid.OwnerDrawCellEventArgs) Handles grd.OwnerDrawCell
        Dim dr As DS.DsVariabili.VarCalcolataRow = getVarFromRow(e.Row)
        ' A cell is painted red when NomeVar names neither a standard variable nor a bit variable.
        If dr IsNot Nothing AndAlso Not isNomeVarOK(dr.NomeVar) Then
            e.Style.BackColor = Drawing.Color.Red
        End If
    End Sub

    Private Function getVarFromRow(row As Integer) As DS.DsVariabili.VarCalcolataRow
        ' Maps a grid row index to its typed DataRow through the bound DataRowView.
        Return CType(CType(grd(row), DataRowView).Row, DS.DsVariabili.VarCalcolataRow)
    End Function

    ''' <summary>
    ''' True when the name resolves to either a standard variable or a bit variable.
    ''' </summary>
    Private Function isNomeVarOK(nomeVar As String) As Boolean
        Dim std As Variabili.Variable = mTWS.GetVariabileFromName(nomeVar)
        Dim bit As Variabili.VariableBit = mTWS.GetVariabileBitFromName(nomeVar)
        If std IsNot Nothing OrElse bit IsNot Nothing Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The name is free only if it is not a standard variable, not a bit variable and not the Nome
    ''' of any row already in the table.
    ''' </summary>
    Private Function isNomeOK(nome As String) As Boolean
        Dim nomeUp As String = nome
        Dim std As Variabili.Variable = mTWS.GetVariabileFromName(nomeUp)
        Dim bit As Variabili.VariableBit = mTWS.GetVariabileBitFromName(nomeUp)
        If std IsNot Nothing OrElse bit IsNot Nothing OrElse DsVar.VarCalcolata.FindByNome(nomeUp) IsNot Nothing Then
            Return False
        Else
            Return True
        End If
    End Function

End Class
End Namespace
