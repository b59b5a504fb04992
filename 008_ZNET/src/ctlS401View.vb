' Lets the user reorder the entries of the module's View table and switch them on or off through
' an editable copy, ViewOrdine, which adds a 1-based position and a display name. ObjectToControl
' builds ViewOrdine from View, and the up and down buttons swap neighbouring rows. Every change
' goes through OnModificato, which first writes ViewOrdine back into View through ControlToObject.
' Init must be called before either copy direction, since both return without doing anything while
' the dataset is unset.
#Region " Using "

Imports Landador

#End Region

Public Class ctlS401View
    Inherits System.Windows.Forms.UserControl
    Implements IMCControl

    Private mTWS As TWS
    Private mS401 As ZNET.Moduli.S401
    Private mIndex As Integer = 0
    Private mModificato As Boolean
    Private mDS As dsS401
    Private mStarted As Boolean = False


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Sub Init(ByVal tws As TWS, ByVal m As ZNET.Moduli.S401)
        mTWS = tws
        mS401 = m
        mDS = m.DataSetS401

        grd.SetDataBinding(mDS, "ViewOrdine", True)
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If DesignMode Then Return

        With grd
            .Columns("Ordine").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Npuntato
            .Columns("Enabled").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Enabled
            .Columns("Nome").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Descrizione
        End With

        btnSU.Image = New Icon(Icons.Up_05, New Size(16, 16)).ToBitmap()
        btnGiu.Image = New Icon(Icons.Down_05, New Size(16, 16)).ToBitmap()

    End Sub

    Private Sub grd_SelChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.CancelEventArgs) Handles grd.SelChange
        grd.SelectedRows.Clear()
        grd.SelectedRows.Add(grd.Row)
    End Sub

    Private Sub grd_RowColChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles grd.RowColChange
        grd.SelectedRows.Clear()
        grd.SelectedRows.Add(grd.Row)
    End Sub

    ''' <summary>
    ''' Only edits in column 1, the enabled flag, count as a change.
    ''' </summary>
    Private Sub grd_ColEdit(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles grd.ColEdit
        Select Case (e.ColIndex)
            Case 1  'Abilitato.
                OnModificato(e)
        End Select
    End Sub

    Private Sub btnSU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSU.Click
        ' Moves the current row up by swapping it with the row above: the current row gets
        ' position r, and a copy of the row above, given position r+1, is inserted one slot lower
        ' after the original is removed. For r = 2 the current row ends at index 1 with Ordine 2,
        ' and the former row 1 lands at index 2 with Ordine 3.
        Dim r As Integer = grd.Row
        If r > 0 Then
            grd.Columns("Ordine").Value = r
            Dim row1 As dsS401.ViewOrdineRow = mDS.ViewOrdine.NewViewOrdineRow
            With mDS.ViewOrdine(r - 1)
                row1.Data_ID = .Data_ID
                row1.Enabled = .Enabled
                row1.Mode = .Mode
                row1.Nome = .Nome
                row1.Ordine = r + 1
            End With
            mDS.ViewOrdine.Rows.RemoveAt(r - 1)
            mDS.ViewOrdine.Rows.InsertAt(row1, r)
            grd.Rebind(True)
            OnModificato(e)
            grd.Row = r - 1
            ' When the moved row ends at the top, the selection is set to row 0 directly.
            If r = 1 Then
                grd.SelectedRows.Clear()
                grd.SelectedRows.Add(r - 1)
            End If
        End If
    End Sub

    Private Sub btnGiu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGiu.Click
        Dim r As Integer = grd.Row
        ' Mirrors the up move: the current row gets position r+2, and a copy of the row below,
        ' given position r+1, is inserted at index r. For r = 0 the former row 1 moves to index 0
        ' with Ordine 1, and the current row moves to index 1 with Ordine 2.
        If r < grd.RowCount - 1 Then

            grd.Columns("Ordine").Value = r + 2

            Dim row2 As dsS401.ViewOrdineRow = mDS.ViewOrdine.NewViewOrdineRow
            With mDS.ViewOrdine(r + 1)
                row2.Data_ID = .Data_ID
                row2.Enabled = .Enabled
                row2.Mode = .Mode
                row2.Nome = .Nome
                row2.Ordine = r + 1
            End With
            mDS.ViewOrdine.Rows.RemoveAt(r + 1)
            mDS.ViewOrdine.Rows.InsertAt(row2, r)
            grd.Rebind(True)
            OnModificato(e)
            grd.Row = r + 1
        End If
    End Sub

    Public Sub ControlToObject() Implements IMCControl.ControlToObject
        If mDS Is Nothing Then Return
        ' View is rebuilt in the current ViewOrdine row order, so the move buttons change the
        ' order stored in View; AcceptChanges then marks the rebuilt rows as unchanged.
        mDS.View.Clear()
        Dim i As Integer
        For i = 0 To mDS.ViewOrdine.Count - 1
            With mDS.ViewOrdine(i)
                mDS.View.AddViewRow(.Enabled, .Mode, .Data_ID)
            End With
        Next
        mDS.View.AcceptChanges()


        mModificato = False
    End Sub

    Public Sub ObjectToControl() Implements IMCControl.ObjectToControl
        If mDS Is Nothing Then Return

        mDS.ViewOrdine.Clear()

        Dim nome As String
        Dim i As Integer
        For i = 0 To mDS.View.Count - 1
            With mDS.View(i)
                ' Codes below 20 index Letture directly, and codes from 20 upward index Funzioni
                ' after subtracting 20, so code 21 takes its name from Funzioni(1).
                If .Data_ID < 20 Then
                    nome = mDS.Letture.Item(.Data_ID).Description
                Else
                    nome = mDS.Funzioni.Item(.Data_ID - 20).Description
                End If
                ' Positions are numbered from 1 in View order.
                mDS.ViewOrdine.AddViewOrdineRow(.Enabled, .Mode, .Data_ID, i + 1, nome)
            End With
        Next
    End Sub

    Public ReadOnly Property IsModificato() As Boolean Implements IMCControl.IsModificato
        Get
            Return mModificato
        End Get
    End Property

    Public ReadOnly Property IsOK() As Boolean Implements IMCControl.IsOK
        Get
            Return True
        End Get
    End Property

    Public Event Modificato As EventHandler Implements IMCControl.Modificato

    Protected Sub OnModificato(ByVal e As EventArgs) Implements IMCControl.OnModificato
        ' ControlToObject clears the flag, so it has to run before the flag is set to True here.
        ControlToObject()
        mModificato = True

        RaiseEvent Modificato(Me, e)
    End Sub


End Class
