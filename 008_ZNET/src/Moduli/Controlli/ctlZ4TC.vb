' A settings panel for a Z4TC module covering serial parameters, register address, and the type
' and filter of four inputs. The constructor binds lookup tables to the combos and then fills the
' controls from the module through ModuloToCtl. CtlToModulo does the reverse, writing onto a
' module passed in. Input types sit in registers 3–6 and filters in registers 7–10, in the same
' order in both directions. The read, send and reset buttons hand the work to the shared
' asynchronous operations object, and every edit raises TextChanged.
Imports Landador.Utils, Landador.Data, Landador.DB
Imports ZNET.Port
Imports ZNET.DB

Namespace Moduli.Controlli
Public Class ctlZ4TC
    Implements IctlModulo

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo
    ''' <summary>
    ''' Each combo gets its own copy of the table. Combos bound to one shared DataTable in the same
    ''' binding context would move their selection together.
    ''' </summary>
    Private dtFilter(3) As DataTable
    Private dtDescTipoIngresso(3) As DataTable

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        InitializeComponent()

        ' This is the upper bound for the register address. CtlToModulo reads this control's Value
        ' into IndirizzoReg.
        txtIndirizzoLetto.Maximum = 250

        mTws = t
        mLog = l
        mModulo = m

        Dim ic As Integer
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)
        For ic = 0 To 3
            dtDescTipoIngresso(ic) = Config.Tabelle.DescTipoIngresso.Copy
        Next
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbTipoIngresso1, dtDescTipoIngresso(0))
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbTipoIngresso2, dtDescTipoIngresso(1))
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbTipoIngresso3, dtDescTipoIngresso(2))
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbTipoIngresso4, dtDescTipoIngresso(3))

        For ic = 0 To 3
            dtFilter(ic) = Config.Tabelle.FiltroIngressoAnalogico.Copy
        Next

        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbFiltro1, dtFilter(0))
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbFiltro2, dtFilter(1))
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbFiltro3, dtFilter(2))
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbFiltro4, dtFilter(3))

        ' When the option locks the baud rate, the combo still holds the module's value.
        ' CtlToModulo writes that value back unchanged.
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate


        ' This runs last because SelectedValue can only match items once every data source is
        ' bound. The assignments also fire the change handlers, which raise TextChanged during
        ' construction.
        ModuloToCtl(m)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer this returns Nothing, so the shared Config object is not touched at
            ' design time.
            If MyBase.DesignMode Then
                OpAsincrona = Nothing
            Else
                OpAsincrona = Config.OperazioniAsincrone
            End If
        End Get
    End Property


#Region "Gestione interfaccia"
    Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
        With CType(m, Z4TC)
            .BaudRate = CInt(cmbBaudRate.SelectedValue)
            .IndirizzoReg = Convert.ToInt32(txtIndirizzoLetto.Value)
            .RaddoppioVelocita = chkRaddoppioVelocita.Checked
            .RitardoRisposta = chkRitardoRisposta.Checked
            ' With "none" selected, ParityAttiva is False, and ParityDispari follows rbDispari, so
            ' it is also False. With "even" selected, the result is Attiva True and Dispari False.
            .ParityAttiva = Not rbNessuna.Checked
            .ParityDispari = rbDispari.Checked

            ' Each SelectedValue is narrowed with CShort to fit the register value. The register
            ' indexes must match the ones read in ModuloToCtl.
            .Registri(3).Valore = CShort(cmbTipoIngresso1.SelectedValue)
            .Registri(4).Valore = CShort(cmbTipoIngresso2.SelectedValue)
            .Registri(5).Valore = CShort(cmbTipoIngresso3.SelectedValue)
            .Registri(6).Valore = CShort(cmbTipoIngresso4.SelectedValue)
            .Registri(7).Valore = CShort(cmbFiltro1.SelectedValue)
            .Registri(8).Valore = CShort(cmbFiltro2.SelectedValue)
            .Registri(9).Valore = CShort(cmbFiltro3.SelectedValue)
            .Registri(10).Valore = CShort(cmbFiltro4.SelectedValue)

        End With
    End Sub

    Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
        With CType(m, Z4TC)

            cmbBaudRate.SelectedValue = .BaudRate
            ' The address is loaded through Text, while CtlToModulo reads it back through Value.
            txtIndirizzoLetto.Text = .IndirizzoReg.ToString
            chkRaddoppioVelocita.Checked = .RaddoppioVelocita
            chkRitardoRisposta.Checked = .RitardoRisposta
            ' This is the inverse of the parity mapping in CtlToModulo. If parity is off, the odd
            ' flag is ignored.
            If .ParityAttiva Then
                If .ParityDispari Then
                    rbDispari.Checked = True
                Else
                    rbPari.Checked = True
                End If
            Else
                rbNessuna.Checked = True
            End If

            cmbTipoIngresso1.SelectedValue = .Registri(3).Valore
            cmbTipoIngresso2.SelectedValue = .Registri(4).Valore
            cmbTipoIngresso3.SelectedValue = .Registri(5).Valore
            cmbTipoIngresso4.SelectedValue = .Registri(6).Valore

            cmbFiltro1.SelectedValue = .Registri(7).Valore
            cmbFiltro2.SelectedValue = .Registri(8).Valore
            cmbFiltro3.SelectedValue = .Registri(9).Valore
            cmbFiltro4.SelectedValue = .Registri(10).Valore

        End With
    End Sub

    ''' <summary>
    ''' No validation is done here, so this always reports the controls as valid.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

#End Region

#Region "Gestione Eventi"
    ''' <summary>
    ''' Every edit goes through OnTextChanged, so a host only needs to listen to TextChanged to
    ''' notice changes in any field.
    ''' </summary>
    Private Sub modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIndirizzoLetto.ValueChanged, cmbFiltro1.SelectedIndexChanged, cmbFiltro2.SelectedIndexChanged, cmbFiltro3.SelectedIndexChanged, cmbFiltro4.SelectedIndexChanged, cmbTipoIngresso1.SelectedIndexChanged, cmbTipoIngresso2.SelectedIndexChanged, cmbTipoIngresso3.SelectedIndexChanged, cmbTipoIngresso4.SelectedIndexChanged, chkRaddoppioVelocita.CheckedChanged, chkRitardoRisposta.CheckedChanged, cmbBaudRate.SelectedIndexChanged, rbDispari.CheckedChanged, rbNessuna.CheckedChanged, rbPari.CheckedChanged
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        ' A new module of the same kind as the current one is created to receive the configuration
        ' read from the device.
        Dim m As Modulo = mModulo.GetNewModulo
        OpAsincrona.BeginReadConfigModulo(mModulo, m)
        ' The result is checked right after the Begin call and shown only if ModuloResult is not
        ' Nothing at that point.
        If OpAsincrona.ModuloResult IsNot Nothing Then ModuloToCtl(OpAsincrona.ModuloResult)
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        ' The control values go into a fresh module, not into mModulo. mModulo is passed only as
        ' the module whose configuration is written.
        Dim m As Modulo = mModulo.GetNewModulo
        CtlToModulo(m)
        OpAsincrona.BeginWriteConfigModulo(mModulo, m)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Button images and localized captions are assigned when the control loads, not in the
        ' constructor.
        btnLeggiConfig.Image = ZNET.Risorse.AppRes.Z_Download
        btnInviaConfig.Image = ZNET.Risorse.AppRes.Z_Upload

        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub

#End Region

End Class
End Namespace
