' Edits the function records of the S401 module one at a time, through a CurrencyManager bound to
' the Funzioni table of the module's dataset. record2Form copies the current row into the controls
' and form2Record copies the controls back. A matching View row, found by record position plus 20,
' holds the decimal-digit mode and the visible flag. The record selector drives navigation, new,
' delete, save and refresh, and edits to the listed controls pass through changed, which
' revalidates the form and marks it modified. The control handlers do nothing until mStarted is
' set in Load, and the operation code must be applied before the input IDs because its handler
' rebinds and enables the input combos.
Imports System.ComponentModel
Imports ZNET.DS
Imports ZNET.BLS
Imports ZNET.TestiNs
Imports Landador.Utils
Imports ZNET.Controlli

Public Class frmS401Funzioni

#Region " Declarations "

    Private mTWS As TWS
    ''' <summary>
    ''' Module that supplies the dataset and removes a function by its position.
    ''' </summary>
    Private mS401 As Moduli.S401

    Private mDS As dsS401
    ''' <summary>
    ''' Position to open on; -1 means the form starts on a new record.
    ''' </summary>
    Private mIndex As Integer = 0

    ''' <summary>
    ''' Dirty flag passed to the record selector so it can show unsaved changes.
    ''' </summary>
    Private mModificato As Boolean
    ''' <summary>
    ''' Stays False while the designer and Load fill the controls, so the change handlers ignore
    ''' those programmatic events.
    ''' </summary>
    Private mStarted As Boolean = False
    ''' <summary>
    ''' Declared WithEvents so that CurrentChanged reloads the controls whenever the position moves.
    ''' </summary>
    Private WithEvents mBindMan As CurrencyManager

    ''' <summary>
    ''' Shows the validation message next to a RegExTextBox2 whose content is invalid.
    ''' </summary>
    Private EP As New ErrorProvider(Me)
    ''' <summary>
    ''' Character picker dialog; each character it raises is appended to the unit text box.
    ''' </summary>
    Private WithEvents frmCarSpeciali As New frmSpecialChar

#End Region

#Region " Constructors "

    ''' <summary>
    ''' index is the position of the record to show, or -1 to begin with a new record. The form
    ''' works on the dataset exposed by the module.
    ''' </summary>
    Public Sub New(ByVal tws As TWS, ByVal m As Moduli.S401, ByVal index As Integer)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mTWS = tws
        mS401 = m
        mIndex = index
        mDS = m.DataSetS401

    End Sub
#End Region

