' Binds a ZSG module's configuration to a Windows Forms editing control. ModuloToCtl fills the
' controls from a module, and CtlToModulo writes them back into one, so the read, write and tare
' buttons can move data between the device and the form through the shared asynchronous operation
' object in Config. Most value and selection handlers raise TextChanged so a container can see
' that something was edited. A few also push the choice straight into the stored module mModulo
' and enable or disable dependent controls. DIP switch pictures are redrawn from the module's DIP1
' and DIP2 flags after each transfer in either direction.
Imports Landador.Utils
Imports Landador.Extensions

Namespace Moduli.Controlli
Public Class ctlZSG : Implements IctlModulo

    ''' <summary>
    ''' Passed on to frmTaraturaSG; its Opzioni decide whether the baud rate combo is locked.
    ''' </summary>
    Private mTws As TWS
    Private mLog As Landador.McLog.Log 'Per frmTaraturaSG
    ''' <summary>
    ''' The module this control edits. Several handlers write into it immediately, and the read,
    ''' write, reset and tare operations use it as the current device.
    ''' </summary>
    Private mModulo As Modulo

    <System.ComponentModel.Browsable(False), _
        System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), _
        System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer there is no running configuration, so Nothing is returned instead of
            ' touching Config.
            If Me.DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        Me.InitializeComponent()
        ' Caps the register address that CtlToModulo writes into both IndirizzoReg and
        ' IndirizzoRegDip.
        Me.txtIndirizzoLetto.Maximum = 250
        mTws = t
        mLog = l
        mModulo = m
        'Inizializzo le tabelle di lingua
        ControlUtils.SetDataSourceCombo(Me.cmbBaudRate, Config.Tabelle.Baudrate)
        ControlUtils.SetDataSourceCombo(Me.cmbMode, Config.TabLingua.ZSG_Mode)
        ControlUtils.SetDataSourceCombo(Me.cmbFreqCamp, Config.TabLingua.ZSG_FreqCamp)
        ControlUtils.SetDataSourceCombo(Me.cmbDigOutType, Config.TabLingua.ZSG_CompOut)
        ControlUtils.SetDataSourceCombo(Me.cmbAOType, Config.Tabelle.ZSG_TipoUscita)
        ControlUtils.SetDataSourceCombo(Me.cmbPolarity, Config.TabLingua.ZSG_Polarity)

        ' When the option is set, the user cannot change the baud rate, but CtlToModulo still
        ' reads the selected value.
        Me.cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ' Item order is significant: index 0 means IsDO = True and index 1 means False, in
        ' CtlToModulo, ModuloToCtl and the selection handler.
        Me.cmbSelezioneIN_OUT.Items.Add(TestiNs.TestiLoc.frmModuli.ZSG_SelezioneDO)
        Me.cmbSelezioneIN_OUT.Items.Add(TestiNs.TestiLoc.frmModuli.ZSG_SelezioneDI)

        Me.txtPesoNoto.Minimum = 0
        Me.txtPesoNoto.Maximum = Decimal.MaxValue

        ' The time field accepts 0.1 to 6530; values outside this range are clamped by the
        ' control.
        Me.txtDTime.Minimum = 0.1D
        Me.txtDTime.Maximum = 6530

        Me.txtThres.Minimum = 0
        Me.txtThres.Maximum = Decimal.MaxValue

        Me.txtDPeso.Minimum = 0
        Me.txtDPeso.Maximum = Decimal.MaxValue

        Me.txtSensibility.Minimum = 0
        ' The manual sensitivity ratio is limited to 0..64.
        Me.txtSensibility.Maximum = 64

        Me.txtFondoScala.Minimum = 0
        Me.txtFondoScala.Maximum = Decimal.MaxValue

        ' Min and max output start unbounded; txtFondoScala_ValueChanged later caps their Maximum
        ' at the full scale.
        Me.txtMinOUT.Minimum = Decimal.MinValue
        Me.txtMinOUT.Maximum = Decimal.MaxValue

        Me.txtMaxOUT.Minimum = Decimal.MinValue
        Me.txtMaxOUT.Maximum = Decimal.MaxValue
        ' Runs last, because selecting by value or index needs the combo data sources and item
        ' lists filled above.
        ModuloToCtl(m)
    End Sub

    ''' <summary>
    ''' A version of -1 blanks the label. TextChanged is raised only when the shown number actually
    ''' changes, so redisplaying the same module does not flag an edit.
    ''' </summary>
    Private Sub setVersion(ByVal m As Modulo)
        If m.FirmwareVersion = -1 Then
            lblVerFW.Text = String.Empty
        Else
            If lblVerFW.Text <> m.FirmwareVersion.ToString Then
                lblVerFW.Text = m.FirmwareVersion.ToString
                Me.OnTextChanged(EventArgs.Empty)
            End If
        End If
        If m.HardwareVersion = -1 Then
            lblVerHW.Text = String.Empty
        Else
            If lblVerHW.Text <> m.HardwareVersion.ToString Then
                lblVerHW.Text = m.HardwareVersion.ToString
                Me.OnTextChanged(EventArgs.Empty)
            End If
        End If
    End Sub

''' <summary>
''' Reverses setVersion. Text that fails the non-empty check or Integer.TryParse gives -1, and
''' negatives are raised to 0, e.g. "" gives -1, "-5" gives 0 and "1010" gives 1010.
''' </summary>
Private Function getVersionFromString(ByVal versionStr As String) As Integer
    Dim result As Integer
    If versionStr.IsNotEmptyOrWhiteSpace AndAlso Integer.TryParse(versionStr, result) Then
        If result < 0 Then result = 0
        Return result
    End If
    'Cerco di processare inputs non validi
    Return -1
End Function

    ''' <summary>
    ''' Versions round-trip through the label text, because the form has no editable version field.
    ''' </summary>
    Private Sub getVersion(ByVal m As Modulo)
        m.HardwareVersion = getVersionFromString(lblVerHW.Text)
        m.FirmwareVersion = getVersionFromString(lblVerFW.Text)
    End Sub
    ''' <summary>
    ''' The implicit conversion to ZSG fails at run time if m is another kind of module.
    ''' </summary>
    Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
        Dim pThis As ZSG
        pThis = m

        getVersion(pThis)
        pThis.BaudRate = CInt(Me.cmbBaudRate.SelectedValue)
        ' BaudRate keeps the selected value, while BaudRateDip keeps its position in the list.
        pThis.BaudRateDip = Me.cmbBaudRate.SelectedIndex
        pThis.IndirizzoReg = Convert.ToInt32(Me.txtIndirizzoLetto.Value)
        pThis.IndirizzoRegDip = Convert.ToInt32(Me.txtIndirizzoLetto.Value)
        pThis.RitardoComunicazione = Me.txtRitardoComunicazione.Value
        ' Parity code 0, 1 or 2 follows the same mapping that ModuloToCtl reads back; any state
        ' where neither of the first two buttons is checked gives 2.
        If Me.rbNessuna.Checked Then
            pThis.Parity = 0
        ElseIf Me.rbPari.Checked Then
            pThis.Parity = 1
        Else
            pThis.Parity = 2
        End If
        ' Inverts the combo index: index 0 gives |0-1| = 1, index 1 gives 0, and no selection (-1)
        ' gives 2.
        pThis.OpMode = Math.Abs(Me.cmbMode.SelectedIndex - 1)

        ' Any polarity entry other than the first stores True.
        pThis.AdcPolarity = (Me.cmbPolarity.SelectedIndex <> 0)
        pThis.FreqCamp = CType(Me.cmbFreqCamp.SelectedValue, UInt16)
        pThis.Nr_Campioni = Me.txtNr_Campioni.Value
        pThis.IsDO = (Me.cmbSelezioneIN_OUT.SelectedIndex = 0)
        pThis.DigOutType = Me.cmbDigOutType.SelectedIndex
        pThis.DigOutNC = Me.rbOutNC.Checked
        pThis.TipoAO = Me.cmbAOType.SelectedIndex
        pThis.RisoluzioneInfinita = Me.chkRisoluzioneInfinita.Checked
        pThis.Risoluzione = Me.txtRisoluzione.Value
        pThis.PESO_NOTO_FL = txtPesoNoto.Value
        pThis.THRES_FL = txtThres.Value
        pThis.D_TIME = txtDTime.Value
        pThis.D_PESO_FL = txtDPeso.Value
        pThis.SENSE_RATIO_FL = txtSensibility.Value
        pThis.CellSens = Me.cbSensibility.SelectedIndex
        pThis.FONDO_SCALA_FL = txtFondoScala.Value
        pThis.MAXOUT_FL = txtMaxOUT.Value
        pThis.MINOUT_FL = txtMinOUT.Value

        ' Redraws the switches from mModulo, not from the m being filled.
        StatoSW1(mModulo)
        StatoSW2(mModulo)
    End Sub

    Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
        Dim pThis As ZSG
        pThis = m

        setVersion(pThis)
        Me.cmbBaudRate.SelectedValue = pThis.BaudRate
        Me.txtIndirizzoLetto.SetValue(pThis.IndirizzoReg)
        Me.txtRitardoComunicazione.SetValue(pThis.RitardoComunicazione)
        ' A parity outside 0..2 leaves the radio buttons as they were.
        Select Case pThis.Parity
            Case 0
                Me.rbNessuna.Checked = True
            Case 1
                Me.rbPari.Checked = True
            Case 2
                Me.rbDispari.Checked = True
        End Select
        ' Firmware 1009 or above checks the box, while 1008 or an unknown -1 clears it. The 1/0
        ' from IIf is converted to Boolean.
        Me.chkVerFwGt1008.Checked = IIf(pThis.FirmwareVersion > 1008, 1, 0)
        ' OpMode 0 selects index 1 and anything else selects index 0, mirroring CtlToModulo. The
        ' selection change also runs cmbMode_SelectedIndexChanged, which writes OpMode into
        ' mModulo.
        If pThis.OpMode = 0 Then
            Me.cmbMode.SelectedIndex = 1
        Else
            Me.cmbMode.SelectedIndex = 0
        End If
        ' Only firmware above 1008 lets the polarity be chosen; the mode handler may override
        ' this.
        Me.cmbPolarity.Enabled = IIf(Me.chkVerFwGt1008.Checked, 1, 0)
        Me.cmbPolarity.SelectedIndex = IIf(pThis.AdcPolarity, 1, 0)
        Me.cmbFreqCamp.SelectedValue = pThis.FreqCamp
        Me.txtNr_Campioni.SetValue(CInt(pThis.Nr_Campioni))
        If pThis.IsDO Then
            Me.cmbSelezioneIN_OUT.SelectedIndex = 0
        Else
            Me.cmbSelezioneIN_OUT.SelectedIndex = 1
        End If
        Me.cmbDigOutType.SelectedIndex = pThis.DigOutType
        Me.rbOutNC.Checked = pThis.DigOutNC
        Me.rbOutNO.Checked = Not pThis.DigOutNC
        Me.cmbAOType.SelectedIndex = pThis.TipoAO
        Me.chkRisoluzioneInfinita.Checked = pThis.RisoluzioneInfinita
        Me.txtRisoluzione.SetValue(pThis.Risoluzione)
        Me.txtPesoNoto.SetValue(CDec(pThis.PESO_NOTO_FL))
        Me.txtDTime.SetValue(CDec(pThis.D_TIME))
        Me.txtDPeso.SetValue(CDec(pThis.D_PESO_FL))
        Me.cbSensibility.SelectedIndex = pThis.CellSens
        Me.txtSensibility.SetValue(CDec(pThis.SENSE_RATIO_FL))
        ' Setting full scale moves the Maximum of threshold, max output and min output to this
        ' value. NumericUpDown lowers a Value that is above its new Maximum, so those values are
        ' set after it.
        Me.txtFondoScala.SetValue(CDec(pThis.FONDO_SCALA_FL))
        Me.txtThres.SetValue(CDec(pThis.THRES_FL))
        Me.txtMaxOUT.SetValue(CDec(pThis.MAXOUT_FL))
        Me.txtMinOUT.SetValue(CDec(pThis.MINOUT_FL))
        ' Here the switch pictures come from the module being displayed.
        StatoSW1(m)
        StatoSW2(m)
    End Sub

    ''' <summary>
    ''' Returns True in every case, so no field is ever reported as invalid.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property


    ''' <summary>
    ''' Shared by many controls. It only raises TextChanged, the single signal this control gives
    ''' that its content was modified.
    ''' </summary>
    Private Sub modifica(ByVal sender As Object, ByVal e As EventArgs) Handles rbOutNC.CheckedChanged, rbOutNO.CheckedChanged, rbNessuna.CheckedChanged, rbPari.CheckedChanged, rbDispari.CheckedChanged, txtRisoluzione.ValueChanged, txtRitardoComunicazione.ValueChanged, txtMinOUT.ValueChanged, txtMaxOUT.ValueChanged, txtSensibility.ValueChanged, txtDTime.ValueChanged, txtDPeso.ValueChanged, txtThres.ValueChanged, txtPesoNoto.ValueChanged, txtIndirizzoLetto.ValueChanged, txtNr_Campioni.ValueChanged, cmbBaudRate.SelectedIndexChanged, cmbFreqCamp.SelectedIndexChanged, chkRisoluzioneInfinita.CheckedChanged
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Writes OpMode into mModulo on every change. OpMode 0 (index 1) enables known weight and
    ''' disables full scale, and the reverse applies otherwise. Index 0 enables the polarity group,
    ''' with its combo still gated by the firmware checkbox. Any other index disables the group and
    ''' forces polarity 0, which also fires its own handler.
    ''' </summary>
    Private Sub cmbMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbMode.SelectedIndexChanged
        Dim pThis As ZSG = mModulo

        pThis.OpMode = Math.Abs(Me.cmbMode.SelectedIndex - 1)
        Me.txtPesoNoto.Enabled = (pThis.OpMode = 0)
        Me.txtFondoScala.Enabled = Not (Me.txtPesoNoto.Enabled)

        If Me.cmbMode.SelectedIndex = 0 Then
            Me.GroupBoxADCPolarity.Enabled = True
            Me.cmbPolarity.Enabled = Me.chkVerFwGt1008.Checked
        Else
            Me.GroupBoxADCPolarity.Enabled = False
            Me.cmbPolarity.SelectedIndex = 0
        End If
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Runs in addition to modifica for the same event; a manual resolution only applies when
    ''' infinite resolution is off.
    ''' </summary>
    Private Sub chkRisoluzioneInfinita_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkRisoluzioneInfinita.CheckedChanged
        Me.txtRisoluzione.Enabled = Not Me.chkRisoluzioneInfinita.Checked
    End Sub

    ''' <summary>
    ''' Reads into a fresh module. If no result is returned, the form is left untouched. Hardware
    ''' version is carried over from mModulo and firmware is taken from register index 1 before the
    ''' result is displayed.
    ''' </summary>
    Private Sub btnLeggiConfig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLeggiConfig.Click
        Dim nuovoModulo As Modulo = mModulo.GetNewModulo

        OpAsincrona.BeginReadConfigModulo(mModulo, nuovoModulo)
        If OpAsincrona.ModuloResult Is Nothing Then
            Return
        End If
        nuovoModulo.HardwareVersion = mModulo.HardwareVersion
        nuovoModulo.FirmwareVersion = nuovoModulo.Registri(1).Valore
        ModuloToCtl(OpAsincrona.ModuloResult)
    End Sub
    ''' <summary>
    ''' The new module is filled from the controls and sent with mModulo as the current device.
    ''' </summary>
    Private Sub btnInviaConfig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInviaConfig.Click
        Dim nuovoModulo As Modulo = mModulo.GetNewModulo

        'Devo rileggere lo stato degli SW
        'Purtroppo l'SG presenta una strana logica per dei dip-switches
        StatoSW1(mModulo)
        StatoSW2(mModulo)
        CtlToModulo(nuovoModulo)
        Me.OpAsincrona.BeginWriteConfigModulo(mModulo, nuovoModulo)
    End Sub

    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub

    ''' <summary>
    ''' Sets an application-wide flag in Config, not a property of this module.
    ''' </summary>
    Private Sub chkJack_CheckedChanged(sender As Object, e As EventArgs) Handles chkJack.CheckedChanged
        Config.IsJack = Me.chkJack.Checked
    End Sub

    Private Sub btnTara_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTara.Click
        OpAsincrona.BeginZSG_Tara(mModulo)
    End Sub

    ''' <summary>
    ''' Any answer other than Yes cancels. Fresh module data is then read, and if switch SW2-4 is
    ''' on, an error is logged and calibration does not open. Afterwards the known weight field
    ''' shows PESO_NOTO_FL as read before the dialog opened.
    ''' </summary>
    Private Sub btnTaratura_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTaratura.Click
        Dim taratura As ZSG
        Using f As Finestre.frmConfermaTaraturaSG = New Finestre.frmConfermaTaraturaSG
            If f.ShowDialog <> System.Windows.Forms.DialogResult.Yes Then Exit Sub
        End Using

        OpAsincrona.BeginAggiornaDatiModulo(mModulo, mModulo)

        If OpAsincrona.ModuloResult Is Nothing Then Return

        taratura = OpAsincrona.ModuloResult
        If taratura.DIP2(4) Then   '- SW2-4 Sensibilità
            mLog.WriteError(TestiNs.TestiLoc.frmModuli.ZSG_ErrDIP) ' HO ERRORI nella funzione taratura
            Exit Sub
        End If

        Using frm As New Finestre.frmTaraturaSG(mTws, mModulo, mLog)
            frm.ShowDialog()
        End Using
        Me.txtPesoNoto.SetValue(CDec(taratura.PESO_NOTO_FL))
    End Sub

    ''' <summary>
    ''' Images and localized captions are assigned at load, not in the constructor.
    ''' </summary>
    Private Sub ctl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub

    ''' <summary>
    ''' Handles both combos because threshold depends on both. For example, DO with output type
    ''' index 1 enables threshold, while DI disables every output option. The IsDO choice goes
    ''' straight into mModulo.
    ''' </summary>
    Private Sub cmbSelezioneIN_OUT_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbDigOutType.SelectedIndexChanged, cmbSelezioneIN_OUT.SelectedIndexChanged

        Dim isDo As Boolean = (Me.cmbSelezioneIN_OUT.SelectedIndex = 0)
        CType(mModulo, ZSG).IsDO = isDo
        'Gestisco le opzioni
        Me.cmbDigOutType.Enabled = isDo
        Me.rbOutNC.Enabled = isDo
        Me.rbOutNO.Enabled = isDo
        Me.txtThres.Enabled = (isDo AndAlso Me.cmbDigOutType.SelectedIndex = 1)
        Me.OnTextChanged(EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' TipoAO goes straight into mModulo. The labels show which output level the net weight limits
    ''' map to, e.g. index 3 gives 4 mA to 20 mA; any other index keeps the previous captions.
    ''' </summary>
    Private Sub cmbAOType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbAOType.SelectedIndexChanged
        CType(mModulo, ZSG).TipoAO = Me.cmbAOType.SelectedIndex
        Select Case Me.cmbAOType.SelectedIndex

            Case 0 '10 V
                Me.lblMaxOut.Text = TestiNs.TestiLoc.frmModuli.ZSG_PesataNettaPer & "10 V"
                Me.lblMinOut.Text = TestiNs.TestiLoc.frmModuli.ZSG_PesataNettaPer & "0 V"
            Case 1 '5 V
                Me.lblMaxOut.Text = TestiNs.TestiLoc.frmModuli.ZSG_PesataNettaPer & "5 V"
                Me.lblMinOut.Text = TestiNs.TestiLoc.frmModuli.ZSG_PesataNettaPer & "0 V"
            Case 2 '20 mA
                Me.lblMaxOut.Text = TestiNs.TestiLoc.frmModuli.ZSG_PesataNettaPer & "20 mA"
                Me.lblMinOut.Text = TestiNs.TestiLoc.frmModuli.ZSG_PesataNettaPer & "0 mA"
            Case 3 '4..20 mA
                Me.lblMaxOut.Text = TestiNs.TestiLoc.frmModuli.ZSG_PesataNettaPer & "20 mA"
                Me.lblMinOut.Text = TestiNs.TestiLoc.frmModuli.ZSG_PesataNettaPer & "4 mA"
        End Select
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Caps threshold and output limits at the full scale; e.g. a threshold of 800 becomes 500 when
    ''' the full scale drops to 500.
    ''' </summary>
    Private Sub txtFondoScala_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFondoScala.ValueChanged
        Me.txtThres.Maximum = Me.txtFondoScala.Value
        Me.txtMaxOUT.Maximum = Me.txtFondoScala.Value
        Me.txtMinOUT.Maximum = Me.txtFondoScala.Value
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub cmbPolarity_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPolarity.SelectedIndexChanged
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub chkVerFwGt1008_CheckedChanged(sender As Object, e As EventArgs) Handles chkVerFwGt1008.CheckedChanged
        Me.cmbPolarity.Enabled = Me.chkVerFwGt1008.Checked
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Does nothing without a module or a selection. Only index 7 enables manual entry of the
    ''' sensitivity ratio; every other entry disables it. CellSens is stored in mModulo after the
    ''' edit is signalled.
    ''' </summary>
    Private Sub cbSensibility_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSensibility.SelectedIndexChanged
        Dim pThis As ZSG = mModulo
        If (pThis Is Nothing) OrElse Me.cbSensibility.SelectedIndex = -1 Then Return
        Me.OnTextChanged(EventArgs.Empty)
        pThis.CellSens = Me.cbSensibility.SelectedIndex

        If Me.cbSensibility.SelectedIndex = 7 Then
            Me.txtSensibility.Enabled = True
        Else
            Me.txtSensibility.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' DIP1 is read with one-based indexes 1..8, one per picture, each shown as an on or off image.
    ''' </summary>
    Private Sub StatoSW1(ByVal m As Modulo)
        Dim z As ZSG = m
        Me.SW1_Dip1.Image = IIf(z.DIP1(1), Risorse.AppRes.dip_generic_on, Risorse.AppRes.dip_generic_off)
        Me.SW1_Dip2.Image = IIf(z.DIP1(2), Risorse.AppRes.dip_generic_on, Risorse.AppRes.dip_generic_off)
        Me.SW1_Dip3.Image = IIf(z.DIP1(3), Risorse.AppRes.dip_generic_on, Risorse.AppRes.dip_generic_off)
        Me.SW1_Dip4.Image = IIf(z.DIP1(4), Risorse.AppRes.dip_generic_on, Risorse.AppRes.dip_generic_off)
        Me.SW1_Dip5.Image = IIf(z.DIP1(5), Risorse.AppRes.dip_generic_on, Risorse.AppRes.dip_generic_off)
        Me.SW1_Dip6.Image = IIf(z.DIP1(6), Risorse.AppRes.dip_generic_on, Risorse.AppRes.dip_generic_off)
        Me.SW1_Dip7.Image = IIf(z.DIP1(7), Risorse.AppRes.dip_generic_on, Risorse.AppRes.dip_generic_off)
        Me.SW1_Dip8.Image = IIf(z.DIP1(8), Risorse.AppRes.dip_generic_on, Risorse.AppRes.dip_generic_off)

    End Sub

    ''' <summary>
    ''' Same scheme as StatoSW1 for the second switch bank; switch 4 here is also the one that
    ''' blocks calibration.
    ''' </summary>
    Private Sub StatoSW2(ByVal m As Modulo)
        Dim z As ZSG = m
        Me.SW2_Dip1.Image = IIf(z.DIP2(1), Risorse.AppRes.dip_generic_on, Risorse.AppRes.dip_generic_off)
        Me.SW2_Dip2.Image = IIf(z.DIP2(2), Risorse.AppRes.dip_generic_on, Risorse.AppRes.dip_generic_off)
        Me.SW2_Dip3.Image = IIf(z.DIP2(3), Risorse.AppRes.dip_generic_on, Risorse.AppRes.dip_generic_off)
        Me.SW2_Dip4.Image = IIf(z.DIP2(4), Risorse.AppRes.dip_generic_on, Risorse.AppRes.dip_generic_off)
        Me.SW2_Dip5.Image = IIf(z.DIP2(5), Risorse.AppRes.dip_generic_on, Risorse.AppRes.dip_generic_off)
        Me.SW2_Dip6.Image = IIf(z.DIP2(6), Risorse.AppRes.dip_generic_on, Risorse.AppRes.dip_generic_off)
        Me.SW2_Dip7.Image = IIf(z.DIP2(7), Risorse.AppRes.dip_generic_on, Risorse.AppRes.dip_generic_off)
        Me.SW2_Dip8.Image = IIf(z.DIP2(8), Risorse.AppRes.dip_generic_on, Risorse.AppRes.dip_generic_off)
    End Sub

End Class
End Namespace
