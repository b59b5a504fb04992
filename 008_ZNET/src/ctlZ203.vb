' A user control edits the settings of a Z203 module. The constructor fills the combo boxes and
' then loads the given module into the controls. ModuloToCtl copies a module's values into the
' controls, and CtlToModulo copies them back. Every edit is raised again as this control's own
' TextChanged event. The read, send and reset buttons all go through the shared asynchronous
' operations object.
Imports Landador.Testi

Public Class ctlZ203

    Implements IctlModulo

    Dim mTws As TWS
    Dim mLog As Landador.McLog.Log
    Dim mModulo As Moduli.Modulo

    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As Landador.McLog.Log)
        MyBase.New()
        InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m
        ' cmbTA gets two entries, Si at index 0 and No at index 1; choosing index 1 locks the
        ' ratio to 5 in cmbTA_SelectedIndexChanged.
        Dim temp(1) As String
        temp(0) = TestiComuni.Si
        temp(1) = TestiComuni.No
        Dim t1 As Integer
        For t1 = 0 To temp.Length - 1
            Me.cmbTA.Items.Add(temp(t1))
        Next

        Config.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)
        Config.SetDataSourceCombo(cmbUscitaRitrasmessa, Config.TabLingua.Z203_GrandezzaRitrasmessa)
        Config.SetDataSourceCombo(cmbTipoSegnale, Config.TabLingua.Z203_TipoSegnale)

        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate
        ' This call must come after the combos get their data sources, because it selects items by
        ' value and by index.
        ModuloToCtl(m)
    End Sub

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp Implements IctlModulo.OpAsincrona
        Get
            ' In the designer this returns Nothing, so design time never reaches Config.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    Public Sub CtlToModulo(ByVal m As Moduli.Modulo) Implements IctlModulo.CtlToModulo
        ' CType throws InvalidCastException if the module is not a Z203.
        Dim modZ203 As Moduli.Z203 = CType(m, Moduli.Z203)

        With modZ203
            .BaudRate = CInt(cmbBaudRate.SelectedValue)
            ' The address is parsed from the displayed Text, not from Value, so text that is not
            ' an integer throws FormatException.
            .IndirizzoReg = Integer.Parse(Me.txtIndirizzoLetto.Text)
            .RitardoComunicazione = CInt(Me.txtRitardoComunicazione.Value)

            ' Any state other than the first two buttons counts as Dispari, including no button
            ' checked.
            If Me.rbNessuna.Checked Then
                .Parità = Moduli.Z203.TipoParita.Non_Definita
            ElseIf Me.rbPari.Checked Then
                .Parità = Moduli.Z203.TipoParita.Pari
            Else
                .Parità = Moduli.Z203.TipoParita.Dispari
            End If
            .TA_Ratio = CDbl(Me.txtTA_Ratio.Value)
            ' Only the index is stored, so the order of the combo items must match the module's
            ' numbering.
            .UscitaRitrasmessa = Me.cmbUscitaRitrasmessa.SelectedIndex
            .TipoSegnale = Me.cmbTipoSegnale.SelectedIndex
            
        End With

    End Sub

    Public Sub ModuloToCtl(ByVal m As Moduli.Modulo) Implements IctlModulo.ModuloToCtl
        Dim modZ203 As Moduli.Z203 = CType(m, Moduli.Z203)
        With modZ203
            cmbBaudRate.SelectedValue = .BaudRate
            Config.SetNumericUpDownValue(Me.txtIndirizzoLetto, .IndirizzoReg)
            Config.SetNumericUpDownValue(Me.txtRitardoComunicazione, .RitardoComunicazione)
            ' A parity value not listed here leaves the radio buttons as they were.
            Select Case .Parità
                Case Moduli.Z203.TipoParita.Non_Definita
                    Me.rbNessuna.Checked = True
                Case Moduli.Z203.TipoParita.Pari
                    Me.rbPari.Checked = True
                Case Moduli.Z203.TipoParita.Dispari
                    Me.rbDispari.Checked = True
            End Select
            ' The Double goes through a string to become a Decimal; for example, 2.5 becomes "2.5"
            ' and then 2.5D. Both calls use the current culture.
            Config.SetNumericUpDownValue(Me.txtTA_Ratio, Decimal.Parse(.TA_Ratio.ToString()))
            ' A ratio of exactly 5 selects index 1, which disables the ratio box; any other value
            ' selects index 0.
            If .TA_Ratio = 5 Then
                cmbTA.SelectedIndex = 1
            Else
                cmbTA.SelectedIndex = 0
            End If
            Me.cmbUscitaRitrasmessa.SelectedIndex = .UscitaRitrasmessa
            Me.cmbTipoSegnale.SelectedIndex = .TipoSegnale

        End With
    End Sub

    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            'attenzione: se aggiungi validazioni gestisci anche in btnOK
            Return True
        End Get
    End Property

    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbNessuna.CheckedChanged, rbPari.CheckedChanged, rbDispari.CheckedChanged, _
    txtIndirizzoLetto.ValueChanged, txtRitardoComunicazione.ValueChanged, txtTA_Ratio.ValueChanged, cmbBaudRate.SelectedIndexChanged, cmbUscitaRitrasmessa.SelectedIndexChanged, cmbTipoSegnale.SelectedIndexChanged
        ' Each listed edit event is raised again as TextChanged on the control itself.
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub cmbTA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTA.SelectedIndexChanged

        If cmbTA.SelectedIndex = 0 Then
            Me.txtTA_Ratio.Enabled = True
        Else
            Me.txtTA_Ratio.Enabled = False
            ' Setting Value also fires ValueChanged, so modifica raises TextChanged a second time.
            Me.txtTA_Ratio.Value = 5
        End If
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        Dim modTemp As Moduli.Modulo
        ' A blank module of the same kind is created to receive the configuration read from the
        ' device.
        modTemp = Me.mModulo.GetNewModulo()

        OpAsincrona.BeginReadConfigModulo(mModulo, modTemp)
        ' When ModuloResult is Nothing, the controls keep their current values.
        If Not OpAsincrona.ModuloResult Is Nothing Then
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        Dim modTemp As Moduli.Modulo
        modTemp = mModulo.GetNewModulo()

        ' The controls are copied into a fresh module, while mModulo identifies the target device.
        CtlToModulo(modTemp)
        OpAsincrona.BeginWriteConfigModulo(mModulo, modTemp, 64, True)        '64 = numero massimo di byte di config del modulo
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub

    Private Sub chkJack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkJack.CheckedChanged
        ' This writes the shared Config.IsJack, so the choice reaches beyond this control.
        Config.IsJack = chkJack.Checked
    End Sub

    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        Me.btnInviaConfig.Image = Risorse.AppRes.Z_Upload

        Me.btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        Me.btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub

End Class
