' Edits the "Scritture" rows of an S401 module's dataset, one row at a time, through a
' CurrencyManager bound to that shared dataset. record2Form copies the current row into the
' controls, and form2Record writes them back when Save or OK is pressed. aggiornaControlli
' enables, hides and resets controls according to three things: whether the chosen input ID is
' boolean, whether it comes from the input table or the function table, and the trigger settings.
' The changed handler runs aggiornaControlli and marks the record modified for every control
' event, but only once mStarted is set at the end of loading.
Imports ZNET.Moduli.S401
Imports Landador.Utils
Imports Landador.Extensions
Imports ZNET.Controlli

Public Class frmS401Scritture
    Inherits System.Windows.Forms.Form

    Private mTWS As TWS
    Private mS401 As Moduli.S401
    ''' <summary>
    ''' Row position to open; -1 opens the form on a newly added row instead.
    ''' </summary>
    Private mIndex As Integer = 0
    Private mModificato As Boolean
    ''' <summary>
    ''' Stays False until the combos are filled and the binding manager exists, so control events
    ''' raised during loading don't reach aggiornaControlli.
    ''' </summary>
    Private mStarted As Boolean = False
    Private WithEvents mBindMan As CurrencyManager
    ''' <summary>
    ''' Copy of the Modbus register type table with two rows removed, used only as the register type
    ''' combo's source.
    ''' </summary>
    Private dtRegTypeAll As DS.TabelleDS.ModbusTypeDataTable

    Public Sub New(ByVal tws As TWS, ByVal m As Moduli.S401, ByVal index As Integer)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        mTWS = tws
        mS401 = m
        mIndex = index
        ' The form edits the module's own dataset, so saved rows end up directly in the module's
        ' data.
        mDS = m.DataSetS401
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        'Combo Register Type 
        dtRegTypeAll = Modbus.DriverModbus.TabellaTipiVarModbus()
        ' The higher index is removed first so that the following RemoveAt(1) still hits the
        ' original second row.
        dtRegTypeAll.Rows.RemoveAt(2) 'Discrete Input
        dtRegTypeAll.Rows.RemoveAt(1) 'Coil Status
        dtRegTypeAll.AcceptChanges()
        ControlUtils.SetDataSourceCombo(cmbRegisterType, dtRegTypeAll)
        cmbRegisterType.SelectedIndex = 1
        'Combo data type
        ControlUtils.SetDataSourceCombo(cmbDataType, Config.Tabelle.S401OutDataType)
        ControlUtils.SetDataSourceCombo(cmbTriggerMode, Config.TabLingua.S401_TriggerMode)
        ControlUtils.SetDataSourceCombo(cmbInputID, mDS.InputID)
        mBindMan = CType(Me.BindingContext(mDS, "Scritture"), CurrencyManager)
        ' Set before the position is assigned, so the control changes made by record2Form below
        ' already run aggiornaControlli.
        mStarted = True
        If mIndex = -1 Then
            Show()
            recordSelector_ButtonClick(RecordSelector.RecordSelectorButtons.NewRecord)
        Else
            'valore da passare
            mBindMan.Position = mIndex
            record2Form() 'leggo valori dal record alla maschera
            ' Runs after record2Form because its control changes went through changed and marked
            ' the record as modified.
            updateSelector(False)
        End If
    End Sub
    ''' <summary>Legge i valori del record corrente nella maschera</summary>
    Private Sub record2Form()
        ' Only an empty table (or no binding manager) gives no row; then the controls get defaults
        ' instead.
        If currentRow() Is Nothing Then
            'new
            cmbInputID.SelectedIndex = 0
            txtIndirizzoSlave.Value = 1
            cmbRegisterType.SelectedValue = Modbus.TipoVariabiliModbus.modbusOutputRegister
            txtIndirizzo.Value = 1
            'produce evento
            cmbBit.SelectedIndex = 0
            'produce evento
            cmbTriggerMode.SelectedIndex = 0
            'produce evento
            txtWordAllarme.Value = CShort(0)
            rbIs_THR_HI.Checked = True 'Is_THR_HI
            cmbDataType.SelectedValue = Moduli.S401.InputTypeEnum.Int_16
            rbMSW.Checked = True
            rbLSW.Checked = False
            chkTriggerEnabled.Checked = False
        Else
            Dim row2 As dsS401.ScrittureRow = currentRow()
            cmbBit.SelectedIndex = 0
            cmbInputID.SelectedValue = CInt(row2.Data_ID)
            chkTriggerEnabled.Checked = row2.TriggerEnabled
            cmbTriggerMode.SelectedIndex = row2.TriggerMode
            txtWordAllarme.Value = 0 'valore di default 0
            ControlExtensions.SetValue(txtIndirizzoSlave, row2.SlaveAddress)
            cmbRegisterType.SelectedValue = row2.Type
            ControlExtensions.SetValue(txtIndirizzo, row2.Address)
            rbMSW.Checked = row2.IsMSWfirst
            rbLSW.Checked = Not row2.IsMSWfirst

            ' A boolean input is shown as Int_16, and a bit number is read only for register types
            ' above 0.
            If isInputIDBoolean(row2.Data_ID) Then
                cmbDataType.SelectedValue = Moduli.S401.InputTypeEnum.Int_16
                If row2.Type > 0 Then  'type = word e doubleword non hanno bit
                    cmbBit.SelectedIndex = row2.NumBit
                End If
            ElseIf row2.TriggerEnabled Then
                ' Modes 0 and 1 use a bit and a low/high threshold, mode 2 uses an alarm word, and
                ' any higher mode uses the stored output type.
                If row2.TriggerMode < 2 Then
                    cmbDataType.SelectedValue = Moduli.S401.OutputTypeEnum.Int_16
                    If row2.Type > 0 Then  'type = word e doubleword non hanno bit
                        cmbBit.SelectedIndex = row2.NumBit
                    End If
                    rbIs_THR_LO.Checked = row2.Is_THR_LO
                    rbIs_THR_HI.Checked = Not row2.Is_THR_LO
                ElseIf row2.TriggerMode = 2 Then
                    txtWordAllarme.Value = row2.AlarmWord
                Else
                    cmbDataType.SelectedValue = row2.OutputType
                    txtWordAllarme.Value = CShort(0)
                End If
            Else
                cmbDataType.SelectedValue = row2.OutputType
            End If
            row2 = Nothing
        End If
    End Sub
    ''' <summary>Scrive lo stato del'array della maschera</summary>
    Private Sub form2Record()
        ' Assumes a current row exists; Save checks this before calling.
        Dim row44 As dsS401.ScrittureRow = currentRow()
        row44.Data_ID = CByte(cmbInputID.SelectedValue)
        row44.SlaveAddress = CByte(txtIndirizzoSlave.Value)
        row44.Type = CInt(cmbRegisterType.SelectedValue)
        row44.Address = CInt(txtIndirizzo.Value)

        row44.TriggerEnabled = chkTriggerEnabled.Checked
        row44.TriggerMode = cmbTriggerMode.SelectedIndex
        ' Cleared first so only the threshold trigger modes (0 and 1) can store True.
        row44.Is_THR_LO = False
        If isInputIDBoolean(row44.Data_ID) Then
            ' A bit number and MSW-first are stored only for register types above 0; otherwise the
            ' previous NumBit is left as it was.
            If row44.Type > 0 Then  'type = word e doubleword non hanno bit
                row44.NumBit = CByte(cmbBit.SelectedIndex)
                row44.IsMSWfirst = True
            Else
                row44.IsMSWfirst = False
            End If
            row44.OutputType = 0
        ElseIf row44.TriggerEnabled Then
            ' Same mode split as record2Form: 0–1 threshold, 2 alarm word, higher modes keep the
            ' selected output type and word order.
            If row44.TriggerMode < 2 Then
                If row44.Type > 0 Then  'type = word e doubleword non hanno bit
                    row44.NumBit = CByte(cmbBit.SelectedIndex)
                    row44.IsMSWfirst = True
                Else
                    row44.IsMSWfirst = False
                End If
                row44.OutputType = 0
                row44.Is_THR_LO = rbIs_THR_LO.Checked
            ElseIf row44.TriggerMode = 2 Then
                row44.AlarmWord = CShort(txtWordAllarme.Value)
                row44.IsMSWfirst = False
                row44.OutputType = 0
            Else
                row44.AlarmWord = 0
                row44.IsMSWfirst = rbMSW.Checked
                row44.OutputType = CInt(cmbDataType.SelectedValue)
            End If
        Else
            row44.OutputType = CInt(cmbDataType.SelectedValue)
            row44.IsMSWfirst = rbMSW.Checked
        End If

        row44 = Nothing
    End Sub

    ''' <summary>
    ''' IDs below 20 index the Letture table directly, and the input is boolean when InputType is 1.
    ''' Higher IDs are offset into Funzioni (for example ID 23 reads Funzioni(3)) and are boolean
    ''' when that row's operation code has IsOutBool set.
    ''' </summary>
    Private Function isInputIDBoolean(ByVal id As Integer) As Boolean
        If id < 20 Then
            Dim r As dsS401.LettureRow = mDS.Letture(id)
            Return (r.InputType = 1)
        Else
            Dim r As dsS401.FunzioniRow = mDS.Funzioni(id - 20)
            Return Config.Tabelle.S401_OP.FindByID(r.OperationCode).IsOutBool
        End If
    End Function

    Private Function OK() As Boolean

        ' No validation is done: the OK button and the selector's "valid" flag are always enabled.
        Return True
    End Function

    Private Sub frm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Discards any pending edit on the current row; mBindMan is then cleared, which makes
        ' later updateSelector calls stop after setting btnOK.
        mBindMan.CancelCurrentEdit()
        mBindMan = Nothing
    End Sub

    Private Sub updateSelector(ByVal modificato As Boolean)
        mModificato = modificato
        Dim ok2 As Boolean = OK()
        btnOK.Enabled = ok2
        If mBindMan Is Nothing Then
            Return
        End If
        ' The last argument tells the selector whether fewer than 10 rows exist.
        RecordSelector.ButtonsState(mModificato, ok2, mBindMan.Position, mBindMan.Count, mBindMan.Count < 10)
        ' Position is zero-based, so the first of three rows shows "1 of 3".
        RecordSelector.Text = String.Format("{0} of {1}", mBindMan.Position + 1, mBindMan.Count)
    End Sub

    Private Sub recordSelector_ButtonClick(ByVal btn As RecordSelector.RecordSelectorButtons) Handles RecordSelector.ButtonClick
        Select Case btn
            Case RecordSelector.RecordSelectorButtons.FirstRecord
                mBindMan.Position = 0
            Case RecordSelector.RecordSelectorButtons.PreviousRecord
                mBindMan.Position -= 1
            Case RecordSelector.RecordSelectorButtons.NextRecord
                mBindMan.Position += 1
            Case RecordSelector.RecordSelectorButtons.LastRecord
                mBindMan.Position = mBindMan.Count - 1
            Case RecordSelector.RecordSelectorButtons.NewRecord
                ' Moving to the new row raises CurrentChanged, which loads it and clears the
                ' modified flag; the next call marks it modified again so it can be saved.
                mBindMan.AddNew()
                updateSelector(True)
            Case RecordSelector.RecordSelectorButtons.DeleteRecord
                Try
                    ' Removal goes through the module rather than the binding manager; any error
                    ' is shown instead of being thrown.
                    mS401.RemoveScrittura(mBindMan.Position)
                    updateSelector(False)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End Try
            Case RecordSelector.RecordSelectorButtons.Cancel
            Case RecordSelector.RecordSelectorButtons.Save
                Try
                    If Not currentRow() Is Nothing Then
                        ' The steps run in order: begin an edit, copy the controls into the row,
                        ' end the bound edit, then accept the changes so the row is no longer
                        ' pending.
                        currentRow().BeginEdit()
                        'leggo dati da maschera e li scrivo su ram

                        form2Record()
                        mBindMan.EndCurrentEdit()
                        currentRow().AcceptChanges()
                    End If
                    updateSelector(False)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End Try
            Case RecordSelector.RecordSelectorButtons.Refresh
                ' Drops unsaved edits; if no rows are left, a new row is added so the form always
                ' has one to show.
                mBindMan.CancelCurrentEdit()
                If mBindMan.Count = 0 Then
                    recordSelector_ButtonClick(RecordSelector.RecordSelectorButtons.NewRecord)
                Else
                    record2Form() 'leggo da presentation layer 
                    updateSelector(False)
                End If
        End Select
    End Sub

    Private Sub cmbInputID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInputID.SelectedIndexChanged

    End Sub

    Private Sub aggiornaControlli()
        ' With no input chosen, only the register type combo is disabled; the rest is left as it
        ' was.
        If cmbInputID.SelectedIndex = -1 Then
            cmbRegisterType.Enabled = False
        ElseIf isInputIDBoolean(CInt(cmbInputID.SelectedValue)) Then
            cmbRegisterType.Enabled = True
            gbTrigger.Enabled = False
            cmbTriggerMode.Enabled = False
            chkTriggerEnabled.Checked = False
            chkTriggerEnabled.Enabled = False
            txtWordAllarme.Enabled = False
        Else
            ' Non-boolean IDs from the input table (below 20) can't use a trigger; function IDs
            ' (20 and up) can.
            If CInt(cmbInputID.SelectedValue) < 20 Then 'Based on input table
                gbTrigger.Enabled = False
                cmbTriggerMode.Enabled = False
                chkTriggerEnabled.Checked = False
                chkTriggerEnabled.Enabled = False
                txtWordAllarme.Enabled = False
            Else
                chkTriggerEnabled.Enabled = True
            End If

            If chkTriggerEnabled.Checked Then
                ' Register type is free in trigger modes 0–1; in higher modes it is locked to the
                ' second combo entry.
                If cmbTriggerMode.SelectedIndex < 2 Then
                    cmbRegisterType.Enabled = True
                Else
                    cmbRegisterType.Enabled = False
                    cmbRegisterType.SelectedIndex = 1
                End If
                gbTrigger.Enabled = True
                cmbTriggerMode.Enabled = True
                If cmbTriggerMode.SelectedIndex = 2 Then
                    txtWordAllarme.Enabled = True
                Else
                    txtWordAllarme.Enabled = False
                    txtWordAllarme.Value = 0
                End If
            Else
                ' With no trigger, register type is locked to the second entry and the trigger
                ' mode is reset to 0.
                cmbRegisterType.Enabled = False
                cmbRegisterType.SelectedIndex = 1
                gbTrigger.Enabled = False
                cmbTriggerMode.Enabled = False
                cmbTriggerMode.SelectedIndex = 0
                txtWordAllarme.Enabled = False
            End If
        End If

        ' An enabled register type means a bit-level value. The bit combo appears only for the
        ' second entry, and the data type combo is replaced by the boolean label.
        If cmbRegisterType.Enabled Then
            If cmbRegisterType.SelectedIndex = 1 Then
                cmbBit.Visible = True
            Else
                cmbBit.Visible = False
            End If
            cmbDataType.Visible = False
            lblDataTypeBoolean.Visible = True
        Else
            cmbBit.Visible = False
            cmbDataType.Visible = True
            lblDataTypeBoolean.Visible = False
        End If
        If chkTriggerEnabled.Checked Then
            ' Alarm-word mode fixes the output data type to Bool.
            If cmbTriggerMode.SelectedIndex = 2 Then
                cmbDataType.Enabled = False
                cmbDataType.SelectedValue = Moduli.S401.OutputTypeEnum.Bool
            Else
                cmbDataType.Enabled = True
            End If
        End If

        lblBit.Visible = cmbBit.Visible
        ' Word-order options are shown only when a data type other than the first is visible.
        gbOrdinamento.Visible = (cmbDataType.Visible AndAlso cmbDataType.SelectedIndex > 0)
        ' Builds the register label by joining the type value and a four-digit address; for
        ' example a value of 4 and address 12 give "40012".
        lblRegAddress4XXXX.Text = CStr(CInt(cmbRegisterType.SelectedValue)) & txtIndirizzo.Value.ToString("0000")
    End Sub

    Private Sub changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzoSlave.ValueChanged, txtWordAllarme.ValueChanged, txtWordAllarme.TextChanged, cmbInputID.SelectedIndexChanged, cmbRegisterType.SelectedIndexChanged, rbIs_THR_LO.CheckedChanged, cmbDataType.SelectedIndexChanged, txtIndirizzo.ValueChanged, rbMSW.CheckedChanged, rbLSW.CheckedChanged, cmbBit.SelectedIndexChanged, cmbTriggerMode.SelectedIndexChanged, rbIs_THR_HI.CheckedChanged, chkTriggerEnabled.CheckedChanged
        If mStarted Then
            aggiornaControlli()
            updateSelector(True)
        End If
    End Sub


    Private Sub cmbRegisterType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRegisterType.SelectedIndexChanged
        If mStarted Then


            ' Returns when SelectedValue isn't an Integer, so the CInt in aggiornaControlli never
            ' gets another type from this handler.
            If cmbRegisterType.SelectedIndex = -1 Then Return
            If cmbRegisterType.SelectedValue.GetType IsNot GetType(Integer) Then Return
            aggiornaControlli()
        End If
    End Sub

    Private Sub btnSelezionaVariabile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelezionaVariabile.Click
    End Sub

    Private Function currentRow() As dsS401.ScrittureRow
        ' Returns Nothing when there is nothing to edit; otherwise it unwraps the DataRowView into
        ' the typed row.
        If mBindMan Is Nothing OrElse mBindMan.Count = 0 Then
            Return Nothing
        End If
        Return CType(CType(mBindMan.Current, DataRowView).Row, dsS401.ScrittureRow)
    End Function

    Private Sub mBindMan_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mBindMan.CurrentChanged
        ' Reloads first and then clears the modified flag, because the reload's control changes
        ' set it through changed.
        record2Form()
        updateSelector(False)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Saves exactly as the selector's Save button does.
        recordSelector_ButtonClick(RecordSelector.RecordSelectorButtons.Save)
    End Sub
End Class
