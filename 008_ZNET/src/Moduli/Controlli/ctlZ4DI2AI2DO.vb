' A user control that edits the settings of a Z4DI2AI2DO module. It covers two serial ports (baud
' rate, address, parity, stop bits), two analog inputs with raw and engineering scales and
' filters, four digital input filters with an NPN/PNP type, and the fail behaviour of two digital
' outputs. ModuloToCtl copies a module into the controls and CtlToModulo copies the controls back.
' The constructor fills every list before its first ModuloToCtl so index and item selections find
' their entries. Edits raise OnTextChanged to signal a change, and the read, write and reset
' buttons hand the module to the shared asynchronous operations object.
Imports System.ComponentModel
Imports Landador.Extensions.StringExtensions
Imports Landador.Extensions.ControlExtensions

Imports ZNET.Utils

Namespace Moduli.Controlli
Public Class ctlZ4DI2AI2DO
    Implements IctlModulo


#Region "Dichiarazioni"

    Dim mTws As TWS
    Dim mLog As Landador.McLog.Log
    Dim mModulo As Modulo
    ''' <summary>
    ''' Each baud rate and analog type combo gets its own copy of the shared configuration table
    ''' rather than the table itself.
    ''' </summary>
    Dim mBaudrateDT1 As DS.TabelleDS.BaudrateDataTable
    Dim mBaudrateDT2 As DS.TabelleDS.BaudrateDataTable
    Dim mTypeAI1 As DataTable
    Dim mTypeAI2 As DataTable

#End Region


#Region "Costruttori"

    Public Sub New(t As TWS, m As Modulo, l As Landador.McLog.Log)

        InitializeComponent()
        ' Register addresses entered here are limited to 250.
        txtIndirizzoLetto1.Maximum = 250
        txtIndirizzoLetto2.Maximum = 250

        mTws = t
        mLog = l
        mModulo = m

        mBaudrateDT1 = Config.Tabelle.Baudrate.Copy()
        mBaudrateDT2 = Config.Tabelle.Baudrate.Copy()

        Landador.Utils.ControlUtils.LoadComboBox(cmbBaudRate1, mBaudrateDT1)
        Landador.Utils.ControlUtils.LoadComboBox(cmbBaudRate2, mBaudrateDT2)

        mTypeAI1 = Config.TabLingua.Z204_OutSet.Copy()
        mTypeAI2 = Config.TabLingua.Z204_OutSet.Copy()

        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbTypeAIN1, mTypeAI1)
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbTypeAIN2, mTypeAI2)

        ' Item order is part of the stored format: CtlToModulo saves SelectedIndex, so NPN is 0,
        ' PNP is 1, stop bit "1" is 0, "2" is 1, and the first fail value entry is 0.
        cmbTypeDI.Items.Add("NPN")
        cmbTypeDI.Items.Add("PNP")

        cmbStopBit1.Items.Add("1")
        cmbStopBit1.Items.Add("2")

        cmbStopBit2.Items.Add("1")
        cmbStopBit2.Items.Add("2")

        cmbFailValue1.Items.Add(TestiNs.TestiLoc.Moduli.NonEccitata)
        cmbFailValue1.Items.Add(TestiNs.TestiLoc.Moduli.Eccitata)

        cmbFailValue2.Items.Add(TestiNs.TestiLoc.Moduli.NonEccitata)
        cmbFailValue2.Items.Add(TestiNs.TestiLoc.Moduli.Eccitata)

        ' Only the first port's baud rate is locked by the BloccoBaudrate option; the second stays
        ' editable.
        cmbBaudRate1.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ' Runs after all lists are filled, otherwise the SelectedIndex and SelectedItem
        ' assignments in ModuloToCtl would have nothing to select.
        ModuloToCtl(m)

    End Sub

#End Region


#Region "Properties"

    <EditorBrowsableAttribute(EditorBrowsableState.Never)>
    <Browsable(False)>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property OpAsincrona As AsyncOp
        Get
            ' In the designer there is no configuration, so Nothing is returned instead of
            ' touching Config.
            If Me.DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property

#End Region


