' Two WinForms user controls edit the lists of an S401 module's dataset: one shows the functions
' table ("Funzioni") and the other the readings table ("Letture"). Each must receive Init with a
' TWS and an S401 before use, because Init takes the module's dataset and binds the grid to it. In
' both, double-clicking opens an edit dialog for the selected row, and deleting goes through the
' module rather than the grid. Both paths raise Modificato, so a host listening through IMCControl
' learns of the change. The functions control also fills its three operand columns from the
' readings table, and it refreshes them only in Init and in ObjectToControl.
Imports LandaDor.Controlli.StyleSelector
Imports Landador.Utility
Imports Landador.Controlli
Imports ZNET.Moduli
Imports ZNET.TestiNs
Public Class ctlS401Funzioni
    Inherits System.Windows.Forms.UserControl
    Implements IMCControl

    Private mTWS As TWS
    Private mS401 As Moduli.S401
    Private mIndex As Integer = 0
    Private mModificato As Boolean
    Private mStarted As Boolean = False
    Private mDS As dsS401

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' The dataset must be set before addInputIDValues runs, because that method reads mDS.Letture.
    ''' The grid is bound only after the operand lists are in place.
    ''' </summary>
    Public Sub Init(ByVal tws As TWS, ByVal m As S401)
        Me.mTWS = tws
        Me.mS401 = m
        Me.mDS = m.DataSetS401

        ' The operation-code drop-down takes its rows from the S401_Funzioni member of
        ' Config.TabLingua.
        Me.dpOperationCode.SetDataBinding(Config.TabLingua, "S401_Funzioni", True)

        grd.Splits(0).DisplayColumns("OperationCode").Button = False

        addInputIDValues()
        Me.grd.SetDataBinding(Me.mDS, "Funzioni", True)
    End Sub

    ''' <summary>
    ''' Each of the columns InputID1 to InputID3 is rebuilt with one item per reading, keyed by its
    ''' zero-based position as a string. Clearing first keeps repeated calls from adding duplicates.
    ''' For example, with readings A and B each column gets "0"→A, "1"→B and finally "255"→"", so a
    ''' stored 255 shows as a blank cell.
    ''' </summary>
    Private Sub addInputIDValues()
        Dim i As Integer

        For i = 1 To 3

            Dim lvl As C1.Win.C1TrueDBGrid.ValueItemCollection = grd.Columns("InputID" & i).ValueItems.Values
            lvl.Clear()

            Dim n As Integer

            For n = 0 To Me.mDS.Letture.Count - 1
                Dim v1 As New C1.Win.C1TrueDBGrid.ValueItem(n.ToString, Me.mDS.Letture(n).Description)
                lvl.Add(v1)
            Next

            Dim v As New C1.Win.C1TrueDBGrid.ValueItem("255", String.Empty)
            lvl.Add(v)

            lvl = Nothing

        Next
    End Sub

    ''' <summary>
    ''' Nothing runs in the designer; at run time the column captions are replaced with localized
    ''' headings.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then Return

        With Me.grd
            .Columns("Description").Caption = TestiLoc.IntestazioniTabelle.Nome
            .Columns("Udm").Caption = TestiLoc.IntestazioniTabelle.MeasureUnit
            .Columns("OperationCode").Caption = TestiLoc.IntestazioniTabelle.OperationCode
            .Columns("InputID1").Caption = TestiLoc.IntestazioniTabelle.Operando & "1"
            .Columns("InputID2").Caption = TestiLoc.IntestazioniTabelle.Operando & "2"
            .Columns("InputID3").Caption = TestiLoc.IntestazioniTabelle.Operando & "3"
        End With
        With Me.dpOperationCode
            .Columns("Nome").Caption = TestiLoc.IntestazioniTabelle.Nome
        End With

    End Sub


    ''' <summary>
    ''' Any selection change is reduced to a single selected row, the current one, so index 0 of
    ''' SelectedRows is always the row the user is on.
    ''' </summary>
    Private Sub grd_SelChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.CancelEventArgs) Handles grd.SelChange
        grd.SelectedRows.Clear()
        grd.SelectedRows.Add(grd.Row)
    End Sub

    ''' <summary>
    ''' Moving the cursor with the keyboard or mouse keeps that single selection in step with the
    ''' current row.
    ''' </summary>
    Private Sub grd_RowColChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles grd.RowColChange
        grd.SelectedRows.Clear()
        grd.SelectedRows.Add(grd.Row)
    End Sub

    ''' <summary>
    ''' The dialog gets the index of the first selected row, or -1 when nothing is selected. Only an
    ''' OK result raises Modificato, and the dialog is disposed on every path.
    ''' </summary>
    Private Sub grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.DoubleClick
        Dim frm As frmS401Funzioni

        If grd.SelectedRows.Count > 0 Then
            frm = New frmS401Funzioni(Me.mTWS, Me.mS401, grd.SelectedRows.Item(0))
        Else
            frm = New frmS401Funzioni(Me.mTWS, Me.mS401, -1)
        End If

        If frm.ShowDialog() = DialogResult.OK Then
            OnModificato(e)
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' The removal is done by the module on the current row. Cancelling the grid's own delete stops
    ''' the row from being deleted a second time.
    ''' </summary>
    Private Sub grd_BeforeDelete(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.CancelEventArgs) Handles grd.BeforeDelete
        Me.mS401.RemoveFunzione(Me.grd.Row)
        e.Cancel = True
        OnModificato(e)
    End Sub

    ''' <summary>
    ''' Removes the current row through the module without raising Modificato, unlike the grid's
    ''' delete path. If rows remain, the current row is selected again.
    ''' </summary>
    Public Sub CancellaFunzione()
        Me.mS401.RemoveFunzione(Me.grd.Row)

        If Me.mDS.Funzioni.Count > 0 Then
            grd.SelectedRows.Clear()
            grd.SelectedRows.Add(grd.Row)
        End If
    End Sub

    ''' <summary>
    ''' Selects row 0 only when nothing is selected and the table has at least one row.
    ''' </summary>
    Public Sub SelFirstRow()
        If Me.grd.SelectedRows.Count = 0 Then
            If Me.mDS.Funzioni.Count > 0 Then
                grd.SelectedRows.Clear()
                grd.SelectedRows.Add(0)
            End If
        End If
    End Sub

