' Shows and edits the configuration of a Z4DI2AI2DO_1 module in a Windows Forms control. The
' settings cover two serial ports (baud rate, address, parity, stop bits), two analog inputs
' (type, scales, filter), the digital input type with four filters, and the output fail behaviour.
' ModuloToCtl copies a module's values into the controls and CtlToModulo copies them back. Every
' user edit raises TextChanged so the host can tell the configuration changed. The buttons start
' read, write and reset operations through the shared Config.OperazioniAsincrone object, always
' passing mModulo as the target device.
Imports Landador.Extensions
Imports Landador.Utils
Imports ZNET.DS

Namespace Moduli.Controlli
Public Class ctlZ4DI2AI2DO_1
    Implements IctlModulo

    ' BaudRate
    ' Indirizzo Letto
    ' Numero di Stop Bit
    ' Parity
    ' Tempo Campionamento dato anallogico in ingresso ms x1 
    ' Tipo di ingresso Analogico (0-20mA -2/+2V 0-10V) 
    ' Start Input Scale 
    ' End Input Scale 
    ' Start Output Scale 
    ' End Output Scale 
    ' Filter Costant 0-65535 --> NOTA Per l'ingresso Digitale x2 la modifica è solo digitale 
    ' Tipo di ingresso digitale (NPN/PNP) 
    ' Flag di Blocco dato digitale di uscita in caso di fault  
    '	FailValue che puo' prendere il valore 0 o 1 che vanno in uscita in presenza di Fault
    ' Tempo di delay durante il quale l'uscita rimane bloccata 

    Dim mTws As TWS
    Dim mLog As Landador.McLog.Log
    ''' <summary>
    ''' The module this control edits. Device operations are always aimed at it, while the values
    ''' are carried in fresh modules from GetNewModulo.
    ''' </summary>
    Dim mModulo As Modulo

    ''' <summary>
    ''' Each combo gets its own copy of the shared table, so the two ports' baud rate lists and the
    ''' two analog type lists are not bound to one table object.
    ''' </summary>
    Dim mBaudrateDT1 As ZNET.DS.TabelleDS.BaudrateDataTable
    Dim mBaudrateDT2 As ZNET.DS.TabelleDS.BaudrateDataTable
    Dim mTypeAI1 As DataTable
    Dim mTypeAI2 As DataTable

    Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        ' La chiamata è richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' Caps the port addresses the user can enter at 250.
        txtIndirizzoLetto1.Maximum = 250
        txtIndirizzoLetto2.Maximum = 250

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m

        mBaudrateDT1 = Config.Tabelle.Baudrate.Copy
        mBaudrateDT2 = Config.Tabelle.Baudrate.Copy

        ControlUtils.LoadComboBox(cmbBaudRate1, mBaudrateDT1)
        ControlUtils.LoadComboBox(cmbBaudRate2, mBaudrateDT2)
        mTypeAI1 = Config.TabLingua.Z204_OutSet.Copy
        mTypeAI2 = Config.TabLingua.Z204_OutSet.Copy
        ControlUtils.SetDataSourceCombo(cmbTypeAIN1, mTypeAI1)
        ControlUtils.SetDataSourceCombo(cmbTypeAIN2, mTypeAI2)

        ' Item order matters because CtlToModulo stores SelectedIndex directly: TypeDin 0 is NPN,
        ' and StopBits 0 means one stop bit and 1 means two.
        cmbTypeDI.Items.Add("NPN")
        cmbTypeDI.Items.Add("PNP")
        cmbStopBit1.Items.Add("1")
        cmbStopBit1.Items.Add("2")
        cmbStopBit2.Items.Add("1")
        cmbStopBit2.Items.Add("2")

        ' DoutFailValue is the selected index, so 0 is the not-energized text and 1 is the
        ' energized text.
        cmbFailValue1.Items.Add(TestiNs.TestiLoc.Moduli.NonEccitata)
        cmbFailValue1.Items.Add(TestiNs.TestiLoc.Moduli.Eccitata)
        cmbFailValue2.Items.Add(TestiNs.TestiLoc.Moduli.NonEccitata)
        cmbFailValue2.Items.Add(TestiNs.TestiLoc.Moduli.Eccitata)

        ' Only port 1's baud rate follows the lock option; port 2 stays editable.
        cmbBaudRate1.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ' Values are loaded last because SelectedItem and SelectedIndex need the lists filled
        ' first; the change handlers, and so TextChanged, fire during this load.
        ModuloToCtl(m)
    End Sub

#Region " Async Operation "

    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer no shared async object is returned, so the designer never touches
            ' global configuration.
            If DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

