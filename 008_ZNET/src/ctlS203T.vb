' A user control for editing an S203T module's settings (serial parameters, address, delay, phase,
' CT ratio, retransmitted limits and compensation flags). The constructor fills the combos and
' copies the module into the controls. CtlToModulo and ModuloToCtl copy values between the
' controls and a Moduli.S203T, and any edit raises TextChanged. The read, send and reset buttons
' go through the shared asynchronous operations object from Config.
Imports Landador.Utils
Imports Landador.Extensions
Public Class ctlS203T
    Inherits System.Windows.Forms.UserControl
    Implements IctlModulo

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    ''' <summary>
    ''' The module this control was opened for; the read, send and reset buttons all target it.
    ''' </summary>
    Private mModulo As Moduli.Modulo

    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m

        'Carico le combo
        ControlUtils.SetDataSourceCombo(Me.cmbBaudRate, Config.Tabelle.Baudrate)
        ControlUtils.SetDataSourceCombo(Me.cmbFaseRitrasmessa, Config.TabLingua.S203T_FaseRit)
        ControlUtils.SetDataSourceCombo(Me.cmbTA, Config.TabLingua.S203T_TA)

        ' The baud rate is still loaded and still written back by CtlToModulo when the combo is
        ' disabled.
        Me.cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate
        ' This runs after the combos have their data sources, so the SelectedValue assignments can
        ' match existing items.
        ModuloToCtl(m)

    End Sub
    <System.ComponentModel.Browsable(False), _
  System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), _
  System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden) _
  > Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer this returns Nothing, so Config is not touched at design time.
            If Me.DesignMode Then Return Nothing

            Return Config.OperazioniAsincrone
        End Get
    End Property
    Public Sub CtlToModulo(ByVal m As Moduli.Modulo) Implements IctlModulo.CtlToModulo
        ' The implicit conversion throws InvalidCastException if m is not an S203T; the same holds
        ' in ModuloToCtl.
        Dim mod2 As Moduli.S203T = m

        ' With no item selected, CInt(Nothing) yields 0. Integer.Parse on the next line throws if
        ' the text is not a whole number.
        mod2.BaudRate = CInt(cmbBaudRate.SelectedValue)
        mod2.IndirizzoReg = Integer.Parse(Me.txtIndirizzoLetto.Text)
        mod2.RitardoComunicazione = Me.txtRitardoComunicazione.Value
        ' Parity falls back to Dispari whenever neither Nessuna nor Pari is checked, including
        ' when no button is checked.
        If rbNessuna.Checked = True Then
            mod2.Parità = ParitySeriale.Nessuna
        ElseIf rbPari.Checked = True Then
            mod2.Parità = ParitySeriale.Pari
        Else
            mod2.Parità = ParitySeriale.Dispari
        End If

        mod2.FaseRitrasmessa = Me.cmbFaseRitrasmessa.SelectedValue
        ' cmbTA holds 1 or 0, as set in ModuloToCtl, and converts back to True or False here.
        mod2.IsTACompensato = Me.cmbTA.SelectedValue
        mod2.RapportoSpireTA = CSng(Me.txtRapportoSpire.Value)
        mod2.ValoreMassimoRitrasmesso = CSng(Me.txtHI_T.Value)
        mod2.ValoreMinimoRitrasmesso = CSng(Me.txtLO_T.Value)
        mod2.IsFreqCompensata = Me.chkCompensazione.Checked
    End Sub
    Public Sub ModuloToCtl(ByVal m As Moduli.Modulo) Implements IctlModulo.ModuloToCtl
        Dim mod2 As Moduli.S203T = m

        cmbBaudRate.SelectedValue = mod2.BaudRate
        ControlExtensions.SetValue(txtIndirizzoLetto, mod2.IndirizzoReg)
        ControlExtensions.SetValue(txtRitardoComunicazione, mod2.RitardoComunicazione)

        ' There is no Case Else, so any other parity value leaves the radio buttons as they were.
        Select Case mod2.Parità
            Case ParitySeriale.Nessuna
                rbNessuna.Checked = True
            Case ParitySeriale.Pari
                rbPari.Checked = True
            Case ParitySeriale.Dispari
                rbDispari.Checked = True
        End Select

        cmbFaseRitrasmessa.SelectedValue = mod2.FaseRitrasmessa

        If mod2.IsTACompensato = True Then
            cmbTA.SelectedValue = 1
        Else
            cmbTA.SelectedValue = 0
        End If

        ' The Single values are widened to Decimal for the numeric inputs, and CtlToModulo narrows
        ' them back with CSng.
        ControlExtensions.SetValue(txtRapportoSpire, CDec(mod2.RapportoSpireTA))
        ControlExtensions.SetValue(txtHI_T, CDec(mod2.ValoreMassimoRitrasmesso))
        ControlExtensions.SetValue(txtLO_T, CDec(mod2.ValoreMinimoRitrasmesso))

        chkCompensazione.Checked = mod2.IsFreqCompensata
    End Sub

    ''' <summary>
    ''' This always reports valid, so nothing here blocks a save.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    Private Sub modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                       txtIndirizzoLetto.ValueChanged, txtRitardoComunicazione.ValueChanged, rbDispari.CheckedChanged, _
                    rbPari.CheckedChanged, rbNessuna.CheckedChanged, cmbBaudRate.SelectedValueChanged, _
                    cmbFaseRitrasmessa.SelectedValueChanged, txtLO_T.ValueChanged, txtHI_T.ValueChanged, _
                    cmbTA.SelectedValueChanged, chkCompensazione.CheckedChanged, _
                                    txtRapportoSpire.ValueChanged
        ' Every listed edit is reported as TextChanged so a container can notice changes.
        ' ModuloToCtl's assignments raise it too.
        Me.OnTextChanged(System.EventArgs.Empty)
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        ' A fresh instance receives the values that are read, so mModulo is not overwritten
        ' directly.
        Dim newMod As Moduli.Modulo = mModulo.GetNewModulo

        OpAsincrona.BeginReadConfigModulo(mModulo, newMod)

        ' The controls are refreshed only if ModuloResult is already set at this point; otherwise
        ' they keep their current values.
        If Not OpAsincrona.ModuloResult Is Nothing Then ModuloToCtl(OpAsincrona.ModuloResult)

    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        Dim newMod As Moduli.Modulo = mModulo.GetNewModulo

        ' The form values go into a new instance, and both the current and the new module are
        ' passed to the write.
        CtlToModulo(newMod)
        OpAsincrona.BeginWriteConfigModulo(mModulo, newMod)

    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click

        ' The energy counters are reset on the local module object before the reset is sent to the
        ' device.
        CType(mModulo, Moduli.S203T).ResetEnergia(False)
        OpAsincrona.BeginReset(mModulo)

    End Sub

    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Icons and localized captions are applied at load rather than in the constructor.
        Me.btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        Me.btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        Me.btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        Me.btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub
End Class
