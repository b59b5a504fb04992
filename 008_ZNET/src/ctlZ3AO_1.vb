' Provides the settings panel for a Z3AO_1 module with three analog outputs, which can be current
' or voltage, and it copies values both ways between the controls and the module's registers.
' ModuloToCtl fills the controls from a module: once at construction from the stored module, and
' again after a read from the device. CtlToModulo does the reverse and scales each value to its
' register integer. The read, write and reset buttons send the stored module mModulo through the
' shared asynchronous operations object. Each output-type combo handler sets that channel's input
' ranges and units, and reloads its start and full-scale values from mModulo.
Imports Landador.Extensions
Imports Landador.Utils
Imports ZNET.Controlli
Imports System.ComponentModel
Imports ZNET.Risorse
Imports ZNET.TestiNs
Namespace Moduli.Controlli

Public Class ctlZ3AO_1
    Implements IctlModulo

    ''' <summary>
    ''' Used here only to check whether the baud rate option is locked.
    ''' </summary>
    Dim mTws As TWS
    Dim mLog As Landador.McLog.Log
    ''' <summary>
    ''' The module this panel edits: the template that supplies fresh copies for reads and writes,
    ''' the target of reset, and the source the combo handlers reload values from.
    ''' </summary>
    Dim mModulo As ZNET.Moduli.Modulo

    Public Sub New(ByVal t As TWS, _
                   ByVal m As ZNET.Moduli.Modulo, _
                   ByVal l As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()


        mTws = t
        mLog = l
        mModulo = m

        ' inizializzazione combobox
        ControlUtils.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)
        ' Each type combo gets the same two items, so index 0 means current and index 1 means
        ' voltage. CtlToModulo and ModuloToCtl both depend on this order.
        cmbTipoUscita1.Items.Add(TestiLoc.Common.Corrente)
        cmbTipoUscita1.Items.Add(TestiLoc.Common.Tensione)
        cmbTipoUscita2.Items.Add(TestiLoc.Common.Corrente)
        cmbTipoUscita2.Items.Add(TestiLoc.Common.Tensione)
        cmbTipoUscita3.Items.Add(TestiLoc.Common.Corrente)
        cmbTipoUscita3.Items.Add(TestiLoc.Common.Tensione)

        ' When locked, the combo is disabled but CtlToModulo still reads its SelectedValue, so the
        ' stored baud rate is sent back unchanged.
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ' carica dati dalla periferica memorizzata
        ModuloToCtl(m)
    End Sub

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
     Browsable(False), _
     EditorBrowsable(EditorBrowsableState.Never)> _
    Public ReadOnly Property OpAsincrona() As ZNET.AsyncOp
        Get
            ' Returns Nothing in the designer so that designing the panel never touches the
            ' runtime Config object.
            If DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    Public Sub CtlToModulo(ByVal m As Global.ZNET.Moduli.Modulo) Implements IctlModulo.CtlToModulo
        Dim md As ZNET.Moduli.Z3AO_1
        ' Implicit narrowing conversion: a module that is not a Z3AO_1 throws InvalidCastException
        ' here.
        md = m

        md.BaudRate = CInt(cmbBaudRate.SelectedValue)

        ' Int32.Parse throws FormatException if the text is not a plain integer.
        md.IndirizzoReg = Int32.Parse(txtIndirizzoLetto.Text)

        ' Parita
        'è definito in registro 4 FLAG

        md.Flag(Global.ZNET.Moduli.Z3AO_1.EPRFLG.ParityAttiva) = Not rbNessuna.Checked
        md.Flag(Global.ZNET.Moduli.Z3AO_1.EPRFLG.ParityDispari) = rbDispari.Checked

        md.Flag(Global.ZNET.Moduli.Z3AO_1.EPRFLG.RitardoRisposta) = chkRitardoRisposta.Checked

        md.Flag(Global.ZNET.Moduli.Z3AO_1.EPRFLG.AttivazioneSicurezza) = chkAttivazioneSicurezza.Checked


        ' The timeout register holds tenths of the displayed value, for example 1.5 becomes 15.
        ' ModuloToCtl divides by 10 to undo this.
        md.Registri(Z3AO_1.NReg.TIMEOUT).Valore = CInt(txtTimeout.Value * 10)


        ' valori di default
        md.Registri(Z3AO_1.NReg.FAULT_VAL_CH1).Valore = CInt(txtDefault1.Value * 100)
        md.Registri(Z3AO_1.NReg.FAULT_VAL_CH2).Valore = CInt(txtDefault2.Value * 100)
        md.Registri(Z3AO_1.NReg.FAULT_VAL_CH3).Valore = CInt(txtDefault3.Value * 100)

        ' corrente è 0, tensione e' uno
        md.IsVoltage1 = cmbTipoUscita1.SelectedIndex > 0
        md.IsVoltage2 = cmbTipoUscita2.SelectedIndex > 0
        md.IsVoltage3 = cmbTipoUscita3.SelectedIndex > 0

        ' Only the register pair for the selected output type is written. The other pair keeps
        ' whatever the new module copy already held. Values are scaled by 1000, for example 4
        ' becomes 4000 and 20.5 becomes 20500.
        If (cmbTipoUscita1.SelectedIndex = 0) Then
            ' sono in corrente, in mA 
            md.Registri(Z3AO_1.NReg.OUT1_0_mA).Valore = CInt(txtIS1.Value * 1000)
            md.Registri(Z3AO_1.NReg.OUT1_10000_mA).Valore = CInt(txtFS1.Value * 1000)
        Else
            ' sono in tensione in mV
            md.Registri(Z3AO_1.NReg.OUT1_0_mV).Valore = CInt(txtIS1.Value * 1000)
            md.Registri(Z3AO_1.NReg.OUT1_10000_mV).Valore = CInt(txtFS1.Value * 1000)
        End If

        If (cmbTipoUscita2.SelectedIndex = 0) Then
            ' sono in corrente, in mA 
            md.Registri(Z3AO_1.NReg.OUT2_0_mA).Valore = CInt(txtIS2.Value * 1000)
            md.Registri(Z3AO_1.NReg.OUT2_10000_mA).Valore = CInt(txtFS2.Value * 1000)
        Else
            ' sono in tensione in mV
            md.Registri(Z3AO_1.NReg.OUT2_0_mV).Valore = CInt(txtIS2.Value * 1000)
            md.Registri(Z3AO_1.NReg.OUT2_10000_mV).Valore = CInt(txtFS2.Value * 1000)
        End If

        If (cmbTipoUscita3.SelectedIndex = 0) Then
            ' sono in corrente, in mA
            md.Registri(Z3AO_1.NReg.OUT3_0_mA).Valore = CInt(txtIS3.Value * 1000)
            md.Registri(Z3AO_1.NReg.OUT3_10000_mA).Valore = CInt(txtFS3.Value * 1000)
        Else
            md.Registri(Z3AO_1.NReg.OUT3_0_mV).Valore = CInt(txtIS3.Value * 1000)
            md.Registri(Z3AO_1.NReg.OUT3_10000_mV).Valore = CInt(txtFS3.Value * 1000)
        End If

    End Sub

    Public Sub ModuloToCtl(ByVal m As Global.ZNET.Moduli.Modulo) Implements IctlModulo.ModuloToCtl
        Dim md As ZNET.Moduli.Z3AO_1
        md = m


        ' The range comes from the register limits scaled to display units, and it is set before
        ' the timeout value is loaded below.
        txtTimeout.Minimum = md.Registri(Z3AO_1.NReg.TIMEOUT).Min / 10
        txtTimeout.Maximum = md.Registri(Z3AO_1.NReg.TIMEOUT).Max / 10

        cmbBaudRate.SelectedValue = md.BaudRate
        txtIndirizzoLetto.Text = md.IndirizzoReg.ToString()

        ' parita
        ' si trova nel registro 4
        If (md.Flag(Global.ZNET.Moduli.Z3AO_1.EPRFLG.ParityAttiva)) Then
            If (md.Flag(Global.ZNET.Moduli.Z3AO_1.EPRFLG.ParityDispari)) Then
                rbDispari.Checked = True
            Else
                rbPari.Checked = True
            End If
        Else
            rbNessuna.Checked = True
        End If

        chkRitardoRisposta.Checked = md.Flag(Global.ZNET.Moduli.Z3AO_1.EPRFLG.RitardoRisposta)

        chkAttivazioneSicurezza.Checked = md.Flag(Global.ZNET.Moduli.Z3AO_1.EPRFLG.AttivazioneSicurezza)

        ' timeout
        Me.txtTimeout.SetValue(md.Registri(Z3AO_1.NReg.TIMEOUT).Valore / 10)

        ' uscita 01 corrente o tensione
        cmbTipoUscita1.SelectedIndex = Math.Abs(CInt(md.IsVoltage1))
        If cmbTipoUscita1.SelectedIndex > 0 Then
            ' IN TENSIONE
            Me.txtIS1.SetValue(md.Registri(Z3AO_1.NReg.OUT1_0_mV).Valore / 1000)
            Me.txtFS1.SetValue(md.Registri(Z3AO_1.NReg.OUT1_10000_mV).Valore / 1000)
        Else
            ' IN CORRENTE
            Me.txtIS1.SetValue(md.Registri(Z3AO_1.NReg.OUT1_0_mA).Valore / 1000)
            Me.txtFS1.SetValue(md.Registri(Z3AO_1.NReg.OUT1_10000_mA).Valore / 1000)
        End If

        ' uscita 02 corrente o tensione
        cmbTipoUscita2.SelectedIndex = Math.Abs(CInt(md.IsVoltage2))
        If cmbTipoUscita2.SelectedIndex > 0 Then
            ' IN TENSIONE
            Me.txtIS2.SetValue(md.Registri(Z3AO_1.NReg.OUT2_0_mV).Valore / 1000)
            Me.txtFS2.SetValue(md.Registri(Z3AO_1.NReg.OUT2_10000_mV).Valore / 1000)
        Else
            ' IN CORRENTE
            Me.txtIS2.SetValue(md.Registri(Z3AO_1.NReg.OUT2_0_mA).Valore / 1000)
            Me.txtFS2.SetValue(md.Registri(Z3AO_1.NReg.OUT2_10000_mA).Valore / 1000)
        End If

        ' uscita 03 corrente o tensione
        cmbTipoUscita3.SelectedIndex = Math.Abs(CInt(md.IsVoltage3))
        If cmbTipoUscita3.SelectedIndex > 0 Then
            ' IN TENSIONE
            Me.txtIS3.SetValue(md.Registri(Z3AO_1.NReg.OUT3_0_mV).Valore / 1000)
            Me.txtFS3.SetValue(md.Registri(Z3AO_1.NReg.OUT3_10000_mV).Valore / 1000)
        Else
            ' IN CORRENTE
            Me.txtIS3.SetValue(md.Registri(Z3AO_1.NReg.OUT3_0_mA).Valore / 1000)
            Me.txtFS3.SetValue(md.Registri(Z3AO_1.NReg.OUT3_10000_mA).Valore / 1000)
        End If


        ' valori di default
        Me.txtDefault1.SetValue(md.Registri(Z3AO_1.NReg.FAULT_VAL_CH1).Valore / 100)
        Me.txtDefault2.SetValue(md.Registri(Z3AO_1.NReg.FAULT_VAL_CH2).Valore / 100)
        Me.txtDefault3.SetValue(md.Registri(Z3AO_1.NReg.FAULT_VAL_CH3).Valore / 100)


    End Sub


    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            ' Always reports valid; this panel performs no validation.
            Return True
        End Get
    End Property


#Region "Gestione Pulsanti/Menu"

    ''' <summary>
    ''' Every editable control funnels into this handler, so any edit raises this control's
    ''' TextChanged as a single change notification. The type combos also have their own handlers,
    ''' so both run on a type change.
    ''' </summary>
    Private Sub modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPari.CheckedChanged, rbNessuna.CheckedChanged, rbDispari.CheckedChanged, txtTimeout.ValueChanged, txtIS1.ValueChanged, txtFS1.ValueChanged, txtIS2.ValueChanged, txtFS2.ValueChanged, txtIS3.ValueChanged, txtFS3.ValueChanged, txtDefault1.ValueChanged, txtDefault2.ValueChanged, txtDefault3.ValueChanged, txtIndirizzoLetto.ValueChanged, cmbBaudRate.SelectedIndexChanged, chkRitardoRisposta.CheckedChanged, chkAttivazioneSicurezza.CheckedChanged, cmbTipoUscita1.SelectedIndexChanged, cmbTipoUscita2.SelectedIndexChanged, cmbTipoUscita3.SelectedIndexChanged
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

