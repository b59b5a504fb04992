' Edits the configuration of a ZDAQPID module in a Windows Forms user control: serial settings,
' input type and scale, filter and rejection, function mode, PID parameters, and output type,
' limits and fault value. ModuloToCtl copies a module into the controls and CtlToModulo copies the
' controls back into a module. The selection handlers keep spinner ranges, units and enabled
' states consistent with the chosen input type, output type and mode. Most edits raise
' OnTextChanged so the host can see that the data changed. The buttons pass the module to the
' shared asynchronous operations object for reading, writing and resetting the device.
Imports ZNET.TestiNs
Imports Landador.Utils
Imports Landador.Extensions
Namespace Moduli.Controlli
Public Class ctlZDAQPID
    Implements IctlModulo

    ''' <summary>
    ''' Supplies the options, such as the baud rate lock applied in the constructor.
    ''' </summary>
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    ''' <summary>
    ''' The module the device operations target; it also produces the empty module instances that
    ''' the read and write buttons fill.
    ''' </summary>
    Private mModulo As Modulo

    ''' <summary>
    ''' The combos must be filled and their handlers run before ModuloToCtl at the end, so that
    ''' module values land in spinners that already have the right ranges.
    ''' </summary>
    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' The read address cannot be set above 250.
        txtIndirizzoLetto.Maximum = 250
        mTws = t
        mLog = l
        mModulo = m

        ControlUtils.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate5)
        ControlUtils.SetDataSourceCombo(cmbTipoIngresso, Config.TabLingua.ZDAQPID_TipoIngresso)
        ' Called by hand so the input scale spinners get the range and unit of the first input
        ' type before any module values are written into them.
        cmbTipoIngresso_SelectedIndexChanged(Nothing, Nothing)
        ControlUtils.SetDataSourceCombo(cmbOutType, Config.TabLingua.ZDAQPID_TipoUscita)
        ' Called by hand for the same reason, to set the output limit and fault ranges from the
        ' first output type.
        cmbOutType_SelectedIndexChanged(Nothing, Nothing)
        Dim i As Integer

        ' Index 0 is Minimum and index 1 is Maximum; CtlToModulo and ModuloToCtl turn these into a
        ' fault value of 0, or of 10 or 20.
        Dim vs() As String = New String() {TestiNs.TestiLoc.Moduli.Minimo, TestiNs.TestiLoc.Moduli.Massimo}
        For i = 0 To vs.Length - 1
            cmbOutFault.Items.Add(vs(i))
        Next
        cmbOutFault.SelectedIndex = 0
        ' Placed on top of txtOutFault because setOutputLimits shows only one of the two at a
        ' time.
        cmbOutFault.Top = txtOutFault.Top

        ' The item index is stored directly as Rejection, so this order fixes the codes: 0 is 50
        ' Hz, 1 is 60 Hz and 2 is none.
        Dim reiezione() As String = New String() {"50 Hz", "60 Hz", TestiNs.TestiLoc.Moduli.Nessuna}
        For i = 0 To reiezione.Length - 1
            cmbReiezione.Items.Add(reiezione(i))
        Next

        ControlUtils.SetDataSourceCombo(cmbMode, Config.TabLingua.ZDAQPID_Mode)

        ' The TWS option can lock the baud rate against editing.
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate
        ModuloToCtl(m)
    End Sub
#Region "Operazioni Asincrone"

    ''' <summary>
    ''' Impostata da TWS nel costruttore, serve per avere le operazioni asincrone
    ''' su Device.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' Returns Nothing in the designer so that design-time rendering never reads Config.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property