#Region "IMCControl"

    ''' <summary>
    ''' Has no body; changes made here reach the data through the edit dialogs and the module's
    ''' remove methods.
    ''' </summary>
    Public Sub ControlToObject() Implements IMCControl.ControlToObject
    End Sub

    ''' <summary>
    ''' Rebuilds the operand lists so that readings added elsewhere appear. It returns early if Init
    ''' has not yet set the dataset.
    ''' </summary>
    Public Sub ObjectToControl() Implements IMCControl.ObjectToControl
        If Me.mDS Is Nothing Then Return
        Me.addInputIDValues()
    End Sub

    Public ReadOnly Property IsModificato() As Boolean Implements IMCControl.IsModificato
        Get
            Return Me.mModificato
        End Get
    End Property

    Public ReadOnly Property IsOK() As Boolean Implements IMCControl.IsOK
        Get
            ' No validation is done, so the host always sees this control as valid.
            Return True
        End Get
    End Property

    Public Event Modificato As System.EventHandler Implements IMCControl.Modificato
    Protected Sub OnModificato(ByVal e As System.EventArgs)
        RaiseEvent Modificato(Me, e)
    End Sub
    ''' <summary>
    ''' The explicit interface member forwards to OnModificato, so a host holding only IMCControl
    ''' can raise the event.
    ''' </summary>
    Private Sub IMCControl_OnModificato(ByVal e As System.EventArgs) Implements IMCControl.OnModificato
        Me.OnModificato(e)
    End Sub


#End Region

