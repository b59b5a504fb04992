' Edits the settings of a ZDIN module in a Windows Forms control. ModuloToCtl copies the baud
' rate, read address, filter register and flag bits from a module into the controls, and
' CtlToModulo writes them back. The constructor takes the TWS options, the module and a log, fills
' the baud-rate combo, then loads the module. The read, send and reset buttons pass work to the
' shared asynchronous-operations object, and every edit raises TextChanged so the host sees the
' change.
Imports ZNET.Config
Namespace Moduli.Controlli
Public Class ctlZDIN
    Implements IctlModulo
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo

    Sub New(t As TWS, m As Modulo, l As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali altre istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Me.txtIndirizzoLetto.Maximum = 250

        mTws = t
        mLog = l
        mModulo = m
        Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbBaudRate, Config.Tabelle.Baudrate)
        ' When the BloccoBaudrate option is set the combo is locked, but CtlToModulo still reads
        ' its current value.
        cmbBaudRate.Enabled = (mTws.Opzioni.BloccoBaudrate = False)
        ' This runs after the combo is filled so that setting SelectedValue can match a listed
        ' baud rate.
        Me.ModuloToCtl(m)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer this returns Nothing, so design time never reaches the shared Config
            ' object; the attributes also hide the property from the property grid and from
            ' serialization.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    Public Sub CtlToModulo(m As Modulo) Implements IctlModulo.CtlToModulo
        ' A module that is not a ZDIN is left unchanged, with no error.
        Dim tipo As ZDIN = TryCast(m, ZDIN)
        If tipo IsNot Nothing Then
            tipo.BaudRate = CInt(cmbBaudRate.SelectedValue)
            tipo.IndirizzoReg = Convert.ToInt32(Me.txtIndirizzoLetto.Value)
            ' Short.Parse throws if the filter text is not a valid 16-bit integer.
            tipo.Registri(ZDIN.NReg.FILTER).Valore = Short.Parse(txtFiltro.Text)
            tipo(ZDIN.EPRFLG.IngressiInvertiti) = chkIngressiNegati.Checked
            tipo(ZDIN.EPRFLG.LetturaVeloce) = chkLetturaVeloce.Checked
            tipo(ZDIN.EPRFLG.RitardoRisposta) = chkRitardoRisposta.Checked

            ' Parity uses two flags: none gives ParityActive False; odd gives ParityActive True
            ' and ParityOdd True; even gives ParityActive True and ParityOdd False.
            tipo(ZDIN.EPRFLG.ParityActive) = Not rbNessuna.Checked
            tipo(ZDIN.EPRFLG.ParityOdd) = rbDispari.Checked
        End If
    End Sub

    Public Sub ModuloToCtl(m As Modulo) Implements IctlModulo.ModuloToCtl
        Dim tipo As ZDIN = TryCast(m, ZDIN)
        If tipo IsNot Nothing Then
            ' The limits are set before the text so the register's value is taken within its own
            ' range.
            txtFiltro.Minimum = tipo.Registri(ZDIN.NReg.FILTER).Min
            txtFiltro.Maximum = tipo.Registri(ZDIN.NReg.FILTER).Max

            cmbBaudRate.SelectedValue = tipo.BaudRate
            Me.txtIndirizzoLetto.Text = tipo.IndirizzoReg.ToString
            txtFiltro.Text = tipo.Registri(ZDIN.NReg.FILTER).Valore.ToString
            chkIngressiNegati.Checked = tipo(ZDIN.EPRFLG.IngressiInvertiti)
            chkLetturaVeloce.Checked = tipo(ZDIN.EPRFLG.LetturaVeloce)
            chkRitardoRisposta.Checked = tipo(ZDIN.EPRFLG.RitardoRisposta)

            ' This reverses the two-flag parity mapping used in CtlToModulo.
            If tipo(ZDIN.EPRFLG.ParityActive) Then
                If tipo(ZDIN.EPRFLG.ParityOdd) Then
                    rbDispari.Checked = True
                Else
                    rbPari.Checked = True
                End If
            Else
                rbNessuna.Checked = True
            End If
        End If
    End Sub
    Public ReadOnly Property IsOK As Boolean Implements IctlModulo.IsOK
        Get
            ' The control reports itself valid whatever the controls contain.
            Return True
        End Get
    End Property
    Private Sub modifica(sender As Object, e As EventArgs) Handles chkIngressiNegati.CheckedChanged, chkLetturaVeloce.CheckedChanged, chkRitardoRisposta.CheckedChanged, txtFiltro.ValueChanged, txtIndirizzoLetto.ValueChanged, rbNessuna.CheckedChanged, rbDispari.CheckedChanged, rbPari.CheckedChanged, cmbBaudRate.SelectedIndexChanged
        ' Every edited control sends TextChanged as one shared change notification.
        OnTextChanged(EventArgs.Empty)
    End Sub
    Private Sub btnLeggiConfig_Click(sender As Object, e As EventArgs) Handles btnLeggiConfig.Click
        Dim tmpMod As Modulo
        tmpMod = mModulo.GetNewModulo
        ' The device is read into a fresh module from GetNewModulo, and the controls change only
        ' if ModuloResult is not Nothing after the call.
        OpAsincrona.BeginReadConfigModulo(mModulo, tmpMod)
        If OpAsincrona.ModuloResult IsNot Nothing Then
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub
    Private Sub btnInviaConfig_Click(sender As Object, e As EventArgs) Handles btnInviaConfig.Click
        Dim tmpMod As Modulo
        tmpMod = mModulo.GetNewModulo
        ' The edits go into a new instance rather than into mModulo, which is passed as the target
        ' module.
        CtlToModulo(tmpMod)
        OpAsincrona.BeginWriteConfigModulo(mModulo, tmpMod)
    End Sub
    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub
    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        Me.btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        Me.btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub
End Class
End Namespace
