' Edits the configuration of a ZDIO module in a Windows Forms control. Values move both ways
' between a Modulo and the on-screen controls: the constructor fills the combos from the lookup
' tables first, then loads the module. Any edit raises TextChanged so the hosting form can notice
' the change. The two buttons read the configuration from the device, or write it to the device,
' through the shared asynchronous operation object. The module passed to the constructor is the
' one both buttons use.
Imports Landador
Imports Landador.Utils
Imports Landador.Extensions
Namespace Moduli.Controlli
Public Class ctlZDIO : Implements IctlModulo

    Dim mTws As TWS
    Dim mLog As Landador.McLog.Log
    ''' <summary>
    ''' The module this control was built for. It is the source of every read and the target of
    ''' every write.
    ''' </summary>
    Dim mModulo As Modulo

    Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        MyBase.New

        Me.InitializeComponent()

        ' Fixed upper limit for the address. Unlike the delay fields, it does not come from the
        ' module's register ranges.
        Me.txtIndirizzoLetto.Maximum = 250

        mTws = t
        mLog = l
        mModulo = m

        ControlUtils.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)
        ControlUtils.SetDataSourceCombo(cmbParity, Config.TabLingua.StrParity)
        ControlUtils.SetDataSourceCombo(cmbMode, Config.TabLingua.ZDIO_Mode)
        ControlUtils.SetDataSourceCombo(cmbRitardoAllarme, Config.TabLingua.ZDIO_RitardoAllarme)
        ' When the baud-rate lock option is on, the user cannot change the combo, but CtlToModulo
        ' still copies its value back.
        Me.cmbBaudRate.Enabled = Not Me.mTws.Opzioni.BloccoBaudrate
        ModuloToCtl(m)
    End Sub

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In design mode this yields Nothing instead of the global Config.OperazioniAsincrone
            ' object.
            If Me.DesignMode Then Return Nothing Else Return Config.OperazioniAsincrone
        End Get
    End Property