#End Region


    ''' <summary>
    ''' A version of -1 shows as a blank label. OnTextChanged is raised only when the label text
    ''' really changes, so reloading the same version reports no change.
    ''' </summary>
    Private Sub setVersion(ByVal m As Modulo)
        'Versione FW
        If m.FirmwareVersion = -1 Then
            lblVerFW.Text = String.Empty
        Else
            If lblVerFW.Text <> m.FirmwareVersion.ToString Then
                lblVerFW.Text = m.FirmwareVersion.ToString()
                'gestisce interfaccia dopo cambio versione
                OnTextChanged(EventArgs.Empty)
            End If
        End If
        'versione Hw 
        If m.HardwareVersion = -1 Then
            lblVerHW.Text = String.Empty
        Else
            If lblVerHW.Text <> m.HardwareVersion.ToString Then
                lblVerHW.Text = m.HardwareVersion.ToString()
                'gestisce interfaccia dopo cambio versione
                OnTextChanged(EventArgs.Empty)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reverses setVersion. For example, "12" gives 12, "-3" is clamped to 0, and blank or
    ''' non-numeric text gives the -1 sentinel.
    ''' </summary>
    Private Function getVersionFromString(ByVal versionStr As String) As Integer
        If versionStr.IsNotEmptyOrWhiteSpace Then
            Dim vHW As Integer
            If Integer.TryParse(versionStr, vHW) Then
                If vHW < 0 Then
                    vHW = 0
                End If
                Return vHW
            End If
        End If
        Return -1
    End Function

    Private Sub getVersion(ByVal m As Modulo)
        'Versione HW
        m.HardwareVersion = getVersionFromString(lblVerHW.Text)
        'Versione FW
        m.FirmwareVersion = getVersionFromString(lblVerFW.Text)
    End Sub

