' Edits one channel row of the recorder dataset. The row is either an existing one or a new row
' created on load and tied to the given connection. row2Form copies the row into the controls and
' keeps the module, variable, bit, register type and data type in label Tags; the user then edits
' values or picks a device variable. On OK, form2Row writes the controls back and adds a new row
' to Channels once. The changed handler recomputes which controls are enabled only after load sets
' mStarted, and the ValueChanged handlers keep the scale limits apart and the alarm thresholds
' ordered inside the technical range.
Imports System.ComponentModel
Imports C1.Win
Imports ZNET.DataRec
Imports Landador
Imports Landador.Extensions
Imports Landador.Utils.ControlUtils
Imports ZNET.Modbus
Imports ZNET.Variabili

Namespace Global.ZNET.Finestre
''' <summary>
''' The dialog reads mRow while loading and writes it back only from btnOK_Click, so Cancel or close
''' leaves the row's edited fields as they were.
''' </summary>
Public Class frmEditCanale
    Dim mTWS As TWS
    Dim mConnectionRow As DataRecDS.ConnectionRow
    ''' <summary>
    ''' True until form2Row first adds the new row to the Channels table.
    ''' </summary>
    Dim mNuovo As Boolean = False
    Dim mModificato As Boolean
    ''' <summary>
    ''' Set at the end of frm_Load. Until then the changed handler ignores the control events raised
    ''' while the form is being filled.
    ''' </summary>
    Dim mStarted As Boolean = False
    Dim mRow As DataRec.DataRecDS.ChannelsRow
    ''' <summary>
    ''' Smallest gap kept between an initial and a full scale value. The literal is a Single widened
    ''' to Double, so it is close to but not exactly 0.01.
    ''' </summary>
    Private Const DIFF_SCALA As Double = 0.01!

    ''' <summary>
    ''' A Nothing row means a new channel. The row itself is created in frm_Load, not here, so the
    ''' connection is stored for that step.
    ''' </summary>
    Sub New(ByVal dataRecDS As DataRecDS, tws As TWS, connectionRow As DataRecDS.ConnectionRow, row As DataRecDS.ChannelsRow)
        InitializeComponent()

        mDS = dataRecDS
        mTWS = tws
        mConnectionRow = connectionRow
        mRow = row
        mNuovo = (row Is Nothing)
    End Sub

    ''' <summary>
    ''' Replaces nulls in the alarm, inversion and colour columns with defaults, so row2Form can
    ''' read the typed properties, which throw on DBNull. Assigning these defaults changes the rows
    ''' in the shared dataset.
    ''' </summary>
    Private Sub checkValues(ByVal cr As DataRecDS.ChannelsRow)
        If cr.IsAlarmEnabledNull Then
            cr.AlarmEnabled = False
        End If
        If cr.IsInvertedNull Then
            cr.Inverted = False
        End If
        If cr.IsHighHighNull Then
            cr.HighHigh = 0
        End If
        If cr.IsHighNull Then
            cr.High = 0
        End If
        If cr.IsLowLowNull Then
            cr.LowLow = 0
        End If
        If cr.IsLowNull Then
            cr.Low = 0
        End If
        If cr.IsColorNull Then
            cr.Color = Drawing.Color.Black.ToArgb
        End If
    End Sub


    ''' <summary>
    ''' Lists the names of the other channels that can take an output: digital type (ID 0, the same
    ''' code abilitazioneControlli treats as digital), not a formula, and not this channel. mRow
    ''' must already be set.
    ''' </summary>
    Private Sub fillOutputChannel()
        Me.cmbOutputChannel.Items.Clear()
        For Each row As DataRecDS.ChannelsRow In Me.mDS.Channels
            Try
                ' Any row whose properties throw, such as one with a null column read here, is
                ' skipped by the empty Catch.
                If Not row.IsIDDataTypeNull AndAlso row.DataTypeRow.IDDataType = 0 _
                AndAlso Not row.ISFormula _
                AndAlso row.IDChannel <> mRow.IDChannel Then
                    Me.cmbOutputChannel.Items.Add(row.Name)
                End If
            Catch ex As Exception

            End Try
        Next
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET

        ' Every channel gets its defaults, not only the one being edited.
        For Each row As DataRecDS.ChannelsRow In Me.mDS.Channels
            checkValues(row)
        Next

        ' The list position is what form2Row stores as OutputAlarmType, so the order of this list
        ' gives the stored codes.
        LoadComboBox(cmbTipoAllarme, DataRec.Configuration.TipiAllarme)


        With cmbUdM
            .HoldFields()
            .DataMember = "UdM"
            .DataSource = Me.mDS
            .DisplayMember = "UdM.Name"
        End With

        ' A new row stays detached from the table until the first successful OK.
        If mRow Is Nothing Then
            mRow = mDS.Channels.NewChannelsRow
            mRow.ConnectionRow = mConnectionRow

            Me.checkValues(mRow)

            row2Form()
            ' PerformClick raises Click only when the button can be selected. The form is
            ' therefore shown first, and row2Form has already enabled the button.
            Me.Show()
            setModificato(True)

            ' Opens the variable picker at once, because a new channel needs a variable before
            ' isOK can pass.
            btnSelezionaVariabile.PerformClick()
        Else
            row2Form()
            setModificato(False)
        End If

        mStarted = True

    End Sub


    ''' <summary>
    ''' Control Text is only for display. The Tags hold what form2Row, abilitazioneControlli and the
    ''' scale buttons read: -1 means no module, variable or bit, and Nothing means no register or
    ''' data type. fillOutputChannel runs first so the output channel text can be shown against a
    ''' fresh list.
    ''' </summary>
    Private Sub row2Form()
        Me.fillOutputChannel()

        Dim r As DataRecDS.ChannelsRow = mRow

        With r
            txtNome.Enabled = True
            txtDescrizione.Enabled = True
            cmbUdM.Enabled = True
            btnSelezionaVariabile.Enabled = True

            lblID.Text = .IDChannel.ToString

            If .IsNull("Name") Then
                txtNome.Text = String.Empty
            Else
                txtNome.Text = .Name
            End If

            If .IsDescriptionNull Then
                txtDescrizione.Text = String.Empty
            Else
                txtDescrizione.Text = .Description
            End If

            If .IsSlaveNumberNull Then
                lblNumeroSlave.Text = String.Empty
            Else
                lblNumeroSlave.Text = .SlaveNumber.ToString
            End If

            If .IsAddressNull Then
                lblIndirizzo.Text = String.Empty
            Else
                lblIndirizzo.Text = .Address.ToString
            End If

            chkEnabled.Checked = .Enabled

            ' Lowest accepted module number. It is 0 normally, -1 (the device's own variable list)
            ' on the TWS4 family, and -2 (the RTU1 module) when the device also has it. Example:
            ' ModuleNumber -1 on a device outside that family is below 0, so the reference is
            ' cleared.
            Dim BloccoMax As Integer = 0
            If mTWS.IsTWS4_Family Then
                If mTWS.IsRTU1 Then
                    BloccoMax = -2
                Else
                    BloccoMax = -1
                End If
            End If

            ' With any part of the reference invalid, all three Tags become -1. form2Row then
            ' stores -1 and the scale button stays disabled.
            If .IsModuleNumberNull OrElse .ModuleNumber < BloccoMax OrElse .IsVariableNumberNull OrElse .VariableNumber < 0 Then
                lblModuleNumber.Text = String.Empty
                lblModuleNumber.Tag = -1

                lblVariableNumber.Text = String.Empty
                lblVariableNumber.Tag = -1

                lblBit.Text = String.Empty
                lblBit.Tag = -1

            Else

                Dim listaVar As Variables
                Dim modulo As Moduli.Modulo = Nothing

                ' -1 reads the device's own variables, -2 the RTU1 module, and any other number
                ' indexes Moduli.
                If .ModuleNumber = -1 Then
                    lblModuleNumber.Text = "PLC"
                    listaVar = mTWS.Variables

                Else
                    If .ModuleNumber = -2 Then
                        modulo = mTWS.ModuloRTU1
                    Else
                        modulo = mTWS.Moduli(.ModuleNumber)
                    End If

                    lblModuleNumber.Text = modulo.ToString
                    listaVar = modulo.Variables

                End If
                lblModuleNumber.Tag = .ModuleNumber

                lblVariableNumber.Tag = .VariableNumber

                ' A negative Bit means a whole variable. Otherwise VariableNumber indexes the
                ' module's bit list instead of its variables.
                If .Bit < 0 Then
                    lblBit.Text = String.Empty
                    lblBit.Tag = -1

                    lblVariableNumber.Text = listaVar(.VariableNumber).Nome
                Else
                    ' On ZNET the bit number is hidden, but it is still kept in the Tag for
                    ' form2Row.
                    If mTWS.IsZNET Then
                        lblBit.Text = String.Empty
                    Else
                        lblBit.Text = .Bit.ToString
                    End If
                    lblBit.Tag = .Bit

                    lblVariableNumber.Text = modulo.Bits(.VariableNumber).Nome
                End If

            End If

            If .IsIDRegisterTypeNull Then
                lblRegisterType.Text = String.Empty
                lblRegisterType.Tag = Nothing
            Else
                lblRegisterType.Text = .RegisterTypeRow.Name
                lblRegisterType.Tag = .IDRegisterType
            End If


            If .IsIDDataTypeNull Then
                lblDataType.Text = String.Empty
                lblDataType.Tag = Nothing
            Else
                lblDataType.Text = .DataTypeRow.Name
                lblDataType.Tag = .IDDataType
            End If

            ' The scale fields are assigned before chkScalaturaAbilitata is derived from them at
            ' the end of this method.
            txtISIng.Value = .ISIng
            txtFSIng.Value = .FSIng
            txtISTec.Value = .ISTec
            txtFSTec.Value = .FSTec

            chkAlarmEnabled.Checked = .AlarmEnabled
            chkInverted.Checked = .Inverted

            txtHighHigh.Value = .HighHigh
            txtHigh.Value = .High
            txtLow.Value = .Low
            txtLowLow.Value = .LowLow


            If .IsIDUdMNull Then
                cmbUdM.SelectedIndex = -1
            Else
                cmbUdM.SelectedValue = .IDUdM
            End If

            chkOutputEnable.Checked = .OutputEnable
            chkOutputRetain.Checked = .OutputRetain
            txtOutputDelay.SetValue(.OutputDelay)
            ' Set through Text, so a stored name that is not in the rebuilt list still shows and
            ' is written back unchanged.
            cmbOutputChannel.Text = .OutputChannel
            cmbTipoAllarme.SelectedIndex = .OutputAlarmType

        End With

        ' Scaling is not stored. It counts as on when the values differ from the defaults (see
        ' scalaturaAttivata). Unchecking here lets the CheckedChanged handler reset values that
        ' are already the defaults.
        chkScalaturaAbilitata.Checked = scalaturaAttivata()

        abilitazioneControlli()

    End Sub

    ''' <summary>
    ''' A data type Tag of 0 means digital. Digital channels get no scaling, the digital alarm panel
    ''' and no alarm type choice; other types get the reverse. Example: Tag 0 with alarms checked
    ''' enables pnlDigital and disables pnlAnalog and cmbTipoAllarme.
    ''' </summary>
    Private Sub abilitazioneControlli()
        If lblDataType.Tag Is Nothing Then
            gbScalamento.Enabled = False
            gbAllarme.Enabled = False
        Else
            gbAllarme.Enabled = True
            Dim digital As Boolean = CInt(lblDataType.Tag) = 0
            gbScalamento.Enabled = Not digital
            pnlDigital.Enabled = digital AndAlso chkAlarmEnabled.Checked
            pnlAnalog.Enabled = (Not digital) AndAlso chkAlarmEnabled.Checked
            pnlOutputAlarm.Enabled = chkAlarmEnabled.Checked
            cmbTipoAllarme.Enabled = Not digital

        End If


        ' The Tags are always Integers here: -1 when unset, which getScaleEnabled turns into
        ' False.
        btnGetScale.Enabled = getScaleEnabled(CType(lblModuleNumber.Tag, Integer), CType(lblVariableNumber.Tag, Integer))

    End Sub

    ''' <summary>
    ''' Fields are assigned in order, so an exception part way, such as Int16.Parse on a label that
    ''' is not a number, leaves the earlier fields already changed. btnOK_Click reports it. Channels
    ''' edited here are always variable channels, so any formula is cleared.
    ''' </summary>
    Private Sub form2Row()
        Dim r As DataRecDS.ChannelsRow = mRow

        With r
            .Name = txtNome.Text
            .Description = txtDescrizione.Text
            .SlaveNumber = Int16.Parse(lblNumeroSlave.Text)
            .Address = Int16.Parse(lblIndirizzo.Text)
            .Enabled = chkEnabled.Checked

            .Formula = String.Empty
            .ISFormula = False

            .Bit = CType(lblBit.Tag, Int16)
            .ModuleNumber = CType(lblModuleNumber.Tag, Integer)
            .VariableNumber = CType(lblVariableNumber.Tag, Integer)

            ' Real modules give their own BloccoMax. The device list (-1), RTU1 (-2) and an unset
            ' -1 all take 16.
            If .ModuleNumber >= 0 Then
                .BloccoMax = mTWS.Moduli(.ModuleNumber).BloccoMax
            Else
                .BloccoMax = 16
            End If

            ' Word swap is forced on the TWS4 family and for negative module numbers. Otherwise it
            ' follows the module's Inverted flag.
            If mTWS.IsTWS4_Family Then
                .SwapWord = True
            Else
                If .ModuleNumber >= 0 Then
                    .SwapWord = mTWS.Moduli(.ModuleNumber).Inverted
                Else
                    .SwapWord = True
                End If
            End If

            If lblRegisterType.Tag Is Nothing Then
                .SetIDRegisterTypeNull()
            Else
                .IDRegisterType = CType(lblRegisterType.Tag, Integer)
            End If


            If lblDataType.Tag Is Nothing Then
                .SetIDDataTypeNull()
            Else
                .IDDataType = CType(lblDataType.Tag, Integer)
            End If

            ' Cleared by the Delete key in cmbUdM_KeyDown, which gives a null unit.
            If cmbUdM.SelectedValue Is Nothing Then
                .SetIDUdMNull()
            Else
                .IDUdM = CInt(cmbUdM.SelectedValue)
            End If


            .ISIng = CDbl(txtISIng.Value)
            .FSIng = CDbl(txtFSIng.Value)

            .ISTec = CDbl(txtISTec.Value)
            .FSTec = CDbl(txtFSTec.Value)


            .AlarmEnabled = chkAlarmEnabled.Checked
            .Inverted = chkInverted.Checked
            .HighHigh = CDbl(txtHighHigh.Value)
            .High = CDbl(txtHigh.Value)
            .Low = CDbl(txtLow.Value)
            .LowLow = CDbl(txtLowLow.Value)

            ' scrittur su canale
            .OutputEnable = chkOutputEnable.Checked
            .OutputRetain = chkOutputRetain.Checked
            ' Decimal.ToInt32 drops the fraction toward zero, so 2.9 is stored as 2.
            .OutputDelay = Decimal.ToInt32(txtOutputDelay.Value)
            .OutputChannel = cmbOutputChannel.Text
            ' -1 is stored when no alarm type is selected.
            .OutputAlarmType = cmbTipoAllarme.SelectedIndex

        End With

        ' Cleared once the row is added, so a second OK on the same dialog does not add the row
        ' again, and an OK whose add failed adds it on the next OK.
        If mNuovo Then
            Me.mDS.Channels.AddChannelsRow(mRow)
            mNuovo = False
        End If
    End Sub

    ''' <summary>
    ''' Slave number and address come only from the row or a variable selection.
    ''' </summary>
    Private Function isOK() As Boolean
        Dim res As Boolean

        ' These are the two labels form2Row parses, and they are filled only from the row or a
        ' variable pick. A name of spaces only still passes.
        res = (txtNome.Text.Length > 0 AndAlso _
               lblNumeroSlave.Text.Length > 0 AndAlso _
               lblIndirizzo.Text.Length > 0)
        Return res
    End Function

    ''' <summary>
    ''' Reloads the controls from the row, so edits never confirmed with OK are dropped from the
    ''' form and the modified flag is cleared.
    ''' </summary>
    Private Sub frmEditCanale_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        row2Form()

        setModificato(False)

    End Sub

    ''' <summary>
    ''' The OK button follows isOK alone, not the modified flag, so it stays enabled on an unchanged
    ''' but valid channel.
    ''' </summary>
    Private Sub setModificato(ByVal modificato As Boolean)
        mModificato = modificato

        Dim ok As Boolean = Me.isOK

        Me.btnOK.Enabled = ok
    End Sub

    Private Sub changed(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtNome.TextChanged, txtDescrizione.TextChanged, chkEnabled.CheckedChanged, _
        txtISIng.ValueChanged, txtISTec.ValueChanged, txtFSIng.ValueChanged, txtFSTec.ValueChanged, _
        txtHighHigh.ValueChanged, txtHigh.ValueChanged, txtLow.ValueChanged, txtLowLow.ValueChanged, _
        chkAlarmEnabled.CheckedChanged, txtOutputDelay.ValueChanged, _
        chkOutputRetain.CheckedChanged, cmbOutputChannel.TextChanged, chkInverted.CheckedChanged, _
        cmbUdM.SelectedValueChanged, chkOutputEnable.CheckedChanged, cmbTipoAllarme.SelectedIndexChanged

        ' Without this guard, filling the controls in frm_Load would mark the channel modified and
        ' run abilitazioneControlli before the Tags are set.
        If Not mStarted Then Return

        abilitazioneControlli()

        setModificato(True)
    End Sub

    ''' <summary>
    ''' Turning the output on while the alarm type is index 0 moves it to index 1. The matching
    ''' handler below turns the output off when index 0 is chosen. Neither assignment triggers the
    ''' other again, because each handler then sees a value it accepts.
    ''' </summary>
    Private Sub chkOutputEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chkOutputEnable.CheckedChanged
        If cmbTipoAllarme.Enabled Then
            If chkOutputEnable.Checked Then
                If cmbTipoAllarme.SelectedIndex = 0 Then
                    cmbTipoAllarme.SelectedIndex = 1
                End If
            End If
        End If
    End Sub

    Private Sub cmbTipoAllarme_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoAllarme.SelectedIndexChanged
        If cmbTipoAllarme.Enabled Then
            If chkOutputEnable.Checked Then
                If cmbTipoAllarme.SelectedIndex = 0 Then
                    chkOutputEnable.Checked = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both branches fill the same labels and Tags from the picker. They differ in where the slave,
    ''' address and register type come from. Only the first selected row is used, and its index
    ''' becomes the variable number.
    ''' </summary>
    Private Sub btnSelezionaVariabile_Click(sender As Object, e As EventArgs) Handles btnSelezionaVariabile.Click
        If mTWS.IsZNET Then
            Dim frm As New frmSceltaVar(mTWS, True, True, False)
            If frm.ShowDialog() = DialogResult.OK Then

                Dim modulo As Moduli.Modulo = Nothing
                If frm.IndiceModulo = -1 Then
                    ' Module numbers follow row2Form: -1 is the device's own list and has no
                    ' module object, and -2 is RTU1.
                    lblModuleNumber.Text = "PLC"

                Else
                    If frm.IndiceModulo = -2 Then
                        modulo = mTWS.ModuloRTU1
                    Else
                        modulo = mTWS.Moduli(frm.IndiceModulo)
                    End If

                    lblModuleNumber.Text = modulo.ToString
                End If

                lblModuleNumber.Tag = frm.IndiceModulo
                lblVariableNumber.Tag = frm.RigheSelezionate(0).Index

                ' A negative frm(0) means a whole variable was picked. Otherwise it is the chosen
                ' bit, and the index points into the module's bit list.
                If frm(0) < 0 Then
                    lblBit.Text = String.Empty
                    lblBit.Tag = -1

                    Dim v As Variable
                    If frm.IndiceModulo = -1 Then
                        v = mTWS.Variables(frm.RigheSelezionate(0).Index)
                    Else
                        v = modulo.Variables(frm.RigheSelezionate(0).Index)
                    End If

                    lblVariableNumber.Text = v.Nome

                    ' The picked name and description fill only empty fields, so text the user
                    ' typed is kept. The bit branch checks Length, so a name of spaces only is
                    ' kept there.
                    If Landador.Extensions.StringExtensions.IsEmptyOrWhiteSpace(txtNome.Text) Then
                        txtNome.Text = v.Nome
                    End If
                    If txtDescrizione.Text.Length = 0 Then
                        txtDescrizione.Text = v.Descrizione
                    End If

                    ' On ZNET the slave is always 1 and the address is the variable's offset.
                    lblNumeroSlave.Text = "1"
                    lblIndirizzo.Text = v.Offset.ToString()

                    ' Boolean variables map to output coils and the rest to output registers.
                    ' Scaled variables take the numeric (REAL) data type whatever their own type.
                    If v.TipoDato = TipiDatoVar.BOOL Then
                        lblRegisterType.Text = mDS.RegisterType.FindByIDRegisterType(TipoVariabiliModbus.modbusOutputCoil).Name
                        lblRegisterType.Tag = TipoVariabiliModbus.modbusOutputCoil
                    Else
                        lblRegisterType.Text = mDS.RegisterType.FindByIDRegisterType(TipoVariabiliModbus.modbusOutputRegister).Name
                        lblRegisterType.Tag = TipoVariabiliModbus.modbusOutputRegister
                    End If

                    If v.Scaled Then
                        lblDataType.Text = mDS.DataType.FindByIDDataType(DataRecDS.DataTypeEnum.numerico).Name
                        lblDataType.Tag = DataRecDS.DataTypeEnum.numerico
                    Else
                        mostraTipoDato(v)
                    End If

                Else
                    ' On the TWS4 family the bit Tag is 0, not the chosen bit. Since it is not
                    ' negative, row2Form still treats the channel as a bit entry.
                    If mTWS.IsTWS4_Family Then
                        lblBit.Text = String.Empty
                        lblBit.Tag = 0
                    Else
                        lblBit.Text = frm(0).ToString
                        lblBit.Tag = frm(0)
                    End If

                    Dim vb As VariableBit = modulo.Bits(frm.RigheSelezionate(0).Index)

                    lblVariableNumber.Text = vb.Nome

                    If txtNome.Text.Length = 0 Then
                        txtNome.Text = vb.Nome
                    End If
                    If txtDescrizione.Text.Length = 0 Then
                        txtDescrizione.Text = vb.Descrizione
                    End If
                    lblNumeroSlave.Text = "1"
                    lblIndirizzo.Text = vb.Offset.ToString()

                    ' Picked bits are always an output coil of digital type.
                    lblRegisterType.Text = mDS.RegisterType.FindByIDRegisterType(TipoVariabiliModbus.modbusOutputCoil).Name
                    lblRegisterType.Tag = TipoVariabiliModbus.modbusOutputCoil
                    lblDataType.Text = mDS.DataType.FindByIDDataType(DataRecDS.DataTypeEnum.digitale).Name
                    lblDataType.Tag = DataRecDS.DataTypeEnum.digitale

                End If
                abilitazioneControlli()

                setModificato(True)

                txtNome.Focus()

            End If
        Else    ' mTWS.IsZNET = False
            ' Outside ZNET the module always comes from Moduli. The slave is the module's address,
            ' and the register number and type come from the variable itself.
            Dim frm As New frmSceltaVar(mTWS, True, True, False)
            If frm.ShowDialog() = DialogResult.OK Then
                lblModuleNumber.Text = mTWS.Moduli(frm.IndiceModulo).ToString
                lblModuleNumber.Tag = frm.IndiceModulo
                lblVariableNumber.Tag = frm.RigheSelezionate(0).Index

                If frm(0) < 0 Then
                    lblBit.Text = String.Empty
                    lblBit.Tag = -1

                    With mTWS.Moduli(frm.IndiceModulo).Variables(frm.RigheSelezionate(0).Index)
                        lblVariableNumber.Text = .Nome
                        If txtNome.Text.Length = 0 Then
                            txtNome.Text = .Nome
                        End If
                        If txtDescrizione.Text.Length = 0 Then
                            txtDescrizione.Text = .Descrizione
                        End If
                        lblNumeroSlave.Text = .IndirizzoModulo.ToString
                        lblIndirizzo.Text = .NumRegistro.ToString
                        lblRegisterType.Text = mDS.RegisterType.FindByIDRegisterType(.TipoRegistro).Name
                        lblRegisterType.Tag = .TipoRegistro
                    End With
                    mostraTipoDato(mTWS.Moduli(frm.IndiceModulo).Variables(frm.RigheSelezionate(0).Index))
                Else
                    lblBit.Text = frm(0).ToString
                    lblBit.Tag = frm(0)

                    Dim vb As VariableBit = mTWS.Moduli(frm.IndiceModulo).Bits(frm.RigheSelezionate(0).Index)

                    lblVariableNumber.Text = vb.Nome

                    If txtNome.Text.Length = 0 Then
                        txtNome.Text = vb.Nome
                    End If
                    If txtDescrizione.Text.Length = 0 Then
                        txtDescrizione.Text = vb.Descrizione
                    End If
                    ' For a bit, slave, register and register type come from the variable that
                    ' holds it.
                    lblNumeroSlave.Text = vb.Variabile.IndirizzoModulo.ToString
                    lblIndirizzo.Text = vb.Variabile.NumRegistro.ToString

                    lblRegisterType.Text = mDS.RegisterType.FindByIDRegisterType(vb.Variabile.TipoRegistro).Name
                    lblRegisterType.Tag = vb.Variabile.TipoRegistro
                    lblDataType.Text = mDS.DataType.FindByIDDataType(DataRecDS.DataTypeEnum.digitale).Name
                    lblDataType.Tag = DataRecDS.DataTypeEnum.digitale

                End If
                ' Runs after the Tags are set, so the panels and the scale button match the new
                ' data type and module.
                abilitazioneControlli()

                setModificato(True)

                txtNome.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the recorder's data type of the variable, whose codes are the variable's old ones
    ''' (Variable.TipoDatoOld). A type the recorder lacks leaves the channel with no type, as a row
    ''' without one.
    ''' </summary>
    Private Sub mostraTipoDato(ByVal v As Variable)
        ' Find returns Nothing for an ID missing from the DataType table.
        Dim tipo As DataRecDS.DataTypeRow = mDS.DataType.FindByIDDataType(v.TipoDatoOld)
        lblDataType.Text = If(tipo Is Nothing, String.Empty, tipo.Name)
        ' CObj makes If return Object. Without it the result would be Integer, and Nothing would
        ' become 0, which abilitazioneControlli reads as digital.
        lblDataType.Tag = If(tipo Is Nothing, Nothing, CObj(tipo.IDDataType))
    End Sub

    ''' <summary>
    ''' Example: 0, 10000, 0, 5000 gives True because FSTec differs from 10000. Values that cannot
    ''' be converted give False.
    ''' </summary>
    Private Function scalaturaAttivata() As Boolean
        Dim result As Boolean

        Try
            result = CDbl(txtISIng.Value) <> 0 OrElse CDbl(txtFSIng.Value) <> 10000 _
                OrElse CDbl(txtISTec.Value) <> 0 OrElse CDbl(txtFSTec.Value) <> 10000
        Catch ex As Exception
            result = False
        End Try
        Return result

    End Function

    ''' <summary>
    ''' Only the module's enabled flag is used; the scale values read with it are dropped. Negative
    ''' module numbers (device list, RTU1, unset) give False.
    ''' </summary>
    Private Function getScaleEnabled(moduleNumber As Integer, variableNumber As Integer) As Boolean
        Dim result As Boolean
        Dim scalaAbilitata As Boolean
        Dim ISIng As Double
        Dim FSIng As Double

        If moduleNumber < 0 Then
            result = False
        Else
            mTWS.Moduli(moduleNumber).GetScalatura(variableNumber, scalaAbilitata, ISIng, FSIng)
            result = scalaAbilitata
        End If

        Return result

    End Function

    ''' <summary>
    ''' The module's range is copied to both the engineering and the technical fields. Each
    ''' assignment runs the ValueChanged handlers. Example: a module range of 20000 to 30000 over
    ''' the defaults first raises FSIng and FSTec to about 20000.01 and LowLow to 20000, then sets
    ''' both full scales to 30000.
    ''' </summary>
    Private Sub getScaleValue(moduleNumber As Integer, variableNumber As Integer)
        Dim scalaAbilitata As Boolean
        Dim ISIng As Double
        Dim FSIng As Double

        If moduleNumber >= 0 Then
            mTWS.Moduli(moduleNumber).GetScalatura(variableNumber, scalaAbilitata, ISIng, FSIng)

            ' Checking enables the four fields through chkScalaturaAbilitata_CheckedChanged if the
            ' box was unchecked.
            chkScalaturaAbilitata.Checked = True

            txtISIng.Value = ISIng
            txtISTec.Value = ISIng
            txtFSIng.Value = FSIng
            txtFSTec.Value = FSIng
        End If

    End Sub


    ''' <summary>
    ''' The modified flag is cleared only when form2Row finishes. On error the message is shown and
    ''' the flag is left as it was.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            Me.form2Row()

            setModificato(False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps FSIng at least DIFF_SCALA above ISIng by moving ISIng. Example: ISIng 100 and FSIng
    ''' set to 50 move ISIng to about 49.99. Values that fail to convert are ignored by the empty
    ''' Catch.
    ''' </summary>
    Private Sub txtFSIng_ValueChanged(sender As Object, e As EventArgs) Handles txtFSIng.ValueChanged
        Try
            If CDbl(txtFSIng.Value) - CDbl(txtISIng.Value) < DIFF_SCALA Then
                txtISIng.Value = CDbl(txtFSIng.Value) - DIFF_SCALA
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same rule as above, moving FSIng up instead.
    ''' </summary>
    Private Sub txtISIng_ValueChanged(sender As Object, e As EventArgs) Handles txtISIng.ValueChanged
        Try
            If CDbl(txtFSIng.Value) - CDbl(txtISIng.Value) < DIFF_SCALA Then
                txtFSIng.Value = CDbl(txtISIng.Value) + DIFF_SCALA
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Also lowers HighHigh to the new full scale. Its own handler then pulls the lower thresholds
    ''' down with it.
    ''' </summary>
    Private Sub txtFSTec_ValueChanged(sender As Object, e As EventArgs) Handles txtFSTec.ValueChanged
        Try
            If CDbl(txtFSTec.Value) - CDbl(txtISTec.Value) < DIFF_SCALA Then
                txtISTec.Value = CDbl(txtFSTec.Value) - DIFF_SCALA
            End If
            If CDbl(txtFSTec.Value) < CDbl(txtHighHigh.Value) Then
                txtHighHigh.Value = txtFSTec.Value
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Also raises LowLow to the new initial scale. Its own handler then pushes the higher
    ''' thresholds up with it.
    ''' </summary>
    Private Sub txtISTec_ValueChanged(sender As Object, e As EventArgs) Handles txtISTec.ValueChanged
        Try
            If CDbl(txtFSTec.Value) - CDbl(txtISTec.Value) < DIFF_SCALA Then
                txtFSTec.Value = CDbl(txtISTec.Value) + DIFF_SCALA
            End If

            If CDbl(txtISTec.Value) > CDbl(txtLowLow.Value) Then
                txtLowLow.Value = txtISTec.Value
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Thresholds keep LowLow ≤ Low ≤ High ≤ HighHigh inside ISTec to FSTec. An out of range value
    ''' is clamped, which runs this handler again with the clamped value, and that pass pushes the
    ''' others. Example: range 0 to 100, LowLow typed as 150, becomes 100, then Low, High and
    ''' HighHigh are raised to 100.
    ''' </summary>
    Private Sub txtLowLow_ValueChanged(sender As Object, e As EventArgs) Handles txtLowLow.ValueChanged
        Try
            Dim v As Double = CDbl(txtLowLow.Value)

            If CDbl(txtISTec.Value) > v Then
                txtLowLow.Value = txtISTec.Value
            ElseIf CDbl(txtFSTec.Value) < v Then
                txtLowLow.Value = txtFSTec.Value
            Else

                If CDbl(txtLow.Value) < v Then
                    txtLow.Value = txtLowLow.Value
                End If

                If CDbl(txtHigh.Value) < v Then
                    txtHigh.Value = txtLowLow.Value
                End If

                If CDbl(txtHighHigh.Value) < v Then
                    txtHighHigh.Value = txtLowLow.Value
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Low pushes High up and LowLow down, and leaves HighHigh to High's own handler.
    ''' </summary>
    Private Sub txtLow_ValueChanged(sender As Object, e As EventArgs) Handles txtLow.ValueChanged
        Try
            Dim v As Double = CDbl(txtLow.Value)

            If CDbl(txtFSTec.Value) < v Then
                txtLow.Value = txtFSTec.Value
            ElseIf CDbl(txtISTec.Value) > v Then
                txtLow.Value = txtISTec.Value
            Else
                If v > CDbl(txtHigh.Value) Then
                    txtHigh.Value = txtLow.Value
                End If
                If v < CDbl(txtLowLow.Value) Then
                    txtLowLow.Value = txtLow.Value
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' HighHigh pulls every lower threshold down to itself.
    ''' </summary>
    Private Sub txtHighHigh_ValueChanged(sender As Object, e As EventArgs) Handles txtHighHigh.ValueChanged
        Try
            Dim v As Double = CDbl(txtHighHigh.Value)

            If CDbl(txtFSTec.Value) < v Then
                txtHighHigh.Value = txtFSTec.Value
            ElseIf CDbl(txtISTec.Value) > v Then
                txtHighHigh.Value = txtISTec.Value
            Else
                If CDbl(txtHigh.Value) > v Then
                    txtHigh.Value = txtHighHigh.Value
                End If
                If CDbl(txtLow.Value) > v Then
                    txtLow.Value = txtHighHigh.Value
                End If
                If CDbl(txtLowLow.Value) > v Then
                    txtLowLow.Value = txtHighHigh.Value
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' High pushes Low down and HighHigh up, and leaves LowLow to Low's own handler.
    ''' </summary>
    Private Sub txtHigh_ValueChanged(sender As Object, e As EventArgs) Handles txtHigh.ValueChanged
        Try
            Dim v As Double = CDbl(txtHigh.Value)

            If CDbl(txtFSTec.Value) < v Then
                txtHigh.Value = txtFSTec.Value
            ElseIf CDbl(txtISTec.Value) > v Then
                txtHigh.Value = txtISTec.Value
            Else
                If CDbl(txtLow.Value) > v Then
                    txtLow.Value = txtHigh.Value
                End If
                If v > CDbl(txtHighHigh.Value) Then
                    txtHighHigh.Value = txtHigh.Value
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Turning scaling off resets the defaults that scalaturaAttivata counts as off. Setting FSTec
    ''' to 10000 may lower HighHigh through its handler.
    ''' </summary>
    Private Sub chkScalaturaAbilitata_CheckedChanged(sender As Object, e As EventArgs) Handles chkScalaturaAbilitata.CheckedChanged
        txtISIng.Enabled = chkScalaturaAbilitata.Checked
        txtISTec.Enabled = chkScalaturaAbilitata.Checked
        txtFSIng.Enabled = chkScalaturaAbilitata.Checked
        txtFSTec.Enabled = chkScalaturaAbilitata.Checked

        If Not chkScalaturaAbilitata.Checked Then
            txtISIng.Value = 0.0
            txtISTec.Value = 0.0
            txtFSIng.Value = 10000.0
            txtFSTec.Value = 10000.0
        End If
    End Sub


    ''' <summary>
    ''' With an unset module (-1), or the device list or RTU1, getScaleValue does nothing.
    ''' </summary>
    Private Sub btnGetScale_Click(sender As Object, e As EventArgs) Handles btnGetScale.Click
        getScaleValue(CType(lblModuleNumber.Tag, Integer), CType(lblVariableNumber.Tag, Integer))
    End Sub

    ''' <summary>
    ''' Index -1 leaves SelectedValue as Nothing, which form2Row stores as a null unit. The change
    ''' also reaches the changed handler.
    ''' </summary>
    Private Sub cmbUdM_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbUdM.KeyDown
        If e.KeyCode = Keys.Delete Then
            cmbUdM.SelectedIndex = -1
        End If
    End Sub
End Class
End Namespace
