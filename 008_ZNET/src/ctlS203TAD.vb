' Implements a Windows Forms control that edits the configuration of an S203TAD module: serial
' settings, model and transformer ratios, user calibrations, analog retransmission, energy scaling
' and the digital output. ModuloToCtl copies a module object into the controls and CtlToModulo
' copies the controls back. Both cast the Modulo to S203TAD. Selection handlers adjust the ranges,
' defaults and enabled state of dependent controls, and every edit calls OnTextChanged so the host
' sees a change. The constructor fills every combo before calling ModuloToCtl, because that method
' sets SelectedIndex values that need existing items. The buttons read the configuration into the
' controls, write a fresh module built from the controls, or reset energy.
Imports Landador.Extensions
Imports Landador.Utils
Imports ZNET.Controlli
Namespace Moduli.Controlli
Public Class ctlS203TAD
    Implements IctlModulo

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As ZNET.Moduli.Modulo

    ''' <summary>
    ''' cmbFaseRitrasmessa and cmbDOPhase each get their own copy of the same phase table, not one
    ''' shared instance.
    ''' </summary>
    Dim mDTFaseRitrasmessa1 As DataTable
    Dim mDTFaseRitrasmessa2 As DataTable

#Region "Inizializzazione"

    Public Sub New(ByVal t As TWS, ByVal m As ZNET.Moduli.Modulo, ByVal l As Landador.McLog.Log)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mTws = t
        mLog = l
        mModulo = m

        ' DataTable.Copy duplicates both the structure and the rows, so the two tables start
        ' identical but are separate objects.
        mDTFaseRitrasmessa1 = Config.TabLingua.S203TAD_FaseRit.Copy
        mDTFaseRitrasmessa2 = Config.TabLingua.S203TAD_FaseRit.Copy

        ControlUtils.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate6)
        ' StopBits is stored as the selected index, so index 0 is the "1" entry and index 1 is the
        ' "2" entry.
        cmbStopBit.Items.Add("1")
        cmbStopBit.Items.Add("2")

        ControlUtils.SetDataSourceCombo(cmbModel, Config.Tabelle.S203TAD_Type)
        ControlUtils.SetDataSourceCombo(cmbInsertionType, Config.TabLingua.S203TAD_InputType)

        ' The No/Si order matters: CtlToModulo treats index 1 as compensated, and ModuloToCtl
        ' selects index 1 when IsTACompensato is set.
        cmbTA.Items.Add(Landador.Testi.TestiComuni.No)
        cmbTA.Items.Add(Landador.Testi.TestiComuni.Si)
        cmbTV.Items.Add(Landador.Testi.TestiComuni.No)
        cmbTV.Items.Add(Landador.Testi.TestiComuni.Si)

        ControlUtils.SetDataSourceCombo(cmbPowerFrequency, Config.TabLingua.Z203_1_Frequenza)

        ControlUtils.SetDataSourceCombo(cmbFaseRitrasmessa, mDTFaseRitrasmessa1)
        ControlUtils.SetDataSourceCombo(cmbEnergyRatio, Config.Tabelle.S203TAD_Udm)
        ControlUtils.SetDataSourceCombo(cmbRetrasmission, Config.TabLingua.S203TAD_Ritrasmessa)
        ControlUtils.SetDataSourceCombo(cmbOutputType, Config.TabLingua.S203TAD_OutputType)

        ControlUtils.SetDataSourceCombo(cmbLogicDO, Config.TabLingua.S203TAD_LogicDO)
        ControlUtils.SetDataSourceCombo(cmbFunzioneDO, Config.TabLingua.S203TAD_FunzioneDO)
        ControlUtils.SetDataSourceCombo(cmbDOCounter, Config.TabLingua.S203TAD_CounterDO)
        ControlUtils.SetDataSourceCombo(cmbDOPhase, mDTFaseRitrasmessa2)

        ' Language is saved as SelectedIndex, so the order of these two entries defines the stored
        ' value, 0 or 1.
        cmbLanguage.Items.Add("Inglese - English")
        cmbLanguage.Items.Add("Italiano - Italian")
        ControlUtils.SetDataSourceCombo(cmbDisplayMode, Config.TabLingua.S203TAD_DisplayMode)

        ' When the baud rate is locked in the options, the combo still shows the module's value
        ' but cannot be edited.
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ' This runs last, after all items exist. Its SelectedIndex assignments fire the selection
        ' handlers below, and they fire only when the index actually changes.
        Me.ModuloToCtl(m)
    End Sub

    ''' <summary>
    ''' Returns Nothing in design mode so the designer never reaches the shared runtime object. The
    ''' attributes hide the property from the property grid and from designer serialization.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            If Me.DesignMode Then
                Return Nothing
            End If
            Return ZNET.Config.OperazioniAsincrone
        End Get
    End Property

#End Region

#Region "Trasferimento"

    ''' <summary>
    ''' Throws InvalidCastException if m is not an S203TAD. Integer.Parse below throws if
    ''' txtIndirizzoLetto's text is not an integer.
    ''' </summary>
    Public Sub CtlToModulo(ByVal m As ZNET.Moduli.Modulo) Implements IctlModulo.CtlToModulo
        With CType(m, ZNET.Moduli.S203TAD)
            .BaudRate = cmbBaudRate.SelectedValue
            .IndirizzoReg = Integer.Parse(txtIndirizzoLetto.Text)
            ' rbNessuna gives 0, rbPari gives 1, and anything else gives 2. ModuloToCtl maps 2
            ' back to rbDispari.
            If rbNessuna.Checked Then
                .Parity = 0
            ElseIf rbPari.Checked Then
                .Parity = 1
            Else
                .Parity = 2
            End If
            .StopBits = cmbStopBit.SelectedIndex

            .Language = cmbLanguage.SelectedIndex
            .DisplayMode = cmbDisplayMode.SelectedIndex

            .TypeS203 = cmbModel.SelectedIndex
            .InsertionType = cmbInsertionType.SelectedIndex
            .IsTACompensato = (cmbTA.SelectedIndex = 1)
            .CT_Ratio = txtCT_Ratio.Value
            .TV_Ratio = txtTV_Ratio.Value
            .PowerFrequency = cmbPowerFrequency.SelectedIndex


            ' tarature utente
            .TARATURE_CURRENT_A = txtTUCorrenteFaseA.Value
            .TARATURE_CURRENT_B = txtTUCorrenteFaseB.Value
            .TARATURE_CURRENT_C = txtTUCorrenteFaseC.Value

            .TARATURE_VOLTAGE_A = txtTUTensioneFaseA.Value
            .TARATURE_VOLTAGE_B = txtTUTensioneFaseB.Value
            .TARATURE_VOLTAGE_C = txtTUTensioneFaseC.Value

            ' analogica
            .FaseRitrasmessa = cmbFaseRitrasmessa.SelectedIndex
            .Retrasmission = cmbRetrasmission.SelectedIndex
            .StartScaleIN = txtISI.Value
            .EndScaleIN = txtFSI.Value
            ' The six output choices collapse to OUTPUT_TYPE 0 for indices 0, 1 and 4, and to 1
            ' for indices 2, 3 and 5. The exact range travels in StartScaleOUT/EndScaleOUT, for
            ' example index 3 gives type 1 with scale 4 to 20. An index of -1 leaves OUTPUT_TYPE
            ' untouched.
            Select Case cmbOutputType.SelectedIndex
                Case 0
                    .OUTPUT_TYPE = 0
                Case 1
                    .OUTPUT_TYPE = 0
                Case 2
                    .OUTPUT_TYPE = 1
                Case 3
                    .OUTPUT_TYPE = 1
                Case 4
                    .OUTPUT_TYPE = 0
                Case 5
                    .OUTPUT_TYPE = 1
            End Select
            .StartScaleOUT = txtISU.Value
            .EndScaleOUT = txtFSU.Value

            ' energia
            Select Case cmbEnergyRatio.SelectedIndex
                Case 0
                    .ACTIVE_ENERGY_RATIO = 1
                Case 1
                    .ACTIVE_ENERGY_RATIO = 1000
                Case 2
                    .ACTIVE_ENERGY_RATIO = 1000000
            End Select
            .LogicDO = cmbLogicDO.SelectedIndex
            ' The control's Decimal value is narrowed to Single for the module field.
            .DO_ENERGY_RATIO = Decimal.ToSingle(txtDOEnergyRatio.Value)

            ' Counter and phase are both saved whatever cmbFunzioneDO shows, even though that
            ' combo enables only one of them.
            .DO_COUNTER = cmbDOCounter.SelectedIndex
            .DO_PHASE = cmbDOPhase.SelectedIndex

        End With
    End Sub

    ''' <summary>
    ''' Order matters here. Each combo whose handler overwrites dependent values is set before those
    ''' values are restored from the module: cmbTA before txtCT_Ratio, cmbRetrasmission before
    ''' txtISI/txtFSI, and cmbFunzioneDO before txtDOEnergyRatio.
    ''' </summary>
    Public Sub ModuloToCtl(ByVal m As ZNET.Moduli.Modulo) Implements IctlModulo.ModuloToCtl
        With CType(m, ZNET.Moduli.S203TAD)

            ' SelectedValue matches the baud rate against the values of the bound table, not
            ' against its positions.
            cmbBaudRate.SelectedValue = .BaudRate
            txtIndirizzoLetto.SetValue(.IndirizzoReg)
            Select Case .Parity
                Case 0
                    rbNessuna.Checked = True
                Case 1
                    rbPari.Checked = True
                Case 2
                    rbDispari.Checked = True
            End Select
            cmbStopBit.SelectedIndex = .StopBits

            cmbLanguage.SelectedIndex = .Language
            cmbDisplayMode.SelectedIndex = .DisplayMode
            ' For any model other than 0 the model handler forces cmbTA to No, but the next lines
            ' then reapply the module's stored TA flag.
            cmbModel.SelectedIndex = .TypeS203

            cmbInsertionType.SelectedIndex = .InsertionType
            If .IsTACompensato Then
                cmbTA.SelectedIndex = 1
            Else
                cmbTA.SelectedIndex = 0
            End If

            txtCT_Ratio.SetValue(.CT_Ratio)
            txtTV_Ratio.SetValue(.TV_Ratio)
            ' No field holds the TV choice, so it is derived from the ratio: 1 selects No, any
            ' other value selects Si. It is set after txtTV_Ratio because the No branch of the
            ' handler forces the ratio to 1, which is harmless only when the ratio is already 1.
            If .TV_Ratio = 1 Then cmbTV.SelectedIndex = 0 Else cmbTV.SelectedIndex = 1
            cmbPowerFrequency.SelectedIndex = .PowerFrequency


            'tarature correnti
            txtTUCorrenteFaseA.SetValue(.TARATURE_CURRENT_A)
            txtTUCorrenteFaseB.SetValue(.TARATURE_CURRENT_B)
            txtTUCorrenteFaseC.SetValue(.TARATURE_CURRENT_C)

            ' tarature tensioni
            txtTUTensioneFaseA.SetValue(.TARATURE_VOLTAGE_A)
            txtTUTensioneFaseB.SetValue(.TARATURE_VOLTAGE_B)
            txtTUTensioneFaseC.SetValue(.TARATURE_VOLTAGE_C)

            ' analogica
            cmbFaseRitrasmessa.SelectedIndex = .FaseRitrasmessa
            ' The retransmission handler resets the input ranges and defaults. The SetValue calls
            ' that follow put the module's stored scale back.
            cmbRetrasmission.SelectedIndex = .Retrasmission
            txtISI.SetValue(.StartScaleIN)
            txtFSI.SetValue(.EndScaleIN)
            txtISU.SetValue(.StartScaleOUT)
            txtFSU.SetValue(.EndScaleOUT)

            ' determino la selezione precedente
            If .OUTPUT_TYPE = 0 Then
                If .StartScaleOUT = 0F AndAlso .EndScaleOUT = 10F Then
                    cmbOutputType.SelectedIndex = 0
                ElseIf .StartScaleOUT = 0F AndAlso .EndScaleOUT = 5F Then
                    cmbOutputType.SelectedIndex = 1
                Else
                    cmbOutputType.SelectedIndex = 4
                End If

            Else
                If .StartScaleOUT = 0F AndAlso .EndScaleOUT = 20F Then
                    cmbOutputType.SelectedIndex = 2
                ElseIf .StartScaleOUT = 4F AndAlso .EndScaleOUT = 20F Then
                    cmbOutputType.SelectedIndex = 3
                Else
                    cmbOutputType.SelectedIndex = 5
                End If
            End If


            ' energia
            Select Case .ACTIVE_ENERGY_RATIO
                ' Any ratio other than 1000 or 1000000, including 1, selects index 0.
                Case 1000
                    cmbEnergyRatio.SelectedIndex = 1
                Case 1000000
                    cmbEnergyRatio.SelectedIndex = 2
                Case Else
                    cmbEnergyRatio.SelectedIndex = 0
            End Select

            cmbLogicDO.SelectedIndex = .LogicDO
            ' The DO function is derived from the ratio: 0 selects index 0 and any other value
            ' selects 1. It is set before txtDOEnergyRatio because the handler forces the ratio to
            ' 0 or 1.
            If .DO_ENERGY_RATIO = 0F Then
                cmbFunzioneDO.SelectedIndex = 0
            Else
                cmbFunzioneDO.SelectedIndex = 1
            End If
            txtDOEnergyRatio.SetValue(.DO_ENERGY_RATIO)
            cmbDOCounter.SelectedIndex = .DO_COUNTER
            cmbDOPhase.SelectedIndex = .DO_PHASE

        End With
    End Sub


