' Lets the user choose which variables go into a log group. The left grid, grdVar, shows the
' available variables from a dataset table that addVariables rebuilds. The right grid, grdLog, is
' bound straight to mVarLogGroup.Variabili, so each button edits the group in place. Moving right
' turns selected rows into VarLog entries, with the group capped at 1000. Moving left deletes
' entries and rebuilds the available list. The up and down buttons shift selected entries by one
' position. Row selection is handled by hand: MouseDown toggles a row and sets a flag, and
' SelChange cancels any selection change made without that flag.
Namespace Finestre
Public Class frmSceltaVarLog

    Private mTWS As TWS
    ''' <summary>
    ''' When True, addVariables offers BOOL variables and module bits.
    ''' </summary>
    Private mBool As Boolean
    ''' <summary>
    ''' When True, addVariables offers non-BOOL variables and calculated variables.
    ''' </summary>
    Private mAna As Boolean
    ''' <summary>
    ''' The group being edited; every handler changes its Variabili list directly rather than a
    ''' copy.
    ''' </summary>
    Private mVarLogGroup As VarLogGroup

    ''' <summary>
    ''' The parameters come in the order ana then bool, unlike the field order, so callers must pass
    ''' the analog flag first.
    ''' </summary>
    Public Sub New(ByVal tws As TWS, ByVal ana As Boolean, ByVal bool As Boolean, ByVal varLogGroup As VarLogGroup)
        MyBase.New()

        InitializeComponent()

        mTWS = tws
        mBool = bool
        mAna = ana
        mVarLogGroup = varLogGroup
    End Sub

    ''' <summary>
    ''' Scans the group linearly and matches on NomeVar, which btnDX_Click sets to the variable's
    ''' Nome, so a variable already in the group is not offered again.
    ''' </summary>
    Private Function isPresent(ByVal nome As String) As Boolean
        For Each logItem As VarLog In mVarLogGroup.Variabili
            If logItem.NomeVar = nome Then
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Captions are set before binding, and addVariables must run before checkMaxItems so both
    ''' grids are filled when btnDX is first enabled or disabled.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET

        With grdVar
            .Columns("Modulo").Caption = ZNET.TestiNs.TestiLoc.IntestazioniTabelle.Modulo
            .Columns("Nome").Caption = ZNET.TestiNs.TestiLoc.IntestazioniTabelle.Nome
            .Columns("TipoDato").Caption = ZNET.TestiNs.TestiLoc.IntestazioniTabelle.TipoDato
        End With

        With grdLog
            .Columns("Nome").Caption = ZNET.TestiNs.TestiLoc.IntestazioniTabelle.Nome
            .Columns("NomeVar").Caption = ZNET.TestiNs.TestiLoc.IntestazioniTabelle.Variabile
            ' Binding to the list itself means grdLog.Delete removes VarLog items from the group,
            ' which is what lets btnSX_Click and the later isPresent checks see the removal.
            .SetDataBinding(mVarLogGroup.Variabili, String.Empty, True)
        End With

        addVariables()

        checkMaxItems()

        ' Fix per visualizzazione VS
        Me.Width = Me.Width - 1
        Me.Height = Me.Height + 1
    End Sub

    ''' <summary>
    ''' Rebuilds the available list from scratch on each call, so it can be rerun after removals.
    ''' Sources are read in order: PLC variables, calculated variables, the RTU1 module if present,
    ''' then each module. Only items with IsOK set and not already in the group are added.
    ''' </summary>
    Private Sub addVariables()
        mDsVar.Clear()

        Dim Modulo As Moduli.Modulo
        ' PLC variables are labelled with the localized PLC-variables text in the module column.
        For Each Variable As Variabili.Variable In mTWS.Variables
            With Variable
                If .IsOK Then
                    If Not isPresent(.Nome) Then
                        ' The two flags are independent: both True offers every type, both False
                        ' offers nothing from this loop.
                        If mBool Then
                            If .TipoDato = ZNET.Variabili.TipiDatoVar.BOOL Then
                                mDsVar.SceltaVarLog.AddSceltaVarLogRow(ZNET.TestiNs.TestiLoc.frmMain.VariabiliPLC, .Indirizzo, .ID, .TipoDato.ToString, .Nome, .Descrizione, .UdM)
                            End If
                        End If
                        If mAna Then
                            If Not .TipoDato = ZNET.Variabili.TipiDatoVar.BOOL Then
                                mDsVar.SceltaVarLog.AddSceltaVarLogRow(ZNET.TestiNs.TestiLoc.frmMain.VariabiliPLC, .Indirizzo, .ID, .TipoDato.ToString, .Nome, .Descrizione, .UdM)
                            End If
                        End If
                    End If
                End If
            End With
        Next


        '' modulo calcolato
        For Each Variable As Variabili.Variable In mTWS.Telecontrollo.VariabiliCalcolate
            With Variable
                If .IsOK Then
                    If Not isPresent(.Nome) Then
                        ' Calculated variables depend only on mAna and are added whatever their
                        ' TipoDato.
                        If mAna Then
                            mDsVar.SceltaVarLog.AddSceltaVarLogRow(ZNET.TestiNs.TestiLoc.frmMain.VariabiliCalcolate, .Indirizzo, .ID, .TipoDato.ToString, .Nome, .Descrizione, .UdM)
                        End If
                    End If
                End If
            End With
        Next

        ' RTU1 rows use the module's NomeTipo alone as their module label.
        If mTWS.IsRTU1 Then
            Modulo = mTWS.ModuloRTU1

            For Each Variable As Variabili.Variable In Modulo.Variables
                With Variable
                    If .IsOK Then
                        If Not isPresent(.Nome) Then
                            If mBool Then
                                If .TipoDato = ZNET.Variabili.TipiDatoVar.BOOL Then
                                    mDsVar.SceltaVarLog.AddSceltaVarLogRow(Modulo.NomeTipo, .Indirizzo, .ID, .TipoDato.ToString, .Nome, .Descrizione, .UdM)
                                End If
                            End If
                            If mAna Then
                                If Not .TipoDato = ZNET.Variabili.TipiDatoVar.BOOL Then
                                    mDsVar.SceltaVarLog.AddSceltaVarLogRow(Modulo.NomeTipo, .Indirizzo, .ID, .TipoDato.ToString, .Nome, .Descrizione, .UdM)
                                End If
                            End If
                        End If
                    End If
                End With
            Next
            ' Bits are listed only under mBool, with the type text "Boolean" and an empty UdM
            ' because a bit carries no unit here.
            If mBool Then
                For Each Bit As Variabili.VariableBit In Modulo.Bits
                    With Bit
                        If .IsOK Then
                            If Not isPresent(.Nome) Then
                                mDsVar.SceltaVarLog.AddSceltaVarLogRow(Modulo.NomeTipo, .Indirizzo, .ID, "Boolean", .Nome, .Descrizione, String.Empty)
                            End If
                        End If
                    End With
                Next
            End If
        End If

        For Each Modulo In mTWS.Moduli
            For Each Variable As Variabili.Variable In Modulo.Variables
                With Variable
                    If .IsOK Then
                        If Not isPresent(.Nome) Then
                            If mBool Then
                                If .TipoDato = ZNET.Variabili.TipiDatoVar.BOOL Then
                                    ' Module label is the address left-padded to two characters,
                                    ' then " - " and NomeTipo; address 3 gives " 3 - " followed by
                                    ' the type name.
                                    mDsVar.SceltaVarLog.AddSceltaVarLogRow(Modulo.Indirizzo.ToString.PadLeft(2) & " - " & Modulo.NomeTipo, .Indirizzo, .ID, .TipoDato.ToString, .Nome, .Descrizione, .UdM)
                                End If
                            End If
                            If mAna Then
                                If Not .TipoDato = ZNET.Variabili.TipiDatoVar.BOOL Then
                                    mDsVar.SceltaVarLog.AddSceltaVarLogRow(Modulo.Indirizzo.ToString.PadLeft(2) & " - " & Modulo.NomeTipo, .Indirizzo, .ID, .TipoDato.ToString, .Nome, .Descrizione, .UdM)
                                End If
                            End If
                        End If
                    End If
                End With
            Next
            If mBool Then
                For Each Bit As Variabili.VariableBit In Modulo.Bits
                    With Bit
                        If .IsOK Then
                            If Not isPresent(.Nome) Then
                                mDsVar.SceltaVarLog.AddSceltaVarLogRow(Modulo.Indirizzo.ToString.PadLeft(2) & " - " & Modulo.NomeTipo, .Indirizzo, .ID, "Boolean", .Nome, .Descrizione, String.Empty)
                            End If
                        End If
                    End With
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only sets the result; the group was already changed by the other handlers as the user
    ''' worked.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Replaces the selection with the double-clicked row, then moves it as if btnDX were pressed.
    ''' A double-click outside any cell leaves the selection empty, and btnDX then does nothing.
    ''' </summary>
    Private Sub grdVar_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdVar.MouseDoubleClick
        Dim row, col As Integer

        With CType(sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid)
            .SelectedRows.Clear()
            If .CellContaining(e.X, e.Y, row, col) Then
                .SelectedRows.Add(row)
            End If
        End With

        btnDX.PerformClick()
    End Sub

    ''' <summary>
    ''' Same as the left grid's double-click, but removes the clicked entry through btnSX.
    ''' </summary>
    Private Sub grdLog_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdLog.MouseDoubleClick
        Dim row, col As Integer

        With CType(sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid)
            .SelectedRows.Clear()
            If .CellContaining(e.X, e.Y, row, col) Then
                .SelectedRows.Add(row)
            End If
        End With

        btnSX.PerformClick()
    End Sub

    Private Sub grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        With CType(sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid)
            .SelectedRows.Clear()
            If .Row >= 0 Then .SelectedRows.Add(.Row)
        End With
    End Sub

    ''' <summary>
    ''' The group holds at most 1000 entries. With 998 entries, 2 remain and btnDX stays enabled; at
    ''' 1000 it is disabled.
    ''' </summary>
    Private Sub checkMaxItems()
        Dim rimanenti As Integer = 1000 - mVarLogGroup.Variabili.Count
        btnDX.Enabled = rimanenti > 0
    End Sub

    ''' <summary>
    ''' Copies the selected row indexes and sorts them ascending, because SelectedRows follows click
    ''' order. The callers rely on this order for their boundary checks and for deleting from the
    ''' end.
    ''' </summary>
    Private Function getSortedList(ByVal list As C1.Win.C1TrueDBGrid.SelectedRowCollection) As List(Of Integer)
        Dim selectedList As New List(Of Integer)
        For i As Integer = 0 To list.Count - 1
            selectedList.Add(list(i))
        Next
        selectedList.Sort()

        Return selectedList
    End Function

    Private Sub btnDX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDX.Click
        ' Limits how many rows are moved. With 5 rows selected and 3 slots left, only the first 3
        ' in sorted order are added and deleted, and the other 2 stay in grdVar.
        Dim rimanenti As Integer = 1000 - mVarLogGroup.Variabili.Count

        With grdVar
            If .SelectedRows.Count > 0 Then
                Dim selectedList As List(Of Integer) = getSortedList(.SelectedRows)

                Dim logItem As VarLog
                Dim var As DS.DsVariabili.SceltaVarLogRow
                For i As Integer = 0 To Math.Min(selectedList.Count, rimanenti) - 1
                    ' Maps the grid row index to its DataRowView to reach the typed dataset row.
                    var = CType(CType(.Item(selectedList(i)), DataRowView).Row, DS.DsVariabili.SceltaVarLogRow)
                    logItem = New VarLog
                    logItem.Nome = var.Nome
                    ' Nome starts equal to the variable name; NomeVar is the key isPresent matches
                    ' on.
                    logItem.NomeVar = var.Nome
                    logItem.UdM = var.UdM
                    mVarLogGroup.Variabili.Add(logItem)
                Next
                ' Deletes from the highest index down so that each deletion does not shift the
                ' rows still to be deleted.
                For i As Integer = Math.Min(selectedList.Count, rimanenti) - 1 To 0 Step -1
                    .Delete(selectedList(i))
                Next

                ' Both grids are rebound because one handler changed both the dataset and the
                ' group list.
                .Rebind(True)
                grdLog.Rebind(True)
            End If
        End With

        checkMaxItems()
    End Sub

    ''' <summary>
    ''' Deletes selected entries from the end, then rebuilds the available list so the removed names
    ''' reappear now that isPresent no longer finds them.
    ''' </summary>
    Private Sub btnSX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSX.Click
        With grdLog
            If .SelectedRows.Count > 0 Then
                Dim selectedList As List(Of Integer) = getSortedList(.SelectedRows)

                For i As Integer = selectedList.Count - 1 To 0 Step -1
                    .Delete(selectedList(i))
                Next

                addVariables()
                grdVar.Rebind(True)
                .Rebind(True)
            End If
        End With

        checkMaxItems()
    End Sub

    ''' <summary>
    ''' Processes the selection in ascending order, and each item swaps with its upper neighbour.
    ''' With rows 2 and 3 selected, the item at 2 moves to 1, pushing the old row 1 to 2. The item
    ''' at 3 then moves to 2, pushing that row to 3. The block ends at rows 1 and 2 in the same
    ''' order.
    ''' </summary>
    Private Sub btnSU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSU.Click
        With grdLog
            If .SelectedRows.Count > 0 Then
                Dim selectedList As List(Of Integer) = getSortedList(.SelectedRows)

                ' Se l'ultimo è la prima riga non faccio nulla
                If selectedList(0) = 0 Then
                    Exit Sub
                End If

                Dim pos As Integer
                Dim logItem As VarLog
                Dim newPosList As New List(Of Integer)
                For i As Integer = 0 To selectedList.Count - 1
                    pos = selectedList(i)

                    ' Salvo la nuova posizione
                    newPosList.Add(pos - 1)

                    ' Elimino l'oggetto dalla posizione attuale
                    logItem = CType(.Item(pos), VarLog)
                    mVarLogGroup.Variabili.Remove(logItem)

                    ' Lo reinserisco nella nuova posizione
                    mVarLogGroup.Variabili.Insert(pos - 1, logItem)
                Next

                ' Rebinding clears the grid's view of the old order, so the selection is rebuilt
                ' from newPosList afterwards to follow the moved items.
                .Rebind(True)

                'Deseleziono tutto
                .SelectedRows.Clear()

                ' Riseleziono le posizioni nuove
                For i As Integer = 0 To newPosList.Count - 1
                    .SelectedRows.Add(newPosList(i))
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Mirrors btnSU_Click but walks the selection in descending order. With rows 1 and 2 of 5
    ''' selected, the item at 2 moves to 3, then the item at 1 moves to 2, keeping the block intact.
    ''' </summary>
    Private Sub btnGiu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGiu.Click
        With grdLog
            If .SelectedRows.Count > 0 Then
                Dim selectedList As List(Of Integer) = getSortedList(.SelectedRows)

                ' Se l'ultimo è l'ultima riga non faccio nulla
                Dim pos As Integer
                ' The count comes from the group list because grdLog is bound to it.
                Dim rowCount As Integer = mVarLogGroup.Variabili.Count
                If selectedList(selectedList.Count - 1) = rowCount - 1 Then
                    Exit Sub
                End If

                Dim logItem As VarLog
                Dim newPosList As New List(Of Integer)
                ' Because of this descending walk, newPosList is filled from the bottom up; the
                ' order does not matter when reselecting.
                For i As Integer = selectedList.Count - 1 To 0 Step -1
                    pos = selectedList(i)

                    ' Salvo la nuova posizione
                    newPosList.Add(pos + 1)

                    ' Elimino l'oggetto dalla posizione attuale
                    logItem = CType(.Item(pos), VarLog)
                    mVarLogGroup.Variabili.Remove(logItem)

                    ' Lo reinserisco nella nuova posizione
                    mVarLogGroup.Variabili.Insert(pos + 1, logItem)
                Next

                .Rebind(True)

                'Deseleziono tutto
                .SelectedRows.Clear()

                ' Riseleziono le posizioni nuove
                For i As Integer = 0 To newPosList.Count - 1
                    .SelectedRows.Add(newPosList(i))
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Set by grd_MouseDown and consumed by the next grd_SelChange, so that change is let through.
    ''' </summary>
    Private mChangingSelection As Boolean = False
    ''' <summary>
    ''' Makes a plain click toggle a row, giving multi-selection without modifier keys. A click on a
    ''' selected row removes it, and any other click adds the row.
    ''' </summary>
    Private Sub grd_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdVar.MouseDown, grdLog.MouseDown
        mChangingSelection = True
        With CType(sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid)
            Dim rowIndex As Integer
            Dim colIndex As Integer
            .CellContaining(e.X, e.Y, rowIndex, colIndex)
            ' Only a click that lands on a cell, with neither index -1, changes the selection.
            If rowIndex <> -1 AndAlso colIndex <> -1 Then
                Dim selectedRowId As Integer = .SelectedRows.IndexOf(rowIndex)
                If selectedRowId <> -1 Then
                    .SelectedRows.RemoveAt(selectedRowId)
                Else
                    .SelectedRows.Add(rowIndex)
                End If
            End If
        End With
    End Sub

    Private Sub grd_SelChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.CancelEventArgs) Handles grdVar.SelChange, grdLog.SelChange
        '' annullo sempre il cambio selezione
        '' così facendo posso gestire tutto io
        If Not mChangingSelection Then
            e.Cancel = True
        End If
        ' Cleared every time, so only the one selection change that follows a mouse-down is
        ' allowed; later grid-driven changes are cancelled again.
        mChangingSelection = False
    End Sub
End Class
End Namespace