#Region "Metodi"

    ''' <summary>
    ''' A version of -1 clears its label without raising a change; a real version raises
    ''' OnTextChanged only when the shown text actually differs.
    ''' </summary>
    Private Sub setVersion(m As Modulo)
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
    ''' Reverses setVersion: empty, whitespace or non-numeric text gives -1 and negative numbers
    ''' clamp to 0, e.g. "7" gives 7, "-3" gives 0, "" gives -1.
    ''' </summary>
    Private Function getVersionFromString(versionStr As String) As Integer
        Dim ris As Integer

        Dim n As Integer
        If versionStr.IsNotEmptyOrWhiteSpace Then
            If Integer.TryParse(versionStr, n) Then
                If n < 0 Then
                    n = 0
                End If
                ris = n
            Else
                ris = -1
            End If
        Else
            ris = -1
        End If

        Return ris
    End Function

    Private Sub getVersion(m As Modulo)
        m.HardwareVersion = getVersionFromString(lblVerHW.Text)
        m.FirmwareVersion = getVersionFromString(lblVerFW.Text)
    End Sub
 
    Public Sub CtlToModulo(m As Modulo) Implements IctlModulo.CtlToModulo
        ' m must be a Z4DI2AI2DO; the narrowing assignment throws InvalidCastException for any
        ' other Modulo type.
        Dim zAI4 As Z4DI2AI2DO = m

        getVersion(zAI4)

        zAI4.BaudRate = cmbBaudRate1.SelectedItem

        zAI4.IndirizzoReg = Convert.ToInt32(txtIndirizzoLetto1.Value)

        ' Parity is 0 for rbNessuna1, 1 for rbPari1 and 2 otherwise, the same codes ModuloToCtl
        ' selects on.
        If rbNessuna1.Checked Then
            zAI4.Parity = 0
        ElseIf rbPari1.Checked Then
            zAI4.Parity = 1
        Else
            zAI4.Parity = 2
        End If

        zAI4.BaudRate2 = cmbBaudRate2.SelectedItem

        zAI4.IndirizzoReg2 = Convert.ToInt32(txtIndirizzoLetto2.Value)

        If rbNessuna2.Checked Then
            zAI4.Parity2 = 0
        ElseIf rbPari2.Checked Then
            zAI4.Parity2 = 1
        Else
            zAI4.Parity2 = 2
        End If

        ' Stop bits are stored as the list index, so a value of 0 means "1" and 1 means "2".
        zAI4.StopBits1 = cmbStopBit1.SelectedIndex
        zAI4.StopBits2 = cmbStopBit2.SelectedIndex

        zAI4.AinInputSpeed = txtTempoCampionamento.Value

        ' The analog type is stored as its row index in the Z204_OutSet table, which the type
        ' handlers map to 0 for μA and 1 for mV.
        zAI4.TypeAin1 = cmbTypeAIN1.SelectedIndex
        zAI4.TypeAin2 = cmbTypeAIN2.SelectedIndex

        zAI4.ScaleStartAin1 = txtIS1.Value
        zAI4.ScaleStartAin2 = txtIS2.Value

        zAI4.ScaleStopAin1 = txtFS1.Value
        zAI4.ScaleStopAin2 = txtFS2.Value

        zAI4.EngScaleStartAin1 = txtIS1Ing.Value
        zAI4.EngScaleStartAin2 = txtIS2Ing.Value

        zAI4.EngScaleStopAin1 = txtFS1Ing.Value
        zAI4.EngScaleStopAin2 = txtFS2Ing.Value

        zAI4.FilterAin1 = txtFilterAI1.Value
        zAI4.FilterAin2 = txtFilterAI2.Value

        zAI4.TypeDin = cmbTypeDI.SelectedIndex

        zAI4.FilterDin(0) = txtFilterDI1.Value
        zAI4.FilterDin(1) = txtFilterDI2.Value
        zAI4.FilterDin(2) = txtFilterDI3.Value
        zAI4.FilterDin(3) = txtFilterDI4.Value

        ' The checkbox is stored as 1 or 0; the fail timeout and values below are copied even when
        ' it is unchecked.
        If chkDoutFailMode.Checked Then
            zAI4.DoutFailMode = 1
        Else
            zAI4.DoutFailMode = 0
        End If

        zAI4.DoutFailTimeout = txtFailTimeout.Value

        zAI4.DoutFailValue1 = cmbFailValue1.SelectedIndex
        zAI4.DoutFailValue2 = cmbFailValue2.SelectedIndex

    End Sub

    Public Sub ModuloToCtl(m As Modulo) Implements IctlModulo.ModuloToCtl
        Dim zAI4 As Z4DI2AI2DO = m

        setVersion(zAI4)

        cmbBaudRate1.SelectedItem = zAI4.BaudRate.ToString

        txtIndirizzoLetto1.SetValue(zAI4.IndirizzoReg)

        ' A parity outside 0 to 2 leaves the radio buttons as they were.
        Select Case zAI4.Parity
            Case 0
                rbNessuna1.Checked = True
            Case 1
                rbPari1.Checked = True
            Case 2
                rbDispari1.Checked = True
        End Select

        cmbBaudRate2.SelectedItem = zAI4.BaudRate2.ToString

        txtIndirizzoLetto2.SetValue(zAI4.IndirizzoReg2)

        Select Case zAI4.Parity2
            Case 0
                rbNessuna2.Checked = True
            Case 1
                rbPari2.Checked = True
            Case 2
                rbDispari2.Checked = True
        End Select

        cmbStopBit1.SelectedIndex = zAI4.StopBits1
        cmbStopBit2.SelectedIndex = zAI4.StopBits2

        txtTempoCampionamento.SetValue(zAI4.AinInputSpeed)

        ' The analog types must be set before the scale values: a type change resets both scales
        ' to the new range, and the values set below then overwrite that reset.
        cmbTypeAIN1.SelectedIndex = zAI4.TypeAin1
        cmbTypeAIN2.SelectedIndex = zAI4.TypeAin2

        txtIS1.SetValue(zAI4.ScaleStartAin1)
        txtIS2.SetValue(zAI4.ScaleStartAin2)

        txtFS1.SetValue(zAI4.ScaleStopAin1)
        txtFS2.SetValue(zAI4.ScaleStopAin2)

        txtIS1Ing.SetValue(zAI4.EngScaleStartAin1)
        txtIS2Ing.SetValue(zAI4.EngScaleStartAin2)

        txtFS1Ing.SetValue(zAI4.EngScaleStopAin1)
        txtFS2Ing.SetValue(zAI4.EngScaleStopAin2)

        txtFilterAI1.SetValue(zAI4.FilterAin1)
        txtFilterAI2.SetValue(zAI4.FilterAin2)

        cmbTypeDI.SelectedIndex = zAI4.TypeDin

        txtFilterDI1.SetValue(zAI4.FilterDin(0))
        txtFilterDI2.SetValue(zAI4.FilterDin(1))
        txtFilterDI3.SetValue(zAI4.FilterDin(2))
        txtFilterDI4.SetValue(zAI4.FilterDin(3))

        ' Any nonzero fail mode checks the box, which also enables the fail controls through its
        ' handler.
        chkDoutFailMode.Checked = zAI4.DoutFailMode <> 0
        txtFailTimeout.SetValue(zAI4.DoutFailTimeout)

        cmbFailValue1.SelectedIndex = zAI4.DoutFailValue1
        cmbFailValue2.SelectedIndex = zAI4.DoutFailValue2
    End Sub

    ''' <summary>
    ''' Always True: this control adds no validation of its own.
    ''' </summary>
    Public ReadOnly Property IsOK As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

