' Edits the rows of the "Letture" table in the S401 dataset one at a time, with a CurrencyManager
' tracking the current row and a companion View row, found by the current position, that holds the
' decimal-digits mode and the enabled flag. Moving to a row runs record2Form to fill the controls.
' Each control change then runs aggiornaControlli and updateSelector to mark the record modified.
' Save writes the controls back through form2Record and commits both rows. The mStarted flag keeps
' the change handlers idle until Load has bound the manager. A register-type index above 1 gives
' the numeric layout; 0 and 1 give the boolean layout.
Imports ZNET.Variabili
Imports ZNET.Moduli
Imports Landador.Utils
Imports Landador.Extensions
Imports ZNET.Controlli
Imports ZNET.Finestre


Public Class frmS401Letture

    Private mTWS As TWS
    Private mS401 As Moduli.S401
    ''' <summary>
    ''' Position to open at; -1 makes Load start a new record instead.
    ''' </summary>
    Private mIndex As Integer = 0
    ''' <summary>
    ''' Modified flag passed to RecordSelector.ButtonsState; control events set it and navigation or
    ''' save clears it.
    ''' </summary>
    Private mModificato As Boolean
    ''' <summary>
    ''' Stays False through InitializeComponent and the constructor, so control events raised while
    ''' the form is built are ignored.
    ''' </summary>
    Private mStarted As Boolean = False

    ''' <summary>
    ''' Bound to the Letture table in Load; CurrentChanged reloads the controls on every position
    ''' change.
    ''' </summary>
    Private WithEvents mBindMan As CurrencyManager
    ''' <summary>
    ''' Shows validation messages next to RegExTextBox2 controls, set in changed.
    ''' </summary>
    Private mEP As New ErrorProvider(Me)

    ''' <summary>
    ''' Character picker whose CharSelected event appends to txtUdm.
    ''' </summary>
    Private WithEvents frmCarSpeciali As New frmSpecialChar

    ''' <summary>
    ''' Fills the register-type, data-type and decimal-digits combos before Load, so record2Form can
    ''' set SelectedValue against existing items.
    ''' </summary>
    Public Sub New(ByVal tws As TWS, ByVal m As Moduli.S401, ByVal index As Integer)
        Me.InitializeComponent()
        mTWS = tws
        mS401 = m
        mIndex = index
        mDS = m.DataSetS401
        ControlUtils.SetDataSourceCombo(cmbRegisterType, Modbus.DriverModbus.TabellaTipiVarModbus())
        ControlUtils.SetDataSourceCombo(cmbDataType, Config.Tabelle.S401DataType)
        Config.CaricaCombo(cmbCifreDecimali, Config.TabLingua.S401_Cifre)
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        lblDataTypeBoolean.Top = cmbDataType.Top
        mBindMan = DirectCast(Me.BindingContext(mDS, "Letture"), CurrencyManager)
        mStarted = True
        ' Applies the stored advanced/basic layout before any record is shown.
        Me.cambiaModo(mTWS.Opzioni.S401_Avanzato)
        If mIndex = -1 Then
            ' The form is shown before the NewRecord step because that step focuses txtNome, which
            ' has no effect on a control that is not yet visible.
            Me.Show()
            recordSelector_ButtonClick(RecordSelector.RecordSelectorButtons.NewRecord)
        Else
            mBindMan.Position = mIndex
            Me.record2Form()

            ' Called directly because the handler only runs when the selected index changes; if
            ' record2Form left it unchanged, the enabled and visible states would not follow the
            ' loaded register type.
            cmbRegisterType_SelectedIndexChanged(Nothing, Nothing)

            ' Filling the controls fired changed, which marked the record modified; this resets
            ' the flag for a freshly loaded record.
            Me.updateSelector(False)
        End If
    End Sub

    ''' <summary>
    ''' Clamps a stored value into the control's range so that assigning Value does not throw; with
    ''' Minimum 1 and Maximum 10000, 0 gives 1, 20000 gives 10000 and 500 stays 500.
    ''' </summary>
    Private Function checkNumericUpDown(ByVal nup As NumericUpDown, ByVal val As Integer) As Integer
        If val < nup.Minimum Then
            Return Decimal.ToInt32(nup.Minimum)
        ElseIf val > nup.Maximum Then
            Return Decimal.ToInt32(nup.Maximum)
        End If
        Return val
    End Function

    ''' <summary>
    ''' Copies the current row and its View row into the controls, or loads defaults when there is
    ''' no row. Setting the controls raises their change events, so callers reset the modified flag
    ''' afterwards.
    ''' </summary>
    Private Sub record2Form()
        If Me.currentRow Is Nothing Then
            txtNome.Text = String.Empty
            txtUdm.Text = String.Empty
            txtIndirizzoSlave.Value = 1
            cmbRegisterType.SelectedValue = Modbus.TipoVariabiliModbus.modbusOutputRegister
            txtIndirizzo.Value = txtIndirizzo.Minimum
            cmbDataType.SelectedValue = Moduli.S401.InputTypeEnum.Float
            chkAverageEnabled.Checked = False
            rbMSW.Checked = True
            rbLSW.Checked = False

            rbIsOffsetTypeInt32.Checked = True
            rbIsOffsetTypeFloat.Checked = False

            rbIsScaleTypeInt32.Checked = True
            rbIsScaleTypeFloat.Checked = False


            txtScale.Value = 1
            txtOffset.Value = 0
            chkViewEnabled.Checked = True
            cmbCifreDecimali.SelectedIndex = 0

            lblModuleNumber.Text = String.Empty
            lblVariableNumber.Text = String.Empty
        Else
            With Me.currentRow
                txtNome.Text = .Description
                txtUdm.Text = .Udm
                txtIndirizzoSlave.Value = checkNumericUpDown(txtIndirizzoSlave, .SlaveAddress)
                cmbRegisterType.SelectedValue = .Type
                txtIndirizzo.Value = checkNumericUpDown(txtIndirizzo, .Address)
                ' Indexes 0 and 1 are the boolean register types; for them the stored data type
                ' and averaging are ignored and Float/unchecked are shown.
                If cmbRegisterType.SelectedIndex > 1 Then
                    cmbDataType.SelectedValue = .InputType
                    chkAverageEnabled.Checked = .IsAverageEnabled
                Else
                    cmbDataType.SelectedValue = Moduli.S401.InputTypeEnum.Float
                    chkAverageEnabled.Checked = False
                End If

                rbMSW.Checked = .IsMSWfirst
                rbLSW.Checked = Not (rbMSW.Checked)

                rbIsOffsetTypeInt32.Checked = .IsOffsetTypeInt32
                rbIsOffsetTypeFloat.Checked = Not (rbIsOffsetTypeInt32.Checked)

                ' The type radio buttons are set before the value because
                ' rbIsOffset_CheckedChanged resets txtOffset to 0 when they change; setting the
                ' value first would lose it.
                If .IsOffsetTypeInt32 Then
                    txtOffset.Value = .OffsetLong
                Else
                    txtOffset.Value = .OffsetFloat
                End If

                rbIsScaleTypeInt32.Checked = .IsScaleTypeInt32
                rbIsScaleTypeFloat.Checked = Not (rbIsScaleTypeInt32.Checked)

                ' Same order as for the offset: rbIsScale_CheckedChanged resets txtScale to 1.
                If .IsScaleTypeInt32 Then
                    txtScale.Value = .ScaleLong
                Else
                    txtScale.Value = .ScaleFloat
                End If

                ' Module and variable labels are filled only when the slave address matches a
                ' known module; the variable label stays empty when no variable sits at that type
                ' and address.
                If mTWS.IsIndirizzoPresente(CInt(.SlaveAddress)) Then
                    Dim m As ZNET.Moduli.Modulo
                    Dim v As ZNET.Variabili.Variable

                    m = mTWS.AddressToModulo(.SlaveAddress)
                    Me.lblModuleNumber.Text = m.ToString

                    v = m.GetVariableFromAddress(.Type, .Address)

                    If v Is Nothing Then
                        lblVariableNumber.Text = String.Empty
                    Else
                        lblVariableNumber.Text = v.Nome
                    End If
                Else
                    lblModuleNumber.Text = String.Empty
                    lblVariableNumber.Text = String.Empty
                End If
            End With

            ' 248 is the slave address that chkLettInterna forces, so a stored 248 reopens the
            ' record with that box checked.
            Me.chkLettInterna.Checked = Me.txtIndirizzoSlave.Value = 248

            If Me.currentRowView Is Nothing Then
                cmbCifreDecimali.SelectedIndex = 0
                chkViewEnabled.Checked = True
            Else
                With Me.currentRowView
                    ' The stored Mode is used directly as the combo index.
                    cmbCifreDecimali.SelectedIndex = .Mode
                    chkViewEnabled.Checked = .Enabled
                End With
            End If
        End If
    End Sub


    ''' <summary>
    ''' Reverse of record2Form. Callers wrap it in BeginEdit/EndEdit on both rows.
    ''' </summary>
    Private Sub form2Record()
        With Me.currentRow
            .Description = Me.txtNome.Text
            .Udm = Me.txtUdm.Text
            ' CByte raises an OverflowException above 255; the Save branch catches it and shows
            ' the message.
            .SlaveAddress = CByte(txtIndirizzoSlave.Value)
            .Type = cmbRegisterType.SelectedValue
            .Address = CInt(Me.txtIndirizzo.Value)
            ' Boolean register types always store InputType Bool with averaging off, whatever the
            ' hidden combo shows.
            If cmbRegisterType.SelectedIndex > 1 Then
                .InputType = cmbDataType.SelectedValue
                .IsAverageEnabled = chkAverageEnabled.Checked
            Else
                .InputType = Moduli.S401.InputTypeEnum.Bool
                .IsAverageEnabled = False
            End If
            .IsMSWfirst = rbMSW.Checked

            .IsOffsetTypeInt32 = rbIsOffsetTypeInt32.Checked
            .IsScaleTypeInt32 = rbIsScaleTypeInt32.Checked

            ' Only the field matching the chosen type is written; the other one keeps its previous
            ' value.
            If .IsOffsetTypeInt32 Then
                .OffsetLong = txtOffset.Value
            Else
                .OffsetFloat = txtOffset.Value
            End If

            If .IsScaleTypeInt32 Then
                .ScaleLong = txtScale.Value
            Else
                .ScaleFloat = txtScale.Value
            End If

        End With

        With Me.currentRowView
            .Mode = cmbCifreDecimali.SelectedIndex
            .Enabled = chkViewEnabled.Checked
        End With
    End Sub

    ''' <summary>
    ''' Valid when there are no records, or when both the name and the unit text boxes pass their
    ''' patterns.
    ''' </summary>
    Private Function OK() As Boolean
        Return Not (mBindMan.Count > 0 AndAlso (Not txtNome.IsValid OrElse Not txtUdm.IsValid))
    End Function

    Private Sub frm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' A Detached current row is a new record that was never saved, so the View row added for
        ' it is removed as well.
        If Not (Me.currentRow Is Nothing OrElse Me.currentRow.RowState <> DataRowState.Detached) Then
            mDS.View.RemoveViewRow(currentRowView)
        End If
        mBindMan.CancelCurrentEdit()
        mBindMan = Nothing
    End Sub


    ''' <summary>
    ''' Stores the modified flag and refreshes btnOK and the selector. The last ButtonsState
    ''' argument is True only below 20 records (19 gives True, 20 gives False). The caption is
    ''' 1-based, for example position 2 of 5 shows "3 of 5".
    ''' </summary>
    Private Sub updateSelector(ByVal modificato As Boolean)
        mModificato = modificato
        Dim valido As Boolean = Me.OK()
        btnOK.Enabled = valido
        If mBindMan Is Nothing Then Exit Sub
        RecordSelector.ButtonsState(mModificato, valido, mBindMan.Position, mBindMan.Count, (mBindMan.Count < 20))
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
                ' The View row is created with ID equal to the current count, which is the
                ' position AddNew gives the new row. With 3 records it gets ID 3, the row lands at
                ' position 3, and currentRowView finds it there.
                mDS.View.AddViewRow(True, 0, CByte(mBindMan.Count))
                mBindMan.AddNew()
                updateSelector(True)
                txtNome.Focus()
            Case RecordSelector.RecordSelectorButtons.DeleteRecord
                Try
                    ' Removal is by position; any exception is shown and the selector keeps its
                    ' state.
                    mS401.RemoveLettura(mBindMan.Position)
                    updateSelector(False)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End Try
            Case RecordSelector.RecordSelectorButtons.Save
                Try
                    If Not Me.currentRow Is Nothing Then
                        ' Both rows enter edit mode before the controls are copied. EndCurrentEdit
                        ' then commits the new or edited row into the table, and AcceptChanges
                        ' clears its row state so later Cancel or Close no longer treats it as
                        ' unsaved.
                        Me.currentRow.BeginEdit()
                        currentRowView.BeginEdit()
                        Me.form2Record()

                        Me.mBindMan.EndCurrentEdit()

                        currentRowView.EndEdit()
                        currentRow.AcceptChanges()
                    End If
                    updateSelector(False)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End Try

            Case RecordSelector.RecordSelectorButtons.Cancel
                ' Same cleanup as on closing. If cancelling leaves the table empty, a new record
                ' is started at once so the form always has a row to edit.
                If Not (Me.currentRow Is Nothing OrElse Me.currentRow.RowState <> DataRowState.Detached) Then
                    mDS.View.RemoveViewRow(currentRowView)
                End If
                mBindMan.CancelCurrentEdit()

                If mBindMan.Count = 0 Then
                    Me.recordSelector_ButtonClick(RecordSelector.RecordSelectorButtons.NewRecord)
                Else
                    Me.record2Form()
                    updateSelector(False)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Recomputes visibility, the address range and the composed address label from the current
    ''' control values.
    ''' </summary>
    Private Sub aggiornaControlli()
        ' The boolean label sits at the combo's position (set in Load) and appears whenever the
        ' combo is hidden.
        lblDataTypeBoolean.Visible = Not (cmbDataType.Visible)

        ' The word-order group is shown only for data-type values above 1; values 0 and 1 hide it.
        gbOrdinamento.Visible = (cmbDataType.Visible AndAlso CInt(cmbDataType.SelectedValue) > 1)
        Dim rt As Modbus.TipoVariabiliModbus = cmbRegisterType.SelectedValue
        ' An internal reading uses the range 1001 to 59999 whatever the register type. Otherwise
        ' the maximum depends on the type, and any type not listed keeps the previous maximum.
        If chkLettInterna.Checked = True Then
            txtIndirizzo.Minimum = 1001
            txtIndirizzo.Maximum = 59999
        Else
            txtIndirizzo.Minimum = 1
            Select Case rt
                Case Modbus.TipoVariabiliModbus.modbusOutputCoil
                    txtIndirizzo.Maximum = 10000
                Case Modbus.TipoVariabiliModbus.modbusInputCoil
                    txtIndirizzo.Maximum = 55535
                Case Modbus.TipoVariabiliModbus.modbusInputRegister
                    txtIndirizzo.Maximum = 30001
                Case Modbus.TipoVariabiliModbus.modbusOutputRegister
                    txtIndirizzo.Maximum = 59999
            End Select
        End If


        ' Joins the register-type number with the address padded to four digits; an enum value of
        ' 4 with address 12 gives "40012", while an address of 12345 is not padded.
        lblRegAddress4XXXX.Text = CInt(rt) & txtIndirizzo.Value.ToString("0000")
    End Sub

    ''' <summary>
    ''' Common handler for every editable control. It refreshes the error icon of pattern text
    ''' boxes, recomputes limits and marks the record modified.
    ''' </summary>
    Private Sub changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged, txtUdm.TextChanged, txtIndirizzoSlave.ValueChanged, txtIndirizzo.ValueChanged, cmbRegisterType.SelectedIndexChanged, cmbDataType.SelectedIndexChanged, chkAverageEnabled.CheckedChanged, rbMSW.CheckedChanged, rbLSW.CheckedChanged, rbIsOffsetTypeInt32.CheckedChanged, rbIsOffsetTypeFloat.CheckedChanged, rbIsScaleTypeInt32.CheckedChanged, rbIsScaleTypeFloat.CheckedChanged, txtOffset.ValueChanged, cmbCifreDecimali.SelectedIndexChanged, chkViewEnabled.CheckedChanged
        If Not mStarted Then Exit Sub
        If TypeOf (sender) Is Landador.Controlli.RegExTextBox2 Then
            Dim rt As Landador.Controlli.RegExTextBox2 = CType(sender, Landador.Controlli.RegExTextBox2)
            If rt.IsValid Then
                mEP.SetError(rt, String.Empty)
            Else
                mEP.SetError(rt, rt.GetErrorMessage)
            End If
        End If
        aggiornaControlli()
        updateSelector(True)
    End Sub

    ''' <summary>
    ''' Switches the layout between numeric and boolean register types. In boolean mode the unit,
    ''' averaging, offset and digits are cleared and locked, and the scale group is relabelled as
    ''' positive/negative logic.
    ''' </summary>
    Private Sub cmbRegisterType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRegisterType.SelectedIndexChanged
        If Not mStarted Then Exit Sub

        If cmbRegisterType.SelectedIndex > 1 Then
            txtUdm.Enabled = True
            cmbDataType.Visible = True
            chkAverageEnabled.Enabled = True

            txtScale.Enabled = True
            gbScalamento.Text = TestiNs.TestiLoc.S401.Scalamento

            ' Boolean mode overwrote these captions, so they are copied back from the offset
            ' buttons, which keep the type captions.
            rbIsScaleTypeFloat.Text = rbIsOffsetTypeFloat.Text
            rbIsScaleTypeInt32.Text = rbIsOffsetTypeInt32.Text

            txtOffset.Enabled = True
            pnlOffset.Enabled = True

            cmbCifreDecimali.Enabled = True
        Else
            ' Clearing here keeps form2Record from saving a unit for a boolean register.
            txtUdm.Text = String.Empty
            txtUdm.Enabled = False
            cmbDataType.Visible = False
            chkAverageEnabled.Enabled = False
            chkAverageEnabled.Checked = False
            txtScale.Enabled = False
            txtScale.Value = 1
            gbScalamento.Text = TestiNs.TestiLoc.S401.LogicaBooleana
            rbIsScaleTypeFloat.Text = TestiNs.TestiLoc.S401.LogicaNegativa
            rbIsScaleTypeInt32.Text = TestiNs.TestiLoc.S401.LogicaPositiva
            rbIsOffsetTypeInt32.Checked = True
            txtOffset.Value = 0
            txtOffset.Enabled = False
            pnlOffset.Enabled = False

            cmbCifreDecimali.Enabled = False
            cmbCifreDecimali.SelectedIndex = 0
        End If

        aggiornaControlli()

    End Sub

    ''' <summary>
    ''' Changes the input type of txtOffset and resets it to 0. This handler runs for both the
    ''' button being unchecked and the one being checked, and each run resets the value.
    ''' </summary>
    Private Sub rbIsOffset_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbIsOffsetTypeFloat.CheckedChanged, rbIsOffsetTypeInt32.CheckedChanged
        If Not mStarted Then Exit Sub

        If rbIsOffsetTypeInt32.Checked Then
            txtOffset.DataType = GetType(Int32)
            txtOffset.Value = 0
        Else
            txtOffset.DataType = GetType(Single)
            txtOffset.Value = 0
        End If
    End Sub


    ''' <summary>
    ''' Same as the offset handler, but the neutral scale value is 1.
    ''' </summary>
    Private Sub rbIsScale_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbIsScaleTypeFloat.CheckedChanged, rbIsScaleTypeInt32.CheckedChanged
        If Not mStarted Then Exit Sub

        If rbIsScaleTypeInt32.Checked Then
            txtScale.DataType = GetType(Int32)
            txtScale.Value = 1
        Else
            txtScale.DataType = GetType(Single)
            txtScale.Value = 1
        End If

    End Sub

    ''' <summary>
    ''' After a variable is picked, fills the slave address, the register type and the address from
    ''' it. The name is filled only when txtNome is empty. f.Bit below 0 means a whole variable was
    ''' picked; otherwise a bit of one was.
    ''' </summary>
    Private Sub btnSelezionaVariabile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelezionaVariabile.Click
        Dim f As frmSceltaVariabile
        Dim v As ZNET.Variabili.Variable
        Dim vb As ZNET.Variabili.VariableBit

        f = New frmSceltaVariabile(mTWS, True, False)
        If f.ShowDialog() = DialogResult.OK Then
            ControlExtensions.SetValue(txtIndirizzoSlave, mTWS.Moduli(f.IndiceModulo).Indirizzo)

            lblModuleNumber.Text = mTWS.Moduli(f.IndiceModulo).ToString
            If f.Bit < 0 Then
                v = mTWS.Moduli(f.IndiceModulo).Variables(f.IndiceVariabile)
                lblVariableNumber.Text = v.Nome
                If txtNome.Text.Length = 0 Then
                    ' Whole-variable names are cut to their first 8 characters; bit names are
                    ' copied whole.
                    If v.Nome.Length > 8 Then
                        txtNome.Text = v.Nome.Substring(0, 8)
                    Else
                        txtNome.Text = v.Nome
                    End If
                End If
                cmbRegisterType.SelectedValue = v.TipoRegistro

                txtIndirizzo.Value = checkNumericUpDown(txtIndirizzo, v.NumRegistro)

                ' Maps the variable's data type onto the S401 input type; any other data type
                ' leaves the combo as it was.
                Select Case v.TipoDato
                    Case TipiDatoVar.INT, TipiDatoVar.UINT

                        cmbDataType.SelectedValue = CInt(Moduli.S401.InputTypeEnum.Int_16)
                    Case TipiDatoVar.REAL

                        cmbDataType.SelectedValue = CInt(Moduli.S401.InputTypeEnum.Float)
                    Case TipiDatoVar.DINT, TipiDatoVar.UDINT

                        cmbDataType.SelectedValue = CInt(Moduli.S401.InputTypeEnum.Int_32)
                End Select
            Else
                vb = mTWS.Moduli(f.IndiceModulo).Bits(f.IndiceVariabile)
                lblVariableNumber.Text = vb.Nome

                If txtNome.Text.Length = 0 Then
                    txtNome.Text = vb.Nome
                End If
                cmbRegisterType.SelectedValue = vb.Variabile.TipoRegistro

                ControlExtensions.SetValue(txtIndirizzo, vb.Variabile.NumRegistro)
            End If

            txtNome.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing when the manager is not bound yet or the table is empty, so callers test for
    ''' that before reading fields.
    ''' </summary>
    Private Function currentRow() As dsS401.LettureRow
        If mBindMan Is Nothing OrElse mBindMan.Count = 0 Then Return Nothing
        Return DirectCast(CType(mBindMan.Current, DataRowView).Row, dsS401.LettureRow)
    End Function

    ''' <summary>
    ''' View rows are looked up by the current position cast to Byte, following the ID scheme of the
    ''' NewRecord branch.
    ''' </summary>
    Private Function currentRowView() As dsS401.ViewRow
        Return mDS.View.FindByData_ID(CByte(mBindMan.Position))
    End Function

    ''' <summary>
    ''' Any move of the current record reloads the controls and then clears the modified flag that
    ''' the reload set.
    ''' </summary>
    Private Sub mBindMan_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mBindMan.CurrentChanged
        record2Form()
        updateSelector(False)
    End Sub


#Region "Ok Annulla"
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        recordSelector_ButtonClick(RecordSelector.RecordSelectorButtons.Save)
    End Sub

    Private Sub btnSpecialChar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpecialChar.Click
        frmCarSpeciali.ShowDialog()
    End Sub

    Private Sub frmCarSpeciali_CharSelected(ByVal s As String) Handles frmCarSpeciali.CharSelected
        ' Characters are added only while the unit is shorter than 5; at length 4 one more is
        ' appended, at 5 the pick is ignored.
        If txtUdm.Text.Length >= 5 Then Exit Sub
        txtUdm.Text &= s
    End Sub

#End Region

    Private Sub chkS401_Avanzato_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkS401_Avanzato.CheckedChanged
        cambiaModo(chkS401_Avanzato.Checked)
    End Sub

    ''' <summary>
    ''' Stores the chosen mode in mTWS.Opzioni and resizes the form for it. Advanced mode shows the
    ''' scale, digits, address and ordering controls; basic mode hides them and shrinks the group
    ''' and the form.
    ''' </summary>
    Private Sub cambiaModo(ByVal modo As Boolean)

        ' The checkbox event can be raised before the constructor has assigned mTWS.
        If mTWS Is Nothing Then Exit Sub

        If mTWS.Opzioni.S401_Avanzato <> modo Then
            mTWS.Opzioni.S401_Avanzato = modo
        End If

        ' The inequality test stops recursion: setting Checked raises CheckedChanged, which calls
        ' back here with a value that now matches.
        If chkS401_Avanzato.Checked <> modo Then chkS401_Avanzato.Checked = modo

        If modo Then
            gbScalamento.Visible = True
            gbVariabile.Height = 111
            Me.Height = 333
        Else
            gbScalamento.Visible = False
            gbVariabile.Height = 58
            Me.Height = 179
        End If
        gbCifre.Visible = gbScalamento.Visible
        txtIndirizzoSlave.Visible = gbScalamento.Visible
        cmbRegisterType.Visible = gbScalamento.Visible
        txtIndirizzo.Visible = gbScalamento.Visible
        cmbDataType.Visible = gbScalamento.Visible

        gbOrdinamento.Visible = gbScalamento.Visible
        chkLettInterna.Visible = gbScalamento.Visible

    End Sub

    ''' <summary>
    ''' An internal reading forces slave address 248 and the output-register type, and locks both.
    ''' It also hides the module/variable labels and the picker button, then recomputes the address
    ''' range for the new mode.
    ''' </summary>
    Private Sub chkLetturaInterna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLettInterna.CheckedChanged
        If Me.chkLettInterna.Checked = True Then
            Me.txtIndirizzoSlave.Enabled = False
            Me.cmbRegisterType.Enabled = False
            Me.txtIndirizzoSlave.Value = 248
            Me.cmbRegisterType.SelectedValue = ZNET.Modbus.TipoVariabiliModbus.modbusOutputRegister
        Else
            Me.txtIndirizzoSlave.Enabled = True
            Me.cmbRegisterType.Enabled = True
        End If

        Me.lbllblModuleNumber.Visible = Not Me.chkLettInterna.Checked
        Me.lblModuleNumber.Visible = Not Me.chkLettInterna.Checked

        Me.lbllblVariableNumber.Visible = Not Me.chkLettInterna.Checked
        Me.lblVariableNumber.Visible = Not Me.chkLettInterna.Checked

        Me.btnSelezionaVariabile.Visible = Not Me.chkLettInterna.Checked
        aggiornaControlli()
    End Sub
End Class