#Region "Interface"
    ''' <summary>
    ''' Casts to ZDAQPID, so the module passed in must be of that type. Each control is copied into
    ''' the matching module property.
    ''' </summary>
    Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
        Dim _m As ZDAQPID = CType(m, ZDAQPID)

        getVersion(_m)
        _m.BaudRate = CInt(cmbBaudRate.SelectedValue)
        _m.IndirizzoReg = Convert.ToInt32(txtIndirizzoLetto.Value)
        _m.RitardoComunicazione = Convert.ToInt32(txtRitardoComunicazione.Value)

        ' Parity codes are 0 for none, 1 for even and 2 for odd. Any state other than the first
        ' two radios gives 2.
        If rbNessuna.Checked Then
            _m.Parity = 0
        ElseIf rbPari.Checked Then
            _m.Parity = 1
        Else
            _m.Parity = 2
        End If

        ' Combo indices are stored as codes, so the order of the table rows must match the
        ' module's enum values.
        _m.InType = CShort(cmbTipoIngresso.SelectedIndex)
        _m.CompensazioneGiuntoFreddo = chkCompensazioneGiuntoFreddo.Checked
        _m.IN_SS = Convert.ToSingle(txtIN_SS.Value)
        _m.IN_ES = Convert.ToSingle(txtIN_ES.Value)
        _m.Filter = Decimal.ToInt32(txtFiltro.Value)
        _m.Rejection = CShort(cmbReiezione.SelectedIndex)
        _m.FuncMode = CByte(cmbMode.SelectedIndex)
        _m.CycleTime = Convert.ToSingle(txtCycleTime.Value)
        _m.MinTimeHigh = Convert.ToSingle(txtMinTimeHigh.Value)
        _m.MinTimeLow = Convert.ToSingle(txtMinTimeLow.Value)
        If rbDirect.Checked Then
            _m.PID_Sign = ZDAQPID.PID_SignEnum.DirectCooling
        Else
            _m.PID_Sign = ZDAQPID.PID_SignEnum.ReverseHeating
        End If
        _m.SetPoint = Convert.ToSingle(txtSetpoint.Value)
        _m.PropBand = Decimal.ToInt16(txtPropBand.Value)
        _m.IntegralTime = Convert.ToSingle(txtIntegralTime.Value)
        _m.DerivativeTime = Convert.ToSingle(txtDerivativeTime.Value)
        _m.Offset = Convert.ToSingle(txtOffset.Value)
        _m.SlewRateEnabled = chkSlewRateEnabled.Checked
        _m.OutputSlewRate = Convert.ToSingle(txtOutputSlewRate.Value)
        _m.OutType = CShort(cmbOutType.SelectedIndex)
        _m.OUT_SS = Convert.ToSingle(txtOUT_SS.Value)
        _m.OUT_ES = Convert.ToSingle(txtOUT_ES.Value)
        _m.LimSup = Convert.ToSingle(txtLimSup.Value)
        _m.LimInf = Convert.ToSingle(txtLimInf.Value)
        _m.OutputLimiter = chkOutputLimiter.Checked
        _m.BurnOut = chkBurnOut.Checked
        ' In digital output modes the fault value comes from the combo, not the spinner. Minimum
        ' gives 0. Maximum gives 10 for a voltage output and 20 for any other output type.
        If ZDAQPID.IsDO(_m.FuncMode) Then
            If cmbOutFault.SelectedIndex = 0 Then
                _m.OutFault = 0.0F
            Else
                cmbOutFault.SelectedIndex = 1
                If (_m.OutType = ZDAQPID.OutTypeEnum.Voltage) Then
                    _m.OutFault = 10.0F
                Else
                    _m.OutFault = 20.0F
                End If
            End If
        Else
            ' Analog modes take the spinner value as it is.
            _m.OutFault = Convert.ToSingle(txtOutFault.Value)
        End If
    End Sub

    ''' <summary>
    ''' The order of the assignments matters. Setting a combo fires its handler, which resets
    ''' dependent spinners, so each combo is set before the values that depend on it.
    ''' </summary>
    Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
        Dim _m As ZDAQPID = CType(m, ZDAQPID)
        setVersion(_m)
        Me.cmbBaudRate.SelectedValue = _m.BaudRate
        Me.txtIndirizzoLetto.SetValue(_m.IndirizzoReg)
        Me.txtRitardoComunicazione.SetValue(_m.RitardoComunicazione)
        ' A Parity outside 0 to 2 leaves the radio buttons as they were.
        Select Case _m.Parity
            Case 0
                Me.rbNessuna.Checked = True
            Case 1
                Me.rbPari.Checked = True
            Case 2
                Me.rbDispari.Checked = True
        End Select
        ' Its handler resets IN_SS and IN_ES to the ends of the range, so the stored values are
        ' written afterwards.
        Me.cmbTipoIngresso.SelectedIndex = _m.InType
        Me.chkCompensazioneGiuntoFreddo.Checked = _m.CompensazioneGiuntoFreddo
        Me.txtIN_SS.SetValue(_m.IN_SS)
        Me.txtIN_ES.SetValue(_m.IN_ES)
        Me.txtFiltro.SetValue(_m.Filter)
        Me.cmbReiezione.SelectedIndex = _m.Rejection
        Me.cmbMode.SelectedIndex = _m.FuncMode
        Me.txtCycleTime.SetValue(_m.CycleTime)
        Me.txtMinTimeLow.SetValue(_m.MinTimeLow)
        Me.txtMinTimeHigh.SetValue(_m.MinTimeHigh)
        Me.rbDirect.Checked = (_m.PID_Sign = ZDAQPID.PID_SignEnum.DirectCooling)
        Me.rbReverse.Checked = Not rbDirect.Checked
        Me.txtSetpoint.SetValue(_m.SetPoint)
        Me.txtPropBand.SetValue(CInt(_m.PropBand))
        Me.txtIntegralTime.SetValue(_m.IntegralTime)
        Me.txtDerivativeTime.SetValue(_m.DerivativeTime)
        Me.txtOffset.SetValue(_m.Offset)
        Me.chkSlewRateEnabled.Checked = _m.SlewRateEnabled
        Me.txtOutputSlewRate.SetValue(_m.OutputSlewRate)
        ' The output type handler resets LimSup, LimInf and OutFault to the ends of the range and
        ' calls setOutputLimits. The stored values therefore follow this line.
        Me.cmbOutType.SelectedIndex = _m.OutType
        Me.txtOUT_SS.SetValue(_m.OUT_SS)
        Me.txtOUT_ES.SetValue(_m.OUT_ES)
        Me.txtLimSup.SetValue(_m.LimSup)
        Me.txtLimInf.SetValue(_m.LimInf)
        Me.chkOutputLimiter.Checked = _m.OutputLimiter
        Me.chkBurnOut.Checked = _m.BurnOut
        ' In digital modes any non-zero fault shows as Maximum, displayed as 10 for a voltage
        ' output and 20 otherwise, not as the exact stored number.
        If ZDAQPID.IsDO(_m.FuncMode) Then
            If _m.OutFault = 0 Then
                cmbOutFault.SelectedIndex = 0
                txtOutFault.SetValue(Decimal.Zero)
            Else
                cmbOutFault.SelectedIndex = 1
                If (_m.OutType = ZDAQPID.OutTypeEnum.Voltage) Then
                    txtOutFault.SetValue(10D)
                Else
                    txtOutFault.SetValue(20D)
                End If
            End If
        Else
            txtOutFault.SetValue(_m.OutFault)
        End If
        ' setOutputLimits forces the limiter check box (off in digital modes, on in analog ones),
        ' overriding the value set above. The next step restores the stored flag for analog modes.
        Me.setOutputLimits()
        If Not ZDAQPID.IsDO(_m.FuncMode) Then
            Me.chkOutputLimiter.Checked = _m.OutputLimiter
        End If
    End Sub

    ''' <summary>
    ''' No validation is done; the control always reports itself valid.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

