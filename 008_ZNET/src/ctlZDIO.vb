' A user control that edits a ZDIO module's settings. The constructor fills the combo boxes from
' Config tables, locks the baud rate if the TWS options ask for it, and then loads the module's
' values. ModuloToCtl copies a module's values into the controls, and CtlToModulo copies them
' back. The read and write buttons build a new module with GetNewModulo and pass it, with the held
' module, to the shared asynchronous operation object. Each edit to a listed control is raised
' again as TextChanged.
Imports ZNET.Moduli

Public Class ctlZDIO
    Implements IctlModulo
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mTws = t
        mLog = l
        mModulo = m

        ' The data sources must be set before ModuloToCtl runs, because assigning SelectedValue
        ' only selects an item that is already in the list.
        Config.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)
        Config.SetDataSourceCombo(cmbParity, Config.TabLingua.StrParity)

        Config.SetDataSourceCombo(cmbMode, Config.TabLingua.ZDIO_Mode)
        Config.SetDataSourceCombo(cmbRitardoAllarme, Config.TabLingua.ZDIO_RitardoAllarme)

        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate
        ModuloToCtl(m)

    End Sub

#Region "Operazioni asincrone su file ctlxxx.vb"

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' At design time this returns Nothing, so the designer never reaches the shared Config
            ' operations.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

#End Region

    Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
        ' The implicit conversion fails at run time if the module passed in is not a ZDIO.
        Dim m1 As ZNET.Moduli.ZDIO = m

        m1.BaudRate = cmbBaudRate.SelectedValue
        ' Integer.Parse reads the control's text, so empty or non-numeric text throws a
        ' FormatException.
        m1.IndirizzoReg = Integer.Parse(txtIndirizzoLetto.Text)
        m1.Parità = cmbParity.SelectedValue

        m1.RitardoComunicazione = Integer.Parse(txtRitardoComunicazione.Text)
        m1.RitardoMotore = txtRitardoMotore.Value
        m1.RitardoValMot = txtRitardoValMot.Value
        m1.RitardoValPneumatica = txtRitardoValPneumatica.Value

        m1.Mode = cmbMode.SelectedValue
        m1.RitardoAllarme = cmbRitardoAllarme.SelectedValue
    End Sub

    'fax parametri modulo->parametri GUI
    Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
        Dim m1 As ZNET.Moduli.ZDIO = m

        ' Register 3 bounds the motor delay, 5 the motor valve delay and 4 the pneumatic valve
        ' delay. These bounds are set before the values below so that SetNumericUpDownValue works
        ' against the module's own limits.
        txtRitardoMotore.Minimum = m1.Registri(3).Min
        txtRitardoMotore.Maximum = m1.Registri(3).Max
        txtRitardoValMot.Minimum = m1.Registri(5).Min
        txtRitardoValMot.Maximum = m1.Registri(5).Max
        txtRitardoValPneumatica.Minimum = m1.Registri(4).Min
        txtRitardoValPneumatica.Maximum = m1.Registri(4).Max


        cmbBaudRate.SelectedValue = m1.BaudRate
        Config.SetNumericUpDownValue(txtIndirizzoLetto, m1.IndirizzoReg)
        cmbParity.SelectedValue = m1.Parità

        Config.SetNumericUpDownValue(txtRitardoComunicazione, m1.RitardoComunicazione)
        Config.SetNumericUpDownValue(txtRitardoMotore, m1.RitardoMotore)
        Config.SetNumericUpDownValue(txtRitardoValMot, m1.RitardoValMot)
        Config.SetNumericUpDownValue(txtRitardoValPneumatica, m1.RitardoValPneumatica)

        cmbMode.SelectedValue = m1.Mode
        cmbRitardoAllarme.SelectedValue = m1.RitardoAllarme
    End Sub

    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Turning value changes into TextChanged lets the containing form notice an edit through one
    ''' event.
    ''' </summary>
    Private Sub modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIndirizzoLetto.ValueChanged, cmbParity.SelectedIndexChanged, cmbBaudRate.SelectedIndexChanged, txtRitardoComunicazione.ValueChanged, txtRitardoMotore.ValueChanged, txtRitardoValMot.ValueChanged, txtRitardoValPneumatica.ValueChanged, cmbRitardoAllarme.SelectedValueChanged, cmbMode.SelectedValueChanged
        MyBase.OnTextChanged(EventArgs.Empty)
    End Sub


    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        Dim m As Modulo = mModulo.GetNewModulo
        OpAsincrona.BeginReadConfigModulo(mModulo, m)
        ' The result is read straight after the Begin call. When it is Nothing, the controls keep
        ' their current values.
        If OpAsincrona.ModuloResult IsNot Nothing Then
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        Dim m As Modulo = mModulo.GetNewModulo
        ' The module sent is built from whatever the controls show at the moment of the click.
        CtlToModulo(m)
        OpAsincrona.BeginWriteConfigModulo(mModulo, m, 64, True)
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload

        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub

    Private Sub cmbMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMode.SelectedIndexChanged
        ' The alarm delay is enabled only when the selected mode is not the first entry. For
        ' example, index 0 disables it, while index 1 or -1 (no selection) enables it. Its group
        ' box follows the same state.
        cmbRitardoAllarme.Enabled = Not cmbMode.SelectedIndex = 0
        gbRitardoAllarme.Enabled = cmbRitardoAllarme.Enabled
    End Sub
End Class
