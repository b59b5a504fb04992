' Implements a WinForms control that edits the configuration of a Z204 module. ModuloToCtl copies
' the module's fields into the controls. CtlToModulo copies them back into a module object. Every
' edit raises TextChanged so the host can track changes. The read, send and reset buttons go
' through the shared asynchronous operations object held in Config, using the module given to the
' constructor as the target device.
Imports System.ComponentModel
Imports ZNET.TestiNs
Imports Landador.Extensions.ControlExtensions
Imports Landador.Utils.ControlUtils
Imports Landador.Extensions.StringExtensions
Imports ZNET.Risorse.AppRes

Namespace Moduli.Controlli
Public Class ctlZ204
    Implements IctlModulo

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo

    ''' <summary>
    ''' The combo data sources are bound before ModuloToCtl runs, so its SelectedValue assignments
    ''' can match an item. The address maximum is also set before the stored address is loaded.
    ''' </summary>
    Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        txtIndirizzoLetto.Maximum = 250
        ' Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent
        mTws = t
        mLog = l
        mModulo = m
        SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)
        SetDataSourceCombo(cmbInputScale, Config.TabLingua.Z204_InputScale)
        SetDataSourceCombo(cmbOutSet, Config.TabLingua.Z204_OutSet)

        ' When the baud rate lock option is set, the combo is disabled and keeps whatever value
        ' ModuloToCtl loads.
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        Me.ModuloToCtl(m)
    End Sub
    ''' <summary>
    ''' In design mode this returns Nothing, so the designer never reaches Config.
    ''' </summary>
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            If Me.DesignMode Then
                Return Nothing
            End If
            Return Config.OperazioniAsincrone
        End Get
    End Property
    ''' <summary>
    ''' A version of -1 is shown as an empty label. TextChanged is raised only when the displayed
    ''' text actually differs, so reloading the same module signals no change.
    ''' </summary>
    Private Sub setVersion(ByVal m As Modulo)
        If m.FirmwareVersion = -1 Then
            lblVerFW.Text = String.Empty
        Else
            If lblVerFW.Text <> m.FirmwareVersion.ToString Then
                lblVerFW.Text = m.FirmwareVersion.ToString
                OnTextChanged(EventArgs.Empty)
            End If
        End If
        If m.HardwareVersion = -1 Then
            lblVerHW.Text = String.Empty
        Else
            If lblVerHW.Text <> m.HardwareVersion.ToString Then
                lblVerHW.Text = m.HardwareVersion.ToString
                OnTextChanged(EventArgs.Empty)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reverses setVersion's display rule: blank or non-numeric text gives -1, and negative numbers
    ''' are clamped to 0. For example, "7" gives 7, "-3" gives 0 and "" gives -1, so an unknown
    ''' version survives a round trip.
    ''' </summary>
    Private Function getVersionFromString(ByVal versionStr As String) As Integer
        If versionStr.IsNotEmptyOrWhiteSpace Then
            Dim result As Integer
            If Integer.TryParse(versionStr, result) Then
                If result < 0 Then
                    result = 0
                End If
                Return result
            End If
        End If
        Return -1
    End Function
    Private Sub getVersion(ByVal m As Modulo)
        m.HardwareVersion = getVersionFromString(lblVerHW.Text)
        m.FirmwareVersion = getVersionFromString(lblVerFW.Text)
    End Sub

    Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
        ' The implicit narrowing conversion requires the module to be a Z204 at run time; any
        ' other type throws InvalidCastException.
        Dim m2 As Z204 = m
        getVersion(m2)

        m2.BaudRate = cmbBaudRate.SelectedValue
        m2.IndirizzoReg = Convert.ToInt32(txtIndirizzoLetto.Value)
        m2.RitardoComunicazione = Convert.ToInt32(txtRitardoComunicazione.Value)

        ' Parity is coded as 0 for none, 1 for even and 2 for odd. If neither of the first two
        ' buttons is checked, the value is 2.
        If rbNessuna.Checked Then
            m2.Parity = 0
        ElseIf rbPari.Checked Then
            m2.Parity = 1
        Else
            m2.Parity = 2
        End If

        m2.InputScale = cmbInputScale.SelectedValue
        m2.OutSet = cmbOutSet.SelectedValue

        m2.InputStart = txtISI.Value
        m2.InputStop = txtFSI.Value
        m2.CurrentOutStart = txtISUCurrent.Value
        m2.CurrentOutStop = txtFSUCurrent.Value
        m2.VoltageOutStart = txtISUVoltage.Value
        m2.VoltageOutStop = txtFSUVoltage.Value

    End Sub
    Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
        Dim m2 As Z204 = m
        setVersion(m2)

        cmbBaudRate.SelectedValue = m2.BaudRate
        txtIndirizzoLetto.SetValue(m2.IndirizzoReg)
        txtRitardoComunicazione.SetValue(m2.RitardoComunicazione)


        ' Parity values outside 0–2 leave the radio buttons as they were.
        Select Case m2.Parity
            Case 0
                rbNessuna.Checked = True
            Case 1
                rbPari.Checked = True
            Case 2
                rbDispari.Checked = True
        End Select

        cmbInputScale.SelectedValue = m2.InputScale
        cmbOutSet.SelectedValue = m2.OutSet


        txtISI.SetValue(m2.InputStart)
        txtFSI.SetValue(m2.InputStop)
        txtISUCurrent.SetValue(m2.CurrentOutStart)
        txtFSUCurrent.SetValue(m2.CurrentOutStop)
        txtISUVoltage.SetValue(m2.VoltageOutStart)
        txtFSUVoltage.SetValue(m2.VoltageOutStop)

    End Sub

    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Funnels every ordinary edit into TextChanged, the single change signal for the host. The two
    ''' combos with side effects raise it from their own handlers.
    ''' </summary>
    Private Sub modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNessuna.CheckedChanged, rbPari.CheckedChanged, rbDispari.CheckedChanged, txtIndirizzoLetto.ValueChanged, _
      cmbBaudRate.SelectedIndexChanged, txtISI.ValueChanged, _
    txtFSI.ValueChanged, txtISUCurrent.ValueChanged, txtFSUCurrent.ValueChanged, _
    txtISUVoltage.ValueChanged, txtFSUVoltage.ValueChanged, _
    txtRitardoComunicazione.ValueChanged
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub cmbInputScale_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInputScale.SelectedIndexChanged
        ' An index outside 0–3 keeps the previous maximum. The full-scale input then copies the
        ' start input's range, so both fields share the same limits.
        Select Case cmbInputScale.SelectedIndex 'Enumerazioni gamma ingresso:0=150 ; 1=500; 2=850; 3=1200
            Case 0
                txtISI.Maximum = 150
            Case 1
                txtISI.Maximum = 500
            Case 2
                txtISI.Maximum = 850
            Case 3
                txtISI.Maximum = 1200
        End Select
        txtISI.Minimum = 0
        txtFSI.Maximum = txtISI.Maximum
        txtFSI.Minimum = txtISI.Minimum
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub cmbOutSet_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOutSet.SelectedIndexChanged
        ' Index 0 selects the current output. Only the current pair is enabled and the voltage
        ' pair is disabled, and the reverse for any other index.
        Dim cur As Boolean = cmbOutSet.SelectedIndex = 0
        txtISUCurrent.Enabled = cur
        txtFSUCurrent.Enabled = cur
        txtISUVoltage.Enabled = Not cur
        txtFSUVoltage.Enabled = Not cur
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        ' A fresh module receives the configuration read from the device. If a result is returned,
        ' versions are set on it: hardware from the current module and firmware from register 1.
        ' The result object is then shown in the controls.
        Dim m As Modulo = mModulo.GetNewModulo
        OpAsincrona.BeginReadConfigModulo(mModulo, m)
        If OpAsincrona.ModuloResult IsNot Nothing Then
            m.HardwareVersion = mModulo.HardwareVersion
            m.FirmwareVersion = m.Registri(1).Valore
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        ' The values to send are collected into a new module from the controls, so the module held
        ' by this control is not modified; it only serves as the write target.
        Dim m As Modulo = mModulo.GetNewModulo
        Me.CtlToModulo(m)
        OpAsincrona.BeginWriteConfigModulo(mModulo, m)
    End Sub

    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub
    Private Sub chkJack_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkJack.CheckedChanged
        ' Stores the jack choice in the global Config flag rather than in the module.
        Config.IsJack = chkJack.Checked
    End Sub


    ''' <summary>
    ''' Images and localized texts are assigned at load time.
    ''' </summary>
    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.btnLeggiConfig.Image = Z_Download
        Me.btnInviaConfig.Image = Z_Upload
        Me.btnLeggiConfig.Text = TestiLoc.frmModuli.LeggiConfig
        Me.btnInviaConfig.Text = TestiLoc.frmModuli.InviaConfig
    End Sub
End Class
End Namespace
