' Edits the configuration of a ZDIN module: ModuloToCtl copies the baud rate, register address,
' register 7 and the flag bits into the controls, and CtlToModulo writes them back into a module
' object. The constructor keeps the TWS, module and log, then fills the baud-rate list and loads
' the module's values. The buttons read, send or reset the device through the shared asynchronous
' operation object, and every edit raises TextChanged so the host sees changes.
Imports ZNET.Moduli
Imports ZNET.Classi

Public Class ctlZDIN
    Implements IctlModulo

    Dim mTws As TWS
    Dim mLog As Landador.McLog.Log
    Dim mModulo As Modulo

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        mTws = t
        mLog = l
        mModulo = m

        ' The list is bound before ModuloToCtl runs, so setting SelectedValue there can find a
        ' matching entry.
        Config.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)
        ' A TWS option can lock the baud rate, leaving it shown but not editable.
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ModuloToCtl(m)

    End Sub

    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), ComponentModel.Browsable(False)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer no asynchronous operation object is fetched and Nothing is returned.
            If Me.DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone()
        End Get
    End Property

    Public Sub CtlToModulo(ByVal m As Moduli.Modulo) Implements IctlModulo.CtlToModulo
        ' A module that is not a ZDIN is silently left unchanged.
        Dim z1 As ZDIN = TryCast(m, ZDIN)
        If z1 Is Nothing Then
            Exit Sub
        End If

        z1.BaudRate = cmbBaudRate.SelectedValue
        ' Integer.Parse throws if the text is not a whole number.
        z1.IndirizzoReg = Integer.Parse(txtIndirizzoLetto.Text)
        z1.Registri(7).Valore = Short.Parse(txtFiltro.Text)
        z1.Flag(ZDIN.EPRFLG.IngNegati) = chkIngressiNegati.Checked
        z1.Flag(ZDIN.EPRFLG.SpedizioneVeloce) = chkLetturaVeloce.Checked
        z1.Flag(ZDIN.EPRFLG.ContoIndietro) = chkConteggioIndietro.Checked
        z1.Flag(ZDIN.EPRFLG.R4_20) = chkRitardoRisposta.Checked
        z1.Flag(ZDIN.EPRFLG.Autoreset) = chkAutoAzzeramento.Checked
        ' Parity counts as enabled whenever "none" is not selected; ParityEven follows rbDispari,
        ' matching how ModuloToCtl maps the two flags back.
        z1.Flag(ZDIN.EPRFLG.Parity) = rbNessuna.Checked = False
        z1.Flag(ZDIN.EPRFLG.ParityEven) = rbDispari.Checked


    End Sub

    Public Sub ModuloToCtl(ByVal m As Moduli.Modulo) Implements IctlModulo.ModuloToCtl
        Dim z1 As ZDIN = TryCast(m, ZDIN)
        If z1 Is Nothing Then Exit Sub

        ' The filter's limits come from register 7 and are applied before its value is shown.
        txtFiltro.Minimum = z1.Registri(7).Min
        txtFiltro.Maximum = z1.Registri(7).Max

        cmbBaudRate.SelectedValue = z1.BaudRate
        txtIndirizzoLetto.Text = z1.IndirizzoReg.ToString()
        txtFiltro.Text = z1.Registri(7).Valore.ToString()
        chkIngressiNegati.Checked = z1.Flag(ZDIN.EPRFLG.IngNegati)
        chkLetturaVeloce.Checked = z1.Flag(ZDIN.EPRFLG.SpedizioneVeloce)
        chkConteggioIndietro.Checked = z1.Flag(ZDIN.EPRFLG.ContoIndietro)
        chkRitardoRisposta.Checked = z1.Flag(ZDIN.EPRFLG.R4_20)
        chkAutoAzzeramento.Checked = z1.Flag(ZDIN.EPRFLG.Autoreset)
        ' Parity off selects rbNessuna; parity on with ParityEven selects rbDispari, otherwise
        ' rbPari.
        If z1.Flag(ZDIN.EPRFLG.Parity) Then
            If z1.Flag(ZDIN.EPRFLG.ParityEven) Then
                rbDispari.Checked = True
            Else : rbPari.Checked = True
            End If
        Else
            rbNessuna.Checked = True
        End If
    End Sub

    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Handles every editable control and reuses TextChanged as a single change notification.
    ''' </summary>
    Private Sub modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFiltro.ValueChanged, txtIndirizzoLetto.ValueChanged, cmbBaudRate.SelectedIndexChanged, rbNessuna.CheckedChanged, rbPari.CheckedChanged, rbDispari.CheckedChanged, chkRitardoRisposta.CheckedChanged, chkLetturaVeloce.CheckedChanged, chkIngressiNegati.CheckedChanged, chkConteggioIndietro.CheckedChanged, chkAutoAzzeramento.CheckedChanged
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        ' A fresh module receives the values read from the device; the controls update only when a
        ' result is available.
        Dim m As Modulo = mModulo.GetNewModulo

        OpAsincrona.BeginReadConfigModulo(mModulo, m)
        If Not OpAsincrona.ModuloResult Is Nothing Then
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        Dim Mod1 As Modulo = mModulo.GetNewModulo
        ' The module sent is built from the current control values, not from mModulo.
        CtlToModulo(Mod1)

        OpAsincrona.BeginWriteConfigModulo(mModulo, Mod1, 64, True)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub
    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub

End Class
