' Shows the current project's notes in a grid and lets the user add, edit and delete them, but
' only while the project is recording. Init is the central refresh: it reloads the notes table,
' restores the selected row and updates the buttons. Init runs after each OK from frmNote, after a
' deletion, on the refresh button, and when a StateChanged event shows the recording flag has
' flipped.
Namespace ZNET
Public Class ctlNote

    Private WithEvents mPrj As Project
    ''' <summary>
    ''' Recording value seen by the last Init, so checkRecording reloads only when recording
    ''' actually changes.
    ''' </summary>
    Private mLastRecording As Boolean

    ''' <summary>
    ''' Grid column indexes: ID is 0, so Timestamp, Code and Description are 1, 2 and 3.
    ''' </summary>
    Private Enum columnName
        ID = 0
        Timestamp
        Code
        Description
    End Enum

    ''' <summary>
    ''' Fills mDsDR.Notes from the project, or empties it when there is no project or it is not
    ''' recording, keeping the selected row across the reload.
    ''' </summary>
    Sub Init()
        Dim rowSel As Integer = 1
        ' If the grid fails to report its selection, rowSel stays at 1.
        Try
            If Not Me.grd.IsDisposed Then
                rowSel = Me.grd.RowSel
            End If
        Catch ex As Exception
        End Try
        mPrj = Progetto

        If mPrj Is Nothing OrElse Not mPrj.Recording Then
            mDsDR.Notes.Clear()
            mLastRecording = False
            ' Marks the cleared table unchanged so the removed rows are not left pending as
            ' deletions.
            mDsDR.Notes.AcceptChanges()
        Else
            mPrj.GetNotes(mDsDR.Notes)
            mLastRecording = mPrj.Recording
        End If

        Try
            If Not Me.grd.IsDisposed Then
                ' Clamps the row to at least 1. A saved row of 5 with Rows.Count 5 is not
                ' reselected, since 5 is not below 5.
                If (rowSel <= 0) Then rowSel = 1
                If (rowSel < Me.grd.Rows.Count) Then Me.grd.Select(rowSel, 1)
            End If
        Catch ex As Exception
        End Try
        enableButtons()
    End Sub

    Private Sub enableButtons()
        Dim val As Boolean = mPrj IsNot Nothing AndAlso mPrj.Recording
        btnAdd.Enabled = val
        Try
            ' Modify and delete also need a valid selection, and are disabled if reading it
            ' throws.
            btnModify.Enabled = val AndAlso Me.grd.Selection.IsValid
        Catch ex As Exception
            btnModify.Enabled = False
        End Try
        btnDelete.Enabled = btnModify.Enabled
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Dispose()
    End Sub

    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim bs As Landador.Controlli.BlendFill = bp.Style.Blend
        bs.Style = Landador.Controlli.BlendStyle.Vertical
        bs.StartColor = GradientColor2
        bs.FinishColor = GradientColor1
        grd.Styles("Fixed").BackColor = GradientColor1
        setHeaderText()

    End Sub

    Private Sub setHeaderText()

        With Me.grd
            .Cols(columnName.Code).Caption = Risorse.Testi.Code
            .Cols(columnName.Description).Caption = Landador.Testi.TestiComuni.Descrizione


        End With

    End Sub

    Private Sub checkRecording()
        Dim newVal As Boolean
        If mPrj Is Nothing Then
            newVal = False
        Else
            newVal = mPrj.Recording
        End If

        If mLastRecording <> newVal Then
            Init()
        End If
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Using frm As New frmNote()
        If frm.ShowDialog = DialogResult.OK Then
            Me.Init()
        End If
        End Using
    End Sub

    Private Sub btnAggiorna_Click(sender As Object, e As EventArgs) Handles btnAggiorna.Click
        Me.Init()
    End Sub

    Private Sub mPrj_StateChanged(sender As Object, e As StateChangedEventArgs) Handles mPrj.StateChanged
        ' Init runs only on a recording change, but the buttons are refreshed for every state
        ' change.
        Me.checkRecording()
        enableButtons()
    End Sub

    ''' <summary>
    ''' A double-click on a data cell cancels the grid's default handling and opens that row's note
    ''' in frmNote.
    ''' </summary>
    Private Sub grd_BeforeDoubleClick(sender As Object, e As C1.Win.C1FlexGrid.BeforeMouseDownEventArgs) Handles grd.BeforeDoubleClick
        Dim g As C1.Win.C1FlexGrid.C1FlexGrid = DirectCast(sender, C1.Win.C1FlexGrid.C1FlexGrid)
        Dim hit As C1.Win.C1FlexGrid.HitTestInfo = g.HitTest(e.X, e.Y)
        If hit.Type = C1.Win.C1FlexGrid.HitTestTypeEnum.Cell Then
            e.Cancel = True
            If g Is grd Then
                Dim row As dsDR.NotesRow = DirectCast(CType(grd.Rows(hit.Row).DataSource, DataRowView).Row, dsDR.NotesRow)
                Using frm As New frmNote(row)
                If frm.ShowDialog = DialogResult.OK Then
                    Me.Init()
                End If
                End Using
            End If
        End If

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim sel As C1.Win.C1FlexGrid.CellRange = grd.Selection
        If sel.IsValid Then
            ' Walks the selection from bottom to top, deleting each note by ID and reloading after
            ' each one.
            For i As Integer = sel.BottomRow To sel.TopRow Step -1
                Dim riga As dsDR.NotesRow = DirectCast(CType(grd.Rows(i).DataSource, DataRowView).Row, dsDR.NotesRow)
                mPrj.DeleteNota(riga.ID)
                Init()
            Next
        End If

        sel = Nothing
    End Sub

    Private Sub btnModify_Click(sender As Object, e As EventArgs) Handles btnModify.Click
        Dim sel As C1.Win.C1FlexGrid.CellRange = grd.Selection


        If sel.IsValid Then
            ' Opens one edit dialog per selected row, bottom row first. Each OK reloads the list.
            For i As Integer = sel.BottomRow To sel.TopRow Step -1
                Dim riga As dsDR.NotesRow = DirectCast(CType(grd.Rows(i).DataSource, DataRowView).Row, dsDR.NotesRow)

                Using frm As New frmNote(riga)
                If frm.ShowDialog = DialogResult.OK Then
                    Me.Init()
                End If
                End Using
            Next
        End If
        sel = Nothing
    End Sub

End Class
End Namespace
