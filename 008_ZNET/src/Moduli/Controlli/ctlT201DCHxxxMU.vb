' Edits the configuration of a T201DCHxxxMU module in a Windows Forms user control, moving values
' between its combos, numeric fields and parity radio buttons and a module object. ModuloToCtl
' fills the controls from a module and CtlToModulo writes them back; both cast the incoming Modulo
' to T201DCHxxxMU. The read, send and reset buttons pass the module held since construction to the
' shared asynchronous operation object. Edits to the inputs and changes to the version labels
' raise TextChanged, so the host can tell that the control was modified.
Imports System.ComponentModel
Imports Landador.Extensions
Imports Landador.Utility
Imports Landador.McLog
Imports Landador.Modbus
Imports ZNET.TestiNs
Imports Landador.Win32
Imports Landador.Utils
Imports ZNET.TWS.ToolForms

Namespace Moduli.Controlli
Partial Public Class ctlT201DCHxxxMU
    Implements IctlModulo

#Region "Variabili"

    ''' <summary>
    ''' Host object; in this code it is read only to decide whether the baud rate combo may be
    ''' changed.
    ''' </summary>
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    ''' <summary>
    ''' Module given at construction; it is the target of read, write and reset, and the source of
    ''' the blank modules made by GetNewModulo.
    ''' </summary>
    Private mModulo As Modulo

#End Region

#Region "Costruttore"

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)

        ' La chiamata è richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()
        txtIndirizzoLetto.Maximum = 250

        mTws = t
        mLog = l
        mModulo = m

        ' Item order matters: index 0 is analog and index 1 is digital. OutMode stores this index,
        ' and cmbOutMode_SelectedIndexChanged enables the digital output group on index 1.
        With Me.cmbOutMode.Items
            .Add(ZNET.TestiNs.TestiLoc.Common.Analogica)
            .Add(ZNET.TestiNs.TestiLoc.Common.Digitale)
        End With

        ' Index 0 is low and index 1 is high; Filter stores this index.
        With Me.cmbFilter.Items
            .Add(ZNET.TestiNs.TestiLoc.Common.Basso)
            .Add(ZNET.TestiNs.TestiLoc.Common.Alto)
        End With

        ' The combos are filled before ModuloToCtl runs at the end, so the values and indices it
        ' assigns refer to existing items.
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbMode, Config.TabLingua.T201_Modo)
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbModello, Config.Tabelle.T201_Modello)

        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbDoutMode, Config.TabLingua.S203TAD_LogicDO)
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbAlarmType, Config.TabLingua.T201_AlarmType)

        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ' The change handlers fire during this first fill, so TextChanged can already be raised
        ' while the control is being built.
        Me.ModuloToCtl(m)
    End Sub

