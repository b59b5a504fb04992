' A settings panel that shows and edits one Moduli.ZSG module. The constructor binds the combo
' boxes and sets the numeric limits, then loads the passed module. ModuloToCtl copies module
' fields into the controls, and CtlToModulo copies them back into a module object. The buttons
' hand mModulo to the asynchronous operations in Config.OperazioniAsincrone to read, write, reset,
' tare or calibrate it. Every user edit is reported to the host as a TextChanged event.
Imports Landador
Imports Landador.Controlli
Imports ZNET.Risorse
Imports ZNET.TestiNs

Partial Public Class ctlZSG
    Implements IctlModulo

    Dim mTws As TWS
    Dim mLog As Landador.McLog.Log
    Dim mModulo As Moduli.Modulo


    Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m

        ' The combo boxes must be bound before ModuloToCtl runs at the end of the constructor,
        ' because it selects items by SelectedValue.
        Config.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)
        Config.SetDataSourceCombo(cmbMode, Config.TabLingua.ZSG_Mode)
        Config.SetDataSourceCombo(cmbFreqCamp, Config.TabLingua.ZSG_FreqCamp)
        Config.SetDataSourceCombo(cmbDigOutType, Config.TabLingua.ZSG_CompOut)
        ' When the BloccoBaudrate option is set, the user can see the baud rate but not change it.
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate


        txtPesoNoto.Minimum = 0
        txtPesoNoto.Maximum = Decimal.MaxValue

        txtDTime.Minimum = 0.1D
        txtDTime.Maximum = 6530D


        txtThres.Minimum = 0D
        txtThres.Maximum = Decimal.MaxValue

        txtDPeso.Minimum = 0D
        txtDPeso.Maximum = Decimal.MaxValue

        txtSensibility.Minimum = 0D
        txtSensibility.Maximum = 64

        txtFondoScala.Minimum = 0D
        txtFondoScala.Maximum = Decimal.MaxValue

        ' Only the MinOUT and MaxOUT fields accept negative values; every other numeric field here
        ' starts at zero or above.
        txtMinOUT.Minimum = Decimal.MinValue
        txtMinOUT.Maximum = Decimal.MaxValue

        txtMaxOUT.Minimum = Decimal.MinValue
        txtMaxOUT.Maximum = Decimal.MaxValue

        ' The Handles clauses are already active at this point, so filling the controls here
        ' raises the change handlers, and TextChanged may fire during construction.
        ModuloToCtl(m)
    End Sub


    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer the property returns Nothing, so Config is never touched at design
            ' time.
            If DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property

    Public Sub CtlToModulo(ByVal m As Moduli.Modulo) Implements IctlModulo.CtlToModulo

        ' If m is not a Moduli.ZSG, CType throws InvalidCastException.
        Dim ZSG As Moduli.ZSG = CType(m, Moduli.ZSG)


        ZSG.BaudRate = cmbBaudRate.SelectedValue
        ' The address is parsed from Text rather than Value, so text that is not an integer makes
        ' Int32.Parse throw.
        ZSG.IndirizzoReg = Int32.Parse(txtIndirizzoLetto.Text)
        ZSG.RitardoComunicazione = txtRitardoComunicazione.Value

        ' Parity is coded as 0 for none, 1 for even and 2 for anything else. ModuloToCtl decodes
        ' it with the same numbers.
        If rbNessuna.Checked Then
            ZSG.Parità = 0
        ElseIf rbPari.Checked Then
            ZSG.Parità = 1
        Else 'Suppongo siano dispari
            ZSG.Parità = 2
        End If


        'utenza
        ZSG.DIP2(5) = cmbMode.SelectedIndex = 0 '"Gestione con peso noto"
        ZSG.FreqCamp = cmbFreqCamp.SelectedValue 'scelta a tendina
        ZSG.Nr_Campioni = txtNr_Campioni.Value
        ' The stored value is the list index, so it depends on the row order of the ZSG_CompOut
        ' table.
        ZSG.DigOutType = cmbDigOutType.SelectedIndex
        ' Only the NC flag is stored; a value of False stands for NO.
        ZSG.DigOutNC = rbOutNC.Checked

        'tecnico
        ZSG.RisoluzioneInfinita = chkRisoluzioneInfinita.Checked
        ZSG.Risoluzione = txtRisoluzione.Value

        ZSG.PESO_NOTO_FL = txtPesoNoto.Value
        ZSG.THRES_FL = txtThres.Value
        ZSG.D_TIME = txtDTime.Value
        ZSG.D_PESO_FL = txtDPeso.Value
        ZSG.SENSE_RATIO_FL = txtSensibility.Value

        ZSG.FONDO_SCALA_FL = txtFondoScala.Value
        ZSG.MAXOUT_FL = txtMaxOUT.Value
        ZSG.MINOUT_FL = txtMinOUT.Value
    End Sub


    Public Sub ModuloToCtl(ByVal m As Moduli.Modulo) Implements IctlModulo.ModuloToCtl

        Dim ZSG As Moduli.ZSG = CType(m, Moduli.ZSG)

        cmbBaudRate.SelectedValue = ZSG.BaudRate
        Config.SetNumericUpDownValue(txtIndirizzoLetto, ZSG.IndirizzoReg)
        Config.SetNumericUpDownValue(txtRitardoComunicazione, ZSG.RitardoComunicazione)
        ' A parity value outside 0 to 2 leaves the radio buttons as they were.
        Select Case ZSG.Parità
            Case 0 : rbNessuna.Checked = True
            Case 1 : rbPari.Checked = True
            Case 2 : rbDispari.Checked = True
        End Select

        'utenza
        If ZSG.DIP2(5) Then
            cmbMode.SelectedIndex = 0 '"Gestione con peso noto"
        Else
            cmbMode.SelectedIndex = 1 '"Gestione con fondo scala"
        End If

        cmbFreqCamp.SelectedValue = ZSG.FreqCamp
        Config.SetNumericUpDownValue(txtNr_Campioni, ZSG.Nr_Campioni)
        cmbDigOutType.SelectedIndex = ZSG.DigOutType
        rbOutNC.Checked = ZSG.DigOutNC
        ' Both buttons are set explicitly, so the pair always agrees with DigOutNC.
        rbOutNO.Checked = Not (ZSG.DigOutNC)

        'tecnico
        chkRisoluzioneInfinita.Checked = ZSG.RisoluzioneInfinita
        Config.SetNumericUpDownValue(txtRisoluzione, ZSG.Risoluzione)

        Config.SetNumericUpDownValue(txtPesoNoto, ZSG.PESO_NOTO_FL)
        Config.SetNumericUpDownValue(txtThres, ZSG.THRES_FL)
        Config.SetNumericUpDownValue(txtDTime, ZSG.D_TIME)
        Config.SetNumericUpDownValue(txtDPeso, ZSG.D_PESO_FL)
        Config.SetNumericUpDownValue(txtSensibility, ZSG.SENSE_RATIO_FL)

        Config.SetNumericUpDownValue(txtFondoScala, ZSG.FONDO_SCALA_FL)
        Config.SetNumericUpDownValue(txtMaxOUT, ZSG.MAXOUT_FL)
        Config.SetNumericUpDownValue(txtMinOUT, ZSG.MINOUT_FL)

    End Sub
    ''' <summary>
    ''' The property always returns True, so the panel never blocks the host from accepting it.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Funnels every edit into TextChanged so the host has a single event to detect unsaved
    ''' changes.
    ''' </summary>
    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRitardoComunicazione.ValueChanged, rbNessuna.CheckedChanged, rbPari.CheckedChanged, cmbBaudRate.SelectedIndexChanged, rbDispari.CheckedChanged, txtIndirizzoLetto.ValueChanged, txtPesoNoto.ValueChanged, txtSensibility.ValueChanged, txtThres.ValueChanged, txtDTime.ValueChanged, txtDPeso.ValueChanged, txtMaxOUT.ValueChanged, txtMinOUT.ValueChanged, cmbDigOutType.SelectedIndexChanged, rbOutNC.CheckedChanged, rbOutNO.CheckedChanged, txtNr_Campioni.ValueChanged, cmbFreqCamp.SelectedIndexChanged, txtFondoScala.ValueChanged, txtRisoluzione.ValueChanged, chkRisoluzioneInfinita.CheckedChanged
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub cmbMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMode.SelectedIndexChanged
        ' In known-weight mode (index 0) only the known-weight field is enabled; in any other mode
        ' only the full-scale field is, so exactly one of the two is editable.
        txtPesoNoto.Enabled = cmbMode.SelectedIndex = 0 'configurazine con peso noto abilitata
        txtFondoScala.Enabled = Not (txtPesoNoto.Enabled) 'configurazine con fondo scala abilitata
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub chkRisoluzioneInfinita_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRisoluzioneInfinita.CheckedChanged
        ' The checkbox is also handled by modifica. This handler only locks the resolution field
        ' while infinite resolution is checked.
        txtRisoluzione.Enabled = Not (chkRisoluzioneInfinita.Checked)
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        ' A blank module is passed as the read target. The panel is refreshed only if ModuloResult
        ' is not Nothing straight after the call.
        Dim ZSG As Moduli.Modulo = mModulo.GetNewModulo
        OpAsincrona.BeginReadConfigModulo(mModulo, ZSG)
        If OpAsincrona.ModuloResult IsNot Nothing Then
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub
    Private Sub btnInviaConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        Dim modulo As Moduli.Modulo = mModulo.GetNewModulo
        CtlToModulo(modulo)
        ' The values go into a new module object built from the controls, while mModulo is passed
        ' as the device to write. The arguments 64 and True are passed as they stand.
        OpAsincrona.BeginWriteConfigModulo(mModulo, modulo, 64, True)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub
    Private Sub chkJack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkJack.CheckedChanged
        ' Sets the shared Config.IsJack flag rather than a value on this module.
        Config.IsJack = chkJack.Checked
    End Sub
    Private Sub btnTara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTara.Click
        OpAsincrona.BeginZSG_Tara(mModulo)
    End Sub
    Private Sub btnTaratura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaratura.Click
        ' Fresh module data is read first. The calibration dialog opens only when DIP2(4) of the
        ' read result is off; otherwise ErrDIP is logged.
        Dim aggiornato As Moduli.Modulo = mModulo
        OpAsincrona.BeginAggiornaDatiModulo(mModulo, aggiornato)
        If OpAsincrona.ModuloResult IsNot Nothing Then
            Dim sgz As Moduli.ZSG = CType(OpAsincrona.ModuloResult, Moduli.ZSG)
            If Not (sgz.DIP2(4)) Then
                Dim frm As New frmTaraturaSG(mTws, mModulo, mLog)
                frm.ShowDialog()
                ' The field is refilled from sgz, which was read before the dialog opened, not
                ' from any values the dialog may have changed.
                Config.SetNumericUpDownValue(txtPesoNoto, sgz.PESO_NOTO_FL)
            Else
                mLog.Scrivi(TestiLoc.ZSG.ErrDIP)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The two configuration buttons take their icons from AppRes and their captions from TestiLoc
    ''' when the control loads.
    ''' </summary>
    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        btnLeggiConfig.Image = AppRes.Z_Download
        btnInviaConfig.Image = AppRes.Z_Upload
        btnLeggiConfig.Text = TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiLoc.frmModuli.InviaConfig

    End Sub


End Class
