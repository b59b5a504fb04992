' Shows a ZSG2 module's configuration on a form and edits it. ModuloToCtl copies a module's fields
' into the controls, and CtlToModulo copies them back. Several combo handlers enable or disable
' dependent fields, change value ranges and recompute read-only figures such as resolution, ADC
' rate and filter response time. Each edit calls OnTextChanged, which raises TextChanged as a
' change signal for the container. The read, write and reset buttons pass fresh or current module
' objects to the shared asynchronous operations from Config.
Imports Landador.Extensions
Imports Landador.Extensions.ControlExtensions
Imports ZNET.TestiNs

Namespace Moduli.Controlli
Public Class ctlZSG2
    Implements IctlModulo

    ''' <summary>
    ''' Kept from the constructor. mModulo is the module the async read, write and reset calls act
    ''' on; the form never overwrites its configuration fields directly.
    ''' </summary>
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo

    Public Sub New(t As TWS, m As Modulo, l As Landador.McLog.Log)

        ' La chiamata è richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Set after InitializeComponent so this cap of 250 replaces whatever range the designer
        ' gave the address field.
        txtIndirizzoLetto.Maximum = 250

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        mTws = t
        mLog = l
        mModulo = m

        ' Each Disabled/Enabled pair puts Disabled at index 0, so SelectedIndex 0 or 1 is the
        ' stored flag value.
        With cmbFiltroAntiRumore.Items
            .Add(TestiLoc.Common.Disabilitato)
            .Add(TestiLoc.Common.Abilitato)
        End With

        With cmbAdcChopping.Items
            .Add(TestiLoc.Common.Disabilitato)
            .Add(TestiLoc.Common.Abilitato)
        End With

        With cmbInseguitoreTara.Items
            .Add(TestiLoc.Common.Disabilitato)
            .Add(TestiLoc.Common.Abilitato)
        End With

        ' Indices 0 to 6 are the preset filter levels and index 7 is the advanced entry; the level
        ' handler relies on these exact positions.
        With cmbLivelloFiltro.Items
            For i = 0 To 6
                .Add(i.ToString)
            Next
            .Add(TestiLoc.Common.Avanzato)
        End With
        With cmbSelezioneIN_OUT.Items
            .Add(TestiLoc.frmModuli.ZSG_SelezioneDI)
            .Add(TestiLoc.frmModuli.ZSG_SelezioneDO)
        End With

        With cmbAOType.Items
            .Add(TestiLoc.Common.Tensione)
            .Add(TestiLoc.Common.Corrente)
        End With


        ' Baud rate is later read and written through SelectedValue, so it depends on the table's
        ' values, not their order. The other bound combos use SelectedIndex, so their table order
        ' is the stored code.
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.BaudrateZSG2)

        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbMode, Config.TabLingua.ZSG2_Mode)
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbMeasureType, Config.TabLingua.ZSG2_MeasureType)
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbUdm, Config.TabLingua.ZSG2_Udm)
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbResolution, Config.TabLingua.ZSG2_Risoluzione)

        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbDigOutType, Config.TabLingua.ZSG2_DigitalOutMode)
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbDigitalOutNcNo, Config.TabLingua.S203TAD_LogicDO)
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbDigitalInputType, Config.TabLingua.ZSG2_DigitalInputMode)

        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbFpOrder, Config.TabLingua.ZSG2_FpOrder)

        ' When the BloccoBaudrate option is set, the user can't change the baud rate, but it is
        ' still saved from the current selection.
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ' Called last, after every combo has items, because setting SelectedIndex on an empty
        ' ComboBox throws ArgumentOutOfRangeException.
        ModuloToCtl(m)

    End Sub

    <ComponentModel.Browsable(False)>
    <ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)>
    <ComponentModel.DesignerSerializationVisibility((ComponentModel.DesignerSerializationVisibility.Hidden))>
    Public ReadOnly Property OpAsincrona As AsyncOp
        Get
            ' In the designer the shared Config isn't consulted; the attributes above also keep
            ' this property out of the property grid and serialization.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    ''' <summary>
    ''' -1 means the version is unknown and blanks the label. A change raises TextChanged only when
    ''' the text actually differs, so reloading the same values doesn't signal an edit.
    ''' </summary>
    Private Sub setVersion(m As Modulo)
        If m.FirmwareVersion = -1 Then
            Me.lblVerFW.Text = String.Empty
        ElseIf Me.lblVerFW.Text <> m.FirmwareVersion.ToString Then
            Me.lblVerFW.Text = m.FirmwareVersion.ToString
            OnTextChanged(EventArgs.Empty)
        End If

        If m.HardwareVersion = -1 Then
            Me.lblVerHW.Text = String.Empty
            Exit Sub
        End If

        If Me.lblVerHW.Text <> m.HardwareVersion.ToString Then
            Me.lblVerHW.Text = m.HardwareVersion.ToString
            OnTextChanged(EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Inverse of setVersion's display: "" or "abc" gives -1, "12" gives 12, "-5" is clamped to 0.
    ''' A blank label therefore round-trips to -1.
    ''' </summary>
    Private Function getVersionFromString(versionStr As String) As Integer
        Dim nOut As Integer
        Dim value As Integer
        If versionStr.IsNotEmptyOrWhiteSpace AndAlso Integer.TryParse(versionStr, value) Then
            If value < 0 Then value = 0
            nOut = value
        Else
            nOut = -1
        End If
        Return nOut
    End Function

    Private Sub getVersion(m As Modulo)
        m.HardwareVersion = getVersionFromString(Me.lblVerHW.Text)
        m.FirmwareVersion = getVersionFromString(Me.lblVerFW.Text)
    End Sub

    ''' <summary>
    ''' Only the module's properties are set; nothing is sent to the device here.
    ''' </summary>
    Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
        ' m must really be a ZSG2, since this implicit conversion fails at run time otherwise.
        Dim moduloTmp As ZSG2 = m

        getVersion(moduloTmp)

        moduloTmp.BaudRate = CInt(cmbBaudRate.SelectedValue)
        moduloTmp.IndirizzoReg = IntegerValue(txtIndirizzoLetto)
        moduloTmp.RitardoComunicazione = IntegerValue(txtRitardoComunicazione)
        ' Parity code: rbNessuna gives 0, rbPari 1, and any other state (rbDispari) 2, matching
        ' the Select Case in ModuloToCtl.
        If rbNessuna.Checked Then
            moduloTmp.Parity = 0
        ElseIf rbPari.Checked Then
            moduloTmp.Parity = 1
        Else
            moduloTmp.Parity = 2
        End If

        moduloTmp.CalibrationMode = cmbMode.SelectedIndex
        moduloTmp.Unipolar = cmbMeasureType.SelectedIndex
        moduloTmp.Unit = cmbUdm.SelectedIndex
        ' Values are read even from disabled fields, so a value hidden by the current mode is
        ' still saved unchanged.
        moduloTmp.CellSensibility = SingleValue(txtSensibility)
        moduloTmp.CellFullScale = SingleValue(txtFondoScala)
        moduloTmp.PesoCampione = SingleValue(txtPesoCampione)

        moduloTmp.DenoiseFilterEnabled = cmbFiltroAntiRumore.SelectedIndex
        moduloTmp.DenoiseFilterLevel = cmbLivelloFiltro.SelectedIndex

        moduloTmp.ManualResolution = SingleValue(txtRisoluzioneManuale)
        moduloTmp.ResolutionMode = cmbResolution.SelectedIndex

        moduloTmp.NumeroCampioniMM = UShortValue(txtNumeroCampioniMM)

        moduloTmp.AdcSpeed = UShortValue(txtAdcSpeed)
        moduloTmp.AdcChopping = cmbAdcChopping.SelectedIndex

        moduloTmp.DenoiseFilterVariation = SingleValue(txtDenoiseFilterVariation)
        moduloTmp.DenoiseFilterResponce = SingleValue(txtDenoiseFilterResponce)

        moduloTmp.DigitalInOut = cmbSelezioneIN_OUT.SelectedIndex
        moduloTmp.DigitalOutMode = cmbDigOutType.SelectedIndex
        moduloTmp.DigitalOutNcNo = cmbDigitalOutNcNo.SelectedIndex
        moduloTmp.DigitalInputType = cmbDigitalInputType.SelectedIndex

        moduloTmp.DeltaTime = UShortValue(txtDTime)
        moduloTmp.DeltaPeso = SingleValue(txtDPeso)

        moduloTmp.AllarmeIsteresi = SingleValue(txtAllarmeIsteresi)
        moduloTmp.AllarmeSoglia = SingleValue(txtAllarmeSoglia)

        moduloTmp.AnalogOutType = cmbAOType.SelectedIndex
        moduloTmp.OutputScaleBeg = SingleValue(txtOutputScaleBeg)
        moduloTmp.OutputScaleEnd = SingleValue(txtOutputScaleEnd)
        moduloTmp.OutWeightScaleBeg = SingleValue(txtOutWeightScaleBeg)
        moduloTmp.OutWeightScaleEnd = SingleValue(txtOutWeightScaleEnd)
        moduloTmp.PesoPezzo = SingleValue(txtPesoPezzo)

        ' A disabled tracker is stored as 0 whatever the numeric field holds. Any nonzero stored
        ' value means enabled.
        If cmbInseguitoreTara.SelectedIndex = 0 Then
            moduloTmp.InseguitoreTara = 0
        Else
            moduloTmp.InseguitoreTara = UShortValue(txtInseguitoreTara)
        End If

        moduloTmp.FpOrder = cmbFpOrder.SelectedIndex

    End Sub

    ''' <summary>
    ''' Setting combos and values here fires their change handlers, which raise TextChanged and
    ''' update dependent controls; the order of assignments matters where a handler resets other
    ''' fields.
    ''' </summary>
    Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
        Dim moduloTmp As ZSG2 = m

        setVersion(moduloTmp)

        cmbBaudRate.SelectedValue = moduloTmp.BaudRate
        SetValue(txtIndirizzoLetto, moduloTmp.IndirizzoReg)
        SetValue(txtRitardoComunicazione, moduloTmp.RitardoComunicazione)
        ' A parity code outside 0 to 2 leaves the radio buttons as they were.
        Select Case moduloTmp.Parity
            Case 0 : rbNessuna.Checked = True
            Case 1 : rbPari.Checked = True
            Case 2 : rbDispari.Checked = True
        End Select
        ' Mode index 0 forces chopping to index 0 in its handler. The stored AdcChopping written
        ' below then sets the final value.
        cmbMode.SelectedIndex = moduloTmp.CalibrationMode
        cmbMeasureType.SelectedIndex = moduloTmp.Unipolar
        cmbUdm.SelectedIndex = moduloTmp.Unit

        SetValue(txtSensibility, moduloTmp.CellSensibility)
        SetValue(txtFondoScala, moduloTmp.CellFullScale)
        SetValue(txtPesoCampione, moduloTmp.PesoCampione)

        cmbFiltroAntiRumore.SelectedIndex = moduloTmp.DenoiseFilterEnabled
        cmbLivelloFiltro.SelectedIndex = moduloTmp.DenoiseFilterLevel

        SetValue(txtRisoluzioneManuale, moduloTmp.ManualResolution)
        cmbResolution.SelectedIndex = moduloTmp.ResolutionMode

        SetValue(txtNumeroCampioniMM, moduloTmp.NumeroCampioniMM)
        ' Chopping is set before the ADC speed, so the Minimum (13 with chopping, 3 without)
        ' already matches the stored setting when the speed is written.
        cmbAdcChopping.SelectedIndex = moduloTmp.AdcChopping
        SetValue(txtAdcSpeed, moduloTmp.AdcSpeed)
        SetValue(txtDenoiseFilterVariation, moduloTmp.DenoiseFilterVariation)
        SetValue(txtDenoiseFilterResponce, moduloTmp.DenoiseFilterResponce)

        cmbSelezioneIN_OUT.SelectedIndex = moduloTmp.DigitalInOut
        cmbDigOutType.SelectedIndex = moduloTmp.DigitalOutMode
        cmbDigitalOutNcNo.SelectedIndex = moduloTmp.DigitalOutNcNo
        cmbDigitalInputType.SelectedIndex = moduloTmp.DigitalInputType

        SetValue(txtDTime, moduloTmp.DeltaTime)
        SetValue(txtDPeso, moduloTmp.DeltaPeso)

        SetValue(txtAllarmeIsteresi, moduloTmp.AllarmeIsteresi)
        SetValue(txtAllarmeSoglia, moduloTmp.AllarmeSoglia)

        ' The type must be set before the scale values. Its handler resets the range to 0–10 V or
        ' 0–20 mA and sets the end value's Maximum, and the stored values written next replace
        ' those defaults.
        cmbAOType.SelectedIndex = moduloTmp.AnalogOutType
        SetValue(txtOutputScaleBeg, moduloTmp.OutputScaleBeg)
        SetValue(txtOutputScaleEnd, moduloTmp.OutputScaleEnd)
        SetValue(txtOutWeightScaleBeg, moduloTmp.OutWeightScaleBeg)
        SetValue(txtOutWeightScaleEnd, moduloTmp.OutWeightScaleEnd)

        SetValue(txtPesoPezzo, moduloTmp.PesoPezzo)

        ' The combo goes first: index 0 makes its handler zero and disable the field, and index 1
        ' enables it before the stored value is written.
        If moduloTmp.InseguitoreTara = 0 Then
            cmbInseguitoreTara.SelectedIndex = 0
        Else
            cmbInseguitoreTara.SelectedIndex = 1
            SetValue(txtInseguitoreTara, moduloTmp.InseguitoreTara)
        End If

        cmbFpOrder.SelectedIndex = moduloTmp.FpOrder

    End Sub

    Public ReadOnly Property IsOK As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Shared handler for fields with no side effects: any edit just signals a change to the
    ''' container.
    ''' </summary>
    Private Sub modifica(sender As System.Object, e As System.EventArgs) Handles rbDispari.CheckedChanged, rbPari.CheckedChanged, rbNessuna.CheckedChanged, txtRitardoComunicazione.ValueChanged, txtIndirizzoLetto.ValueChanged, cmbBaudRate.SelectedIndexChanged, txtPesoCampione.ValueChanged, txtDTime.ValueChanged, txtDPeso.ValueChanged, txtSensibility.ValueChanged, txtRisoluzioneManuale.ValueChanged, txtNumeroCampioniMM.ValueChanged, txtDenoiseFilterResponce.ValueChanged, txtDenoiseFilterVariation.ValueChanged, txtOutWeightScaleEnd.ValueChanged, txtOutWeightScaleBeg.ValueChanged, txtOutputScaleEnd.ValueChanged, txtOutputScaleBeg.ValueChanged, txtPesoPezzo.ValueChanged, txtInseguitoreTara.ValueChanged, cmbFpOrder.SelectedIndexChanged, txtAllarmeIsteresi.ValueChanged, txtAllarmeSoglia.ValueChanged, cmbDigitalOutNcNo.SelectedIndexChanged, cmbDigitalInputType.SelectedIndexChanged
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The resolution preview depends on the measure type, so it is recomputed when the type
    ''' changes.
    ''' </summary>
    Private Sub cmbMeasureType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMeasureType.SelectedIndexChanged
        Me.cmbResolution_SelectedIndexChanged(Nothing, Nothing)
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub cmbMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMode.SelectedIndexChanged
        ' Mode 1 uses the sample weight and allows chopping; any other mode uses the cell full
        ' scale instead. Mode 0 also turns chopping off.
        Me.txtPesoCampione.Enabled = cmbMode.SelectedIndex = 1
        Me.txtFondoScala.Enabled = Not Me.txtPesoCampione.Enabled
        Me.cmbAdcChopping.Enabled = Me.txtPesoCampione.Enabled
        If Me.cmbMode.SelectedIndex = 0 Then
            Me.cmbAdcChopping.SelectedIndex = 0
        End If
        Me.OnTextChanged(EventArgs.Empty)
    End Sub


    ''' <summary>
    ''' Copies the selected unit's text next to every weight-related field so they all show the same
    ''' unit.
    ''' </summary>
    Private Sub cmbUdm_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbUdm.SelectedIndexChanged
        lblFondoScalaUdm.Text = cmbUdm.Text
        lblPesoCampioneUdm.Text = cmbUdm.Text
        lblResolutionUdm.Text = cmbUdm.Text
        lblRisoluzioneManUdm.text = cmbUdm.text

        lblDeltaPesoUdm.Text = cmbUdm.Text
        lblAllarmeIsteresiUdm.Text = cmbUdm.Text
        lblAllarmeSogliaUdm.Text = cmbUdm.Text
        lblOutWeightScaleBegUdm.Text = cmbUdm.Text
        lblOutWeightScaleEndUdm.Text = cmbUdm.Text
        lblPesoPezzoUdm.Text = cmbUdm.Text

        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub cmbFiltroAntiRumore_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFiltroAntiRumore.SelectedIndexChanged
        ' Index 0 (disabled) greys out the level choice and its response-time label.
        Me.cmbLivelloFiltro.Enabled = Me.cmbFiltroAntiRumore.SelectedIndex > 0
        Me.lblTempoDiRispostaValore.Enabled = Me.cmbLivelloFiltro.Enabled
        Me.OnTextChanged(EventArgs.Empty)
    End Sub
    Private Sub cmbLivelloFiltro_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLivelloFiltro.SelectedIndexChanged
        Dim risposta As String
        Dim ms As String = " ms"
        ' Example: level 3 shows "250 ms". Index 7 (advanced) and no selection (-1) show "---".
        ' Only index 7 enables the advanced group whose variation and response fields are saved in
        ' CtlToModulo.
        Select Case cmbLivelloFiltro.SelectedIndex
            Case 0 : risposta = 16 & ms
            Case 1 : risposta = 32 & ms
            Case 2 : risposta = 50 & ms
            Case 3 : risposta = 250 & ms
            Case 4 : risposta = 400 & ms
            Case 5 : risposta = 900 & ms
            Case 6 : risposta = 1800 & ms
            Case Else
                risposta = "---"
        End Select
        lblTempoDiRispostaValore.Text = risposta
        Me.gbFiltraggioAvanzato.Enabled = Me.cmbLivelloFiltro.SelectedIndex = 7
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub cmbResolution_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbResolution.SelectedIndexChanged
        Dim risoluzione As Integer = Me.cmbResolution.SelectedIndex
        ' Index 2 is automatic: the unit label is hidden and a fixed text replaces the number.
        ' Index 1 enables the manual field. Both 0 and 1 show the computed value, under different
        ' captions.
        Me.lblResolutionUdm.Visible = Not (risoluzione = 2)
        Me.txtRisoluzioneManuale.Enabled = risoluzione = 1
        Me.lblRisoluzioneImpostataLbl.Visible = Not (risoluzione = 2)
        If risoluzione = 0 Then
            Me.lblRisoluzioneResult.Text = Me.calcolaRisoluzione(risoluzione)
            lblRisoluzioneImpostataLbl.Text = TestiLoc.Moduli.RisoluzioneImpostata
        ElseIf risoluzione = 1 Then
            Me.lblRisoluzioneResult.Text = Me.calcolaRisoluzione(risoluzione)
            lblRisoluzioneImpostataLbl.Text = TestiLoc.Moduli.RisoluzioneMassima
        Else
            Me.lblRisoluzioneResult.Text = TestiLoc.Moduli.ResolutionAuto
        End If
        Me.OnTextChanged(EventArgs.Empty)
    End Sub


    Private Sub cmbAdcChopping_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAdcChopping.SelectedIndexChanged
        ' Chopping raises the minimum divider from 3 to 13. The upper limit stays 255 in both
        ' cases.
        If Me.cmbAdcChopping.SelectedIndex = 0 Then '(DISABILITATO)()
            Me.txtAdcSpeed.Minimum = 3
            Me.txtAdcSpeed.Maximum = 255
        Else
            Me.txtAdcSpeed.Minimum = 13
            Me.txtAdcSpeed.Maximum = 255
        End If
        Me.calcolaAdcSpeed()
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub txtAdcSpeed_ValueChanged(sender As System.Object, e As System.EventArgs) Handles txtAdcSpeed.ValueChanged
        Me.calcolaAdcSpeed()
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The resolution preview divides the full scale, so it is refreshed whenever the full scale
    ''' changes.
    ''' </summary>
    Private Sub txtFondoScala_ValueChanged(sender As Object, e As EventArgs) Handles txtFondoScala.ValueChanged
        Me.cmbResolution_SelectedIndexChanged(Nothing, Nothing)
        Me.OnTextChanged(EventArgs.Empty)
    End Sub


    ''' <summary>
    ''' The result only feeds the on-screen preview. Example: full scale 100 with measure type 1
    ''' gives 100 / 65535 = 0.00153; with any other type it gives 100 / 32767 = 0.00305.
    ''' </summary>
    Private Function calcolaRisoluzione(risoluzione As Integer) As String 'funzione di calcolo solo per visualizzare in automatico la risoluzione (non per il modulo)


        Dim isoverload As Boolean = Me.cmbMeasureType.SelectedIndex = 1

        Dim cellFullScale As Single = Convert.ToSingle(Me.txtFondoScala.Value)


        Dim resolution As Single
        If isoverload Then
            resolution = cellFullScale / CSng(2 ^ (16) - 1)
        Else
            resolution = cellFullScale / CSng(2 ^ (15) - 1)
        End If

        Return resolution.ToString("F5")
    End Function

    ''' <summary>
    ''' Rate shown in Hz is 4096 divided by the speed value, and divided by 3 more when chopping is
    ''' on. Example: speed 16 gives "256.0" without chopping and "85.3" with it.
    ''' </summary>
    Private Sub calcolaAdcSpeed()

        If Me.cmbAdcChopping.SelectedIndex = 0 Then '(DISABILITATO)
            Me.lblAdcSpeedHz.Text = (4096 / Convert.ToDouble(Me.txtAdcSpeed.Value)).ToString("0.0")
        Else
            Me.lblAdcSpeedHz.Text = (4096 / Convert.ToDouble(Me.txtAdcSpeed.Value) / 3).ToString("0.0")
        End If

    End Sub


    ''' <summary>
    ''' Also handles cmbDigOutType. Index 1 means output: the output settings are enabled and the
    ''' input type is disabled; any other index does the reverse.
    ''' </summary>
    Private Sub cmbSelezioneIN_OUT_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSelezioneIN_OUT.SelectedIndexChanged, cmbDigOutType.SelectedIndexChanged
        Dim isUscita As Boolean = Me.cmbSelezioneIN_OUT.SelectedIndex = 1

        Me.cmbDigOutType.Enabled = isUscita
        Me.cmbDigitalOutNcNo.Enabled = isUscita
        Me.cmbDigitalInputType.Enabled = Not isUscita
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub cmbAOType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAOType.SelectedIndexChanged
        ' Changing the type always overwrites the scale with 0–10 V or 0–20 mA. The end value's
        ' Maximum (11 or 22) is set before the value so that 20 fits after switching from voltage.
        If cmbAOType.SelectedIndex = 0 Then
            Me.lblOutputScaleBegUdm.Text = "V"
            SetValue(txtOutputScaleBeg, 0.0F)
            Me.txtOutputScaleEnd.Maximum = 11
            SetValue(txtOutputScaleEnd, 10.0F)
        Else
            Me.lblOutputScaleBegUdm.Text = "mA"
            SetValue(txtOutputScaleBeg, 0.0F)
            Me.txtOutputScaleEnd.Maximum = 22
            SetValue(txtOutputScaleEnd, 20.0F)
        End If
        Me.lblOutputScaleEndUdm.Text = Me.lblOutputScaleBegUdm.Text
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub cmbInseguitoreTara_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbInseguitoreTara.SelectedIndexChanged
        With Me.txtInseguitoreTara
            ' Disabling zeroes the tracker value so the field and the stored 0 agree.
            If Me.cmbInseguitoreTara.SelectedIndex = 0 Then
                SetValue(Me.txtInseguitoreTara, 0)
                .Enabled = False
            Else
                .Enabled = True
            End If
        End With
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnLeggiConfig_Click(sender As System.Object, e As System.EventArgs) Handles btnLeggiConfig.Click

        ' GetNewModulo supplies an empty module of the same kind to receive the read. On a result,
        ' m takes the current module's hardware version and the value of its register at index 1
        ' as firmware version, and the controls are refilled from ModuloResult.
        Dim m As Modulo = mModulo.GetNewModulo

        OpAsincrona.BeginReadConfigModulo(mModulo, m)

        If OpAsincrona.ModuloResult IsNot Nothing Then
            m.HardwareVersion = mModulo.HardwareVersion

            m.FirmwareVersion = m.Registri(1).Valore
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If

    End Sub

    Private Sub btnInviaConfig_Click(sender As System.Object, e As System.EventArgs) Handles btnInviaConfig.Click

        ' The form's values go into a new module, and mModulo identifies the target device.
        ' mModulo's own fields are not modified.
        Dim m As Modulo = mModulo.GetNewModulo
        CtlToModulo(m)

        OpAsincrona.BeginWriteConfigModulo(mModulo, m)

    End Sub


    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(Me.mModulo)
    End Sub

    ''' <summary>
    ''' Button images and localised captions are set at load rather than in the constructor.
    ''' </summary>
    Private Sub ctl_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        btnLeggiConfig.Image = ZNET.Risorse.AppRes.Z_Download
        btnInviaConfig.Image = ZNET.Risorse.AppRes.Z_Upload

        btnLeggiConfig.Text = ZNET.TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = ZNET.TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub
End Class
End Namespace