#End Region

#Region "Handler per cambio modello - collegamento"

    ''' <summary>
    ''' Only model 0 allows transformer settings. Other models disable the group and force TA to No,
    ''' which in turn locks the CT ratio. The Items.Count check skips this while cmbTA is still
    ''' empty during construction, where setting index 0 would throw.
    ''' </summary>
    Private Sub cmbModel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbModel.SelectedIndexChanged
        If cmbModel.SelectedIndex = 0 Then
            gbTA.Enabled = True
        ElseIf cmbTA.Items.Count > 0 Then
            gbTA.Enabled = False
            cmbTA.SelectedIndex = 0
        End If
        Me.OnTextChanged(EventArgs.Empty)
    End Sub


    ''' <summary>
    ''' Si unlocks the CT ratio. No disables it and forces the value 5. The guard ignores events
    ''' fired while the combo has no items.
    ''' </summary>
    Private Sub cmbTA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTA.SelectedIndexChanged
        If cmbTA.Items.Count > 0 Then
            If cmbTA.SelectedIndex > 0 Then
                txtCT_Ratio.Enabled = True
            Else
                txtCT_Ratio.Enabled = False
                txtCT_Ratio.Value = 5
            End If
            Me.OnTextChanged(EventArgs.Empty)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Same pattern as the TA handler: No locks the TV ratio at 1.
    ''' </summary>
    Private Sub cmbTV_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTV.SelectedIndexChanged
        If cmbTV.Items.Count > 0 Then
            If cmbTV.SelectedIndex > 0 Then
                txtTV_Ratio.Enabled = True
            Else
                txtTV_Ratio.Enabled = False
                txtTV_Ratio.Value = 1
            End If
            Me.OnTextChanged(EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Each retransmitted quantity sets the input range and default scale, and FSI shares ISI's
    ''' limits. For example, index 0 allows 0 to 1200 and starts at 0 to 600, while index 1 allows 0
    ''' to 5000 and starts at the full range. An index of -1 changes no range but still copies the
    ''' label and raises the change.
    ''' </summary>
    Private Sub cmbRetrasmission_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRetrasmission.SelectedIndexChanged
        Select Case cmbRetrasmission.SelectedIndex
            Case 0 ' V RMS
                txtISI.Minimum = 0
                txtISI.Maximum = 1200
                txtFSI.Minimum = txtISI.Minimum
                txtFSI.Maximum = txtISI.Maximum
                lblUdmISI.Text = "V RMS"
                txtISI.Value = txtISI.Minimum
                txtFSI.Value = 600

            Case 1 ' mA RMS
                txtISI.Minimum = 0
                txtISI.Maximum = 5000
                txtFSI.Minimum = txtISI.Minimum
                txtFSI.Maximum = txtISI.Maximum
                lblUdmISI.Text = "mA RMS"
                txtISI.Value = txtISI.Minimum
                txtFSI.Value = txtFSI.Maximum

            Case 2 ' W
                txtISI.Minimum = 0
                txtISI.Maximum = 18000
                txtFSI.Minimum = txtISI.Minimum
                txtFSI.Maximum = txtISI.Maximum
                lblUdmISI.Text = "W"
                txtISI.Value = txtISI.Minimum
                txtFSI.Value = 9000

            Case 3 ' FP
                txtISI.Minimum = 0
                txtISI.Maximum = 1
                txtFSI.Minimum = txtISI.Minimum
                txtFSI.Maximum = txtISI.Maximum
                lblUdmISI.Text = "W"
                txtISI.Value = txtISI.Minimum
                txtFSI.Value = txtFSI.Maximum

        End Select
        lblUdmFSI.Text = lblUdmISI.Text
        Me.OnTextChanged(EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Indices 0 to 3 are fixed ranges: they set the values and lock both fields. Indices 4 and 5
    ''' only cap the maximum and unlock the fields, keeping the current values so a loaded custom
    ''' scale survives.
    ''' </summary>
    Private Sub cmbOutputType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOutputType.SelectedIndexChanged
        Select Case cmbOutputType.SelectedIndex
            Case 0 ' 0-10 V
                txtISU.Maximum = 10
                txtFSU.Maximum = 10
                txtISU.Value = 0
                txtFSU.Value = 10
                txtISU.Enabled = False
                txtFSU.Enabled = False
                lblUdmISU.Text = "V"

            Case 1 ' 0-5 V
                txtISU.Maximum = 5
                txtFSU.Maximum = 5
                txtISU.Value = 0
                txtFSU.Value = 5
                txtISU.Enabled = False
                txtFSU.Enabled = False
                lblUdmISU.Text = "V"

            Case 2 ' 0-20 mA
                txtISU.Maximum = 20
                txtFSU.Maximum = 20
                txtISU.Value = 0
                txtFSU.Value = 20
                txtISU.Enabled = False
                txtFSU.Enabled = False
                lblUdmISU.Text = "mA"

            Case 3 '4-20 mA
                txtISU.Maximum = 20
                txtFSU.Maximum = 20
                txtISU.Value = 4
                txtFSU.Value = 20
                txtISU.Enabled = False
                txtFSU.Enabled = False
                lblUdmISU.Text = "mA"

            Case 4  ' 0-10 V configurabile
                txtISU.Maximum = 10
                txtFSU.Maximum = 10
                txtISU.Enabled = True
                txtFSU.Enabled = True
                lblUdmISU.Text = "V"

            Case 5  ' 4-20 mA configurabile
                txtISU.Maximum = 20
                txtFSU.Maximum = 20
                txtISU.Enabled = True
                txtFSU.Enabled = True
                lblUdmISU.Text = "mA"
        End Select
        lblUdmFSU.Text = lblUdmISU.Text
        Me.OnTextChanged(EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Index 0 zeroes the energy ratio and leaves only the phase editable. Index 1 starts the ratio
    ''' at 1 and enables the counter instead. A ratio of 0 is what ModuloToCtl reads back as index
    ''' 0.
    ''' </summary>
    Private Sub cmbFunzioneDO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFunzioneDO.SelectedIndexChanged
        If cmbFunzioneDO.SelectedIndex = 0 Then
            txtDOEnergyRatio.Value = 0
            txtDOEnergyRatio.Enabled = False
            cmbDOCounter.Enabled = False
            cmbDOPhase.Enabled = True
        Else
            txtDOEnergyRatio.Value = 1
            txtDOEnergyRatio.Enabled = True
            cmbDOCounter.Enabled = True
            cmbDOPhase.Enabled = False
        End If
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' No validation is done; the host always sees the control as valid.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' One shared handler for the controls that need no side effects. Combos with their own
    ''' handlers above raise the same notification themselves.
    ''' </summary>
    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDispari.CheckedChanged, rbPari.CheckedChanged, rbNessuna.CheckedChanged,
            txtIndirizzoLetto.ValueChanged, cmbBaudRate.SelectedValueChanged, cmbFaseRitrasmessa.SelectedValueChanged,
            txtCT_Ratio.ValueChanged, chkCompensazione.CheckedChanged, cmbInsertionType.SelectedIndexChanged,
            txtTV_Ratio.ValueChanged, cmbPowerFrequency.SelectedIndexChanged,
            txtTUCorrenteFaseC.ValueChanged, txtTUCorrenteFaseB.ValueChanged, txtTUCorrenteFaseA.ValueChanged,
            txtTUTensioneFaseC.ValueChanged, txtTUTensioneFaseB.ValueChanged, txtTUTensioneFaseA.ValueChanged,
            txtFSU.ValueChanged, txtISU.ValueChanged, txtFSI.ValueChanged, txtISI.ValueChanged,
            cmbLogicDO.SelectedIndexChanged, txtDOEnergyRatio.ValueChanged, cmbDOCounter.SelectedIndexChanged,
            cmbDOPhase.SelectedIndexChanged, cmbDisplayMode.SelectedIndexChanged, cmbLanguage.SelectedIndexChanged,
            cmbEnergyRatio.SelectedIndexChanged, cmbStopBit.SelectedIndexChanged
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Reads into a blank module of the same kind. The controls are updated only if ModuloResult is
    ''' not Nothing once the call returns.
    ''' </summary>
    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        Dim mod2 As ZNET.Moduli.Modulo = mModulo.GetNewModulo()
        OpAsincrona.BeginReadConfigModulo(mModulo, mod2)
        If Not OpAsincrona.ModuloResult Is Nothing Then
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub

    ''' <summary>
    ''' The controls are copied into a new module, not into mModulo, and that copy is sent as the
    ''' configuration to write.
    ''' </summary>
    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        Dim mod2 As ZNET.Moduli.Modulo = mModulo.GetNewModulo()
        CtlToModulo(mod2)
        OpAsincrona.BeginWriteConfigModulo(mModulo, mod2)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        CType(mModulo, ZNET.Moduli.S203TAD).ResetEnergia(False) ' qua non faccio nemmeno la richiesta di conferma, perchè l'utente è guidato dal manuale ad eseguirla
        OpAsincrona.BeginReset(mModulo)
    End Sub

    ''' <summary>
    ''' Images and localized captions are applied at load time, not in the constructor.
    ''' </summary>
    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.btnLeggiConfig.Image = ZNET.Risorse.AppRes.Z_Download
        Me.btnInviaConfig.Image = ZNET.Risorse.AppRes.Z_Upload
        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub

End Class
End Namespace
