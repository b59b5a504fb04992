' Provides an editing panel for an S401s module's serial and display settings. ModuloToCtl loads
' the module's values into the controls, and CtlToModulo copies them back into a module. Any edit
' raises the control's TextChanged event. The read and write buttons pass a fresh module from
' GetNewModulo, together with the stored module, to the shared asynchronous operations object.
Imports Landador.McLog
Imports Landador.Db
Imports Landador.Extensions
Imports Landador.Utils
Imports Landador.Winform.Dialog
Imports Renci.SshNet
Imports System.ComponentModel
Imports ZNET.Config

Namespace Moduli.Controlli
Public Class ctlS401s
    Implements IctlModulo

    Private mTws As TWS
    Private mLog As Log
    Private mModulo As Modulo

    Public Sub New(t As TWS, m As Modulo, l As Log)

        InitializeComponent()

        ' The address limit is set before ModuloToCtl loads the stored address at the end of the
        ' constructor.
        txtIndirizzoLetto.Maximum = 250

        ' Salva tws e log.
        mTws = t
        mLog = l

        mModulo = m

        ' Both combos get their data sources before ModuloToCtl runs, so SelectedValue and
        ' SelectedIndex have items to match.
        ControlUtils.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate2)
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate
        ControlUtils.SetDataSourceCombo(cmbLingua, Config.TabLingua.S401_Lingue)

        ModuloToCtl(m)
    End Sub

    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property OpAsincrona As AsyncOp
        Get
            ' In design mode this returns Nothing, so Config is not read.
            If DesignMode Then Return Nothing

            Return Config.OperazioniAsincrone
        End Get
    End Property

    Public Sub CtlToModulo(m As Modulo) Implements IctlModulo.CtlToModulo
        ' m must actually be an S401s, or this conversion fails at run time.
        Dim sm As S401s = m
        sm.BaudRate = CType(cmbBaudRate.SelectedValue, Integer)
        sm.IndirizzoReg = Convert.ToInt32(txtIndirizzoLetto.Value)
        sm.RitardoComunicazione = txtRitardoComunicazione.Value
        ' Parity codes: rbNessuna gives 0, rbPari gives 1, and any other state gives 2.
        If rbNessuna.Checked Then
            sm.Parity = 0
        ElseIf rbPari.Checked Then
            sm.Parity = 1
        Else
            sm.Parity = 2
        End If
        ' Language is stored as the combo position, not SelectedValue, and ModuloToCtl restores it
        ' by index.
        sm.Lingua = cmbLingua.SelectedIndex
        sm.ContrastoDisplay = Decimal.ToInt32(txtContrast.Value)
        sm.Visualizzazione = Decimal.ToInt32(txtMisureVisualizzate.Value)
    End Sub

    Public Sub ModuloToCtl(m As Modulo) Implements IctlModulo.ModuloToCtl
        Dim sm As S401s = m
        cmbBaudRate.SelectedValue = sm.BaudRate
        txtIndirizzoLetto.SetValue(sm.IndirizzoReg)
        txtRitardoComunicazione.SetValue(sm.RitardoComunicazione)
        ' A Parity outside 0 to 2 leaves the radio buttons unchanged.
        Select Case sm.Parity
            Case 0
                rbNessuna.Checked = True
            Case 1
                rbPari.Checked = True
            Case 2
                rbDispari.Checked = True
        End Select
        cmbLingua.SelectedIndex = sm.Lingua
        txtContrast.SetValue(sm.ContrastoDisplay)
        txtMisureVisualizzate.SetValue(sm.Visualizzazione)
    End Sub

    ''' <summary>
    ''' No validation is done here; the settings are always reported as valid.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    Private Sub modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNessuna.CheckedChanged, rbPari.CheckedChanged, rbDispari.CheckedChanged, cmbBaudRate.SelectedIndexChanged, _
        txtIndirizzoLetto.ValueChanged, txtRitardoComunicazione.ValueChanged, txtContrast.ValueChanged, cmbLingua.SelectedIndexChanged, txtMisureVisualizzate.ValueChanged
        ' Every field change is reported as TextChanged, so a container listening to that event
        ' sees each edit.
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        Dim m As Modulo = mModulo.GetNewModulo

        OpAsincrona.BeginReadConfigModulo(mModulo, m)

        ' The result is checked right after the Begin call, and the controls are updated only when
        ' it is not Nothing.
        If OpAsincrona.ModuloResult IsNot Nothing Then
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If

    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        ' The edited values go into a new module, so mModulo keeps its own values while it
        ' identifies the target.
        Dim m As Modulo = mModulo.GetNewModulo

        CtlToModulo(m)

        OpAsincrona.BeginWriteConfigModulo(mModulo, m)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click

    End Sub

    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles Me.Load
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub
End Class
End Namespace
