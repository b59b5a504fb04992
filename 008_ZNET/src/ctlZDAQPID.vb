' Builds a WinForms editor for a ZDAQPID module's settings and copies them between the controls
' and a Modulo object. ModuloToCtl fills the controls and CtlToModulo reads them back. Both rely
' on the SelectedIndexChanged handlers of the input-type, mode and output-type combos, which reset
' numeric ranges and enable or disable fields. Because those handlers overwrite values, the order
' in which ModuloToCtl assigns properties matters. Every user edit raises TextChanged, so the
' hosting form can notice changes. The buttons read, write or reset the physical module through
' the shared asynchronous operation object.
Imports ZNET.TestiNs
Imports ZNET.Moduli
Imports ZNET.Moduli.ZDAQPID
Imports ZNET.DS

Public Class ctlZDAQPID
    Implements IctlModulo

    ''' <summary>
    ''' Only its Opzioni.BloccoBaudrate flag is read here; when set, the baud-rate combo is locked.
    ''' </summary>
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    ''' <summary>
    ''' The device this editor targets: it supplies fresh module instances through GetNewModulo and
    ''' is passed to every asynchronous read, write and reset.
    ''' </summary>
    Private mModulo As Modulo

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le istruzioni di inizializzazione dopo la chiamata a InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m

        'Combo
        Config.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate5)

        Config.SetDataSourceCombo(cmbTipoIngresso, Config.TabLingua.ZDAQPID_TipoIngresso)
        ' Called directly with Nothing arguments so the input ranges and unit label match the
        ' initial selection before ModuloToCtl runs.
        cmbTipoIngresso_SelectedIndexChanged(Nothing, Nothing) 'Imposta le grandezze

        Config.SetDataSourceCombo(cmbOutType, Config.TabLingua.ZDAQPID_TipoUscita)
        ' Called directly for the same reason, setting output and limit ranges before any value is
        ' loaded.
        cmbOutType_SelectedIndexChanged(Nothing, Nothing) 'Imposta i limiti di uscita

        ' The index order matters: 0 means minimum and 1 means maximum, which both CtlToModulo and
        ' cmbOutFault_SelectedIndexChanged assume.
        Dim sOutFault() As String = New String() {TestiLoc.Moduli.Minimo, TestiLoc.Moduli.Massimo}
        For i As Integer = 0 To sOutFault.Length - 1
            cmbOutFault.Items.Add(sOutFault(i))
        Next

        cmbOutFault.SelectedIndex = 0
        ' The combo sits over the numeric box, and setOutputLimits shows only one of the two at a
        ' time.
        cmbOutFault.Top = txtOutFault.Top

        ' Combo indexes 0, 1 and 2 are cast straight to RejectionEnum, so this order must match
        ' the enum.
        Dim sReiezione() As String = New String() {"50 Hz", "60 Hz", TestiLoc.Moduli.Nessuna}
        For i As Integer = 0 To sReiezione.Length - 1
            cmbReiezione.Items.Add(sReiezione(i))
        Next

        Config.SetDataSourceCombo(cmbMode, Config.TabLingua.ZDAQPID_Mode)

        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        'Imposta il controllo sulla base del modulo
        ModuloToCtl(m)
    End Sub

    '********************************************************************************************
    ' Proprietà ritornate
    '********************************************************************************************
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), _
    System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' Returning Nothing in the designer keeps the form designer from touching the runtime
            ' Config object.
            If Me.DesignMode Then Return Nothing

            Return Config.OperazioniAsincrone
        End Get
    End Property

    ''' <summary>
    ''' Casts each combo's SelectedIndex directly to its enum, so every combo's item order must
    ''' match the enum values.
    ''' </summary>
    Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
        Dim mo As ZDAQPID = CType(m, ZDAQPID)

        mo.BaudRate = CType(cmbBaudRate.SelectedValue, Integer)
        mo.IndirizzoReg = Integer.Parse(txtIndirizzoLetto.Text)
        ' Convert.ToInt32 rounds a fractional Decimal to the nearest even integer, so 2.5 becomes
        ' 2.
        mo.RitardoComunicazione = Convert.ToInt32(txtRitardoComunicazione.Value)

        If rbNessuna.Checked Then
            mo.Parity = ParityEnum.Nessuna
        ElseIf rbPari.Checked Then
            mo.Parity = ParityEnum.Pari
        Else
            ' The odd-parity value is chosen whenever neither of the other two buttons is checked.
            mo.Parity = ParityEnum.Dispari
        End If
        mo.InType = CType(cmbTipoIngresso.SelectedIndex, InTypeEnum)
        mo.CompensazioneGiuntoFreddo = chkCompensazioneGiuntoFreddo.Checked
        mo.IN_SS = Convert.ToSingle(txtIN_SS.Value)
        mo.IN_ES = Convert.ToSingle(txtIN_ES.Value)
        mo.Filter = CType(txtFiltro.Value, Integer)
        mo.Rejection = CType(cmbReiezione.SelectedIndex, RejectionEnum)
        mo.FuncMode = CType(cmbMode.SelectedIndex, FuncModeEnum)
        mo.CycleTime = Convert.ToSingle(txtCycleTime.Value)
        mo.MinTimeHigh = Convert.ToSingle(txtMinTimeHigh.Value)
        mo.MinTimeLow = Convert.ToSingle(txtMinTimeLow.Value)
        If rbDirect.Checked Then
            mo.PID_Sign = PID_SignEnum.Diretto
        Else
            mo.PID_Sign = PID_SignEnum.Inverso
        End If
        mo.SetPoint = Convert.ToSingle(txtSetpoint.Value)
        ' Convert.ToInt16 also rounds to nearest even and throws OverflowException above 32767.
        mo.PropBand = Convert.ToInt16(txtPropBand.Value)
        mo.IntegralTime = Convert.ToSingle(txtIntegralTime.Value)
        mo.DerivativeTime = Convert.ToSingle(txtDerivativeTime.Value)
        mo.Offset = Convert.ToSingle(txtOffset.Value)
        mo.SlewRateEnabled = chkSlewRateEnabled.Checked
        mo.OutputSlewRate = Convert.ToSingle(txtOutputSlewRate.Value)
        mo.OutType = CType(cmbOutType.SelectedIndex, OutTypeEnum)
        mo.OUT_SS = Convert.ToSingle(txtOUT_SS.Value)
        mo.OUT_ES = Convert.ToSingle(txtOUT_ES.Value)
        mo.LimSup = Convert.ToSingle(txtLimSup.Value)
        mo.LimInf = Convert.ToSingle(txtLimInf.Value)
        mo.OutputLimiter = chkOutputLimiter.Checked
        mo.BurnOut = chkBurnOut.Checked
        ' In DO modes the fault value is not read from the numeric box as entered. It is derived
        ' from the min/max combo: minimum gives 0, maximum gives 10 for PTC output and 20
        ' otherwise. With a non-PTC output and Massimo selected, OutFault is stored as 20.
        If IsDO(mo.FuncMode) Then
            If cmbOutFault.SelectedIndex = 0 Then
                'Minimo
                txtOutFault.Value = 0
            Else
                'Massimo
                cmbOutFault.SelectedIndex = 1
                If mo.OutType = OutTypeEnum.PTC Then
                    txtOutFault.Value = 10
                Else
                    txtOutFault.Value = 20
                End If
            End If
        End If
        mo.OutFault = Convert.ToSingle(txtOutFault.Value)
    End Sub

    ''' <summary>
    ''' Order matters here. Setting a combo's SelectedIndex fires its handler whenever the index
    ''' changes, and the handler resets the dependent ranges and values. So InType is set before
    ''' IN_SS/IN_ES, and OutType before OUT_SS/OUT_ES, LimSup/LimInf and OutFault, or the loaded
    ''' values would be overwritten.
    ''' </summary>
    Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
        Dim mo As ZDAQPID = CType(m, ZDAQPID)
        cmbBaudRate.SelectedValue = mo.BaudRate
        Config.SetNumericUpDownValue(txtIndirizzoLetto, mo.IndirizzoReg)
        Config.SetNumericUpDownValue(txtRitardoComunicazione, mo.RitardoComunicazione)
        Select Case mo.Parity
            Case ParityEnum.Nessuna
                rbNessuna.Checked = True
            Case ParityEnum.Pari
                rbPari.Checked = True
            Case ParityEnum.Dispari
                rbDispari.Checked = True
        End Select
        ' Fires cmbTipoIngresso_SelectedIndexChanged when the index changes. That handler sets
        ' IN_ES to its maximum and IN_SS to its minimum, and the next lines then replace those
        ' values.
        cmbTipoIngresso.SelectedIndex = mo.InType
        chkCompensazioneGiuntoFreddo.Checked = mo.CompensazioneGiuntoFreddo
        Config.SetNumericUpDownValue(txtIN_SS, mo.IN_SS)
        Config.SetNumericUpDownValue(txtIN_ES, mo.IN_ES)
        Config.SetNumericUpDownValue(txtFiltro, mo.Filter)
        cmbReiezione.SelectedIndex = mo.Rejection
        ' Fires cmbMode_SelectedIndexChanged. Its setOutputLimits call uses the output type still
        ' selected, and cmbOutType's handler below recomputes the limits.
        cmbMode.SelectedIndex = mo.FuncMode
        Config.SetNumericUpDownValue(txtCycleTime, mo.CycleTime)
        Config.SetNumericUpDownValue(txtMinTimeLow, mo.MinTimeLow)
        Config.SetNumericUpDownValue(txtMinTimeHigh, mo.MinTimeHigh)
        rbDirect.Checked = (mo.PID_Sign = PID_SignEnum.Diretto)
        rbReverse.Checked = Not rbDirect.Checked
        Config.SetNumericUpDownValue(txtSetpoint, mo.SetPoint)
        Config.SetNumericUpDownValue(txtPropBand, mo.PropBand)
        Config.SetNumericUpDownValue(txtIntegralTime, mo.IntegralTime)
        Config.SetNumericUpDownValue(txtDerivativeTime, mo.DerivativeTime)
        Config.SetNumericUpDownValue(txtOffset, mo.Offset)
        chkSlewRateEnabled.Checked = mo.SlewRateEnabled
        Config.SetNumericUpDownValue(txtOutputSlewRate, mo.OutputSlewRate)
        ' Fires cmbOutType_SelectedIndexChanged when the index changes. That handler resets LimSup
        ' to the maximum, LimInf to the minimum and OutFault to the minimum for the new output
        ' type.
        cmbOutType.SelectedIndex = mo.OutType
        Config.SetNumericUpDownValue(txtOUT_SS, mo.OUT_SS)
        Config.SetNumericUpDownValue(txtOUT_ES, mo.OUT_ES)
        Config.SetNumericUpDownValue(txtLimSup, mo.LimSup)
        Config.SetNumericUpDownValue(txtLimInf, mo.LimInf)
        chkOutputLimiter.Checked = mo.OutputLimiter
        chkBurnOut.Checked = mo.BurnOut
        ' Any nonzero stored OutFault is shown as Massimo, so a stored 5 with non-PTC output is
        ' displayed as 20 and saved back as 20.
        If IsDO(mo.FuncMode) Then
            If mo.OutFault = 0 Then
                'Minimo
                cmbOutFault.SelectedIndex = 0
                ' Setting SelectedIndex has already made the combo handler write this value when
                ' the combo is visible; the explicit call covers the case where it is not.
                Config.SetNumericUpDownValue(txtOutFault, 0D)
            Else
                'Massimo
                cmbOutFault.SelectedIndex = 1
                If mo.OutType = OutTypeEnum.PTC Then
                    Config.SetNumericUpDownValue(txtOutFault, 10D)
                Else
                    Config.SetNumericUpDownValue(txtOutFault, 20D)
                End If
            End If
        Else
            Config.SetNumericUpDownValue(txtOutFault, mo.OutFault)
        End If

        ' In DO modes this forces OUT_SS to 0, OUT_ES to 100 and unchecks the limiter, replacing
        ' the values loaded above; otherwise it checks the limiter, so the stored setting is applied after it.
        setOutputLimits()
        ' Only in non-DO modes is the loaded limiter setting restored; in DO modes it stays
        ' unchecked.
        If Not IsDO(mo.FuncMode) Then chkOutputLimiter.Checked = mo.OutputLimiter
    End Sub

    ''' <summary>
    ''' Always reports the control as valid; no input is rejected here.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Shared handler for plain value edits, raising TextChanged so the host learns that the
    ''' configuration changed.
    ''' </summary>
    Private Sub modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDispari.CheckedChanged, txtCycleTime.ValueChanged, rbPari.CheckedChanged, rbNessuna.CheckedChanged, txtRitardoComunicazione.ValueChanged, txtIndirizzoLetto.ValueChanged, cmbBaudRate.SelectedIndexChanged, txtFiltro.ValueChanged, txtIN_SS.ValueChanged, txtIN_ES.ValueChanged, cmbReiezione.SelectedIndexChanged, txtMinTimeHigh.ValueChanged, txtMinTimeLow.ValueChanged, txtOutputSlewRate.ValueChanged, txtSetpoint.ValueChanged, txtOutFault.ValueChanged, txtLimSup.ValueChanged, txtLimInf.ValueChanged, txtOUT_SS.ValueChanged, txtOUT_ES.ValueChanged, chkSlewRateEnabled.CheckedChanged, chkCompensazioneGiuntoFreddo.CheckedChanged, rbDirect.CheckedChanged, rbReverse.CheckedChanged, txtPropBand.ValueChanged, txtIntegralTime.ValueChanged, txtDerivativeTime.ValueChanged, txtOffset.ValueChanged
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub cmbTipoIngresso_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoIngresso.SelectedIndexChanged
        ' The input type indexes a language-table row that supplies the input range and unit. The
        ' compensation checkbox is enabled only for type values 3 through 10 inclusive.
        Dim tIn As InTypeEnum = CType(cmbTipoIngresso.SelectedIndex, InTypeEnum)

        'Abilita o meno la checkbox per la compensazione giunto freddo
        chkCompensazioneGiuntoFreddo.Enabled = (tIn >= 3 AndAlso tIn <= 10)

        'Imposta le grandezze
        Dim dr As TabelleLinguaDS.ZDAQPID_TipoIngressoRow = Config.TabLingua.ZDAQPID_TipoIngresso.FindByID(tIn)
        ' The range is set before the value because NumericUpDown rejects values outside
        ' Minimum..Maximum. With a row range of 0 to 100, IN_ES becomes 100 and IN_SS becomes 0.
        txtIN_ES.Minimum = CType(dr.Min, Decimal)
        txtIN_ES.Maximum = CType(dr.Max, Decimal)
        txtIN_ES.Value = txtIN_ES.Maximum
        txtIN_SS.Minimum = CType(dr.Min, Decimal)
        txtIN_SS.Maximum = CType(dr.Max, Decimal)
        txtIN_SS.Value = txtIN_SS.Minimum
        lblIN_Udm.Text = dr.Udm

        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub cmbMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMode.SelectedIndexChanged
        ' In DO modes the timing fields are enabled and the output range and limiter fields are
        ' disabled; in other modes it is the reverse.
        Dim bFlag As Boolean = IsDO(cmbMode.SelectedIndex)

        txtMinTimeHigh.Enabled = bFlag
        txtMinTimeLow.Enabled = bFlag
        txtCycleTime.Enabled = bFlag
        txtOUT_SS.Enabled = Not bFlag
        txtOUT_ES.Enabled = Not bFlag
        chkOutputLimiter.Enabled = Not bFlag
        txtLimInf.Enabled = Not bFlag
        txtLimSup.Enabled = Not bFlag

        ' setOutputLimits may change chkOutputLimiter.Checked. Its handler then sets
        ' LimInf/LimSup.Enabled from the check state, which in non-DO modes can replace the value
        ' assigned just above.
        setOutputLimits()

        ' The setpoint and PID tuning fields are enabled only when isPID is true.
        bFlag = isPID()
        rbDirect.Enabled = bFlag
        rbReverse.Enabled = bFlag
        txtSetpoint.Enabled = bFlag
        txtPropBand.Enabled = bFlag
        txtIntegralTime.Enabled = bFlag
        txtDerivativeTime.Enabled = bFlag
        txtOffset.Enabled = bFlag

        bFlag = IsManual(cmbMode.SelectedIndex)

        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Sets output ranges for the current mode and output type. DO modes use a fixed 0–100 % range,
    ''' with OUT_ES at 100, OUT_SS at 0 and the limiter off. Other modes take the range and unit
    ''' from the output-type row and turn the limiter on. Other modes leave the OUT values alone:
    ''' NumericUpDown clamps them into the new range.
    ''' </summary>
    Private Sub setOutputLimits()
        Dim bFlag As Boolean
        Dim ot As OutTypeEnum = CType(cmbOutType.SelectedIndex, OutTypeEnum)
        ' The row is looked up even in DO modes, where it is not used.
        Dim dr As TabelleLinguaDS.ZDAQPID_TipoUscitaRow = Config.TabLingua.ZDAQPID_TipoUscita.FindByID(ot)
        bFlag = IsDO(cmbMode.SelectedIndex)
        If bFlag Then
            txtOUT_ES.Minimum = 0
            txtOUT_ES.Maximum = 100
            txtOUT_ES.Value = txtOUT_ES.Maximum
            txtOUT_SS.Minimum = 0
            txtOUT_SS.Maximum = 100
            txtOUT_SS.Value = txtOUT_SS.Minimum
            chkOutputLimiter.Checked = False
            lblOUT_Udm.Text = "%"
            lblOutFaultUdm.Text = "%"
            ' In DO modes the fault value is picked from the min/max combo instead of typed in.
            txtOutFault.Visible = False
            cmbOutFault.Visible = True
        Else
            txtOUT_ES.Minimum = CType(dr.Min, Decimal)
            txtOUT_ES.Maximum = CType(dr.Max, Decimal)
            txtOUT_SS.Minimum = CType(dr.Min, Decimal)
            txtOUT_SS.Maximum = CType(dr.Max, Decimal)
            chkOutputLimiter.Checked = True
            lblOUT_Udm.Text = dr.Udm
            lblOutFaultUdm.Text = dr.Udm
            txtOutFault.Visible = True
            cmbOutFault.Visible = False
        End If
    End Sub

    Private Sub cmbOutFault_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOutFault.SelectedIndexChanged
        ' Acts only in DO modes, when the combo is shown. It maps index 0 to 0 and index 1 to 10
        ' for PTC output or 20 otherwise.
        If cmbOutFault.Visible Then
            Dim ot As OutTypeEnum = CType(cmbOutType.SelectedIndex, OutTypeEnum)
            If cmbOutFault.SelectedIndex = 0 Then
                'Minimo
                txtOutFault.Value = 0
            Else
                'Massimo
                If ot = OutTypeEnum.PTC Then
                    txtOutFault.Value = 10
                Else
                    txtOutFault.Value = 20
                End If
            End If
        End If
    End Sub

    Private Sub cmbOutType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOutType.SelectedIndexChanged
        Dim ot As OutTypeEnum = CType(cmbOutType.SelectedIndex, OutTypeEnum)
        Dim dr As TabelleLinguaDS.ZDAQPID_TipoUscitaRow = Config.TabLingua.ZDAQPID_TipoUscita.FindByID(ot)

        ' Called first so the OUT ranges and the fault-control visibility follow the new type
        ' before the limit and fault fields are reset.
        setOutputLimits()

        txtLimSup.Minimum = CType(dr.Min, Decimal)
        txtLimSup.Maximum = CType(dr.Max, Decimal)
        ' Limits reset to the full range of the new type: LimSup to the maximum and LimInf to the
        ' minimum.
        txtLimSup.Value = txtLimSup.Maximum

        txtLimInf.Minimum = CType(dr.Min, Decimal)
        txtLimInf.Maximum = CType(dr.Max, Decimal)
        txtLimInf.Value = txtLimInf.Minimum

        txtOutFault.Minimum = CType(dr.Min, Decimal)
        txtOutFault.Maximum = CType(dr.Max, Decimal)
        ' The fault value resets to the range minimum, discarding any earlier value.
        txtOutFault.Value = txtOutFault.Minimum

        lblLimUdm.Text = dr.Udm

        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Also fires when setOutputLimits changes the check state, so the limit fields follow the
    ''' limiter in every mode.
    ''' </summary>
    Private Sub chkOutputLimiter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOutputLimiter.CheckedChanged
        txtLimInf.Enabled = chkOutputLimiter.Checked
        txtLimSup.Enabled = chkOutputLimiter.Checked

        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub chkBurnOut_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBurnOut.CheckedChanged
        ' The fault value is editable only when the checkbox is checked.
        txtOutFault.Enabled = chkBurnOut.Checked

        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' True only for the PID_Cool and PID_Heat modes.
    ''' </summary>
    Private Function isPID() As Boolean
        Dim fm As FuncModeEnum = CType(cmbMode.SelectedIndex, FuncModeEnum)
        Select Case fm
            Case FuncModeEnum.PID_Cool, FuncModeEnum.PID_Heat
                isPID = True
            Case Else
                isPID = False
        End Select
    End Function

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        ' The read result goes into a fresh module instance, so mModulo itself is not overwritten.
        Dim mo As Modulo = mModulo.GetNewModulo()
        OpAsincrona.BeginReadConfigModulo(mModulo, mo)
        ' The controls are refreshed only when ModuloResult holds a module when checked here.
        If OpAsincrona.ModuloResult IsNot Nothing Then
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        ' A fresh instance is filled from the controls, so mModulo's own properties are left
        ' unchanged by the write.
        Dim mo As Modulo = mModulo.GetNewModulo()
        CtlToModulo(mo)
        OpAsincrona.BeginWriteConfigModulo(mModulo, mo, 64, True)
    End Sub

    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub

    Private Sub chkJack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkJack.CheckedChanged
        ' Writes a shared Config flag, so the setting affects more than this control.
        Config.IsJack = chkJack.Checked
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Images and localized captions are set at load time, not in the constructor.
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload

        btnLeggiConfig.Text = TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiLoc.frmModuli.InviaConfig
    End Sub
End Class
