' Windows Forms user control for editing the configuration of a Z4TC module. It covers the serial
' settings and, in registers 3 to 10, the input type and filter for each of four inputs.
' ModuloToCtl copies a module's values into the controls and CtlToModulo copies them back, both as
' IctlModulo members. Every edit is forwarded as TextChanged so a host can notice changes. The
' buttons read the configuration from the device, write it, or reset the device through the shared
' asynchronous operation object from Config.
Imports System.ComponentModel

Public Class ctlZ4TC
    Inherits System.Windows.Forms.UserControl
    Implements IctlModulo

    Dim mTws As TWS
    Dim mLog As Landador.McLog.Log
    Dim mModulo As ZNET.Moduli.Modulo
    ''' <summary>
    ''' Each array holds four separate copies of a lookup table, one per combo. Combos bound to the
    ''' same DataTable share a binding position, so choosing a value in one would move the others.
    ''' </summary>
    Dim dtFilter(3) As DataTable
    Dim dtDescTipoIngresso(3) As DataTable

    Public Sub New(ByVal t As TWS, ByVal m As ZNET.Moduli.Modulo, ByVal l As Landador.McLog.Log)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mTws = t
        mLog = l
        mModulo = m

        Config.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)

        ' Copy gives each input combo its own table instance, so the four selections stay
        ' independent.
        For i As Integer = 0 To 3
            dtDescTipoIngresso(i) = Config.Tabelle.DescTipoIngresso.Copy
        Next

        Config.SetDataSourceCombo(cmbTipoIngresso1, dtDescTipoIngresso(0))
        Config.SetDataSourceCombo(cmbTipoIngresso2, dtDescTipoIngresso(1))
        Config.SetDataSourceCombo(cmbTipoIngresso3, dtDescTipoIngresso(2))
        Config.SetDataSourceCombo(cmbTipoIngresso4, dtDescTipoIngresso(3))

        For i As Integer = 0 To 3
            dtFilter(i) = Config.Tabelle.FiltroIngressoAnalogico.Copy
        Next

        Config.SetDataSourceCombo(cmbFiltro1, dtFilter(0))
        Config.SetDataSourceCombo(cmbFiltro2, dtFilter(1))
        Config.SetDataSourceCombo(cmbFiltro3, dtFilter(2))
        Config.SetDataSourceCombo(cmbFiltro4, dtFilter(3))

        ' When the baud rate is locked the combo is only disabled, and CtlToModulo still reads its
        ' current value.
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ' Runs after every data source is bound, because setting SelectedValue can only match
        ' items already in the bound list.
        Me.ModuloToCtl(m)


    End Sub

    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer no runtime configuration exists, so Nothing is returned instead of
            ' touching Config.
            If Me.DesignMode = True Then Return Nothing
            Return ZNET.Config.OperazioniAsincrone
        End Get
    End Property

    Public Sub CtlToModulo(ByVal m As ZNET.Moduli.Modulo) Implements zNet.IctlModulo.CtlToModulo
        Dim lM As ZNET.Moduli.Z4TC = CType(m, ZNET.Moduli.Z4TC)

        lM.BaudRate = CType(cmbBaudRate.SelectedValue, Integer)
        ' Int32.Parse throws FormatException if the text is not a whole number.
        lM.IndirizzoReg = Int32.Parse(txtIndirizzoLetto.Text)
        lM.RaddoppioVelocità = chkRaddoppioVelocità.Checked
        lM.RitardoRisposta = chkRitardoRisposta.Checked
        ' Parity uses three radio buttons. Nessuna gives inactive parity, Dispari gives active and
        ' odd, and Pari gives active and not odd.
        lM.ParitàAttiva = (Not rbNessuna.Checked)
        lM.ParitàDispari = (rbDispari.Checked)

        ' Registers 3 to 6 hold the input types of inputs 1 to 4, and registers 7 to 10 hold their
        ' filters, in that order. The same mapping is used in ModuloToCtl.
        lM.Registri(3).Valore = CShort(cmbTipoIngresso1.SelectedValue)
        lM.Registri(4).Valore = CShort(cmbTipoIngresso2.SelectedValue)
        lM.Registri(5).Valore = CShort(cmbTipoIngresso3.SelectedValue)
        lM.Registri(6).Valore = CShort(cmbTipoIngresso4.SelectedValue)
        lM.Registri(7).Valore = CShort(cmbFiltro1.SelectedValue)
        lM.Registri(8).Valore = CShort(cmbFiltro2.SelectedValue)
        lM.Registri(9).Valore = CShort(cmbFiltro3.SelectedValue)
        lM.Registri(10).Valore = CShort(cmbFiltro4.SelectedValue)


    End Sub

    Public Sub ModuloToCtl(ByVal m As ZNET.Moduli.Modulo) Implements zNet.IctlModulo.ModuloToCtl
        Dim lM As ZNET.Moduli.Z4TC = CType(m, ZNET.Moduli.Z4TC)

        cmbBaudRate.SelectedValue = lM.BaudRate
        txtIndirizzoLetto.Text = lM.IndirizzoReg.ToString
        chkRaddoppioVelocità.Checked = lM.RaddoppioVelocità
        chkRitardoRisposta.Checked = lM.RitardoRisposta
        ' This is the reverse of the mapping in CtlToModulo. When parity is inactive,
        ' ParitàDispari is ignored.
        If lM.ParitàAttiva = True Then
            If lM.ParitàDispari = True Then
                rbDispari.Checked = True
            Else
                rbPari.Checked = True
            End If
        Else
            rbNessuna.Checked = True
        End If

        cmbTipoIngresso1.SelectedValue = lM.Registri(3).Valore
        cmbTipoIngresso2.SelectedValue = lM.Registri(4).Valore
        cmbTipoIngresso3.SelectedValue = lM.Registri(5).Valore
        cmbTipoIngresso4.SelectedValue = lM.Registri(6).Valore
        cmbFiltro1.SelectedValue = lM.Registri(7).Valore
        cmbFiltro2.SelectedValue = lM.Registri(8).Valore
        cmbFiltro3.SelectedValue = lM.Registri(9).Valore
        cmbFiltro4.SelectedValue = lM.Registri(10).Valore

    End Sub

    ''' <summary>
    ''' Always reports True, so the control's values are never rejected.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements zNet.IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        cmbFiltro4.SelectedIndexChanged, _
    cmbTipoIngresso4.SelectedIndexChanged, _
    cmbFiltro3.SelectedIndexChanged, _
    cmbTipoIngresso3.SelectedIndexChanged, _
    cmbFiltro2.SelectedIndexChanged, _
    cmbTipoIngresso2.SelectedIndexChanged, _
    cmbFiltro1.SelectedIndexChanged, _
    cmbTipoIngresso1.SelectedIndexChanged, _
    rbDispari.CheckedChanged, _
    rbPari.CheckedChanged, _
    rbNessuna.CheckedChanged, _
    txtIndirizzoLetto.ValueChanged, _
    cmbBaudRate.SelectedIndexChanged, _
    chkRitardoRisposta.CheckedChanged, _
    chkRaddoppioVelocità.CheckedChanged

        ' Also fires when ModuloToCtl sets values in code, so loading a module shows up as a
        ' change too.
        Me.OnTextChanged(System.EventArgs.Empty)

    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        Dim lM As ZNET.Moduli.Modulo

        ' A fresh module instance receives the data read from the device. The controls are
        ' refreshed only if ModuloResult is not Nothing right after the call.
        lM = mModulo.GetNewModulo()
        Me.OpAsincrona.BeginReadConfigModulo(mModulo, lM)

        If Me.OpAsincrona.ModuloResult Is Nothing = False Then
            Me.ModuloToCtl(Me.OpAsincrona.ModuloResult)
        End If


    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        Dim lM As ZNET.Moduli.Modulo

        ' The controls are copied into a new module, which is then written to the device that
        ' mModulo represents, leaving mModulo's own values untouched.
        lM = mModulo.GetNewModulo()
        Me.CtlToModulo(lM)
        Me.OpAsincrona.BeginWriteConfigModulo(mModulo, lM, 64, True)

    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ' Asks the shared operation object to reset the module this control was created for.
        Me.OpAsincrona.BeginReset(mModulo)
    End Sub

    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Button images and localized captions are set at Load, not in the constructor.
        Me.btnLeggiConfig.Image = ZNET.Risorse.AppRes.Z_Download
        Me.btnInviaConfig.Image = ZNET.Risorse.AppRes.Z_Upload

        Me.btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        Me.btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig

    End Sub

End Class
