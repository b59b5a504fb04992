' Edits the configuration of a Z3AO module in a WinForms user control. The constructor fills the
' combo boxes and then shows the given module through ModuloToCtl, while CtlToModulo writes the
' control values back into the module's flags and registers. All edits go through one handler that
' raises TextChanged. The read, send and reset buttons pass work to the shared asynchronous
' operation object, using a fresh module from GetNewModulo as the buffer for reads and writes.
Imports ZNET.Comunicazioni
Imports Landador.Utils.ControlUtils
Imports Landador.McDebug

Namespace Moduli.Controlli
Public Class ctlZ3AO
    Inherits UserControl
    Implements IctlModulo
    Dim mTws As TWS
    Dim mLog As Landador.McLog.Log
    Private mModulo As Modulo
    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        InitializeComponent()

        ' The address limit is set before ModuloToCtl runs at the end of the constructor, so the
        ' loaded address is checked against 250.
        Me.txtIndirizzoLetto.Maximum = 250
        mTws = t
        mLog = l
        mModulo = m

        SetDataSourceCombo(Me.cmbBaudRate, Config.Tabelle.Baudrate)

        ' Item order matters: index 1 means the matching flag is set, in both CtlToModulo and
        ' ModuloToCtl.
        Me.cmbIS1.Items.Add("0mA (0V)")
        Me.cmbIS1.Items.Add("4mA (1 o 2V)")

        Me.cmbIS2.Items.Add("0mA")
        Me.cmbIS2.Items.Add("4mA")

        Me.cmbIS3.Items.Add("0mA")
        Me.cmbIS3.Items.Add("4mA")

        Me.cmbFS1.Items.Add("10mA (5V)")
        Me.cmbFS1.Items.Add("20mA (10V)")

        ' When the BloccoBaudrate option is on, the user cannot change the baud rate.
        Me.cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ModuloToCtl(m)
    End Sub
    <System.ComponentModel.Browsable(False), System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer this returns Nothing, so the shared Config object is not touched at
            ' design time.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
        Dim mz3AO As Z3AO = m
        With mz3AO
            .BaudRate = cmbBaudRate.SelectedValue
            .IndirizzoReg = Convert.ToInt32(txtIndirizzoLetto.Value)

            ' None clears ParityAttiva, odd sets both flags, and even sets ParityAttiva only.
            ' ModuloToCtl reads them back in the same way.
            .Flag(Z3AO.EPRFLG.ParityAttiva) = Not Me.rbNessuna.Checked
            .Flag(Z3AO.EPRFLG.ParityDispari) = Me.rbDispari.Checked

            ' These hold the default output value of each channel.
            .Registri(4).Valore = Me.txtDefault1.Value
            .Registri(5).Valore = Me.txtDefault2.Value
            .Registri(6).Valore = Me.txtDefault3.Value

            .Flag(Z3AO.EPRFLG.RitardoRisposta) = Me.chkRitardoRisposta.Checked
            .Flag(Z3AO.EPRFLG.ResetTimer) = Me.chkResetTimer.Checked
            .Flag(Z3AO.EPRFLG.AttivazioneSicurezza) = chkAttivazioneSicurezza.Checked
            ' The box shows the timeout in tenths of the register value, so 2.5 shown is stored as
            ' 25.
            .Registri(2).Valore = Me.txtTimeout.Value * 10

            .Flag(Z3AO.EPRFLG.Ch1_4mA) = Me.cmbIS1.SelectedIndex = 1
            .Flag(Z3AO.EPRFLG.Ch2_4mA) = Me.cmbIS2.SelectedIndex = 1
            .Flag(Z3AO.EPRFLG.Ch3_4mA) = Me.cmbIS3.SelectedIndex = 1
            .Flag(Z3AO.EPRFLG.Ch1_20mA) = Me.cmbFS1.SelectedIndex = 1

        End With
    End Sub

    Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
        Dim mz3AO As Z3AO = m

        ' The bounds are set before Value is assigned below, so the loaded timeout is checked
        ' against the module's own range divided by 10.
        Me.txtTimeout.Minimum = mz3AO.Registri(Z3AO.NReg.TIMEOUT).Min / 10
        Me.txtTimeout.Maximum = mz3AO.Registri(Z3AO.NReg.TIMEOUT).Max / 10

        cmbBaudRate.SelectedValue = mz3AO.BaudRate
        txtIndirizzoLetto.Text = mz3AO.IndirizzoReg.ToString
        If mz3AO.Flag(Z3AO.EPRFLG.ParityAttiva) Then
            If mz3AO.Flag(Z3AO.EPRFLG.ParityDispari) Then
                Me.rbDispari.Checked = True
            Else
                Me.rbPari.Checked = True
            End If
        Else
            Me.rbNessuna.Checked = True
        End If

        Me.txtDefault1.Value = mz3AO.Registri(Z3AO.NReg.OUTCH1).Valore
        Me.txtDefault2.Value = mz3AO.Registri(Z3AO.NReg.OUTCH2).Valore
        Me.txtDefault3.Value = mz3AO.Registri(Z3AO.NReg.OUTCH3).Valore

        Me.chkRitardoRisposta.Checked = mz3AO.Flag(Z3AO.EPRFLG.RitardoRisposta)
        Me.chkResetTimer.Checked = mz3AO.Flag(Z3AO.EPRFLG.ResetTimer)
        Me.chkAttivazioneSicurezza.Checked = mz3AO.Flag(Z3AO.EPRFLG.AttivazioneSicurezza)
        Me.txtTimeout.Value = mz3AO.Registri(Z3AO.NReg.TIMEOUT).Valore / 10

        ' CInt(True) is -1 in Visual Basic, so Math.Abs turns True into index 1 and False into
        ' index 0.
        Me.cmbIS1.SelectedIndex = Math.Abs(CInt(mz3AO.Flag(Z3AO.EPRFLG.Ch1_4mA)))
        Me.cmbIS2.SelectedIndex = Math.Abs(CInt(mz3AO.Flag(Z3AO.EPRFLG.Ch2_4mA)))
        Me.cmbIS3.SelectedIndex = Math.Abs(CInt(mz3AO.Flag(Z3AO.EPRFLG.Ch3_4mA)))
        Me.cmbFS1.SelectedIndex = Math.Abs(CInt(mz3AO.Flag(Z3AO.EPRFLG.Ch1_20mA)))

    End Sub

    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property
    Private Sub modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cmbIS1.SelectedIndexChanged, cmbIS2.SelectedIndexChanged, cmbIS3.SelectedIndexChanged, _
    cmbFS1.SelectedIndexChanged, cmbBaudRate.SelectedIndexChanged, txtIndirizzoLetto.ValueChanged, _
    txtDefault1.ValueChanged, txtDefault2.ValueChanged, txtDefault3.ValueChanged, _
    chkRitardoRisposta.CheckedChanged, chkAttivazioneSicurezza.CheckedChanged, _
    chkResetTimer.CheckedChanged, txtTimeout.ValueChanged
        ' One handler covers every editable control and reports any change through TextChanged.
        OnTextChanged(EventArgs.Empty)

    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        ' A fresh module from the stored one is passed as the target of the read.
        Dim m = mModulo.GetNewModulo()
        Me.OpAsincrona.BeginReadConfigModulo(mModulo, m)

        ' The result is checked straight after the Begin call, and the controls are refreshed only
        ' when a result object is already there.
        If Me.OpAsincrona.ModuloResult IsNot Nothing Then ModuloToCtl(OpAsincrona.ModuloResult)
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        ' The fresh module is filled from the controls, and the stored module is passed next to it
        ' as the write's target.
        Dim m = mModulo.GetNewModulo()
        CtlToModulo(m)
        OpAsincrona.BeginWriteConfigModulo(mModulo, m)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub


    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub
    
    Private Sub chkJack_CheckedChanged(sender As Object, e As EventArgs) Handles chkJack.CheckedChanged
        ' This sets the shared Config flag and not the module, so CtlToModulo does not carry it.
        Config.IsJack = chkJack.Checked
    End Sub
End Class
End Namespace