#End Region

#Region "Eventhandler"
    ''' <summary>
    ''' A shared handler, so that any edit to a plain field raises TextChanged for the host.
    ''' </summary>
    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPari.CheckedChanged, rbNessuna.CheckedChanged, rbDispari.CheckedChanged, txtRitardoComunicazione.ValueChanged, cmbBaudRate.SelectedIndexChanged, txtIndirizzoLetto.ValueChanged, cmbReiezione.SelectedIndexChanged, txtIN_SS.ValueChanged, txtIN_ES.ValueChanged, txtFiltro.ValueChanged, chkCompensazioneGiuntoFreddo.CheckedChanged, txtMinTimeHigh.ValueChanged, txtMinTimeLow.ValueChanged, txtCycleTime.ValueChanged, txtPropBand.ValueChanged, txtIntegralTime.ValueChanged, txtDerivativeTime.ValueChanged, txtSetpoint.ValueChanged, txtOffset.ValueChanged, chkSlewRateEnabled.CheckedChanged, txtOutputSlewRate.ValueChanged, txtOUT_ES.ValueChanged, txtOUT_SS.ValueChanged, txtLimSup.ValueChanged, txtLimInf.ValueChanged, rbDirect.CheckedChanged, rbReverse.CheckedChanged, txtOutFault.ValueChanged
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Types 3 to 10 enable cold junction compensation. The table row for the type gives the scale
    ''' range and unit. End scale resets to the maximum and start scale to the minimum.
    ''' </summary>
    Private Sub cmbTipoIngresso_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipoIngresso.SelectedIndexChanged
        Dim type As ZDAQPID.InTypeEnum = CShort(cmbTipoIngresso.SelectedIndex)
        Dim range As DS.TabelleLinguaDS.ZDAQPID_TipoIngressoRow

        chkCompensazioneGiuntoFreddo.Enabled = type >= 3 AndAlso type <= 10

        range = Config.TabLingua.ZDAQPID_TipoIngresso.FindByID(type)

        Me.txtIN_ES.Minimum = range.Min
        Me.txtIN_ES.Maximum = range.Max
        Me.txtIN_ES.Value = Me.txtIN_ES.Maximum

        Me.txtIN_SS.Minimum = range.Min
        Me.txtIN_SS.Maximum = range.Max
        Me.txtIN_SS.Value = Me.txtIN_SS.Minimum

        Me.lblIN_Udm.Text = range.Udm

        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Digital modes enable cycle time and minimum on and off times and disable the analog scale
    ''' and limiter. The isDO variable is then reused to enable the PID fields only in the two PID
    ''' modes.
    ''' </summary>
    Private Sub cmbMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMode.SelectedIndexChanged
        'gestione attivazione controlli Output
        Dim isDO As Boolean = ZDAQPID.IsDO(cmbMode.SelectedIndex)

        Me.txtMinTimeHigh.Enabled = isDO
        Me.txtMinTimeLow.Enabled = isDO
        Me.txtCycleTime.Enabled = isDO

        Me.txtOUT_SS.Enabled = Not isDO
        Me.txtOUT_ES.Enabled = Not isDO
        Me.chkOutputLimiter.Enabled = Not isDO
        Me.txtLimInf.Enabled = Not isDO
        Me.txtLimSup.Enabled = Not isDO
        setOutputLimits()

        isDO = isPID()

        Me.rbDirect.Enabled = isDO
        Me.rbReverse.Enabled = isDO
        Me.txtSetpoint.Enabled = isDO
        Me.txtPropBand.Enabled = isDO
        Me.txtIntegralTime.Enabled = isDO
        Me.txtDerivativeTime.Enabled = isDO
        Me.txtOffset.Enabled = isDO

        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' In digital modes the output scale is fixed at 0 to 100 %, end and start reset to 100 and 0,
    ''' and the fault combo replaces the spinner. Otherwise the range and unit come from the output
    ''' type row, and the current values are kept within the new limits.
    ''' </summary>
    Private Sub setOutputLimits()
        Dim type As ZDAQPID.OutTypeEnum = CShort(cmbOutType.SelectedIndex)
        Dim range As DS.TabelleLinguaDS.ZDAQPID_TipoUscitaRow
        range = Config.TabLingua.ZDAQPID_TipoUscita.FindByID(type)
        If ZDAQPID.IsDO(cmbMode.SelectedIndex) Then
            'funzione ON / OFF
            txtOUT_ES.Minimum = Decimal.Zero
            txtOUT_ES.Maximum = 100D
            txtOUT_ES.Value = txtOUT_ES.Maximum
            txtOUT_SS.Minimum = Decimal.Zero
            txtOUT_SS.Maximum = 100D
            txtOUT_SS.Value = txtOUT_SS.Minimum
            chkOutputLimiter.Checked = False
            Me.lblOUT_Udm.Text = "%"
            lblOutFaultUdm.Text = "%"
            txtOutFault.Visible = False
            cmbOutFault.Visible = True
        Else
            txtOUT_ES.Minimum = range.Min
            txtOUT_ES.Maximum = range.Max
            txtOUT_SS.Minimum = range.Min
            txtOUT_SS.Maximum = range.Max
            chkOutputLimiter.Checked = True
            Me.lblOUT_Udm.Text = range.Udm
            lblOutFaultUdm.Text = range.Udm
            txtOutFault.Visible = True
            cmbOutFault.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Acts only while the combo is visible, which is in digital modes. It mirrors the choice into
    ''' txtOutFault, for example Maximum with a voltage output gives 10.
    ''' </summary>
    Private Sub cmbOutFault_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOutFault.SelectedIndexChanged
        Dim type As ZDAQPID.OutTypeEnum
        If cmbOutFault.Visible Then
            type = CShort(cmbOutType.SelectedIndex)
            If cmbOutFault.SelectedIndex = 0 Then
                Me.txtOutFault.Value = Decimal.Zero
            Else
                If type = ZDAQPID.OutTypeEnum.Voltage Then
                    Me.txtOutFault.Value = 10D
                Else
                    Me.txtOutFault.Value = 20D
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' setOutputLimits runs first. LimSup then resets to the range maximum, and LimInf and the
    ''' fault value reset to the range minimum.
    ''' </summary>
    Private Sub cmbOutType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOutType.SelectedIndexChanged
        Dim type As ZDAQPID.OutTypeEnum
        Dim range As DS.TabelleLinguaDS.ZDAQPID_TipoUscitaRow
        type = CShort(cmbOutType.SelectedIndex)
        range = Config.TabLingua.ZDAQPID_TipoUscita.FindByID(type)
        setOutputLimits()
        Me.txtLimSup.Minimum = range.Min
        Me.txtLimSup.Maximum = range.Max
        Me.txtLimSup.Value = Me.txtLimSup.Maximum

        Me.txtLimInf.Minimum = range.Min
        Me.txtLimInf.Maximum = range.Max
        Me.txtLimInf.Value = Me.txtLimInf.Minimum

        Me.txtOutFault.Minimum = range.Min
        Me.txtOutFault.Maximum = range.Max
        Me.txtOutFault.Value = Me.txtOutFault.Minimum

        Me.lblLimUdm.Text = range.Udm

        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The limit spinners are editable only while the limiter is on.
    ''' </summary>
    Private Sub chkOutputLimiter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOutputLimiter.CheckedChanged
        Me.txtLimInf.Enabled = chkOutputLimiter.Checked
        Me.txtLimSup.Enabled = chkOutputLimiter.Checked

        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The fault value is editable only while burn-out handling is enabled.
    ''' </summary>
    Private Sub chkBurnOut_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBurnOut.CheckedChanged
        Me.txtOutFault.Enabled = chkBurnOut.Checked

        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Only ConvPID_AO and ConvPID_DO count as PID modes.
    ''' </summary>
    Private Function isPID() As Boolean
        Dim mode As ZDAQPID.FuncModeEnum = CByte(cmbMode.SelectedIndex)
        If mode = ZDAQPID.FuncModeEnum.ConvPID_AO OrElse mode = ZDAQPID.FuncModeEnum.ConvPID_DO Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

