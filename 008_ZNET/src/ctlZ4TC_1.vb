' Maps the settings of a Z4TC_1 module to a WinForms editor and back: ModuloToCtl fills the
' controls from a module, and CtlToModulo writes them into one, including the four input-type and
' four filter registers. The constructor binds every combo to its lookup table before the first
' ModuloToCtl, so selected values can match rows. The buttons pass a fresh module from
' GetNewModulo to the shared Config.OperazioniAsincrone to read, write or reset the device. Every
' edit raises TextChanged on the control.
Imports Landador.Utils
Imports ZNET.Controlli
Imports System.ComponentModel
Imports Landador.Utility
Imports Landador.McLog
Namespace Moduli.Controlli

Public Class ctlZ4TC_1
    Implements IctlModulo

    Private mTws As TWS
    Private mLog As Log
    Private mModulo As ZNET.Moduli.Modulo
    ''' <summary>
    ''' Four copies of the filter table, one per combo: combos bound to one shared DataTable would
    ''' share a CurrencyManager, so picking in one would change the others.
    ''' </summary>
    Dim dtFilter(3) As DataTable
    ''' <summary>
    ''' Same per-combo copies for the input-type lookup, for the same reason as dtFilter.
    ''' </summary>
    Dim dtDescTipoIngresso(3) As DataTable

    Public Sub New(ByVal t As TWS, ByVal m As ZNET.Moduli.Modulo, ByVal l As Log)

        ' Chiamata richiesta da Progettazione windows form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        mTws = t
        mLog = l
        mModulo = m

        ControlUtils.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)
        For i As Integer = 0 To 3
            dtDescTipoIngresso(i) = Config.TabLingua.Z4TC2_TipoIngresso.Copy
        Next
        ControlUtils.SetDataSourceCombo(cmbSampleSpeed, Config.Tabelle.SampleSpeed)
        ControlUtils.SetDataSourceCombo(cmbTipoIngresso1, dtDescTipoIngresso(0))
        ControlUtils.SetDataSourceCombo(cmbTipoIngresso2, dtDescTipoIngresso(1))
        ControlUtils.SetDataSourceCombo(cmbTipoIngresso3, dtDescTipoIngresso(2))
        ControlUtils.SetDataSourceCombo(cmbTipoIngresso4, dtDescTipoIngresso(3))
        For i As Integer = 0 To 3
            dtFilter(i) = Config.Tabelle.FiltroIngressoAnalogico.Copy
        Next
        ControlUtils.SetDataSourceCombo(cmbFiltro1, dtFilter(0))
        ControlUtils.SetDataSourceCombo(cmbFiltro2, dtFilter(1))
        ControlUtils.SetDataSourceCombo(cmbFiltro3, dtFilter(2))
        ControlUtils.SetDataSourceCombo(cmbFiltro4, dtFilter(3))

        ' Only blocks editing. ModuloToCtl still sets the value, and CtlToModulo still reads it.
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ' Runs after every combo has its data source; before that, assigning SelectedValue would
        ' find no rows.
        ModuloToCtl(m)
    End Sub

    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer, returns Nothing so the designer never reaches the runtime Config.
            If Me.DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property

    Public Sub CtlToModulo(ByVal m As ZNET.Moduli.Modulo) Implements IctlModulo.CtlToModulo
        ' CType throws InvalidCastException for any module that is not a Z4TC_1.
        Dim Z4 As ZNET.Moduli.Z4TC_1 = CType(m, ZNET.Moduli.Z4TC_1)

        Z4.BaudRate = CInt(cmbBaudRate.SelectedValue)
        ' Integer.Parse throws FormatException if the text is not a whole number.
        Z4.IndirizzoReg = Integer.Parse(txtIndirizzoLetto.Text)
        ' Stores the list position, not a bound value, so the row order of SampleSpeed decides the
        ' stored number; ModuloToCtl uses the same index.
        Z4.SampleSpeed = cmbSampleSpeed.SelectedIndex
        Z4.RitardoRisposta = chkRitardoRisposta.Checked
        Z4.EsclusioneTCaperta = chkEsclusioneTCaperta.Checked
        ' With no parity, both radio buttons for parity are unchecked, so ParityDispari is False.
        Z4.ParityAttiva = Not rbNessuna.Checked
        Z4.ParityDispari = rbDispari.Checked

        ' Each combo's value is converted to Short and stored in the register picked by the NReg
        ' member for that input.
        Z4.Registri(Z4TC_1.NReg.INTYPE1).Valore = CShort(cmbTipoIngresso1.SelectedValue)
        Z4.Registri(Z4TC_1.NReg.INTYPE2).Valore = CShort(cmbTipoIngresso2.SelectedValue)
        Z4.Registri(Z4TC_1.NReg.INTYPE3).Valore = CShort(cmbTipoIngresso3.SelectedValue)
        Z4.Registri(Z4TC_1.NReg.INTYPE4).Valore = CShort(cmbTipoIngresso4.SelectedValue)

        Z4.Registri(Z4TC_1.NReg.INFILT1).Valore = CShort(cmbFiltro1.SelectedValue)
        Z4.Registri(Z4TC_1.NReg.INFILT2).Valore = CShort(cmbFiltro2.SelectedValue)
        Z4.Registri(Z4TC_1.NReg.INFILT3).Valore = CShort(cmbFiltro3.SelectedValue)
        Z4.Registri(Z4TC_1.NReg.INFILT4).Valore = CShort(cmbFiltro4.SelectedValue)
    End Sub

    Public Sub ModuloToCtl(ByVal m As ZNET.Moduli.Modulo) Implements IctlModulo.ModuloToCtl
        Dim Z4 As ZNET.Moduli.Z4TC_1 = CType(m, ZNET.Moduli.Z4TC_1)

        cmbBaudRate.SelectedValue = Z4.BaudRate
        txtIndirizzoLetto.Text = Z4.IndirizzoReg.ToString
        cmbSampleSpeed.SelectedIndex = Z4.SampleSpeed
        chkEsclusioneTCaperta.Checked = Z4.EsclusioneTCaperta
        chkRitardoRisposta.Checked = Z4.RitardoRisposta
        ' With ParityAttiva False, Nessuna is chosen whatever ParityDispari holds. With True and
        ' ParityDispari False, Pari is chosen.
        If Z4.ParityAttiva Then
            If Z4.ParityDispari Then
                rbDispari.Checked = True
            Else
                rbPari.Checked = True
            End If
        Else
            rbNessuna.Checked = True
        End If

        cmbTipoIngresso1.SelectedValue = Z4.Registri(Z4TC_1.NReg.INTYPE1).Valore
        cmbTipoIngresso2.SelectedValue = Z4.Registri(Z4TC_1.NReg.INTYPE2).Valore
        cmbTipoIngresso3.SelectedValue = Z4.Registri(Z4TC_1.NReg.INTYPE3).Valore
        cmbTipoIngresso4.SelectedValue = Z4.Registri(Z4TC_1.NReg.INTYPE4).Valore

        cmbFiltro1.SelectedValue = Z4.Registri(Z4TC_1.NReg.INFILT1).Valore
        cmbFiltro2.SelectedValue = Z4.Registri(Z4TC_1.NReg.INFILT2).Valore
        cmbFiltro3.SelectedValue = Z4.Registri(Z4TC_1.NReg.INFILT3).Valore
        cmbFiltro4.SelectedValue = Z4.Registri(Z4TC_1.NReg.INFILT4).Valore

    End Sub

    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cmbBaudRate.SelectedIndexChanged, rbNessuna.CheckedChanged, rbDispari.CheckedChanged, _
    rbPari.CheckedChanged, txtIndirizzoLetto.ValueChanged, cmbSampleSpeed.SelectedIndexChanged, _
    cmbTipoIngresso1.SelectedIndexChanged, cmbTipoIngresso2.SelectedIndexChanged, _
    cmbTipoIngresso3.SelectedIndexChanged, cmbTipoIngresso4.SelectedIndexChanged, _
    cmbFiltro1.SelectedIndexChanged, cmbFiltro2.SelectedIndexChanged, cmbFiltro3.SelectedIndexChanged, _
    cmbFiltro4.SelectedIndexChanged, chkRitardoRisposta.CheckedChanged, chkEsclusioneTCaperta.CheckedChanged
        ' Also fires when ModuloToCtl sets controls, because programmatic changes raise these same
        ' events.
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        ' The new module is the buffer for the read result; mModulo only names the device to read
        ' from.
        Dim mTmp As ZNET.Moduli.Modulo = mModulo.GetNewModulo
        OpAsincrona.BeginReadConfigModulo(mModulo, mTmp)
        ' The controls are refreshed only when the operation has produced a result.
        If OpAsincrona.ModuloResult IsNot Nothing Then
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        Dim mTmp As ZNET.Moduli.Modulo = mModulo.GetNewModulo
        ' Edits go into a fresh module, not into mModulo, so mModulo keeps its values while the
        ' write is sent.
        CtlToModulo(mTmp)
        OpAsincrona.BeginWriteConfigModulo(mModulo, mTmp)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub

    Private Sub chkJack_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkJack.CheckedChanged
        ' Sets a global Config flag, so it reaches beyond this control.
        Config.IsJack = chkJack.Checked
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Images and localized captions are set at Load, not in the constructor.
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload

        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub
End Class
End Namespace