#Region " Form "

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Me.Icon = Res.CommonRes.IconZNET

        ' The combos are filled before mStarted is set, so their SelectedIndexChanged events don't
        ' reach the handlers.
        ControlUtils.SetDataSourceCombo(cmbOperationCode, Config.TabLingua.S401_Funzioni)
        Config.CaricaCombo(cmbCifreDecimali, Config.TabLingua.S401_Cifre)

        ' preparo il bindingSource
        mBindMan = CType(Me.BindingContext(mDS, "Funzioni"), CurrencyManager)

        ' primo record
        mStarted = True
        ' With -1 the form is shown first because NewRecord ends by focusing txtNome, and a
        ' control can't take focus while its form is hidden.
        If mIndex = -1 Then
            Me.Show()
            Me.recordSelector_ButtonClick(RecordSelector.RecordSelectorButtons.NewRecord)
        Else
            ' record2Form is also called directly because moving to the position the manager
            ' already has (for example index 0) doesn't raise CurrentChanged.
            mBindMan.Position = mIndex
            Me.record2Form()
            updateSelector(False)
        End If

    End Sub

    ''' <summary>
    ''' Fills every control from the current Funzioni row and its View row, or clears them to
    ''' defaults when there is no row.
    ''' </summary>
    Private Sub record2Form()
        ' Clearing the selection first makes the later SelectedValue assignment raise
        ' SelectedIndexChanged even when the code matches the previous record, so the input combos
        ' are rebound for this operation.
        cmbOperationCode.SelectedIndex = -1

        If currentRow Is Nothing Then
            txtNome.Text = String.Empty
            txtUdm.Text = String.Empty
            lblDataType.Text = String.Empty
            chkIsThresholdEnabled.Checked = False

            ' With no record the view defaults to enabled with the first decimal-digit entry, the
            ' same defaults used when no View row exists.
            chkViewEnabled.Checked = True
            cmbCifreDecimali.SelectedIndex = 0
        Else

            Dim f As dsS401.FunzioniRow = currentRow()
            Dim op As TabelleDS.S401_OPRow

            txtNome.Text = f.Description
            txtUdm.Text = f.Udm
            ' The operation code is set before the inputs because its handler swaps the input
            ' combos between the Bool and Int lists and enables them by operand count.
            cmbOperationCode.SelectedValue = f.OperationCode

            ' The operand count of the operation decides how many input combos get a value; the
            ' unused ones keep the -1 selection set by the operation code handler.
            op = Config.Tabelle.S401_OP.FindByID(f.OperationCode)

            ' inputs
            cmbInputID1.SelectedValue = f.InputID1
            If op.NumOperandi > 1 Then
                cmbInputID2.SelectedValue = f.InputID2
            End If
            If op.NumOperandi > 2 Then
                cmbInputID3.SelectedValue = f.InputID3
            End If

            ' scalamento
            rbIsOffsetTypeInt32.Checked = f.IsOffsetTypeInt32
            ' Each radio pair is set before its value, because the radio handlers reset the box
            ' (to 0, or 1 for scale) and change its DataType; assigning the value afterwards keeps
            ' the stored number.
            rbIsOffsetTypeFloat.Checked = Not f.IsOffsetTypeInt32
            If f.IsOffsetTypeInt32 Then
                txtOffset.Value = f.OffsetLong
            Else
                txtOffset.Value = f.OffsetFloat
            End If
            rbIsScaleTypeInt32.Checked = f.IsScaleTypeInt32
            rbIsScaleTypeFloat.Checked = Not f.IsScaleTypeInt32
            If f.IsScaleTypeInt32 Then
                txtScale.Value = f.ScaleLong
            Else
                txtScale.Value = f.ScaleFloat
            End If

            ' Set before the HI/LO checkboxes because unchecking it clears both of them and
            ' disables their group boxes.
            chkIsThresholdEnabled.Checked = f.IsThresholdEnabled
            ' soglie
            chkHI_THR_ENABLED.Checked = f.HI_THR_ENABLED
            ' The HI enable checkbox is applied before this radio, and its off branch forces the
            ' Int32 radio, so the stored type and value set here take precedence.
            rbHI_THR_IsInt32.Checked = f.HI_THR_IsInt32
            rbHI_THR_IsFloat.Checked = Not f.HI_THR_IsInt32
            If f.HI_THR_IsInt32 Then
                txtHI_THR.Value = f.HI_THR_Long
            Else
                txtHI_THR.Value = f.HI_THR_Float
            End If

            chkHI_HYST_ENABLED.Checked = f.HI_HYST_ENABLED
            rbHI_HYST_IsInt32.Checked = f.HI_HYST_IsInt32
            rbHI_HYST_IsFloat.Checked = Not f.HI_HYST_IsInt32
            If f.HI_HYST_IsInt32 Then
                txtHI_HYST.Value = f.HI_HYST_Long
            Else
                txtHI_HYST.Value = f.HI_HYST_Float
            End If

            chkLO_THR_ENABLED.Checked = f.LO_THR_ENABLED
            rbLO_THR_IsInt32.Checked = f.LO_THR_IsInt32
            rbLO_THR_IsFloat.Checked = Not f.LO_THR_IsInt32
            If f.LO_THR_IsInt32 Then
                txtLO_THR.Value = f.LO_THR_Long
            Else
                txtLO_THR.Value = f.LO_THR_Float
            End If

            chkLO_HYST_ENABLED.Checked = f.LO_HYST_ENABLED
            rbLO_HYST_IsInt32.Checked = f.LO_HYST_IsInt32
            rbLO_HYST_IsFloat.Checked = Not f.LO_HYST_IsInt32
            If f.LO_HYST_IsInt32 Then
                txtLO_HYST.Value = f.LO_HYST_Long
            Else
                txtLO_HYST.Value = f.LO_HYST_Float
            End If
            ' The row reference is released here and the View row is looked up separately below.
            f = Nothing

            Dim view As dsS401.ViewRow

            ' proprieta View
            If currentRowView() Is Nothing Then
                ' A record without a View row shows the same defaults as an empty table.
                cmbCifreDecimali.SelectedIndex = 0
                chkViewEnabled.Checked = True
            Else
                ' Mode is used directly as the combo index, so it must stay within the S401_Cifre
                ' list loaded in Load.
                view = currentRowView()
                cmbCifreDecimali.SelectedIndex = view.Mode
                chkViewEnabled.Checked = view.Enabled
                view = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the controls back into the current row and its View row; it expects both rows to
    ''' exist and is called between BeginEdit and EndEdit by Save.
    ''' </summary>
    Private Sub form2Record()
        Dim f As dsS401.FunzioniRow = currentRow()

        f.Description = txtNome.Text
        f.Udm = txtUdm.Text
        ' The operation is read back from the table so the operand count and output type follow
        ' the selected code rather than the controls' enabled state.
        f.OperationCode = CByte(cmbOperationCode.SelectedValue)
        Dim op As TabelleDS.S401_OPRow = Config.Tabelle.S401_OP.FindByID(f.OperationCode)

        ' inputs
        f.InputID1 = CByte(cmbInputID1.SelectedValue)
        If op.NumOperandi > 1 Then
            f.InputID2 = CByte(cmbInputID2.SelectedValue)
        Else
            ' An input beyond the operation's operand count is stored as 255 instead of whatever
            ' the disabled combo might hold.
            f.InputID2 = 255
        End If
        If op.NumOperandi > 2 Then
            f.InputID3 = CByte(cmbInputID3.SelectedValue)
        Else
            f.InputID3 = 255
        End If

        ' scalamento
        f.IsOutTypeBoolean = op.IsOutBool
        ' IsOutTypeBoolean, set just above, comes from the operation table, not from a control.
        ' For a boolean output the scale radios are relabelled as negative/positive logic, so that
        ' choice is stored in IsScaleTypeInt32.
        f.IsOffsetTypeInt32 = rbIsOffsetTypeInt32.Checked
        f.IsScaleTypeInt32 = rbIsScaleTypeInt32.Checked
        ' Only the field matching the chosen type is written; the other of the Long/Float pair
        ' keeps its earlier value. The same pattern repeats for scale, thresholds and hystereses.
        If f.IsOffsetTypeInt32 Then
            f.OffsetLong = CInt(txtOffset.Value)
        Else
            f.OffsetFloat = CSng(txtOffset.Value)
        End If
        If f.IsScaleTypeInt32 Then
            f.ScaleLong = CInt(txtScale.Value)
        Else
            f.ScaleFloat = CSng(txtScale.Value)
        End If

        f.IsThresholdEnabled = chkIsThresholdEnabled.Checked

        ' soglie
        f.HI_THR_ENABLED = chkHI_THR_ENABLED.Checked
        f.HI_THR_IsInt32 = rbHI_THR_IsInt32.Checked
        If f.HI_THR_IsInt32 Then
            f.HI_THR_Long = CInt(txtHI_THR.Value)
        Else
            f.HI_THR_Float = CSng(txtHI_THR.Value)
        End If

        f.HI_HYST_ENABLED = chkHI_HYST_ENABLED.Checked
        f.HI_HYST_IsInt32 = rbHI_HYST_IsInt32.Checked
        If f.HI_HYST_IsInt32 Then
            f.HI_HYST_Long = CInt(txtHI_HYST.Value)
        Else
            f.HI_HYST_Float = CSng(txtHI_HYST.Value)
        End If

        f.LO_THR_ENABLED = chkLO_THR_ENABLED.Checked
        f.LO_THR_IsInt32 = rbLO_THR_IsInt32.Checked
        If f.LO_THR_IsInt32 Then
            f.LO_THR_Long = CInt(txtLO_THR.Value)
        Else
            f.LO_THR_Float = CSng(txtLO_THR.Value)
        End If

        f.LO_HYST_ENABLED = chkLO_HYST_ENABLED.Checked
        f.LO_HYST_IsInt32 = rbLO_HYST_IsInt32.Checked
        If f.LO_HYST_IsInt32 Then
            f.LO_HYST_Long = CInt(txtLO_HYST.Value)
        Else
            f.LO_HYST_Float = CSng(txtLO_HYST.Value)
        End If
        f = Nothing

        Dim view As dsS401.ViewRow
        ' The View row is found by position plus 20, so position 3 writes to View row 23.
        view = currentRowView()
        view.Mode = cmbCifreDecimali.SelectedIndex
        view.Enabled = chkViewEnabled.Checked

        view = Nothing
    End Sub

    ''' <summary>
    ''' Returns True when the form may be saved: a required text box that fails its pattern, or an
    ''' enabled input combo with no selection, blocks it. With no records the result stays True.
    ''' </summary>
    Private Function OK() As Boolean
        Dim result As Boolean = True
        ' AndAlso binds tighter than OrElse, so this is true when any enabled input combo has no
        ' selection; a disabled combo is never required.
        Dim missClasse As Boolean = cmbInputID1.Enabled AndAlso cmbInputID1.SelectedIndex = -1 _
                                OrElse cmbInputID2.Enabled AndAlso cmbInputID2.SelectedIndex = -1 _
                                OrElse cmbInputID3.Enabled AndAlso cmbInputID3.SelectedIndex = -1

        ' With no manager or no rows nothing is checked and result keeps its initial True.
        If mBindMan Is Nothing OrElse mBindMan.Count = 0 Then
        ElseIf Not txtNome.IsValid _
            OrElse Not txtUdm.IsValid _
            OrElse missClasse Then
            result = False
        End If

        OK = result
    End Function

    ''' <summary>
    ''' Discards any pending edit when the form closes, so unsaved changes are dropped.
    ''' </summary>
    Private Sub frm_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        Dim row As dsS401.FunzioniRow
        row = currentRow()
        ' A Detached row is one added by AddNew and not yet committed; its View row was created in
        ' advance and is removed so it doesn't stay in the dataset.
        If Not row Is Nothing AndAlso row.RowState = DataRowState.Detached Then
            mDS.View.RemoveViewRow(currentRowView)
        End If

        mBindMan.CancelCurrentEdit()
        mBindMan = Nothing
    End Sub

    ''' <summary>
    ''' Records the dirty state, enables OK only when the form validates, and refreshes the selector
    ''' buttons and the position caption.
    ''' </summary>
    Private Sub updateSelector(ByVal modificato As Boolean)
        mModificato = modificato
        Dim ok_ As Boolean = Me.OK
        btnOK.Enabled = ok_

        If mBindMan Is Nothing Then Exit Sub
        ' The last flag turns False once ten records exist.
        Me.RecordSelector.ButtonsState(mModificato,
                                       ok_,
                                       mBindMan.Position,
                                       mBindMan.Count,
                                       mBindMan.Count < 10)
        ' The position is zero based, so position 2 of 5 records reads "3 of 5".
        Me.RecordSelector.Text = String.Format("{0} of {1}", mBindMan.Position + 1, mBindMan.Count)
    End Sub

    Private Sub recordSelector_ButtonClick(ByVal btn As RecordSelector.RecordSelectorButtons) Handles RecordSelector.ButtonClick
        Select Case btn
            ' The CurrencyManager clamps Position to the valid range, so Previous on the first
            ' record and Next on the last leave it unchanged.
            Case RecordSelector.RecordSelectorButtons.FirstRecord
                mBindMan.Position = 0
            Case RecordSelector.RecordSelectorButtons.PreviousRecord
                mBindMan.Position -= 1
            Case RecordSelector.RecordSelectorButtons.NextRecord
                mBindMan.Position += 1
            Case RecordSelector.RecordSelectorButtons.LastRecord
                mBindMan.Position = mBindMan.Count - 1
            Case RecordSelector.RecordSelectorButtons.NewRecord
                ' The View row is added before AddNew, with Data_ID equal to the count plus 20:
                ' with 3 records it gets 23, and AddNew places the new record at position 3, which
                ' currentRowView maps back to 23.
                mDS.View.AddViewRow(True, 0, CByte(mBindMan.Count + 20))
                mBindMan.AddNew()
                Me.updateSelector(True)
                ' Default focus on the Text Control
                txtNome.Focus()
            Case RecordSelector.RecordSelectorButtons.DeleteRecord
                Try
                    ' Errors from the module are reported in a message box and the form stays on
                    ' the same position.
                    mS401.RemoveFunzione(mBindMan.Position)
                    Me.updateSelector(False)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End Try
            Case RecordSelector.RecordSelectorButtons.Save
                Try
                    ' Saving commits both rows: form2Record writes them, EndCurrentEdit adds a
                    ' pending new row to the table, and AcceptChanges marks the row unchanged so
                    ' later Closing or Refresh calls no longer see it as Detached.
                    If currentRow() IsNot Nothing Then
                        currentRow.BeginEdit()
                        currentRowView().BeginEdit()
                        form2Record()
                        mBindMan.EndCurrentEdit()
                        currentRowView().EndEdit()
                        currentRow.AcceptChanges()

                    End If
                    Me.updateSelector(False)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End Try
            Case RecordSelector.RecordSelectorButtons.Refresh
                Dim row As dsS401.FunzioniRow
                row = currentRow()
                ' Refresh discards unsaved edits; for a new, uncommitted record the View row
                ' created with it is removed first, because currentRowView still finds it at the
                ' current position.
                If row IsNot Nothing AndAlso row.RowState = DataRowState.Detached Then
                    mDS.View.RemoveViewRow(currentRowView)
                End If

                mBindMan.CancelCurrentEdit()
                ' When cancelling a new record leaves the table empty, the form starts another new
                ' record instead of showing blank controls.
                If mBindMan.Count = 0 Then
                    recordSelector_ButtonClick(RecordSelector.RecordSelectorButtons.NewRecord)
                Else
                    record2Form()
                    updateSelector(False)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Common handler for user edits: it reruns validation, shows or clears the error icon on a
    ''' pattern text box, and marks the record modified. cmbOperationCode and the radios also have
    ''' their own handlers, which run for the same events.
    ''' </summary>
    Private Sub changed(ByVal sender As Object, ByVal e As EventArgs) _
    Handles txtNome.TextChanged _
        , txtUdm.TextChanged _
        , chkIsThresholdEnabled.CheckedChanged _
        , cmbOperationCode.SelectedIndexChanged _
        , rbIsScaleTypeFloat.CheckedChanged _
        , rbIsScaleTypeInt32.CheckedChanged _
        , rbIsOffsetTypeFloat.CheckedChanged _
        , rbIsOffsetTypeInt32.CheckedChanged _
        , txtOffset.TextChanged _
        , txtOffset.ValueChanged _
        , txtScale.TextChanged _
        , cmbCifreDecimali.SelectedIndexChanged _
        , chkViewEnabled.CheckedChanged _
        , cmbInputID1.SelectedIndexChanged _
        , cmbInputID2.SelectedIndexChanged _
        , cmbInputID3.SelectedIndexChanged _
        , chkHI_THR_ENABLED.CheckedChanged _
        , chkLO_THR_ENABLED.CheckedChanged _
        , txtHI_THR.TextChanged _
        , txtHI_THR.ValueChanged _
        , rbHI_THR_IsFloat.CheckedChanged _
        , rbHI_THR_IsInt32.CheckedChanged _
        , txtLO_THR.TextChanged _
        , txtLO_THR.ValueChanged _
        , rbLO_THR_IsFloat.CheckedChanged _
        , rbLO_THR_IsInt32.CheckedChanged _
        , txtLO_HYST.TextChanged _
        , txtLO_HYST.ValueChanged _
        , rbLO_HYST_IsFloat.CheckedChanged _
        , rbLO_HYST_IsInt32.CheckedChanged _
        , txtHI_HYST.TextChanged _
        , txtHI_HYST.ValueChanged _
        , rbHI_HYST_IsFloat.CheckedChanged _
        , rbHI_HYST_IsInt32.CheckedChanged _
        , chkLO_HYST_ENABLED.CheckedChanged _
        , chkHI_HYST_ENABLED.CheckedChanged

        ' Events raised while the designer and Load fill the controls are ignored.
        If Not mStarted Then
            Exit Sub
        End If

        'Check the Errors
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim txt As Landador.Controlli.RegExTextBox2
            txt = CType(sender, Landador.Controlli.RegExTextBox2)
            ' Test if the Controls contains a valid value before start saving
            '---------------------------------------------------------------
            If txt.IsValid Then
                EP.SetError(txt, String.Empty)
            Else
                EP.SetError(txt, txt.GetErrorMessage)
            End If
        End If

        ' Save Form State in mModificato
        Me.updateSelector(True)
    End Sub

    ''' <summary>
    ''' Adapts the form to the chosen operation: it picks the Bool or Int input lists, switches the
    ''' scaling box between numeric scaling and boolean logic, and enables one, two or three input
    ''' combos by operand count.
    ''' </summary>
    Private Sub cmbOperationCode_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cmbOperationCode.SelectedIndexChanged
        Dim opCode As Integer
        Dim oper As TabelleDS.S401_OPRow

        If mStarted Then
            opCode = CInt(cmbOperationCode.SelectedValue)
            oper = Config.Tabelle.S401_OP.FindByID(opCode)

            ' IsBool selects the lists the inputs come from, while IsOutBool below decides the
            ' output side; the two are read separately from the same operation row.
            If oper.IsBool Then
                ControlUtils.SetDataSourceCombo(cmbInputID1, mDS.InputID1_Bool)
                ControlUtils.SetDataSourceCombo(cmbInputID2, mDS.InputID2_Bool)
                ControlUtils.SetDataSourceCombo(cmbInputID3, mDS.InputID3_Bool)
            Else
                ControlUtils.SetDataSourceCombo(cmbInputID1, mDS.InputID1_Int)
                ControlUtils.SetDataSourceCombo(cmbInputID2, mDS.InputID2_Int)
                ControlUtils.SetDataSourceCombo(cmbInputID3, mDS.InputID3_Int)
            End If

            ' A boolean output has no decimals, offset, thresholds or unit, so those controls are
            ' disabled and reset; the scale box keeps only the positive/negative choice, with its
            ' value fixed at 1.
            If oper.IsOutBool Then
                lblDataType.Text = "Boolean"
                cmbCifreDecimali.Enabled = False
                cmbCifreDecimali.SelectedIndex = 0
                gbScalamento.Text = TestiLoc.S401.LogicaBooleana
                rbIsScaleTypeFloat.Text = TestiLoc.S401.LogicaNegativa
                rbIsScaleTypeInt32.Text = TestiLoc.S401.LogicaPositiva
                gbOffset.Enabled = False
                txtScale.Enabled = False
                txtScale.Value = 1
                chkIsThresholdEnabled.Checked = False
                chkIsThresholdEnabled.Enabled = False
                txtUdm.Text = String.Empty
                txtUdm.Enabled = False
            Else
                cmbCifreDecimali.Enabled = True
                lblDataType.Text = "Integer/Float"
                gbScalamento.Text = TestiLoc.S401.Scalamento
                ' The numeric case copies the labels back from the offset radios, which are never
                ' relabelled.
                rbIsScaleTypeFloat.Text = rbIsOffsetTypeFloat.Text
                rbIsScaleTypeInt32.Text = rbIsOffsetTypeInt32.Text
                gbOffset.Enabled = True
                txtScale.Enabled = True
                chkIsThresholdEnabled.Enabled = True
                txtUdm.Enabled = True
            End If

            ' Operations with one operand leave only cmbInputID1 enabled, and those with two
            ' enable the first two.
            cmbInputID2.Enabled = oper.NumOperandi > 1
            cmbInputID3.Enabled = oper.NumOperandi > 2

            ' A disabled combo is cleared so OK doesn't count its old value, and so form2Record
            ' writes 255 for it.
            If Not cmbInputID2.Enabled Then
                cmbInputID2.SelectedIndex = -1
            End If
            If Not cmbInputID3.Enabled Then
                cmbInputID3.SelectedIndex = -1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switching between Int32 and Float changes the box's DataType and resets the offset to 0.
    ''' Both radios raise CheckedChanged, so it runs twice per switch with the same outcome.
    ''' </summary>
    Private Sub rbIsOffset_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbIsOffsetTypeInt32.CheckedChanged, rbIsOffsetTypeFloat.CheckedChanged
        If Not mStarted Then
            Exit Sub
        End If
        If rbIsOffsetTypeInt32.Checked Then
            txtOffset.DataType = GetType(Int32)
            txtOffset.Value = 0
        Else
            txtOffset.DataType = GetType(Single)
            txtOffset.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the offset radios, but the reset value is 1.
    ''' </summary>
    Private Sub rbIsScale_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles rbIsScaleTypeInt32.CheckedChanged, rbIsScaleTypeFloat.CheckedChanged
        If Not mStarted Then
            Exit Sub
        End If
        If rbIsScaleTypeInt32.Checked Then
            txtScale.DataType = GetType(Int32)
            txtScale.Value = 1
        Else
            txtScale.DataType = GetType(Single)
            txtScale.Value = 1
        End If
    End Sub

    ''' <summary>
    ''' Unchecking the master threshold flag also unchecks HI and LO, and their handlers cascade to
    ''' disable the hysteresis controls.
    ''' </summary>
    Private Sub chkIsThresholdEnabled_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles chkIsThresholdEnabled.CheckedChanged
        If Not mStarted Then
            Exit Sub
        End If
        If chkIsThresholdEnabled.Checked Then
            gbHiThr.Enabled = True
            gbLoThr.Enabled = True
        Else
            chkHI_THR_ENABLED.Checked = False
            chkLO_THR_ENABLED.Checked = False
            gbHiThr.Enabled = False
            gbLoThr.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Turning the high threshold off disables its value, type and hysteresis, unchecks the
    ''' hysteresis, and forces the type back to Int32, which also resets the value through
    ''' rbHI_THR_CheckedChanged.
    ''' </summary>
    Private Sub chkHI_THR_ENABLED_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles chkHI_THR_ENABLED.CheckedChanged
        If Not mStarted Then
            Exit Sub
        End If
        If chkHI_THR_ENABLED.Checked Then
            gbHiHyst.Enabled = True
            chkHI_HYST_ENABLED.Enabled = True
            txtHI_THR.Enabled = True
            rbHI_THR_IsInt32.Enabled = True
            rbHI_THR_IsFloat.Enabled = True
        Else
            gbHiHyst.Enabled = False
            chkHI_HYST_ENABLED.Enabled = False
            chkHI_HYST_ENABLED.Checked = False
            txtHI_THR.Enabled = False
            rbHI_THR_IsInt32.Checked = True
            rbHI_THR_IsInt32.Enabled = False
            rbHI_THR_IsFloat.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the high threshold handler for the low threshold and its hysteresis.
    ''' </summary>
    Private Sub chkLO_THR_ENABLED_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles chkLO_THR_ENABLED.CheckedChanged
        If Not mStarted Then
            Exit Sub
        End If
        If chkLO_THR_ENABLED.Checked Then
            gbLoHyst.Enabled = True
            chkLO_HYST_ENABLED.Enabled = True
            txtLO_THR.Enabled = True
            rbLO_THR_IsInt32.Enabled = True
            rbLO_THR_IsFloat.Enabled = True
        Else
            gbLoHyst.Enabled = False
            chkLO_HYST_ENABLED.Enabled = False
            chkLO_HYST_ENABLED.Checked = False
            txtLO_THR.Enabled = False
            rbLO_THR_IsInt32.Checked = True
            rbLO_THR_IsInt32.Enabled = False
            rbLO_THR_IsFloat.Enabled = False
        End If
    End Sub

    Private Sub btnSelezionaVariabile_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' Returns Nothing when there is no manager or no row, so callers must check it before using
    ''' the row.
    ''' </summary>
    Private Function currentRow() As dsS401.FunzioniRow
        If mBindMan Is Nothing OrElse mBindMan.Count = 0 Then Return Nothing
        ' Current is a DataRowView whose Row is the typed Funzioni row; for a record added by
        ' AddNew that row is still Detached.
        Return CType(CType(mBindMan.Current, DataRowView).Row, dsS401.FunzioniRow)
    End Function

    ''' <summary>
    ''' View rows are tied to the record's position, not to the row itself: position 0 maps to
    ''' Data_ID 20. This returns Nothing when no View row has that ID.
    ''' </summary>
    Private Function currentRowView() As dsS401.ViewRow
        Return mDS.View.FindByData_ID(CByte(mBindMan.Position + 20))
    End Function

    ''' <summary>
    ''' Every position change reloads the controls and clears the dirty flag.
    ''' </summary>
    Private Sub mBindMan_CurrentChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mBindMan.CurrentChanged
        record2Form()
        updateSelector(False)
    End Sub

    ''' <summary>
    ''' OK saves the record exactly as the selector's Save button does.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Me.recordSelector_ButtonClick(RecordSelector.RecordSelectorButtons.Save)
    End Sub

    ''' <summary>
    ''' Like the offset radios, switching the high threshold type changes the DataType and resets
    ''' the value to 0.
    ''' </summary>
    Private Sub rbHI_THR_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbHI_THR_IsInt32.CheckedChanged, rbHI_THR_IsFloat.CheckedChanged
        If Not mStarted Then
            Exit Sub
        End If
        If rbHI_THR_IsInt32.Checked Then
            txtHI_THR.DataType = GetType(Int32)
            txtHI_THR.Value = 0
        Else
            txtHI_THR.DataType = GetType(Single)
            txtHI_THR.Value = 0
        End If
    End Sub

    Private Sub rbLO_THR_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbLO_THR_IsInt32.CheckedChanged, rbLO_THR_IsFloat.CheckedChanged
        If Not mStarted Then
            Exit Sub
        End If
        If rbLO_THR_IsInt32.Checked Then
            txtLO_THR.DataType = GetType(Int32)
            txtLO_THR.Value = 0
        Else
            txtLO_THR.DataType = GetType(Single)
            txtLO_THR.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Turning the high hysteresis off disables its value and type and forces the Int32 type, which
    ''' resets the value through rbHI_HYST_CheckedChanged.
    ''' </summary>
    Private Sub chkHI_HYST_ENABLED_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkHI_HYST_ENABLED.CheckedChanged
        If Not mStarted Then
            Exit Sub
        End If
        If chkHI_HYST_ENABLED.Checked Then
            txtHI_HYST.Enabled = True
            rbHI_HYST_IsInt32.Enabled = True
            rbHI_HYST_IsFloat.Enabled = True
        Else
            txtHI_HYST.Enabled = False
            ' Forcing Int32 when the feature is off leaves the same type that a newly enabled
            ' hysteresis starts with.
            rbHI_HYST_IsInt32.Checked = True
            rbHI_HYST_IsInt32.Enabled = False
            rbHI_HYST_IsFloat.Enabled = False
        End If
    End Sub

    Private Sub chkLO_HYST_ENABLED_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkLO_HYST_ENABLED.CheckedChanged
        If Not mStarted Then
            Exit Sub
        End If
        If chkLO_HYST_ENABLED.Checked Then
            txtLO_HYST.Enabled = True
            rbLO_HYST_IsInt32.Enabled = True
            rbLO_HYST_IsFloat.Enabled = True
        Else
            txtLO_HYST.Enabled = False
            rbLO_HYST_IsInt32.Checked = True
            rbLO_HYST_IsInt32.Enabled = False
            rbLO_HYST_IsFloat.Enabled = False
        End If
    End Sub

    Private Sub rbHI_HYST_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbHI_HYST_IsInt32.CheckedChanged, rbHI_HYST_IsFloat.CheckedChanged
        If Not mStarted Then
            Exit Sub
        End If
        If rbHI_HYST_IsInt32.Checked Then
            txtHI_HYST.DataType = GetType(Int32)
            txtHI_HYST.Value = 0
        Else
            txtHI_HYST.DataType = GetType(Single)
            txtHI_HYST.Value = 0
        End If
    End Sub

    Private Sub rbLO_HYST_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbLO_HYST_IsInt32.CheckedChanged, rbLO_HYST_IsFloat.CheckedChanged
        If Not mStarted Then
            Exit Sub
        End If
        If rbLO_HYST_IsInt32.Checked Then
            txtLO_HYST.DataType = GetType(Int32)
            txtLO_HYST.Value = 0
        Else
            txtLO_HYST.DataType = GetType(Single)
            txtLO_HYST.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' The dialog is modal, and the characters it selects arrive through CharSelected.
    ''' </summary>
    Private Sub btnSpecialChar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpecialChar.Click
        Me.frmCarSpeciali.ShowDialog()
    End Sub

    Private Sub frmCarSpeciali_CharSelected(ByVal s As String) Handles frmCarSpeciali.CharSelected
        ' A character is appended only while the unit is shorter than 5 characters, so with
        ' one-character picks the unit ends at 5 characters.
        If Me.txtUdm.Text.Length < 5 Then
            Me.txtUdm.Text += s
        End If
    End Sub

#End Region

End Class