#End Region


#Region "Eventi"

    ''' <summary>
    ''' Funnels every ordinary edit into one OnTextChanged call so the host can react to any change
    ''' through TextChanged.
    ''' </summary>
    Private Sub modifica(sender As Object, e As EventArgs) Handles _
            cmbBaudRate1.SelectedIndexChanged, cmbBaudRate2.SelectedIndexChanged, cmbStopBit1.SelectedIndexChanged, cmbStopBit2.SelectedIndexChanged, _
            rbNessuna1.CheckedChanged, rbPari1.CheckedChanged, rbDispari1.CheckedChanged, rbNessuna2.CheckedChanged, rbPari2.CheckedChanged, rbDispari2.CheckedChanged, _
            txtIndirizzoLetto1.ValueChanged, txtIndirizzoLetto2.ValueChanged, _
            txtIS1.ValueChanged, txtIS2.ValueChanged, txtFS1.ValueChanged, txtFS2.ValueChanged, _
            txtIS1Ing.ValueChanged, txtIS2Ing.ValueChanged, txtFS1Ing.ValueChanged, txtFS2Ing.ValueChanged, _
            txtFilterDI1.ValueChanged, txtFilterDI2.ValueChanged, txtFilterDI3.ValueChanged, txtFilterDI4.ValueChanged, _
            cmbTypeDI.SelectedIndexChanged, _
            cmbFailValue1.SelectedIndexChanged, cmbFailValue2.SelectedIndexChanged, txtFailTimeout.ValueChanged, _
            txtFilterAI1.ValueChanged, txtFilterAI2.ValueChanged, txtTempoCampionamento.ValueChanged
        OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Index 0 gives a 0–20000 range in μA and index 1 gives 0–30000 in mV; any other index keeps
    ''' the previous maximum and unit. The full scale copies that range, and the four scale values
    ''' are reset, e.g. index 1 sets txtIS1 and txtIS1Ing to 0 and txtFS1 and txtFS1Ing to 30000,
    ''' discarding earlier entries.
    ''' </summary>
    Private Sub cmbTypeAIN1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTypeAIN1.SelectedIndexChanged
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

        ' These assignments also fire ValueChanged, which reaches modifica.
        txtIS1.Value = txtIS1.Minimum
        txtFS1.Value = txtFS1.Maximum
        txtIS1Ing.Value = txtIS1.Minimum
        txtFS1Ing.Value = txtFS1.Maximum

        OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Same mapping and reset as the first analog input, applied to the second.
    ''' </summary>
    Private Sub cmbTypeAIN2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTypeAIN2.SelectedIndexChanged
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

    ''' <summary>
    ''' The fail values and timeout can only be edited while fail mode is checked.
    ''' </summary>
    Private Sub chkDoutFailMode_CheckedChanged(sender As Object, e As EventArgs) Handles chkDoutFailMode.CheckedChanged
        cmbFailValue1.Enabled = chkDoutFailMode.Checked
        cmbFailValue2.Enabled = chkDoutFailMode.Checked
        txtFailTimeout.Enabled = chkDoutFailMode.Checked
        OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Reads the device into a fresh module; with no result the controls stay unchanged, otherwise
    ''' temp gets the current hardware version and register 1 as firmware before the controls are
    ''' refreshed from ModuloResult.
    ''' </summary>
    Private Sub btnLeggiConfig_Click(sender As Object, e As EventArgs) Handles btnLeggiConfig.Click
        Dim temp As Modulo = mModulo.GetNewModulo()
        OpAsincrona.BeginReadConfigModulo(mModulo, temp)
        If OpAsincrona.ModuloResult Is Nothing Then Return
        temp.HardwareVersion = mModulo.HardwareVersion
        temp.FirmwareVersion = temp.Registri(1).Valore
        ModuloToCtl(OpAsincrona.ModuloResult)
    End Sub

    ''' <summary>
    ''' Builds a fresh module from the controls and sends it with mModulo as the target; mModulo
    ''' itself is not changed here.
    ''' </summary>
    Private Sub btnInviaConfig_Click(sender As Object, e As EventArgs) Handles btnInviaConfig.Click
        Dim temp As Modulo = mModulo.GetNewModulo
        CtlToModulo(temp)
        OpAsincrona.BeginWriteConfigModulo(mModulo, temp)
    End Sub

    ''' <summary>
    ''' Asks the asynchronous operations object to reset the module this control was built for.
    ''' </summary>
    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub

    ''' <summary>
    ''' Images and localized captions for the read and send buttons are applied when the control
    ''' loads.
    ''' </summary>
    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles Me.Load
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload

        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub

#End Region

End Class


End Namespace