End Class


''' <summary>
''' Works the same way as the functions control, but is bound to the readings table and has no
''' operand value lists.
''' </summary>
Public Class ctlS401Letture
    Inherits System.Windows.Forms.UserControl
    Implements IMCControl

    Private mTWS As TWS
    Private mS401 As Moduli.S401
    Private mIndex As Integer = 0
    Private mModificato As Boolean
    Private mStarted As Boolean = False
    Private mDS As dsS401

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.


    End Sub

    Public Sub Init(ByVal tws As TWS, ByVal m As S401)
        Me.mTWS = tws
        Me.mS401 = m
        Me.mDS = m.DataSetS401

        Me.grd.SetDataBinding(Me.mDS, "Letture", True)
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then Return

        With Me.grd
            .Columns("Description").Caption = TestiLoc.IntestazioniTabelle.Nome
            .Columns("Udm").Caption = TestiLoc.IntestazioniTabelle.MeasureUnit
            .Columns("SlaveAddress").Caption = TestiLoc.IntestazioniTabelle.SlaveAddress
            .Columns("Type").Caption = TestiLoc.IntestazioniTabelle.Type
            .Columns("Address").Caption = TestiLoc.IntestazioniTabelle.Indirizzo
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

    ''' <summary>
    ''' The dialog receives the selected row index, or -1 when nothing is selected. Modificato is
    ''' raised only on OK.
    ''' </summary>
    Private Sub grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.DoubleClick
        Dim frm As frmS401Letture

        If grd.SelectedRows.Count > 0 Then
            frm = New frmS401Letture(Me.mTWS, Me.mS401, grd.SelectedRows.Item(0))
        Else
            frm = New frmS401Letture(Me.mTWS, Me.mS401, -1)
        End If

        If frm.ShowDialog() = DialogResult.OK Then
            OnModificato(e)
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' The reading is removed through the module, and the grid's own delete is cancelled so the row
    ''' is not deleted twice.
    ''' </summary>
    Private Sub grd_BeforeDelete(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.CancelEventArgs) Handles grd.BeforeDelete
        Me.mS401.RemoveLettura(Me.grd.Row)
        e.Cancel = True
        OnModificato(e)
    End Sub

    ''' <summary>
    ''' Like CancellaFunzione, this removes the current row without raising Modificato and then
    ''' reselects the current row if any remain.
    ''' </summary>
    Public Sub CancellaLettura()

        Me.mS401.RemoveLettura(Me.grd.Row)

        If Me.mDS.Letture.Count > 0 Then
            grd.SelectedRows.Clear()
            grd.SelectedRows.Add(grd.Row)
        End If

    End Sub

    Public Sub SelFirstRow()
        If Me.grd.SelectedRows.Count = 0 Then
            If Me.mDS.Letture.Count > 0 Then
                grd.SelectedRows.Clear()
                grd.SelectedRows.Add(0)
            End If
        End If
    End Sub

#Region "IMCControl"

    Public Sub ControlToObject() Implements IMCControl.ControlToObject
    End Sub

    ''' <summary>
    ''' Has no body, because this control keeps no derived lists that would need refreshing.
    ''' </summary>
    Public Sub ObjectToControl() Implements IMCControl.ObjectToControl

    End Sub

    Public ReadOnly Property IsModificato() As Boolean Implements IMCControl.IsModificato
        Get
            Return Me.mModificato
        End Get
    End Property

    Public ReadOnly Property IsOK() As Boolean Implements IMCControl.IsOK
        Get
            Return True
        End Get
    End Property

    Public Event Modificato As System.EventHandler Implements IMCControl.Modificato
    Protected Sub OnModificato(ByVal e As System.EventArgs)
        RaiseEvent Modificato(Me, e)
    End Sub
    Private Sub IMCControl_OnModificato(ByVal e As System.EventArgs) Implements IMCControl.OnModificato
        Me.OnModificato(e)
    End Sub

#End Region

End Class