#End Region

    ''' <summary>
    ''' Operazione asincrona
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <EditorBrowsable(EditorBrowsableState.Never), Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer no operation object is returned. At run time the shared
            ' Config.OperazioniAsincrone is returned.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    Private Sub setVersion(ByVal m As Modulo)
        ' -1 marks an unknown version and is shown as an empty label. getVersionFromString maps an
        ' empty label back to -1, so the value round-trips.
        If m.FirmwareVersion = -1 Then
            lblVerFW.Text = String.Empty
        Else
            ' TextChanged is raised only when the displayed text actually differs.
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
    ''' For example, "" or "abc" gives -1, "-5" gives 0 and "12" gives 12. Negatives are clamped to
    ''' 0, so only -1 means missing.
    ''' </summary>
    Private Function getVersionFromString(versionStr As String) As Integer
        Dim res As Integer = -1

        If versionStr.IsNotEmptyOrWhiteSpace Then
            Dim wVer As Integer

            If Integer.TryParse(versionStr, wVer) Then
                If (wVer < 0) Then
                    wVer = 0
                End If
                res = wVer
            End If
        End If

        Return res
    End Function

    Private Sub getVersion(ByVal m As Modulo)
        m.HardwareVersion = getVersionFromString(lblVerHW.Text)
        m.FirmwareVersion = getVersionFromString(lblVerFW.Text)
    End Sub

    ''' <summary>
    ''' Copia tutti i dati dal controllo al modulo
    ''' </summary>
    ''' <param name="m">modulo che deve essere compilato con i dati del controllo</param>
    ''' <remarks></remarks>
    Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
        ' CType throws InvalidCastException if m is a different module type.
        Dim t As T201DCHxxxMU = CType(m, T201DCHxxxMU)
        getVersion(t)
        t.BaudRate = cmbBaudRate.SelectedValue
        t.IndirizzoReg = txtIndirizzoLetto.IntegerValue
        ' When neither the none nor the even button is checked, odd parity is stored.
        If rbNessuna.Checked Then
            t.Parity = Landador.Modbus.ModbusParity.Nessuna
        ElseIf rbPari.Checked Then
            t.Parity = Landador.Modbus.ModbusParity.Pari
        Else
            t.Parity = Landador.Modbus.ModbusParity.Dispari
        End If

        ' Combo indices are stored as they are. ModuloToCtl assigns them back, so they must lie
        ' between -1 and the item count minus 1, or the combo throws ArgumentOutOfRangeException.
        t.Model = cmbModello.SelectedIndex

        t.TrueRMS_Bipolar = cmbMode.SelectedIndex
        t.Filter = cmbFilter.SelectedIndex

        t.OutMode = cmbOutMode.SelectedIndex
        t.DoutMode = cmbDoutMode.SelectedIndex
        t.AlarmType = cmbAlarmType.SelectedIndex

        t.ThresholdHigh = txtThresholdHigh.SingleValue
        t.ThresholdLow = txtThresholdLow.SingleValue
        t.AlarmHysteresis = txtAlarmHysteresis.SingleValue
        t.AlarmDelay = txtAlarmDelay.IntegerValue

        t.InputScaleBegin = txtInputScaleBegin.SingleValue
        t.InputScaleEnd = txtInputScaleEnd.SingleValue
        t.OutputScaleBegin = txtOutputScaleBegin.SingleValue
        t.OutputScaleEnd = txtOutputScaleEnd.SingleValue
    End Sub

    ''' <summary>
    ''' Copia tutti i dati dal modulo al controllo
    ''' </summary>
    ''' <param name="m">modulo che deve essere leggi da controllo</param>
    ''' <remarks></remarks>
    Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
        Dim t As T201DCHxxxMU = CType(m, T201DCHxxxMU)
        setVersion(t)

        cmbBaudRate.SelectedValue = t.BaudRate
        txtIndirizzoLetto.SetValue(t.IndirizzoReg)
        ' A parity outside these three cases leaves the radio buttons as they were.
        Select Case t.Parity
            Case Landador.Modbus.ModbusParity.Nessuna
                rbNessuna.Checked = True
            Case Landador.Modbus.ModbusParity.Pari
                rbPari.Checked = True
            Case Landador.Modbus.ModbusParity.Dispari
                rbDispari.Checked = True
        End Select

        ' The model is set before the scales and thresholds. When the index changes, its handler
        ' updates those fields' maxima before their values are loaded.
        cmbModello.SelectedIndex = t.Model

        cmbMode.SelectedIndex = t.TrueRMS_Bipolar
        cmbFilter.SelectedIndex = t.Filter

        cmbOutMode.SelectedIndex = t.OutMode
        cmbDoutMode.SelectedIndex = t.DoutMode
        cmbAlarmType.SelectedIndex = t.AlarmType

        txtThresholdHigh.SetValue(t.ThresholdHigh)
        txtThresholdLow.SetValue(t.ThresholdLow)
        txtAlarmHysteresis.SetValue(t.AlarmHysteresis)
        txtAlarmDelay.SetValue(t.AlarmDelay)

        txtInputScaleBegin.SetValue(t.InputScaleBegin)
        txtInputScaleEnd.SetValue(t.InputScaleEnd)
        txtOutputScaleBegin.SetValue(t.OutputScaleBegin)
        txtOutputScaleEnd.SetValue(t.OutputScaleEnd)
    End Sub

    ''' <summary>
    ''' Verifica che tutti i dati del controllo siano OK.<br></br>
    ''' E' possibile rilanciare eccezzioni con messaggi significativi.
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Funnels the value changes of most inputs into a single TextChanged notification.
    ''' </summary>
    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPari.CheckedChanged, rbNessuna.CheckedChanged, rbDispari.CheckedChanged, txtIndirizzoLetto.ValueChanged, cmbBaudRate.SelectedIndexChanged, cmbMode.SelectedIndexChanged, cmbFilter.SelectedIndexChanged, txtInputScaleEnd.ValueChanged, txtInputScaleBegin.ValueChanged, txtOutputScaleEnd.ValueChanged, txtOutputScaleBegin.ValueChanged, txtAlarmDelay.ValueChanged, txtAlarmHysteresis.ValueChanged, cmbAlarmType.SelectedIndexChanged, cmbDoutMode.SelectedIndexChanged, txtThresholdHigh.ValueChanged, txtThresholdLow.ValueChanged
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub cmbModello_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbModello.SelectedIndexChanged
        Dim nMax As Decimal

        ' For example, index 4 gives 600, and index 0 or -1 gives 50. The limit applies to the
        ' input scale, hysteresis and thresholds; the output scale is not limited here.
        Select Case cmbModello.SelectedIndex
            Case 1
                nMax = 100
            Case 2, 3
                nMax = 300
            Case 4
                nMax = 600
            Case Else
                nMax = 50
        End Select

        txtInputScaleBegin.Maximum = nMax
        txtInputScaleEnd.Maximum = nMax

        txtAlarmHysteresis.Maximum = nMax
        txtThresholdHigh.Maximum = nMax
        txtThresholdLow.Maximum = nMax

        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub cmbOutMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOutMode.SelectedIndexChanged
        ' Index 1 (digital) enables the digital output group and disables the analog one. Any
        ' other index, including -1, does the reverse.
        gbDO.Enabled = cmbOutMode.SelectedIndex = 1
        gbAO.Enabled = Not gbDO.Enabled

        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        ' A fresh module receives the configuration read from the device.
        Dim t As Modulo = mModulo.GetNewModulo

        OpAsincrona.BeginReadConfigModulo(mModulo, t)
        ' When the read leaves no result module, the controls are left unchanged.
        If Not OpAsincrona.ModuloResult Is Nothing Then
            t.HardwareVersion = mModulo.HardwareVersion
            ' The firmware version is taken from the register at index 1 of the freshly read
            ' module.
            t.FirmwareVersion = t.Registri.Item(1).Valore
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        ' The values go into a new module rather than into mModulo. The write receives both the
        ' held module and the one holding the edited values.
        Dim t As Modulo = mModulo.GetNewModulo
        CtlToModulo(t)
        OpAsincrona.BeginWriteConfigModulo(mModulo, t)

    End Sub

    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReset.Click
        ' Starts a reset of the held module through the shared operation object.
        OpAsincrona.BeginReset(mModulo)
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Button images and localized captions are assigned when the control loads.
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        btnLeggiConfig.Text = TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiLoc.frmModuli.InviaConfig
    End Sub
End Class
End Namespace
