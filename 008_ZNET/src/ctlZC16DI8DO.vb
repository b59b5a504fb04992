' A Windows Forms user control that edits the configuration of one ZC16DI8DO module: the baud
' rate, the address, the delay, the parity, the counter filter, eight counter presets and the
' safety outputs. ModuloToCtl copies a module's values into the controls and CtlToModulo copies
' them back, and the read and send buttons run both through OpAsincrona on a fresh module from
' mModulo. Every edit goes through modifica, which raises TextChanged. The per-channel lists are
' indexed 0 to 7, so each must hold at least eight controls.
Imports Landador.Extensions
Imports Landador.Utils
Imports ZNET.Controlli
Imports ZCTRIO = ZNET.Moduli.ZC16DI8DO
Namespace Moduli.Controlli

Public Class ctlZC16DI8DO

    Implements IctlModulo

    Private mTws As TWS
    Private mLog As Landador.McLog.Log

    Private mModulo As Global.ZNET.Moduli.Modulo

    Private mEP As New ErrorProvider(Me)

    Private mLblCH As List(Of Label)
    Private mTxtPreset As List(Of NumericUpDown)

    Private mLblUscite As List(Of Label)
    Private mChkSafety As List(Of Global.ZNET.Controlli.CheckBoxONOFF)

    Public Sub New(ByVal t As TWS, ByVal m As Global.ZNET.Moduli.Modulo, ByVal l As Landador.McLog.Log)
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' mLblCH and mTxtPreset are indexed in step by the loop below, so mTxtPreset must have at
        ' least as many items as mLblCH.
        mLblCH = Landador.Utils.ControlUtils.GetControlList(Of Label)(gbIngressi, lblCH0)
        mTxtPreset = Landador.Utils.ControlUtils.GetControlList(Of NumericUpDown)(gbIngressi, txtIS0)

        mLblUscite = Landador.Utils.ControlUtils.GetControlList(Of Label)(gbSafetyValues, lblUscita0)
        mChkSafety = Landador.Utils.ControlUtils.GetControlList(Of CheckBoxONOFF)(gbSafetyValues, chkSafety0)

        mTws = t
        mLog = l
        mModulo = m

        Dim i As Integer
        Dim txt As String

        ' The first label's design-time text is the prefix: a prefix "CH" gives "CH1", "CH2" and
        ' so on.
        txt = lblCH0.Text
        For i = 0 To mLblCH.Count - 1
            mLblCH(i).Text = txt & CStr(i + 1)
            ' The maximum is raised to the full UInt32 range so any value CUInt accepts in
            ' CtlToModulo can be entered.
            mTxtPreset(i).Maximum = UInt32.MaxValue
        Next
        txt = lblUscita0.Text
        For i = 0 To mLblUscite.Count - 1
            mLblUscite(i).Text = txt & CStr(i + 1)
            ' The safety checkboxes are wired here because they are not in modifica's Handles
            ' list.
            AddHandler mChkSafety(i).CheckedChanged, AddressOf modifica
        Next

        ControlUtils.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate3)
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ' This runs last because it sets cmbBaudRate.SelectedValue and indexes the lists, so the
        ' data source and lists must already exist.
        ModuloToCtl(m)

    End Sub

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In design mode this returns Nothing, so the designer never reaches Config.
            If DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    Public Sub CtlToModulo(ByVal m As Global.ZNET.Moduli.Modulo) Implements IctlModulo.CtlToModulo
        ' The implicit cast requires m to be a ZC16DI8DO; any other Modulo throws
        ' InvalidCastException.
        Dim pc As ZCTRIO = m
        Dim i As Integer

        pc.BaudRate = cmbBaudRate.SelectedValue
        ' Integer.Parse throws a FormatException if the text is not a whole number.
        pc.IndirizzoReg = Integer.Parse(txtIndirizzoLetto.Text)
        pc.RitardoComunicazione = CInt(txtRitardoComunicazione.Value)

        ' Parity encoding: 0 is none, 1 is even (rbPari) and 2 is odd (rbDispari).
        If rbNessuna.Checked Then
            pc.Parity = 0
        ElseIf rbPari.Checked Then
            pc.Parity = 1
        Else
            pc.Parity = 2
        End If

        pc.FilteredCounter = rbFiltrati.Checked
        ' The slider is inverted: a slider value of 56 stores FilterNumber 200.
        pc.FilterNumber = 256 - tbFiltro.Value
        For i = 0 To 7
            pc.PresetCounter(i) = CUInt(mTxtPreset(i).Value)
        Next

        pc.ErrorModeLoadSafety = chkLoadSafety.Checked
        pc.ModbusFailModeON = chkModbusFailModeON.Checked
        pc.ModbusFailTimeout = txtSafetyTimeout.Value
        For i = 0 To 7
            pc.ErrorModeValue(i) = mChkSafety(i).Checked
        Next
    End Sub

    Public Sub ModuloToCtl(ByVal m As Global.ZNET.Moduli.Modulo) Implements IctlModulo.ModuloToCtl
        Dim pc As ZCTRIO = m
        Dim i As Integer

        cmbBaudRate.SelectedValue = pc.BaudRate
        txtIndirizzoLetto.Text = pc.IndirizzoReg.ToString
        txtRitardoComunicazione.SetValue(pc.RitardoComunicazione)

        ' Any value other than 0 or 2 shows as even, so an unknown code is written back as 1.
        Select Case pc.Parity
            Case 0 : rbNessuna.Checked = True
            Case 2 : rbDispari.Checked = True
            Case Else : rbPari.Checked = True
        End Select


        rbFiltrati.Checked = pc.FilteredCounter
        ' Both radio buttons are set explicitly rather than left to grouping.
        rbVeloci.Checked = Not pc.FilteredCounter
        tbFiltro.Value = 256 - pc.FilterNumber
        lblFrequency.Text = ZCTRIO.GetFrequency(pc.FilterNumber).ToString("0.0")

        For i = 0 To 7
            mTxtPreset(i).SetValue(pc.PresetCounter(i))
        Next

        chkLoadSafety.Checked = pc.ErrorModeLoadSafety
        chkModbusFailModeON.Checked = pc.ModbusFailModeON
        txtSafetyTimeout.SetValue(pc.ModbusFailTimeout)
        For i = 0 To 7
            mChkSafety(i).Checked = pc.ErrorModeValue(i)
        Next

    End Sub

    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Dim ris As Boolean = True

            Return ris
        End Get
    End Property

    ''' <summary>
    ''' Because the handlers are wired to value events, loading values in ModuloToCtl also passes
    ''' through here.
    ''' </summary>
    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles txtSafetyTimeout.ValueChanged,
    txtIndirizzoLetto.ValueChanged, txtRitardoComunicazione.ValueChanged, _
    txtIS7.ValueChanged, txtIS6.ValueChanged, txtIS5.ValueChanged, txtIS4.ValueChanged, _
    txtIS3.ValueChanged, txtIS2.ValueChanged, txtIS1.ValueChanged, txtIS0.ValueChanged, _
    cmbBaudRate.SelectedIndexChanged, rbPari.CheckedChanged, _
    rbNessuna.CheckedChanged, rbDispari.CheckedChanged, _
    rbVeloci.CheckedChanged, rbFiltrati.CheckedChanged, _
    tbFiltro.ValueChanged, _
    chkLoadSafety.CheckedChanged, chkModbusFailModeON.CheckedChanged

        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim reb As Landador.Controlli.RegExTextBox2 = sender
            If reb.IsValid Then
                ' An empty message clears the error icon.
                mEP.SetError(reb, String.Empty)
            Else
                mEP.SetError(reb, reb.GetErrorMessage)
            End If
        End If

        ' TextChanged is the control's change signal to any subscriber.
        Me.OnTextChanged(EventArgs.Empty)

    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnLeggiConfig.Click
        Dim m As Global.ZNET.Moduli.Modulo

        ' The read fills a fresh module, leaving mModulo untouched.
        m = mModulo.GetNewModulo
        OpAsincrona.BeginReadConfigModulo(mModulo, m)
        ' ModuloResult is checked right after the call, and when it is Nothing the controls keep
        ' their values.
        If OpAsincrona.ModuloResult IsNot Nothing Then _
            ModuloToCtl(OpAsincrona.ModuloResult)

    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnInviaConfig.Click
        Dim m As Global.ZNET.Moduli.Modulo

        ' The values to send are built in a new module, so mModulo is not changed by sending.
        m = mModulo.GetNewModulo
        CtlToModulo(m)
        OpAsincrona.BeginWriteConfigModulo(mModulo, m)

    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)

    End Sub

    Private Sub chkJack_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chkJack.CheckedChanged
        ' This sets a global Config flag, not a module field.
        Config.IsJack = chkJack.Checked

    End Sub

    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load

        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload

        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig

    End Sub

    Private Sub tbFiltro_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles tbFiltro.ValueChanged
        ' Uses the same 256 minus slider conversion as CtlToModulo.
        lblFrequency.Text = ZCTRIO.GetFrequency(256 - tbFiltro.Value).ToString("0.0")

    End Sub
End Class
End Namespace