#Region "Asincroni"


    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        Dim r As ZNET.Moduli.Modulo

        ' campiona
        r = mModulo.GetNewModulo
        OpAsincrona.BeginReadConfigModulo(mModulo, r)

        ' The controls are refreshed only if the async object currently holds a result. If it
        ' holds Nothing, the panel keeps its current values.
        If Not (OpAsincrona.ModuloResult Is Nothing) Then
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If

    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        Dim cO As Global.ZNET.Moduli.Modulo
        ' Starts from a fresh module copy, fills it from the controls, and hands it to the write
        ' operation together with the stored module.
        cO = mModulo.GetNewModulo

        CtlToModulo(cO)

        OpAsincrona.BeginWriteConfigModulo(mModulo, cO)

    End Sub


    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub

#End Region

    Private Sub chkJack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkJack.CheckedChanged
        ' pulsante per scambio tra terminali Scrive una proprietà shared del oggetto config
        Config.IsJack = chkJack.Checked
    End Sub

    ''' <summary>
    ''' Button images and localized captions are set at load time, not in the constructor.
    ''' </summary>
    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' carica schemi logici nei pulsanti
        btnLeggiConfig.Image = AppRes.Z_Download
        btnInviaConfig.Image = AppRes.Z_Upload

        btnLeggiConfig.Text = TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiLoc.frmModuli.InviaConfig
    End Sub

#End Region

    ''' <summary>
    ''' Channel 1 ranges: current allows 0 to 22 for the start and full-scale values and 0 to 100
    ''' for the fault value. Voltage allows -11 to 11 and -100 to 100. The full-scale control then
    ''' copies the start range and unit label.
    ''' </summary>
    Private Sub cmbTipoUscita1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipoUscita1.SelectedIndexChanged
        ' cambio tipo di dato
        Dim md As Global.ZNET.Moduli.Z3AO_1
        Dim vFS As Decimal, vIS As Decimal


        If cmbTipoUscita1.SelectedIndex = 0 Then
            ' CORRENTE MA
            txtIS1.Minimum = 0
            txtIS1.Maximum = 22
            lblIS1.Text = "mA"
            txtDefault1.Minimum = 0
            txtDefault1.Maximum = 100
            ' OFF tensione, ON Corrente
            sw1_0.IsON = True
        Else
            ' TENSIONE V 
            txtIS1.Minimum = -11
            txtIS1.Maximum = 11
            lblIS1.Text = "V"
            txtDefault1.Minimum = -100
            txtDefault1.Maximum = 100
            ' OFF tensione, ON Corrente
            sw1_0.IsON = False
        End If

        txtFS1.Minimum = txtIS1.Minimum
        txtFS1.Maximum = txtIS1.Maximum
        lblFS1.Text = lblIS1.Text

        ' Values are reloaded from the stored module, not from the last device read. This means
        ' switching the type discards any unsaved start and full-scale edits for this channel.
        md = mModulo

        If (cmbTipoUscita1.SelectedIndex > 0) Then
            ' IN TENSIONE
            vIS = md.Registri(Z3AO_1.NReg.OUT1_0_mV).Valore
            vFS = md.Registri(Z3AO_1.NReg.OUT1_10000_mV).Valore
        Else
            ' IN CORRENTE
            vIS = md.Registri(Z3AO_1.NReg.OUT1_0_mA).Valore
            vFS = md.Registri(Z3AO_1.NReg.OUT1_10000_mA).Valore
        End If

        ' Divides by 1000 to undo the CtlToModulo scaling, for example a register of 4000 shows as
        ' 4.
        Me.txtIS1.SetValue(vIS / 1000)
        Me.txtFS1.SetValue(vFS / 1000)

    End Sub

    ''' <summary>
    ''' Same logic as the channel 1 handler, applied to output 2's controls, its registers and
    ''' indicator sw1_1.
    ''' </summary>
    Private Sub cmbTipoUscita2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipoUscita2.SelectedIndexChanged
        ' cambio tipo di dato
        Dim md As Global.ZNET.Moduli.Z3AO_1
        Dim vFS As Decimal, vIS As Decimal

        If cmbTipoUscita2.SelectedIndex = 0 Then
            ' CORRENTE MA
            txtIS2.Minimum = 0
            txtIS2.Maximum = 22
            lblIS2.Text = "mA"
            txtDefault2.Minimum = 0
            txtDefault2.Maximum = 100
            ' OFF tensione, ON Corrente
            sw1_1.IsON = True
        Else
            ' TENSIONE V 
            txtIS2.Minimum = -11
            txtIS2.Maximum = 11
            lblIS2.Text = "V"
            txtDefault2.Minimum = -100
            txtDefault2.Maximum = 100
            ' OFF tensione, ON Corrente
            sw1_1.IsON = False
        End If

        txtFS2.Minimum = txtIS2.Minimum
        txtFS2.Maximum = txtIS2.Maximum
        lblFS2.Text = lblIS2.Text

        ' The stored module supplies the register pair that matches the new type, either the mV
        ' pair or the mA pair.
        md = mModulo

        If (cmbTipoUscita2.SelectedIndex > 0) Then
            ' IN TENSIONE
            vIS = md.Registri(Z3AO_1.NReg.OUT2_0_mV).Valore
            vFS = md.Registri(Z3AO_1.NReg.OUT2_10000_mV).Valore
        Else
            ' IN CORRENTE
            vIS = md.Registri(Z3AO_1.NReg.OUT2_0_mA).Valore
            vFS = md.Registri(Z3AO_1.NReg.OUT2_10000_mA).Valore
        End If

        Me.txtIS2.SetValue(vIS / 1000)
        Me.txtFS2.SetValue(vFS / 1000)

    End Sub

    ''' <summary>
    ''' Same logic as the channel 1 handler, applied to output 3's controls, its registers and
    ''' indicator sw1_2.
    ''' </summary>
    Private Sub cmbTipoUscita3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipoUscita3.SelectedIndexChanged
        ' cambio tipo di dato
        Dim md As Global.ZNET.Moduli.Z3AO_1
        Dim vFS As Decimal, vIS As Decimal

        If cmbTipoUscita3.SelectedIndex = 0 Then
            ' CORRENTE MA
            txtIS3.Minimum = 0
            txtIS3.Maximum = 22
            lblIS3.Text = "mA"
            txtDefault3.Minimum = 0
            txtDefault3.Maximum = 100
            ' OFF tensione, ON Corrente
            sw1_2.IsON = True
        Else
            txtIS3.Minimum = -11
            txtIS3.Maximum = 11
            lblIS3.Text = "V"
            txtDefault3.Minimum = -100
            txtDefault3.Maximum = 100
            ' OFF tensione, ON Corrente
            sw1_2.IsON = False
        End If

        txtFS3.Minimum = txtIS3.Minimum
        txtFS3.Maximum = txtIS3.Maximum
        lblFS3.Text = lblIS3.Text

        ' Reading from mModulo here means values loaded by a device read are replaced whenever the
        ' user changes this channel's type.
        md = mModulo

        If (cmbTipoUscita3.SelectedIndex > 0) Then
            ' IN TENSIONE
            vIS = md.Registri(Z3AO_1.NReg.OUT3_0_mV).Valore
            vFS = md.Registri(Z3AO_1.NReg.OUT3_10000_mV).Valore
        Else
            ' IN CORRENTE
            vIS = md.Registri(Z3AO_1.NReg.OUT3_0_mA).Valore
            vFS = md.Registri(Z3AO_1.NReg.OUT3_10000_mA).Valore
        End If

        ' The values are set after the new Minimum and Maximum, so they are loaded against the
        ' range for the newly selected type.
        Me.txtIS3.SetValue(vIS / 1000)
        Me.txtFS3.SetValue(vFS / 1000)

    End Sub
End Class
End Namespace
