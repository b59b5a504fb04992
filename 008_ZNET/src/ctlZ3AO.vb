' Edits the configuration of a Z3AO module in a WinForms user control. The constructor fills the
' combo boxes, applies the baud rate lock option and then loads the given module into the
' controls. CtlToModulo and ModuloToCtl map between the controls and the module's baud rate, read
' address, stop/parity flags, default registers 4 to 6, timeout register 2, and input and failsafe
' flags. The read and write buttons create a fresh module with GetNewModulo and pass it, with the
' stored module, to the shared asynchronous operations object. Every edit raises TextChanged so
' the host can notice changes.
Imports ZNET.Moduli
Imports ZNET.Moduli.Z3AO
Imports ZNET.Net
Imports System.Net.NetworkInformation
Imports ZNET.Risorse
Imports ZNET.Comuni

Public Class ctlZ3AO
    Implements IctlModulo

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    ''' <summary>
    ''' Module given at construction, used as the target for read, write and reset.
    ''' </summary>
    Private mModulo As Modulo

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)

        InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m

        Config.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)

        'Add items to first three input state combo controls
        cmbIS1.Items.Add("0mA (0V)")
        ' Item order matters: index 0 maps to a False flag and index 1 to True in CtlToModulo and
        ' ModuloToCtl.
        cmbIS1.Items.Add("4mA (1 o 2V)")

        cmbIS2.Items.Add("0mA")
        cmbIS2.Items.Add("4mA")

        cmbIS3.Items.Add("0mA")
        cmbIS3.Items.Add("4mA")

        'Add items to first failsafe control
        cmbFS1.Items.Add("10mA (5V)")
        cmbFS1.Items.Add("20mA (10V)")

        'Blocca baudrate sulla UI se abilitato da Opzioni Avanzate
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ' Runs after the combos are filled, because ModuloToCtl sets SelectedIndex 0 or 1, which
        ' needs the items to exist.
        ModuloToCtl(m)

    End Sub

    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), _
             System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), _
             System.ComponentModel.Browsable(False)> _
Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' At design time, returns Nothing so the designer never reaches Config.
            If Me.DesignMode Then
                Return Nothing
            End If
            Return Config.OperazioniAsincrone
        End Get
    End Property

    Public Sub CtlToModulo(ByVal m As Moduli.Modulo) Implements IctlModulo.CtlToModulo

        ' This local shadows the field, so only the module passed in is written.
        Dim mModulo As ZNET.Moduli.Z3AO = m

        '. BaudRate
        mModulo.BaudRate = cmbBaudRate.SelectedValue

        '. Indirizzo di lettura
        mModulo.IndirizzoReg = CType(txtIndirizzoLetto.Text, Integer)

        '. Stop e parità (eprom)
        mModulo.Flag(Moduli.Z3AO.EPRFLG.SB) = Not rbNessuna.Checked

        '. Parità (00=pari, 01=dispari)
        mModulo.Flag(Moduli.Z3AO.EPRFLG.P) = rbDispari.Checked

        mModulo.Registri(4).Valore = txtDefault1.Value
        mModulo.Registri(5).Valore = txtDefault2.Value
        mModulo.Registri(6).Valore = txtDefault3.Value
        mModulo.Flag(Moduli.Z3AO.EPRFLG.HldEr) = chkRitardoRisposta.Checked
        mModulo.Flag(Moduli.Z3AO.EPRFLG.Tr) = chkResetTimer.Checked
        mModulo.Flag(Moduli.Z3AO.EPRFLG.S) = chkAttivazioneSicurezza.Checked
        ' The control shows the register divided by ten, so 2.5 in the control is stored as 25.
        mModulo.Registri(2).Valore = CType(txtTimeout.Value * 10, Single)
        mModulo.Flag(Moduli.Z3AO.EPRFLG.InEr1) = (cmbIS1.SelectedIndex = 1)
        mModulo.Flag(Moduli.Z3AO.EPRFLG.InEr2) = (cmbIS2.SelectedIndex = 1)
        mModulo.Flag(Moduli.Z3AO.EPRFLG.InEr3) = (cmbIS3.SelectedIndex = 1)
        mModulo.Flag(Moduli.Z3AO.EPRFLG.FSEr1) = (cmbFS1.SelectedIndex = 1)

    End Sub

    Public Sub ModuloToCtl(ByVal m As Moduli.Modulo) Implements IctlModulo.ModuloToCtl

        Dim mModulo As ZNET.Moduli.Z3AO = m
        ' The register limits are scaled the same way; a register maximum of 100 becomes 10.0. The
        ' limits are set before Value, because a NumericUpDown rejects values outside its range.
        txtTimeout.Minimum = CType(mModulo.Registri(2).Min / 10.0, Decimal)
        txtTimeout.Maximum = CType(mModulo.Registri(2).Max / 10.0, Decimal)

        '. BaudRate
        cmbBaudRate.SelectedValue = CType(mModulo.BaudRate, Object)

        '. Indirizzo di lettura
        txtIndirizzoLetto.Text = mModulo.IndirizzoReg.ToString()

        '. Stop e parità (eprom)
        '. Parità (00=pari, 01=dispari)
        If (mModulo.Flag(Moduli.Z3AO.EPRFLG.SB)) Then
            ' Parity is only read when the stop flag is set; otherwise "none" is selected, which
            ' mirrors CtlToModulo.
            If (mModulo.Flag(Moduli.Z3AO.EPRFLG.P)) Then
                rbDispari.Checked = True
            Else
                rbPari.Checked = True
            End If
        Else
            rbNessuna.Checked = True
        End If

        txtDefault1.Value = CType(mModulo.Registri(4).Valore, Decimal)
        txtDefault2.Value = CType(mModulo.Registri(5).Valore, Decimal)
        txtDefault3.Value = CType(mModulo.Registri(6).Valore, Decimal)
        chkRitardoRisposta.Checked = mModulo.Flag(Moduli.Z3AO.EPRFLG.HldEr)
        chkResetTimer.Checked = mModulo.Flag(Moduli.Z3AO.EPRFLG.Tr)
        chkAttivazioneSicurezza.Checked = mModulo.Flag(Moduli.Z3AO.EPRFLG.S)
        txtTimeout.Value = CType(mModulo.Registri(2).Valore / 10.0, Decimal)
        ' CInt(True) is -1 in VB, so Math.Abs turns a set flag into index 1, and False gives 0.
        cmbIS1.SelectedIndex = Math.Abs(CInt(mModulo.Flag(Moduli.Z3AO.EPRFLG.InEr1)))
        cmbIS2.SelectedIndex = Math.Abs(CInt(mModulo.Flag(Moduli.Z3AO.EPRFLG.InEr2)))
        cmbIS3.SelectedIndex = Math.Abs(CInt(mModulo.Flag(Moduli.Z3AO.EPRFLG.InEr3)))
        cmbFS1.SelectedIndex = Math.Abs(CInt(mModulo.Flag(Moduli.Z3AO.EPRFLG.FSEr1)))
    End Sub

    ''' <summary>
    ''' Always valid; no field is checked here.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    Private Sub modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbIS1.SelectedIndexChanged, cmbIS2.SelectedIndexChanged, cmbIS3.SelectedIndexChanged, cmbFS1.SelectedIndexChanged, txtDefault1.ValueChanged, txtDefault2.ValueChanged, txtDefault3.ValueChanged, txtTimeout.ValueChanged, txtIndirizzoLetto.ValueChanged, chkAttivazioneSicurezza.CheckedChanged, chkRitardoRisposta.CheckedChanged, chkResetTimer.CheckedChanged, cmbBaudRate.SelectedIndexChanged
        ' Shared handler for every editable control, reported to the host as TextChanged.
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        Dim m As ZNET.Moduli.Modulo = mModulo.GetNewModulo
        OpAsincrona.BeginReadConfigModulo(mModulo, m)
        ' Uses the result only when one is present; otherwise the controls keep their current
        ' values.
        If OpAsincrona.ModuloResult IsNot Nothing Then
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        Dim m As ZNET.Moduli.Modulo = mModulo.GetNewModulo
        ' The control values are written into the fresh module, not into the stored one.
        CtlToModulo(m)
        OpAsincrona.BeginWriteConfigModulo(mModulo, m, 64, True)
    End Sub

    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        btnLeggiConfig.Image = AppRes.Z_Download
        btnInviaConfig.Image = AppRes.Z_Upload

        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub

    Private Sub chkJack_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkJack.CheckedChanged
        ' Writes to the shared Config, not to this control's module.
        Config.IsJack = chkJack.Checked
    End Sub
End Class