#Region "Routines Lettura Versioni"
    ''' <summary>
    ''' A version of -1 means unknown and clears its label without raising TextChanged. A real
    ''' version raises TextChanged only when the label text actually differs, so reloading the same
    ''' values stays silent.
    ''' </summary>
    Private Sub setVersion(ByVal m As Modulo)

        If Not m.FirmwareVersion = -1 Then
            If Not Me.lblVerFW.Text = m.FirmwareVersion.ToString Then
                Me.lblVerFW.Text = m.FirmwareVersion.ToString
                Me.OnTextChanged(EventArgs.Empty)
            End If
        Else
            Me.lblVerFW.Text = String.Empty
        End If
        If Not m.HardwareVersion = -1 Then
            If Not Me.lblVerHW.Text = m.HardwareVersion.ToString Then
                Me.lblVerHW.Text = m.HardwareVersion.ToString
                Me.OnTextChanged(EventArgs.Empty)
            End If
        Else
            Me.lblVerHW.Text = String.Empty
        End If

    End Sub

    ''' <summary>
    ''' Reverses setVersion. Blank or non-numeric text gives -1, and negative numbers are clamped to
    ''' 0. For example, "12" gives 12, "-3" gives 0 and "abc" gives -1.
    ''' </summary>
    Private Function getVersionFromString(versionStr As String) As Integer
        Dim version As Integer

        If versionStr.IsNotEmptyOrWhiteSpace AndAlso Integer.TryParse(versionStr, version) Then
            If version < 0 Then
                version = 0
            End If

            Return version
        End If

        Return -1
    End Function

    Private Sub getVersion(ByVal m As Modulo)

        m.HardwareVersion = getVersionFromString(Me.lblVerHW.Text)
        m.FirmwareVersion = getVersionFromString(Me.lblVerFW.Text)

    End Sub
#End Region

    Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo

        ' The module must really be a ZDIO; otherwise this implicit conversion fails at run time.
        Dim ZDIO As ZDIO = m
        getVersion(ZDIO)

        ZDIO.BaudRate = Me.cmbBaudRate.SelectedValue
        ZDIO.IndirizzoReg = Convert.ToInt32(Me.txtIndirizzoLetto.Value)
        ZDIO.Parity = Me.cmbParity.SelectedValue
        ' Int32.Parse throws if the box text is not a whole number.
        ZDIO.RitardoComunicazione = Int32.Parse(Me.txtRitardoComunicazione.Text)

        ' The decimal values of the numeric boxes are stored as Single.
        ZDIO.RitardoMotore = Convert.ToSingle(Me.txtRitardoMotore.Value)
        ZDIO.RitardoValMot = Convert.ToSingle(Me.txtRitardoValMot.Value)
        ZDIO.RitardoValPneumatica = Convert.ToSingle(Me.txtRitardoValPneumatica.Value)
        ZDIO.Mode = cmbMode.SelectedValue
        ZDIO.RitardoAllarme = cmbRitardoAllarme.SelectedValue

    End Sub

    Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl

        ' The range limits are set before any value below, so each delay is checked against this
        ' module's own register range.
        Dim ZDIO As ZDIO = m
        setVersion(ZDIO)

        Me.txtRitardoMotore.Minimum = ZDIO.Registri(ZDIO.NReg.RITARDO_MOTORE).Min
        Me.txtRitardoMotore.Maximum = ZDIO.Registri(ZDIO.NReg.RITARDO_MOTORE).Max
        Me.txtRitardoValMot.Minimum = ZDIO.Registri(ZDIO.NReg.RITARDO_VAL_MOT).Min
        Me.txtRitardoValMot.Maximum = ZDIO.Registri(ZDIO.NReg.RITARDO_VAL_MOT).Max
        Me.txtRitardoValPneumatica.Minimum = ZDIO.Registri(ZDIO.NReg.RITARDO_VAL_PNEUMATICA).Min
        Me.txtRitardoValPneumatica.Maximum = ZDIO.Registri(ZDIO.NReg.RITARDO_VAL_PNEUMATICA).Max

        Me.cmbBaudRate.SelectedValue = ZDIO.BaudRate
        Me.txtIndirizzoLetto.SetValue(ZDIO.IndirizzoReg)
        Me.cmbParity.SelectedValue = ZDIO.Parity
        Me.txtRitardoComunicazione.SetValue(ZDIO.RitardoComunicazione)

        Me.txtRitardoMotore.SetValue(ZDIO.RitardoMotore)
        Me.txtRitardoValMot.SetValue(ZDIO.RitardoValMot)
        Me.txtRitardoValPneumatica.SetValue(ZDIO.RitardoValPneumatica)
        Me.cmbMode.SelectedValue = ZDIO.Mode
        Me.cmbRitardoAllarme.SelectedValue = ZDIO.RitardoAllarme

    End Sub

    ''' <summary>
    ''' No validation is done: the control always reports itself as valid.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Every edit, including those made while ModuloToCtl loads values, is funnelled into
    ''' TextChanged for the host.
    ''' </summary>
    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRitardoComunicazione.ValueChanged, cmbBaudRate.SelectedIndexChanged, cmbParity.SelectedIndexChanged _
    , txtIndirizzoLetto.ValueChanged, cmbRitardoAllarme.SelectedValueChanged, cmbMode.SelectedValueChanged, txtRitardoMotore.ValueChanged, txtRitardoValMot.ValueChanged, txtRitardoValPneumatica.ValueChanged

        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click

        ' The device configuration is read into a fresh module. The controls are refreshed only
        ' when the operation leaves a result.
        Dim modTmp As Modulo = mModulo.GetNewModulo()
        OpAsincrona.BeginReadConfigModulo(mModulo, modTmp)
        If OpAsincrona.ModuloResult IsNot Nothing Then
            modTmp.HardwareVersion = mModulo.HardwareVersion
            ' The firmware version is taken from the value of register 11 of the module that was
            ' read.
            modTmp.FirmwareVersion = modTmp.Registri(11).Valore

            ModuloToCtl(OpAsincrona.ModuloResult)
        End If

    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        ' A fresh module is built from the controls and sent together with the current module to
        ' the write operation.
        Dim modificato As Modulo = mModulo.GetNewModulo
        CtlToModulo(modificato)
        OpAsincrona.BeginWriteConfigModulo(mModulo, modificato)
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload

        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub

    Private Sub cmbMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMode.SelectedIndexChanged
        ' Mode index 0 disables the alarm-delay combo and its group box; every other mode enables
        ' them.
        cmbRitardoAllarme.Enabled = (cmbMode.SelectedIndex <> 0)
        gbRitardoAllarme.Enabled = cmbRitardoAllarme.Enabled
    End Sub
End Class
End Namespace