#End Region

    ''' <summary>
    ''' A version of -1 means unknown and clears the label. TextChanged is raised only when a real
    ''' number replaces different label text.
    ''' </summary>
    Private Sub setVersion(ByVal m As Modulo)
        If m.FirmwareVersion = -1 Then
            lblVerFW.Text = String.Empty
        ElseIf lblVerFW.Text <> m.FirmwareVersion.ToString Then
            lblVerFW.Text = m.FirmwareVersion.ToString()
            OnTextChanged(EventArgs.Empty)
        End If
        If m.HardwareVersion = -1 Then
            lblVerHW.Text = String.Empty
        ElseIf lblVerHW.Text <> m.HardwareVersion.ToString Then
            lblVerHW.Text = m.HardwareVersion.ToString()
            OnTextChanged(EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Reverses setVersion's label text. Empty, whitespace or non-numeric text gives -1, and
    ''' negatives clamp to 0. For example "" gives -1, "-3" gives 0 and "12" gives 12.
    ''' </summary>
    Private Function getVersionFromString(ByVal versionStr As String) As Integer
        Dim v As Integer

        If versionStr.IsNotEmptyOrWhiteSpace AndAlso Integer.TryParse(versionStr, v) Then
            If v < 0 Then v = 0
            Return v
        Else
            Return -1
        End If
    End Function

    Private Sub getVersion(ByVal m As Modulo)
        m.HardwareVersion = getVersionFromString(lblVerHW.Text)
        m.FirmwareVersion = getVersionFromString(lblVerFW.Text)
    End Sub

    Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
        ' The cast requires m to be a Z4DI2AI2DO_1; any other Modulo type throws
        ' InvalidCastException.
        Dim mz As Z4DI2AI2DO_1 = m

        getVersion(mz) 'in modo da assegnarle un valore

        ' With no item selected, SelectedItem is Nothing and VB's CType turns it into 0.
        mz.BaudRate = CType(cmbBaudRate1.SelectedItem, Integer)
        mz.IndirizzoReg = Convert.ToInt32(txtIndirizzoLetto1.Value)
        ' Parity codes are 0 for none and 1 for even; any other state, which is the odd button,
        ' gives 2. ModuloToCtl reads the same codes.
        If rbNessuna1.Checked Then
            mz.Parity = 0
        ElseIf rbPari1.Checked Then
            mz.Parity = 1
        Else
            mz.Parity = 2
        End If
        mz.BaudRate2 = CType(cmbBaudRate2.SelectedItem, Integer)
        mz.IndirizzoReg2 = Convert.ToInt32(txtIndirizzoLetto2.Value)
        If rbNessuna2.Checked Then
            mz.Parity2 = 0
        ElseIf rbPari2.Checked Then
            mz.Parity2 = 1
        Else
            mz.Parity2 = 2
        End If
        mz.StopBits1 = cmbStopBit1.SelectedIndex
        mz.StopBits2 = cmbStopBit2.SelectedIndex
        ' Decimal.ToUInt16 throws OverflowException outside 0–65535 and Decimal.ToInt16 outside
        ' -32768–32767, so the control ranges must stay inside these.
        mz.AinInputSpeed = Decimal.ToUInt16(Me.txtTempoCampionamento.Value)
        mz.TypeAin1 = cmbTypeAIN1.SelectedIndex
        mz.TypeAin2 = cmbTypeAIN2.SelectedIndex
        mz.ScaleStartAin1 = Decimal.ToInt16(txtIS1.Value)
        mz.ScaleStartAin2 = Decimal.ToInt16(txtIS2.Value)
        mz.ScaleStopAin1 = Decimal.ToInt16(txtFS1.Value)
        mz.ScaleStopAin2 = Decimal.ToInt16(txtFS2.Value)
        mz.EngScaleStartAin1 = Decimal.ToInt16(txtIS1Ing.Value)
        mz.EngScaleStartAin2 = Decimal.ToInt16(txtIS2Ing.Value)
        mz.EngScaleStopAin1 = Decimal.ToInt16(txtFS1Ing.Value)
        mz.EngScaleStopAin2 = Decimal.ToInt16(txtFS2Ing.Value)
        mz.FilterAin1 = Decimal.ToUInt16(txtFilterAI1.Value)
        mz.FilterAin2 = Decimal.ToUInt16(txtFilterAI2.Value)
        mz.TypeDin = cmbTypeDI.SelectedIndex
        ' FilterDin is indexed 0 to 3, one entry per filter control.
        mz.FilterDin(0) = Decimal.ToUInt16(txtFilterDI1.Value)
        mz.FilterDin(1) = Decimal.ToUInt16(txtFilterDI2.Value)
        mz.FilterDin(2) = Decimal.ToUInt16(txtFilterDI3.Value)
        mz.FilterDin(3) = Decimal.ToUInt16(txtFilterDI4.Value)
        ' The checkbox maps to 1 when checked and 0 otherwise; ModuloToCtl treats any nonzero
        ' value as checked.
        If chkDoutFailMode.Checked Then
            mz.DoutFailMode = 1
        Else
            mz.DoutFailMode = 0
        End If
        mz.DoutFailTimeout = Decimal.ToUInt16(txtFailTimeout.Value)
        mz.DoutFailValue1 = cmbFailValue1.SelectedIndex
        mz.DoutFailValue2 = cmbFailValue2.SelectedIndex

    End Sub

    Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
        Dim mz As Z4DI2AI2DO_1 = m

        setVersion(m)

        ' The baud rate is matched against the combo items by its text form.
        cmbBaudRate1.SelectedItem = mz.BaudRate.ToString
        txtIndirizzoLetto1.SetValue(mz.IndirizzoReg)
        ' A parity value outside 0–2 leaves the radio buttons as they were.
        Select Case mz.Parity
            Case 0
                rbNessuna1.Checked = True
            Case 1
                rbPari1.Checked = True
            Case 2
                rbDispari1.Checked = True
        End Select
        cmbBaudRate2.SelectedItem = mz.BaudRate2.ToString
        txtIndirizzoLetto2.SetValue(mz.IndirizzoReg2)
        Select Case mz.Parity2
            Case 0
                rbNessuna2.Checked = True
            Case 1
                rbPari2.Checked = True
            Case 2
                rbDispari2.Checked = True
        End Select
        ' SelectedIndex must be -1 or a valid item index, otherwise ArgumentOutOfRangeException is
        ' thrown, so stored indexes must fit the lists filled in the constructor.
        cmbStopBit1.SelectedIndex = mz.StopBits1
        cmbStopBit2.SelectedIndex = mz.StopBits2
        txtTempoCampionamento.SetValue(mz.AinInputSpeed)
        ' The type is set before the scales because changing it runs the type handler, which
        ' resets the scale controls; set afterwards, the stored scales survive.
        cmbTypeAIN1.SelectedIndex = mz.TypeAin1
        cmbTypeAIN2.SelectedIndex = mz.TypeAin2
        txtIS1.SetValue(mz.ScaleStartAin1)
        txtIS2.SetValue(mz.ScaleStartAin2)
        txtFS1.SetValue(mz.ScaleStopAin1)
        txtFS2.SetValue(mz.ScaleStopAin2)
        txtIS1Ing.SetValue(mz.EngScaleStartAin1)
        txtIS2Ing.SetValue(mz.EngScaleStartAin2)
        txtFS1Ing.SetValue(mz.EngScaleStopAin1)
        txtFS2Ing.SetValue(mz.EngScaleStopAin2)
        txtFilterAI1.SetValue(mz.FilterAin1)
        txtFilterAI2.SetValue(mz.FilterAin2)
        cmbTypeDI.SelectedIndex = mz.TypeDin
        txtFilterDI1.SetValue(mz.FilterDin(0))
        txtFilterDI2.SetValue(mz.FilterDin(1))
        txtFilterDI3.SetValue(mz.FilterDin(2))
        txtFilterDI4.SetValue(mz.FilterDin(3))
        ' Changing the check runs chkDoutFailMode_CheckedChanged, which enables or disables the
        ' fail value and timeout controls.
        chkDoutFailMode.Checked = (mz.DoutFailMode <> 0)
        txtFailTimeout.SetValue(mz.DoutFailTimeout)
        cmbFailValue1.SelectedIndex = mz.DoutFailValue1
        cmbFailValue2.SelectedIndex = mz.DoutFailValue2

    End Sub

    ''' <summary>
    ''' No validation is done here; the control always reports its content as acceptable.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    Private Sub modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    rbDispari2.CheckedChanged, rbDispari1.CheckedChanged, _
    rbPari2.CheckedChanged, rbPari1.CheckedChanged, _
    rbNessuna2.CheckedChanged, rbNessuna1.CheckedChanged, _
    cmbStopBit2.SelectedIndexChanged, cmbStopBit1.SelectedIndexChanged, _
    txtIndirizzoLetto2.ValueChanged, txtIndirizzoLetto1.ValueChanged, _
    txtIS2.ValueChanged, txtIS1.ValueChanged, _
    txtFS2.ValueChanged, txtFS1.ValueChanged, _
    txtIS2Ing.ValueChanged, txtIS1Ing.ValueChanged, _
    txtFS2Ing.ValueChanged, txtFS1Ing.ValueChanged, _
    cmbBaudRate2.SelectedIndexChanged, cmbBaudRate1.SelectedIndexChanged, _
    txtFilterAI2.ValueChanged, txtFilterAI1.ValueChanged, _
    cmbTypeDI.SelectedIndexChanged, _
    txtFilterDI4.ValueChanged, txtFilterDI3.ValueChanged, _
    txtFilterDI2.ValueChanged, txtFilterDI1.ValueChanged, _
    txtFailTimeout.ValueChanged, txtTempoCampionamento.ValueChanged, _
    cmbFailValue2.SelectedIndexChanged, cmbFailValue1.SelectedIndexChanged


        ' Turns every edit into TextChanged so the host notices unsaved changes, including changes
        ' made while ModuloToCtl is loading values.
        OnTextChanged(EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Index 0 sets a 0–20000 μA range and index 1 sets 0–30000 mV; any other index keeps the
    ''' previous maximum and unit. The full-scale control then takes the same limits, and the inputs
    ''' reset to the ends of the range. For example, choosing index 1 sets txtIS1 to 0, txtFS1 to
    ''' 30000, txtIS1Ing to 0 and txtFS1Ing to 30000.
    ''' </summary>
    Private Sub cmbTypeAIN1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTypeAIN1.SelectedIndexChanged
        Select Case cmbTypeAIN1.SelectedIndex
            Case 0
                txtIS1.Maximum = 20000
                lblUdmIS1.Text = "μA"
            Case 1
                txtIS1.Maximum = 30000
                lblUdmIS1.Text = "mV"
        End Select
        txtIS1.Minimum = 0
        txtFS1.Maximum = txtIS1.Maximum
        txtFS1.Minimum = txtIS1.Minimum
        lblUdmFS1.Text = lblUdmIS1.Text
        txtIS1.Value = txtIS1.Minimum
        txtFS1.Value = txtFS1.Maximum
        txtIS1Ing.Value = txtIS1.Minimum
        txtFS1Ing.Value = txtFS1.Maximum

        OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Same reset logic as cmbTypeAIN1_SelectedIndexChanged, applied to analog input 2.
    ''' </summary>
    Private Sub cmbTypeAIN2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTypeAIN2.SelectedIndexChanged
        Select Case cmbTypeAIN2.SelectedIndex
            Case 0
                txtIS2.Maximum = 20000
                lblUdmIS2.Text = "μA"
            Case 1
                txtIS2.Maximum = 30000
                lblUdmIS2.Text = "mV"
        End Select
        txtIS2.Minimum = 0
        txtFS2.Maximum = txtIS2.Maximum
        txtFS2.Minimum = txtIS2.Minimum
        lblUdmFS2.Text = lblUdmIS2.Text
        txtIS2.Value = txtIS2.Minimum
        txtFS2.Value = txtFS2.Maximum
        txtIS2Ing.Value = txtIS2.Minimum
        txtFS2Ing.Value = txtFS2.Maximum

        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub chkDoutFailMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDoutFailMode.CheckedChanged
        ' The fail values and timeout can only be edited when fail mode is on, but CtlToModulo
        ' writes them in either state.
        cmbFailValue1.Enabled = chkDoutFailMode.Checked
        cmbFailValue2.Enabled = chkDoutFailMode.Checked
        txtFailTimeout.Enabled = chkDoutFailMode.Checked
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        ' Reading fills a blank module m. The values displayed come from OpAsincrona.ModuloResult
        ' and are shown only when it is not Nothing.
        Dim m As Modulo = mModulo.GetNewModulo

        OpAsincrona.BeginReadConfigModulo(mModulo, m)

        If OpAsincrona.ModuloResult IsNot Nothing Then
            ' m takes its hardware version from the edited module and its firmware version from
            ' entry 1 of its own Registri.
            m.HardwareVersion = mModulo.HardwareVersion
            m.FirmwareVersion = m.Registri(1).Valore

            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        ' A new module is filled from the controls and written to the device; mModulo itself is
        ' not changed by this handler.
        Dim m As Modulo = mModulo.GetNewModulo
        Me.CtlToModulo(m)
        OpAsincrona.BeginWriteConfigModulo(mModulo, m)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ' Asks the shared async object to reset the edited module.
        OpAsincrona.BeginReset(mModulo)
    End Sub

    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Button images and localized captions are set at load rather than in the constructor.
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub

End Class
End Namespace
