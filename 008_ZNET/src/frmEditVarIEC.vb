' Edits the rows of the VarIEC table in a DsVariabili dataset one record at a time, through a
' CurrencyManager. On load, a channel index of -1 adds a new row and opens the variable picker;
' any other index opens the row at that position. Record2Form copies the current row into the
' controls and Form2Record copies them back. Navigation, new, delete, save, cancel, OK and form
' closing all go through RecordSelector_ButtonClick. Edits call UpdateSelector(True), which
' refreshes the selector buttons and the "n of m" caption, while mStarted keeps change events from
' counting until loading ends.
Imports System.ComponentModel
Imports ZNET.DS
Imports ZNET.Config.Tabelle
Imports ZNET.TestiNs
Imports Landador.Controlli.FormUtil
Imports C1.Win.C1List

Public Class frmEditVarIEC
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The index is read only in frm_Load: -1 means add a record, any other value is the position
    ''' to open.
    ''' </summary>
    Public Sub New(ByVal tws As TWS, ByVal ds As DsVariabili, ByVal indexCanale As Integer)
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent
        If Me.DesignMode Then Return
        mTws = tws
        mIndexCanale = indexCanale
        Me.DsVar = ds
    End Sub

#End Region

    ''' <summary>
    ''' WithEvents lets CurrentChanged reload the controls each time the position moves.
    ''' </summary>
    Private WithEvents bindMan As CurrencyManager

    Private mTws As TWS
    Private mIndexCanale As Integer
    ''' <summary>
    ''' Last modified flag given to UpdateSelector, which passes it to the selector's button states.
    ''' </summary>
    Private mModificato As Boolean

    ''' <summary>
    ''' Stays False while frm_Load fills the controls, so that filling does not mark the record as
    ''' modified.
    ''' </summary>
    Private mStarted As Boolean = False


    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Return

        Me.Icon = Res.CommonRes.IconZNET

        With cmbTypeID
            .Columns("Nome").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Nome
            .HoldFields()
            .DataSource = Config.Tabelle.IEC_TypeID
        End With

        bindMan = CType(Me.BindingContext(DsVar, "VarIEC"), CurrencyManager)
        If mIndexCanale = -1 Then
            ' The form is shown before AddNew so it is visible behind the picker dialog. AddNew
            ' fires CurrentChanged, which calls UpdateSelector(False), so UpdateSelector(True)
            ' must come after it.
            Me.Show()
            bindMan.AddNew()
            UpdateSelector(True)
            btnSelezionaVariabile_Click(Nothing, Nothing)
        Else
            ' Record2Form is also called directly, because CurrentChanged does not fire when the
            ' position is already equal to the index, for example 0.
            bindMan.Position = mIndexCanale
            Record2Form()
            UpdateSelector(False)
        End If

        mStarted = True
    End Sub

    Private Sub abilitazione(ByVal val As Boolean)
        cmbTypeID.Enabled = val
        txtAddress.Enabled = val
        txtThreshold.Enabled = val
        txtQuantity.Enabled = val
        txtLowLimit.Enabled = val
        txtHiLimit.Enabled = val
        btnSelezionaVariabile.Enabled = val
    End Sub


    Private Sub Record2Form()
        Dim dr As DS.DsVariabili.VarIECRow = CurrentRow()
        ' An empty table gives no row, so the controls are disabled and cleared.
        If dr Is Nothing Then
            abilitazione(False)
            cmbTypeID.SelectedIndex = -1
            lblVariableName.Text = String.Empty
        Else
            abilitazione(True)
            ' This raises SelectedValueChanged, which also refreshes lblTypeID.
            cmbTypeID.SelectedValue = dr.TypeID
            Landador.Extensions.SetValue(txtAddress, dr.Address)
            Landador.Extensions.SetValue(txtThreshold, dr.Threshold)
            Landador.Extensions.SetValue(txtQuantity, dr.Quantity)
            Landador.Extensions.SetValue(txtLowLimit, dr.LowLimit)
            Landador.Extensions.SetValue(txtHiLimit, dr.HiLimit)
            lblVariableName.Text = dr.VariableName
        End If
    End Sub

    ''' <summary>
    ''' Needs a current row; with none, dr is Nothing and the assignment throws inside Save's Try.
    ''' Decimal.ToInt32 truncates toward zero (12.7 gives 12) and throws OverflowException outside
    ''' the Int32 range.
    ''' </summary>
    Private Sub Form2Record()
        Dim dr As DS.DsVariabili.VarIECRow = CurrentRow()

        dr.TypeID = CInt(cmbTypeID.SelectedValue)
        dr.Address = Decimal.ToInt32(txtAddress.Value)
        dr.Threshold = Decimal.ToInt32(txtThreshold.Value)
        dr.Quantity = Decimal.ToInt32(txtQuantity.Value)
        dr.LowLimit = Decimal.ToInt32(txtLowLimit.Value)
        dr.HiLimit = Decimal.ToInt32(txtHiLimit.Value)
        dr.VariableName = lblVariableName.Text
    End Sub

    ''' <summary>
    ''' The result sets btnOK and the selector's state; it returns True for every record.
    ''' </summary>
    Private Function OK() As Boolean
        Return True
    End Function

    Private Sub frm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Closing cancels any pending edit, so unsaved field changes are discarded.
        RecordSelector_ButtonClick(Controlli.RecordSelector.RecordSelectorButtons.Cancel)
    End Sub

    Private Sub UpdateSelector(ByVal modificato As Boolean)
        mModificato = modificato
        Dim isOK As Boolean = Me.OK()
        Me.RecordSelector.ButtonsState( _
          mModificato, isOK, bindMan.Position, bindMan.Count, mTws.IsChannelAvailable())
        ' Position is zero-based: position 2 of 5 shows "3 of 5".
        Me.RecordSelector.Text = String.Format("{0} of {1}", bindMan.Position + 1, bindMan.Count)
        btnOK.Enabled = isOK
    End Sub

    Private Sub RecordSelector_ButtonClick(ByVal btn As Controlli.RecordSelector.RecordSelectorButtons) _
    Handles RecordSelector.ButtonClick
        Select Case btn
            Case Controlli.RecordSelector.RecordSelectorButtons.FirstRecord
                bindMan.Position = 0

            Case Controlli.RecordSelector.RecordSelectorButtons.PreviousRecord
                ' The CurrencyManager keeps Position inside 0 to Count-1, so Previous on the first
                ' row stays at 0.
                bindMan.Position -= 1

            Case Controlli.RecordSelector.RecordSelectorButtons.NextRecord
                bindMan.Position += 1

            Case Controlli.RecordSelector.RecordSelectorButtons.LastRecord
                bindMan.Position = bindMan.Count - 1

            Case Controlli.RecordSelector.RecordSelectorButtons.NewRecord
                bindMan.AddNew()
                Me.Record2Form()
                Me.UpdateSelector(True)
                btnSelezionaVariabile_Click(Nothing, Nothing)

            Case Controlli.RecordSelector.RecordSelectorButtons.DeleteRecord
                Try
                    ' With an empty table, Position is -1, RemoveAt throws, and the message box
                    ' reports it.
                    bindMan.RemoveAt(bindMan.Position)
                    Me.UpdateSelector(False)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End Try

            Case Controlli.RecordSelector.RecordSelectorButtons.Save
                Try
                    ' BeginEdit, then Form2Record, then EndCurrentEdit commits all fields
                    ' together; with no row, CurrentRowView is Nothing and the exception is shown.
                    Me.CurrentRowView.BeginEdit()
                    Me.Form2Record()
                    bindMan.EndCurrentEdit()
                    Me.UpdateSelector(False)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End Try

            Case Controlli.RecordSelector.RecordSelectorButtons.Cancel
                ' The row's values are restored first, then Record2Form shows them again in the
                ' controls.
                bindMan.CancelCurrentEdit()
                Me.Record2Form()
                Me.UpdateSelector(False)

        End Select

    End Sub

    Private Sub Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles txtAddress.ValueChanged, txtHiLimit.ValueChanged, _
     txtLowLimit.ValueChanged, txtThreshold.ValueChanged, txtQuantity.ValueChanged, _
     cmbTypeID.SelectedValueChanged, lblVariableName.TextChanged
        ' After loading, Record2Form on navigation also arrives here; bindMan_CurrentChanged then
        ' resets the flag to False.
        If Not mStarted Then Return
        UpdateSelector(True)
    End Sub

    Private Sub btnSelezionaVariabile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelezionaVariabile.Click
        Dim f As Finestre.frmSceltaVar = New Finestre.frmSceltaVar(mTws, True, True, True)
        ' Cancelling the picker keeps the old name, but the record is still marked modified.
        If f.ShowDialog() = DialogResult.OK Then
            lblVariableName.Text = f.VariabileSelezionata
        End If
        UpdateSelector(True)
    End Sub


    Private Function CurrentRow() As DS.DsVariabili.VarIECRow
        ' Checking Count avoids reading Current on an empty list, which throws.
        If bindMan.Count > 0 Then
            Return CType(CType(bindMan.Current, DataRowView).Row, DS.DsVariabili.VarIECRow)
        Else
            Return Nothing
        End If
    End Function
    Private Function CurrentRowView() As DataRowView
        If bindMan.Count > 0 Then
            Return CType(bindMan.Current, DataRowView)
        Else
            Return Nothing
        End If
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        RecordSelector_ButtonClick(Controlli.RecordSelector.RecordSelectorButtons.Save)
    End Sub


    Private Sub bindMan_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bindMan.CurrentChanged
        ' The controls are filled first, so the change events they raise are overridden by the
        ' final UpdateSelector(False).
        Record2Form()
        UpdateSelector(False)
    End Sub

    Private Sub cmbTypeID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTypeID.SelectedValueChanged
        If cmbTypeID.SelectedValue Is Nothing Then
            lblTypeID.Text = String.Empty
        Else
            ' The label shows the name that Config.GetNomeFromID returns for the selected IEC type
            ' id.
            lblTypeID.Text = Config.GetNomeFromID(Config.Tabelle.IEC_TypeID, CInt(cmbTypeID.SelectedValue))
        End If
    End Sub
End Class
