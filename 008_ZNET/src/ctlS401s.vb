''' <summary>
''' A Windows Forms user control that edits an S401s module's settings: baud rate, register address,
''' communication delay, parity, language, display contrast and displayed measurements. ModuloToCtl
''' copies a module's values into the controls, and CtlToModulo copies them back, casting the
''' generic Modulo to S401s either way. The read and write buttons go through the shared
''' asynchronous operation object from Config. Each works on a fresh module from GetNewModulo
''' together with the module passed to the constructor. Any edit raises TextChanged, so a container
''' can notice changes.
''' </summary>
Public Class ctlS401s
    Implements IctlModulo

    Sub New(ByVal t As TWS, ByVal m As ZNET.Moduli.Modulo, ByVal l As Landador.McLog.Log)

        ' La chiamata è richiesta dalla finestra di progettazione.
        InitializeComponent()

        mTws = t
        mLog = l
        mModulo = m

        ' The combo data sources must be bound before ModuloToCtl runs, or SelectedValue and
        ' SelectedIndex would have no items to match.
        Config.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate2)
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate
        Config.SetDataSourceCombo(cmbLingua, Config.TabLingua.S401_Lingue)

        ' Inizializzazione delle controparti grafiche con i valori dell'oggetto
        ModuloToCtl(m)
    End Sub

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Moduli.Modulo

    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), ComponentModel.Browsable(False), ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer this returns Nothing, so Config is not touched at design time.
            If DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    Public Sub CtlToModulo(ByVal m As Moduli.Modulo) Implements IctlModulo.CtlToModulo
        With DirectCast(m, Moduli.S401s)
            .BaudRate = CInt(cmbBaudRate.SelectedValue)
            .IndirizzoReg = Integer.Parse(txtIndirizzoLetto.Text)
            .RitardoComunicazione = CInt(txtRitardoComunicazione.Value)
            ' Parity is stored as a code: rbNessuna gives 0, rbPari gives 1, and anything else
            ' gives 2. ModuloToCtl maps the same codes back to the buttons.
            If rbNessuna.Checked Then
                .Parità = 0
            ElseIf rbPari.Checked Then
                .Parità = 1
            Else
                .Parità = 2
            End If

            ' Language is stored as the list position rather than a value, so a round trip works
            ' only while S401_Lingue keeps the same order.
            .Lingua = cmbLingua.SelectedIndex
            .ContrastoDisplay = Decimal.ToInt32(txtContrast.Value)
            .Visualizzazione = Decimal.ToInt32(txtMisureVisualizzate.Value)
        End With
    End Sub

    Public Sub ModuloToCtl(ByVal m As Moduli.Modulo) Implements IctlModulo.ModuloToCtl
        With DirectCast(m, Moduli.S401s)
            cmbBaudRate.SelectedValue = .BaudRate
            Config.SetNumericUpDownValue(txtIndirizzoLetto, .IndirizzoReg)
            Config.SetNumericUpDownValue(txtRitardoComunicazione, .RitardoComunicazione)
            ' Any parity code other than 0, 1 or 2 leaves the radio buttons as they were.
            Select Case .Parità
                Case 0
                    rbNessuna.Checked = True
                Case 1
                    rbPari.Checked = True
                Case 2
                    rbDispari.Checked = True
            End Select

            cmbLingua.SelectedIndex = .Lingua
            Config.SetNumericUpDownValue(txtContrast, .ContrastoDisplay)
            Config.SetNumericUpDownValue(txtMisureVisualizzate, .Visualizzazione)
        End With
    End Sub

    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    Private Sub modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtContrast.ValueChanged, txtIndirizzoLetto.ValueChanged, txtRitardoComunicazione.ValueChanged, cmbLingua.SelectedIndexChanged, txtMisureVisualizzate.ValueChanged, rbNessuna.CheckedChanged, rbPari.CheckedChanged, rbDispari.CheckedChanged, cmbBaudRate.SelectedIndexChanged
        ' Every edited field, combo and radio button ends up here, turning any change into a
        ' TextChanged event for the host.
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        ' The read fills newM, and the controls are refreshed only when ModuloResult is set.
        Dim newM As Moduli.Modulo = mModulo.GetNewModulo
        OpAsincrona.BeginReadConfigModulo(mModulo, newM)
        If OpAsincrona.ModuloResult IsNot Nothing Then
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        ' The outgoing settings are built on a new module, so mModulo is not changed by the form
        ' values.
        Dim newM As Moduli.Modulo = mModulo.GetNewModulo
        CtlToModulo(newM)

        OpAsincrona.BeginWriteConfigModulo(mModulo, newM, 64, True)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click

    End Sub

    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub
End Class
