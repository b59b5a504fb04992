' Shows the module's Scritture table in a grid and lets the user open, edit or remove its rows
' through the S401 module, reporting each change through the Modificato event. Init must run
' first: it stores the module and its dataset, fills the Data_ID lookup list and then binds the
' grid. The SelChange and RowColChange handlers clear the selection and select only the current
' row, so double-click and delete act on the row under the cursor. ObjectToControl only refreshes
' the lookup list, because the grid follows the bound table directly.
#Region " Using "

Imports Landador

#End Region

Public Class ctlS401Scritture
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

        addInputIDValues()

        grd.SetDataBinding(mDS, "Scritture", True)
    End Sub

    ''' <summary>
    ''' Maps each Data_ID code to a display text for the grid: Letture entries take codes from 0
    ''' upward, Funzioni entries from 20 upward, and code 255 shows as blank. With 3 letture and 2
    ''' funzioni the codes are 0, 1, 2, 20, 21 and 255. The list is cleared first so repeated calls
    ''' do not add duplicate entries.
    ''' </summary>
    Private Sub addInputIDValues()
        With grd.Columns("Data_ID").ValueItems.Values
            .Clear()
            Dim i As Integer
            For i = 0 To mDS.Letture.Count - 1
                Dim vi As New C1.Win.C1TrueDBGrid.ValueItem(i.ToString, mDS.Letture(i).Description)
                .Add(vi)
            Next
            For i = 0 To mDS.Funzioni.Count - 1
                Dim vi As New C1.Win.C1TrueDBGrid.ValueItem((i + 20).ToString, mDS.Funzioni(i).Description)
                .Add(vi)
            Next
            Dim vi2 As C1.Win.C1TrueDBGrid.ValueItem
            vi2 = New C1.Win.C1TrueDBGrid.ValueItem("255", String.Empty)
            .Add(vi2)
        End With
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If DesignMode Then Return

        With grd
            .Columns("SlaveAddress").Caption = TestiNs.TestiLoc.IntestazioniTabelle.SlaveAddress
            .Columns("Type").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Type
            .Columns("Address").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Indirizzo
            .Columns("Data_ID").Caption = TestiNs.TestiLoc.IntestazioniTabelle.LetturaFunzione
        End With
    End Sub

    Private Sub grd_SelChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.CancelEventArgs) Handles grd.SelChange
        grd.SelectedRows.Clear()
        grd.SelectedRows.Add(grd.Row)
    End Sub

    Private Sub grd_RowColChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles grd.RowColChange
        grd.SelectedRows.Clear()
        grd.SelectedRows.Add(grd.Row)
    End Sub

    Private Sub grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.DoubleClick
        Dim frm As frmS401Scritture
        If grd.SelectedRows.Count > 0 Then
            ' The editing form receives the selected row index, or -1 when no row is selected.
            frm = New frmS401Scritture(mTWS, mS401, grd.SelectedRows.Item(0))
        Else
            frm = New frmS401Scritture(mTWS, mS401, -1)
        End If
        ' Only an OK result counts as a change; the form is disposed whatever the result.
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            OnModificato(e)
        End If
        frm.Dispose()
    End Sub

    Private Sub grd_BeforeDelete(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.CancelEventArgs) Handles grd.BeforeDelete
        ' The module performs the removal, and the grid's own delete is cancelled so only the
        ' module's removal takes effect.
        mS401.RemoveScrittura(grd.Row)
        e.Cancel = True
        OnModificato(e)
    End Sub

    Public Sub CancellaScrittura()
        mS401.RemoveScrittura(grd.Row)
        ' After the removal the selection moves to the new current row, unless the table is now
        ' empty.
        If Me.mDS.Scritture.Count > 0 Then
            grd.SelectedRows.Clear()
            grd.SelectedRows.Add(grd.Row)
        End If
    End Sub

    Public Sub SelFirstRow()
        ' Row 0 is selected only when nothing is selected yet and the table has at least one row.
        If grd.SelectedRows.Count = 0 Then
            If mDS.Scritture.Count > 0 Then
                grd.SelectedRows.Clear()
                grd.SelectedRows.Add(0)
            End If
        End If
    End Sub

    Public Sub ControlToObject() Implements IMCControl.ControlToObject
        '   Do Nothing
    End Sub

    Public Sub ObjectToControl() Implements IMCControl.ObjectToControl
        If mDS Is Nothing Then Return

        addInputIDValues()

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

    ''' <summary>
    ''' Sets the flag read by IsModificato before notifying listeners, so handlers of Modificato
    ''' already see the control as changed.
    ''' </summary>
    Protected Sub OnModificato(ByVal e As EventArgs) Implements IMCControl.OnModificato
        mModificato = True
        RaiseEvent Modificato(Me, e)
    End Sub

End Class
