' A user control for editing the settings of an eight-channel analog input module: serial settings
' (baud rate, register address, communication delay, parity) plus each channel's enable flag,
' voltage/current type, input and output scale limits and measurement filter. ModuloToCtl fills
' the controls from a Z8AI_1 module and CtlToModulo copies them back, both looping over channels 0
' to 7 through the indexed control lists built in the constructor. The read, write and reset
' buttons pass the bound module, and a fresh module where needed, to the shared asynchronous
' operation object. Edits raise the control's own TextChanged event as a change notification.
Imports Landador.Extensions
Imports ZNET.Controlli
Imports ZNET.TestiNs
Imports Landador.Utils
Namespace Moduli.Controlli

Public Class ctlZ8AI_1
    Implements IctlModulo

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Global.ZNET.Moduli.Modulo
    Private mEP As New ErrorProvider(Me)
    Private mCmbFiltro As List(Of ComboBox)
    Private mCmbType As List(Of ComboBox)
    Private mTxtFS As List(Of NumericUpDown)
    Private mTxtIS As List(Of NumericUpDown)
    Private mLblFS As List(Of Label)
    Private mChkEnabled As List(Of CheckBox)
    Private mTxtFSN As List(Of NumericUpDown)
    Private mTxtISN As List(Of NumericUpDown)
    Public Sub New(ByVal t As TWS, ByVal m As Global.ZNET.Moduli.Modulo, ByVal l As Landador.McLog.Log)
        MyBase.New()

        InitializeComponent()

        ' Each list is indexed by channel, and every loop below reads indices 0 to 7, so each list
        ' must hold eight controls in channel order.
        mCmbFiltro = ControlUtils.GetControlList(Of ComboBox)(gbIngressi, cmbFiltro0)
        mCmbType = ControlUtils.GetControlList(Of ComboBox)(gbIngressi, cmbType0)
        mTxtFS = ControlUtils.GetControlList(Of NumericUpDown)(gbIngressi, txtFS0)
        mTxtIS = ControlUtils.GetControlList(Of NumericUpDown)(gbIngressi, txtIS0)
        mLblFS = ControlUtils.GetControlList(Of Label)(gbIngressi, lblFS0)
        mChkEnabled = ControlUtils.GetControlList(Of CheckBox)(gbIngressi, chkEnabled0)
        mTxtFSN = ControlUtils.GetControlList(Of NumericUpDown)(gbIngressi, txtFSN0)
        mTxtISN = ControlUtils.GetControlList(Of NumericUpDown)(gbIngressi, txtISN0)


        mTws = t
        mLog = l
        mModulo = m

        ControlUtils.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)

        ' Item order is the stored encoding: TempoMisura keeps the filter's SelectedIndex (0 = "10
        ' ms", 3 = "120 ms"), and type index 1 means current, which CtlToModulo tests with
        ' SelectedIndex = 1.
        For ind As Integer = 0 To 7
            mCmbFiltro(ind).Items.Add("10 ms")
            mCmbFiltro(ind).Items.Add("30 ms")
            mCmbFiltro(ind).Items.Add("40 ms")
            mCmbFiltro(ind).Items.Add("120 ms")
            mCmbType(ind).Items.Add(TestiLoc.Common.Tensione)
            mCmbType(ind).Items.Add(TestiLoc.Common.Corrente)
        Next

        ' The baud rate can only be changed when the BloccoBaudrate option is off.
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ' This runs after the items are added, because setting SelectedIndex on an empty combo box
        ' throws.
        ModuloToCtl(m)


    End Sub

    <ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), ComponentModel.Browsable(False), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' Returning Nothing in the designer keeps it from reaching the runtime Config.
            If DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property
    Public Sub CtlToModulo(ByVal m As Global.ZNET.Moduli.Modulo) Implements IctlModulo.CtlToModulo

        ' The narrowing assignment fails at runtime unless m is a Z8AI_1.
        Dim mm As Global.ZNET.Moduli.Z8AI_1 = m

        mm.BaudRate = cmbBaudRate.SelectedValue
        ' Integer.Parse throws FormatException when the text is not a whole number.
        mm.IndirizzoReg = Integer.Parse(txtIndirizzoLetto.Text)
        mm.RitardoComunicazione = Decimal.ToInt32(txtRitardoComunicazione.Value)
        ' Parity is encoded as 0 for none, 1 for even and 2 for odd, matching ModuloToCtl.
        If rbNessuna.Checked Then
            mm.Parity = 0
        ElseIf rbPari.Checked Then
            mm.Parity = 1
        Else
            mm.Parity = 2
        End If

        For ind As Integer = 0 To 7
            mm.ChActive(ind) = mChkEnabled(ind).Checked
            mm.ChIsCurrent(ind) = (mCmbType(ind).SelectedIndex = 1)
            ' Decimal.ToInt16 throws outside -32768..32767. The ranges set in
            ' cmbType_SelectedIndexChanged (at most ±10000 or 0..20000) stay within that limit.
            mm.ISM(ind) = Decimal.ToInt16(mTxtIS(ind).Value)
            mm.FSM(ind) = Decimal.ToInt16(mTxtFS(ind).Value)
            mm.IST(ind) = Decimal.ToInt16(mTxtISN(ind).Value)
            mm.FST(ind) = Decimal.ToInt16(mTxtFSN(ind).Value)
            mm.TempoMisura(ind) = mCmbFiltro(ind).SelectedIndex
        Next

    End Sub

    Public Sub ModuloToCtl(ByVal m As Global.ZNET.Moduli.Modulo) Implements IctlModulo.ModuloToCtl

        Dim mm As Global.ZNET.Moduli.Z8AI_1 = m

        cmbBaudRate.SelectedValue = mm.BaudRate
        txtIndirizzoLetto.Text = mm.IndirizzoReg.ToString()
        txtRitardoComunicazione.SetValue(mm.RitardoComunicazione)
        Select Case mm.Parity
            Case 0
                rbNessuna.Checked = True
            Case 1
                rbPari.Checked = True
            Case Else
                rbDispari.Checked = True
        End Select
        For ind As Integer = 0 To 7
            mChkEnabled(ind).Checked = mm.ChActive(ind)
            ' CInt(True) is -1 in VB, so Abs maps True to index 1 (current) and False to index 0
            ' (voltage). Setting the index fires cmbType_SelectedIndexChanged, which resets the
            ' limits to defaults, so the stored scale values must be applied after this line.
            mCmbType(ind).SelectedIndex = Math.Abs(CInt(mm.ChIsCurrent(ind)))
            mTxtIS(ind).SetValue(CInt(mm.ISM(ind)))
            mTxtFS(ind).SetValue(CInt(mm.FSM(ind)))
            mTxtISN(ind).SetValue(CInt(mm.IST(ind)))
            mTxtFSN(ind).SetValue(CInt(mm.FST(ind)))
            mCmbFiltro(ind).SelectedIndex = mm.TempoMisura(ind)
        Next
    End Sub

    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' A single handler for every editable field. It updates validation marks and signals that the
    ''' configuration changed.
    ''' </summary>
    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        rbNessuna.CheckedChanged, rbPari.CheckedChanged, rbDispari.CheckedChanged, _
        cmbFiltro0.SelectedIndexChanged, cmbFiltro1.SelectedIndexChanged, cmbFiltro2.SelectedIndexChanged, cmbFiltro3.SelectedIndexChanged, _
        cmbFiltro4.SelectedIndexChanged, cmbFiltro5.SelectedIndexChanged, cmbFiltro6.SelectedIndexChanged, cmbFiltro7.SelectedIndexChanged, _
        cmbType0.SelectedIndexChanged, cmbType1.SelectedIndexChanged, cmbType2.SelectedIndexChanged, cmbType3.SelectedIndexChanged, _
        cmbType4.SelectedIndexChanged, cmbType5.SelectedIndexChanged, cmbType6.SelectedIndexChanged, cmbType7.SelectedIndexChanged, _
        txtIndirizzoLetto.ValueChanged, txtRitardoComunicazione.ValueChanged, cmbBaudRate.SelectedIndexChanged, _
        txtFS0.ValueChanged, txtFS1.ValueChanged, txtFS2.ValueChanged, txtFS3.ValueChanged, txtISN0.ValueChanged, txtISN1.ValueChanged, txtISN2.ValueChanged, txtISN3.ValueChanged, _
        txtFS4.ValueChanged, txtFS5.ValueChanged, txtFS6.ValueChanged, txtFS7.ValueChanged, txtISN4.ValueChanged, txtISN5.ValueChanged, txtISN6.ValueChanged, txtISN7.ValueChanged, _
        txtFSN0.ValueChanged, txtFSN1.ValueChanged, txtFSN2.ValueChanged, txtFSN3.ValueChanged, txtIS0.ValueChanged, txtIS1.ValueChanged, txtIS2.ValueChanged, txtIS3.ValueChanged, _
        txtFSN4.ValueChanged, txtFSN5.ValueChanged, txtFSN6.ValueChanged, txtFSN7.ValueChanged, txtIS4.ValueChanged, txtIS5.ValueChanged, txtIS6.ValueChanged, txtIS7.ValueChanged, _
        chkEnabled0.CheckedChanged, chkEnabled1.CheckedChanged, chkEnabled2.CheckedChanged, chkEnabled3.CheckedChanged, _
        chkEnabled4.CheckedChanged, chkEnabled5.CheckedChanged, chkEnabled6.CheckedChanged, chkEnabled7.CheckedChanged

        Dim rtb As Landador.Controlli.RegExTextBox2

        ' Error marking applies only to RegExTextBox2 senders. An empty message clears the error
        ' icon.
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            rtb = CType(sender, Landador.Controlli.RegExTextBox2)
            If rtb.IsValid Then
                mEP.SetError(rtb, String.Empty)
            Else
                mEP.SetError(rtb, rtb.GetErrorMessage())
            End If
        End If

        ' Raising TextChanged is the control's only change notification to its host.
        Me.OnTextChanged(EventArgs.Empty)

    End Sub
    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click

        ' GetNewModulo supplies an empty module to receive the configuration read from the device.
        Dim mm As Global.ZNET.Moduli.Modulo = mModulo.GetNewModulo

        OpAsincrona.BeginReadConfigModulo(mModulo, mm)

        ' The controls are refreshed only when ModuloResult is set. Otherwise they keep their
        ' current values.
        If OpAsincrona.ModuloResult IsNot Nothing Then
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If

    End Sub
    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        Dim mm As Global.ZNET.Moduli.Modulo = mModulo.GetNewModulo
        ' The controls are copied into a new module, not into mModulo, so the bound module stays
        ' unchanged by the write.
        CtlToModulo(mm)
        OpAsincrona.BeginWriteConfigModulo(mModulo, mm)
    End Sub
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub
    Private Sub cmbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cmbType0.SelectedIndexChanged, cmbType1.SelectedIndexChanged, cmbType2.SelectedIndexChanged, cmbType3.SelectedIndexChanged, _
    cmbType4.SelectedIndexChanged, cmbType5.SelectedIndexChanged, cmbType6.SelectedIndexChanged, cmbType7.SelectedIndexChanged
        Dim name As String
        Dim lastChar As String
        Dim ind As Integer
        Dim cb As ComboBox

        cb = CType(sender, ComboBox)

        name = cb.Name
        ' The channel comes from the last character of the combo box name, e.g. "cmbType5" gives
        ' 5, so this relies on single-digit names.
        lastChar = name.Substring(name.Length - 1)
        ind = CInt(lastChar)

        ' Minimum and Maximum are set before the values so that the defaults fall within the new
        ' range. Voltage uses -10000..10000 mV with defaults 0 and 10000. Current uses 0..20000 µA
        ' with defaults 4000 and 20000. The output limits ISN/FSN become 0 and 10000 in both
        ' cases.
        Select Case cb.SelectedIndex
            Case 0 'Tensione
                mTxtIS(ind).Minimum = -10000D
                mTxtIS(ind).Maximum = 10000D
                mTxtFS(ind).Minimum = -10000D
                mTxtFS(ind).Maximum = 10000D
                mLblFS(ind).Text = "mV"
                mTxtIS(ind).SetValue(0)
                mTxtFS(ind).SetValue(10000)
                mTxtISN(ind).SetValue(0)
                mTxtFSN(ind).SetValue(10000)
            Case Else 'Corrente
                mTxtIS(ind).Minimum = Decimal.Zero
                mTxtIS(ind).Maximum = 20000D
                mTxtFS(ind).Minimum = Decimal.Zero
                mTxtFS(ind).Maximum = 20000D
                mLblFS(ind).Text = "µA"
                mTxtIS(ind).SetValue(4000)
                mTxtFS(ind).SetValue(20000)
                mTxtISN(ind).SetValue(0)
                mTxtFSN(ind).SetValue(10000)
        End Select

        ' The defaults just written count as an edit, so the change notification is raised here
        ' too.
        Me.OnTextChanged(EventArgs.Empty)

    End Sub

    Private Sub chkJack_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkJack.CheckedChanged
        ' This writes straight to the shared Config flag, not to the module, so it is not part of
        ' CtlToModulo.
        Config.IsJack = chkJack.Checked
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Button images and localized captions are assigned at load.
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub
End Class
End Namespace