#Region "Click bottoni"
    ''' <summary>
    ''' A fresh module of the same kind receives the read. The result check comes right after the
    ''' call, so the read must have finished by then. The firmware version is taken from the value
    ''' of register 1, and the result is shown through ModuloToCtl.
    ''' </summary>
    Private Sub btnLeggiConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        Dim mTmp As Modulo = Me.mModulo.GetNewModulo()
        Me.OpAsincrona.BeginReadConfigModulo(Me.mModulo, mTmp)
        If OpAsincrona.ModuloResult IsNot Nothing Then
            mTmp.HardwareVersion = Me.mModulo.HardwareVersion
            mTmp.FirmwareVersion = mTmp.Registri(1).Valore
            Me.ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub
    ''' <summary>
    ''' The controls are copied into a fresh module, which is sent with mModulo as the target
    ''' device.
    ''' </summary>
    Private Sub btnInviaConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        Dim mTmp As Modulo = Me.mModulo.GetNewModulo()
        Me.CtlToModulo(mTmp)
        Me.OpAsincrona.BeginWriteConfigModulo(Me.mModulo, mTmp)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Me.OpAsincrona.BeginReset(Me.mModulo)
    End Sub

#End Region

    ''' <summary>
    ''' Writes a global Config flag, so the change reaches code beyond this control.
    ''' </summary>
    Private Sub chkJack_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkJack.CheckedChanged
        Config.IsJack = chkJack.Checked
    End Sub
#Region "Load"

    ''' <summary>
    ''' Images and localized texts are applied at load time, not in the constructor.
    ''' </summary>
    Private Sub ctl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        btnLeggiConfig.Image = ZNET.Risorse.AppRes.Z_Download
        btnInviaConfig.Image = ZNET.Risorse.AppRes.Z_Upload

        btnLeggiConfig.Text = ZNET.TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = ZNET.TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub
#End Region
End Class
End Namespace
