' Provides the editing panel for an eight-channel NTC module: it copies a Z8NTC's serial settings,
' filter options, version numbers and per-channel range and A, B, C coefficients into controls,
' and copies them back. The constructor collects each channel's controls into parallel lists
' indexed 0 to 7, then calls ModuloToCtl to fill them, so those lists must exist before any load
' or save. Buttons read, write or reset the device through the shared AsyncOp, using a fresh
' module from GetNewModulo as the transfer object. Coefficients can also come from a calculation
' dialog or from .ntc files, for one channel or all eight. Every user edit raises TextChanged as
' the panel's change notification.
Imports Landador.Extensions
Imports SR = ZNET.Risorse.AppRes

Namespace Moduli.Controlli
Public Class ctlZ8NTC
    Implements IctlModulo
    ''' <summary>
    ''' Sets localized captions and icons on the read and send buttons when the control is shown.
    ''' </summary>
    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        btnLeggiConfig.Image = SR.Z_Download
        btnInviaConfig.Image = SR.Z_Upload
        btnLeggiConfig.Text = ZNET.TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = ZNET.TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub

    ''' <summary>
    ''' mTws supplies the baud-lock option, the project folder and a log; mModulo is the device that
    ''' the read, write and reset buttons target.
    ''' </summary>
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo

    Private mCmbTipo As List(Of ComboBox)
    Private mCmbTipoDato As List(Of ComboBox)
    Private mCmbFiltro As List(Of ComboBox)
    Private mChkEnable As List(Of CheckBox)
    Private mChkCompGF As List(Of CheckBox)
    Private mTxtValoreFault As List(Of NumericUpDown)
    Private mLblUdmC As List(Of Label)
    Private mLbCanale As List(Of Label)
    Private mLbFondoScala As List(Of Label)
    ''' <summary>
    ''' These per-channel lists are indexed by channel, so element i of each list, including the
    ''' coefficient lists, refers to the same channel.
    ''' </summary>
    Private mCbEnableChRes As List(Of ComboBox)
    Private mLbChPrecisionRange As List(Of Label)
    Private mGbCoefficientiCanale As List(Of GroupBox)
    ''' <summary>
    ''' The coefficient spinners are found by name inside each channel's group box in the
    ''' constructor, not from the form as a whole.
    ''' </summary>
    Private mUdCoeffA_Ch As List(Of NumericUpDown)
    Private mUdCoeffB_Ch As List(Of NumericUpDown)
    Private mUdCoeffC_Ch As List(Of NumericUpDown)
    Private mBtImportaNTC_Ch As List(Of Button)
    Private mBtEsportaNTC_Ch As List(Of Button)
    ''' <summary>
    ''' m must be a Z8NTC, because the final ModuloToCtl call casts it.
    ''' </summary>
    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        Me.InitializeComponent()


        ' The address cap is set before ModuloToCtl loads the stored address.
        Me.udAddress.Maximum = 250
        mTws = t
        mLog = l
        mModulo = m

        Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbBaudRate, Config.Tabelle.Baudrate)
        ' Locking the combo only blocks user edits; CtlToModulo still reads its index and writes
        ' the baud rate.
        Me.cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ' Each list is built from the channel-0 control in gbCanali; toggleChannel assumes that
        ' mGbCoefficientiCanale and mCbEnableChRes have the same length.
        mLbCanale = Landador.Utils.ControlUtils.GetControlList(Of Label)(Me.gbCanali, Me.lbCanale0)
        mLbFondoScala = Landador.Utils.ControlUtils.GetControlList(Of Label)(Me.gbCanali, Me.lbFondoScala0)
        mCbEnableChRes = Landador.Utils.ControlUtils.GetControlList(Of ComboBox)(Me.gbCanali, Me.cbEnableChRes0)
        mLbChPrecisionRange = Landador.Utils.ControlUtils.GetControlList(Of Label)(Me.gbCanali, Me.lbChPrecisionRange0)
        mGbCoefficientiCanale = Landador.Utils.ControlUtils.GetControlList(Of GroupBox)(Me.gbCanali, Me.gbCoefficientiCanale0)
        mUdCoeffA_Ch = New List(Of NumericUpDown)
        mUdCoeffB_Ch = New List(Of NumericUpDown)
        mUdCoeffC_Ch = New List(Of NumericUpDown)
        mBtImportaNTC_Ch = New List(Of Button)
        mBtEsportaNTC_Ch = New List(Of Button)
        For i As Integer = 0 To 7
            ' The default range is chosen before the handler is attached, so no change
            ' notification fires while the control is being built.
            mCbEnableChRes(i).SelectedIndex = 1
            AddHandler mCbEnableChRes(i).SelectedIndexChanged, AddressOf toggleChannel
            AddHandler mCbEnableChRes(i).MouseWheel, AddressOf disableWheel

            ' Find with searchAllChildren False looks only at the group box's direct children, and
            ' (0) throws if no control is named udCoeffA_Ch followed by the channel digit.
            mUdCoeffA_Ch.Add(mGbCoefficientiCanale(i).Controls.Find("udCoeffA_Ch" & i, False)(0))
            AddHandler mUdCoeffA_Ch(i).MouseWheel, AddressOf disableWheel
            AddHandler mUdCoeffA_Ch(i).ValueChanged, AddressOf modifica
            mUdCoeffB_Ch.Add(mGbCoefficientiCanale(i).Controls.Find("udCoeffB_Ch" & i, False)(0))
            AddHandler mUdCoeffB_Ch(i).MouseWheel, AddressOf disableWheel
            AddHandler mUdCoeffB_Ch(i).ValueChanged, AddressOf modifica
            mUdCoeffC_Ch.Add(mGbCoefficientiCanale(i).Controls.Find("udCoeffC_Ch" & i, False)(0))
            AddHandler mUdCoeffC_Ch(i).MouseWheel, AddressOf disableWheel
            AddHandler mUdCoeffC_Ch(i).ValueChanged, AddressOf modifica

            mBtImportaNTC_Ch.Add(mGbCoefficientiCanale(i).Controls.Find("btImportaNTC_Ch" & i, False)(0))
            mBtEsportaNTC_Ch.Add(mGbCoefficientiCanale(i).Controls.Find("btEsportaNTC_Ch" & i, False)(0))
        Next i


        ' This runs last because it indexes every per-channel list filled above.
        ModuloToCtl(m)
    End Sub

    ''' <summary>
    ''' A version of -1 shows as an empty label, and TextChanged is raised only when the shown
    ''' number actually changes.
    ''' </summary>
    Private Sub setVersion(ByVal m As Modulo)
        If m.FirmwareVersion = -1 Then
            Me.lblVerFW.Text = String.Empty
        Else
            If Me.lblVerFW.Text <> m.FirmwareVersion.ToString Then
                Me.lblVerFW.Text = m.FirmwareVersion.ToString
                Me.OnTextChanged(EventArgs.Empty)
            End If
        End If

        If m.HardwareVersion = -1 Then
            Me.lblVerHW.Text = String.Empty
        Else
            If Me.lblVerHW.Text <> m.HardwareVersion.ToString Then
                Me.lblVerHW.Text = m.HardwareVersion.ToString
                Me.OnTextChanged(EventArgs.Empty)
            End If
        End If
    End Sub
    Private Sub getVersion(ByVal m As Modulo)
        m.HardwareVersion = getVersionFromString(Me.lblVerHW.Text)
        m.FirmwareVersion = getVersionFromString(Me.lblVerFW.Text)
    End Sub
    ''' <summary>
    ''' Turns a label back into a version: empty or non-numeric text gives -1, and negatives are
    ''' clamped. For example, "12" gives 12, "-5" gives 0, and "" gives -1, so an unknown version
    ''' stays -1 through a round trip.
    ''' </summary>
    Private Function getVersionFromString(ByVal versionStr As String) As Integer
        If versionStr.IsNotEmptyOrWhiteSpace Then
            Dim tmpVersion As Integer
            If Integer.TryParse(versionStr, tmpVersion) Then
                getVersionFromString = If(tmpVersion < 0, 0, tmpVersion)
            Else
                getVersionFromString = -1
            End If
        Else
            getVersionFromString = -1
        End If
    End Function
    ''' <summary>
    ''' Besides filling the module, this also adjusts the stop-bit combo, so with no parity it
    ''' stores StopBit 0. Parity is True only when Even is checked, so it is False for both Odd and
    ''' No parity.
    ''' </summary>
    Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
        ' Any Modulo that is not a Z8NTC throws InvalidCastException here.
        Dim mod8ntc As Z8NTC = CType(m, Z8NTC)

        getVersion(mod8ntc)

        mod8ntc.MeasureType = Me.cbTipoMisura.SelectedIndex
        mod8ntc.FilterType = Me.cbFiltro.SelectedIndex
        ' Any index above 0 counts as enabled; index 0 means disabled.
        mod8ntc.IsDinamicFilterEnabled = (Me.cbFiltroIntelligente.SelectedIndex > 0)

        mod8ntc.IndirizzoReg = Convert.ToInt32(Me.udAddress.Value)
        ' Converts the combo index into the module's baud code, for example index 0 to code 6 and
        ' index 2 to code 0; an index of -1 (nothing selected) is not a key and throws
        ' KeyNotFoundException.
        mod8ntc.BaudRate = Me.baudRateMap(Me.cmbBaudRate.SelectedIndex)

        If Me.rbNoParity.Checked Then
            Me.cmbStopBit.SelectedIndex = 0
            Me.cmbStopBit.Enabled = False
            mod8ntc.IsParityActive = False
        Else
            Me.cmbStopBit.Enabled = True
            mod8ntc.IsParityActive = True
        End If
        If Me.rbParityEven.Checked Then
            mod8ntc.Parity = True
        Else
            mod8ntc.Parity = False
        End If

        mod8ntc.StopBit = Me.cmbStopBit.SelectedIndex

        ' Byte order is taken from rbBA alone, so anything other than BA is stored as not
        ' little-endian.
        mod8ntc.IsLittleEndianOrder = Me.rbBA.Checked

        For i As Integer = 0 To 7
            ' The range index is stored as-is, so index 3 stores the disabled state that
            ' toggleChannel uses.
            mod8ntc.ChannelRangeConfiguration(i) = CShort(mCbEnableChRes(i).SelectedIndex)
            mod8ntc.FloatingPointChannelCoefficientA(i) = Convert.ToSingle(mUdCoeffA_Ch(i).Value)
            mod8ntc.FloatingPointChannelCoefficientB(i) = Convert.ToSingle(mUdCoeffB_Ch(i).Value)
            mod8ntc.FloatingPointChannelCoefficientC(i) = Convert.ToSingle(mUdCoeffC_Ch(i).Value)
        Next i
    End Sub

    ''' <summary>
    ''' Setting these controls fires modifica and toggleChannel, so loading a module also raises
    ''' TextChanged and refreshes which coefficient groups are enabled.
    ''' </summary>
    Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
        Dim mod8ntc As Z8NTC = CType(m, Z8NTC)

        setVersion(mod8ntc)

        Me.cbTipoMisura.SelectedIndex = mod8ntc.MeasureType
        Me.cbFiltro.SelectedIndex = mod8ntc.FilterType
        ' IIf returns Object, which is converted implicitly to the index 1 or 0.
        Me.cbFiltroIntelligente.SelectedIndex = IIf(mod8ntc.IsDinamicFilterEnabled, 1, 0)
        ' The inverse table maps a stored baud code back to a combo index (code 6 to index 0, code
        ' 0 to index 2); a code outside 0 to 7 throws KeyNotFoundException.
        Me.cmbBaudRate.SelectedIndex = Me.baudRateMapInverse(mod8ntc.BaudRate)
        Me.udAddress.SetValue(mod8ntc.IndirizzoReg)
        ' No parity is selected first as the default, so when parity is inactive the stored Parity
        ' flag has no effect on what is shown.
        Me.rbNoParity.Checked = True
        If mod8ntc.IsParityActive Then
            Me.rbNoParity.Checked = False
            Select Case mod8ntc.Parity
                Case False
                    Me.rbParityOdd.Checked = True
                Case True
                    Me.rbParityEven.Checked = True
            End Select
        End If
        ' With no parity the stop-bit choice is fixed at the first entry and locked;
        ' with parity it shows the stored stop bit.
        If Me.rbNoParity.Checked Then
            Me.cmbStopBit.SelectedIndex = 0
            Me.cmbStopBit.Enabled = False
        Else
            Me.cmbStopBit.Enabled = True
            ' Math.Abs makes a negative stored value usable as an index, for example -1 selects
            ' index 1.
            Me.cmbStopBit.SelectedIndex = Math.Abs(mod8ntc.StopBit)
        End If

        ' Both radio buttons are set explicitly so the pair always matches the stored byte order.
        Me.rbAB.Checked = Not mod8ntc.IsLittleEndianOrder
        Me.rbBA.Checked = mod8ntc.IsLittleEndianOrder

        For i As Integer = 0 To 7
            mCbEnableChRes(i).SelectedIndex = mod8ntc.ChannelRangeConfiguration(i)
            mUdCoeffA_Ch(i).Value = mod8ntc.FloatingPointChannelCoefficientA(i)
            mUdCoeffB_Ch(i).Value = mod8ntc.FloatingPointChannelCoefficientB(i)
            mUdCoeffC_Ch(i).Value = mod8ntc.FloatingPointChannelCoefficientC(i)
        Next i

    End Sub

    ''' <summary>
    ''' The numeric values match the range combo's indexes: 1 is the default chosen in the
    ''' constructor, and 3 is the index that toggleChannel treats as disabled.
    ''' </summary>
    Public Enum ChannelType
        KOhm50 = 0
        KOhm10 = 1
        KOhm1 = 2
        Disable = 3
    End Enum
    Public Enum CalculateType
        FromBeta = 0
        From3Points = 1
    End Enum
    ''' <summary>
    ''' The panel does no validation of its own, so it always reports that it is valid.
    ''' </summary>
    Public ReadOnly Property IsOK As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property
    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona As AsyncOp
        Get
            ' Returns Nothing in the designer so the designer never touches Config; at run time
            ' all buttons share Config.OperazioniAsincrone.
            Return If(Me.DesignMode, Nothing, Config.OperazioniAsincrone)
        End Get
    End Property

    ''' <summary>
    ''' Enables each channel's coefficient group unless its range index is 3, then signals a change.
    ''' The Nothing check covers events raised before the lists exist.
    ''' </summary>
    Private Sub toggleChannel(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not mGbCoefficientiCanale Is Nothing Then
            For i As Integer = 0 To mGbCoefficientiCanale.Count - 1
                mGbCoefficientiCanale(i).Enabled = mCbEnableChRes(i).SelectedIndex <> 3
            Next i
        End If
        Me.OnTextChanged(EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' This shared change handler is also attached to every coefficient spinner in the constructor.
    ''' It reapplies the stop-bit lock on each change, so choosing No parity immediately resets the
    ''' stop bit to the first entry.
    ''' </summary>
    Private Sub modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        rbParityOdd.CheckedChanged, rbParityEven.CheckedChanged, cmbBaudRate.SelectedIndexChanged, rbNoParity.CheckedChanged, udAddress.ValueChanged, rbAB.CheckedChanged, rbBA.CheckedChanged, cbFiltroIntelligente.SelectedIndexChanged, cbFiltro.SelectedIndexChanged, cbTipoMisura.SelectedIndexChanged

        If Me.rbNoParity.Checked Then
            cmbStopBit.SelectedIndex = 0
            cmbStopBit.Enabled = False
        Else
            cmbStopBit.Enabled = True
        End If

        Me.OnTextChanged(EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' Maps combo index to module baud code; baudRateMapInverse is its exact inverse, for example 2
    ''' to 0 here and 0 to 2 there.
    ''' </summary>
    Private baudRateMap As New Dictionary(Of Integer, Integer) From {
        {0, 6}, {1, 7}, {2, 0}, {3, 1}, {4, 2}, {5, 3}, {6, 4}, {7, 5}}
    Private baudRateMapInverse As New Dictionary(Of Integer, Integer) From {
        {0, 2}, {1, 3}, {2, 4}, {3, 5}, {4, 6}, {5, 7}, {6, 0}, {7, 1}}
    ''' <summary>
    ''' Marking the wheel event handled stops scrolling over a range combo or coefficient spinner
    ''' from changing its value. WinForms raises MouseWheel on controls with a
    ''' HandledMouseEventArgs.
    ''' </summary>
    Private Sub disableWheel(ByVal sender As Object, ByVal e As MouseEventArgs)
        CType(e, HandledMouseEventArgs).Handled = True
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        ' A fresh module from GetNewModulo receives the configuration read from mModulo.
        Dim mod8ntc As Modulo = mModulo.GetNewModulo()
        Me.OpAsincrona.BeginReadConfigModulo(mModulo, mod8ntc)
        ' The result is checked as soon as the call returns; when there is one, the hardware
        ' version is copied from the current module and the firmware version is register 1
        ' integer-divided by 4 (37 gives 9).
        If Not Me.OpAsincrona.ModuloResult Is Nothing Then
            mod8ntc.HardwareVersion = mModulo.HardwareVersion
            mod8ntc.FirmwareVersion = mod8ntc.Registri(1).Valore \ 4
            ModuloToCtl(Me.OpAsincrona.ModuloResult)
        End If

    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        ' The controls are copied into a fresh module, which is then sent as the configuration to
        ' write to mModulo.
        Dim mod8ntc As Modulo = mModulo.GetNewModulo()
        CtlToModulo(mod8ntc)
        Me.OpAsincrona.BeginWriteConfigModulo(mModulo, mod8ntc)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Me.OpAsincrona.BeginReset(mModulo)
    End Sub

    Private Sub btnDebug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Logs each register as its address type, then the unsigned value as four hex digits, then
        ' unsigned and signed five-digit decimals, for example 300 gives "012C | 00300 | 00300".
        For i As Integer = 0 To mModulo.NumeroRegistri - 1
            Dim r As Registro = mModulo.Registri(i)
            mLog.WriteInfo(r.TipoIndirizzo & ": " & r.ValoreUnsigned.ToString("X4") & " | " & r.ValoreUnsigned.ToString("00000") & " | " & r.Valore.ToString("00000"))
        Next
    End Sub

    Private Sub btCalcolaCoefficienti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCalcolaCoefficienti.Click
        Using f As New ZNET.Finestre.frmCoeffZ8NTC()
        ' ToAllChannels applies the dialog's A, B, C and range to all eight channels; otherwise
        ' they go only to ChannelIndex. TextChanged is raised explicitly so a change is reported
        ' even when no value differs.
        If f.ShowDialog() = DialogResult.OK Then
            If f.ToAllChannels Then
                For contatore As Integer = 0 To 7 Step 1
                    mUdCoeffA_Ch(contatore).Value = f.A
                    mUdCoeffB_Ch(contatore).Value = f.B
                    mUdCoeffC_Ch(contatore).Value = f.C
                    mCbEnableChRes(contatore).SelectedIndex = f.CH
                Next
                Me.OnTextChanged(EventArgs.Empty)
            Else
                mUdCoeffA_Ch(f.ChannelIndex).Value = f.A
                mUdCoeffB_Ch(f.ChannelIndex).Value = f.B
                mUdCoeffC_Ch(f.ChannelIndex).Value = f.C
                mCbEnableChRes(f.ChannelIndex).SelectedIndex = f.CH
                Me.OnTextChanged(EventArgs.Empty)
            End If
        End If
        End Using
    End Sub

    Private Sub btImportAllNtcFromFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImportAllNtcFromFile.Click
        Dim ofd As New OpenFileDialog
        ofd.CheckFileExists = True
        ofd.Title = ZNET.TestiNs.TestiLoc.frmModuli.CaricamentoConf
        ' The path is joined by plain concatenation, so CartellaInstallazione must end with a
        ' separator for this to point at its NTC subfolder.
        ofd.InitialDirectory = Config.CartellaInstallazione + "NTC"
        ofd.FileName = String.Empty
        With ofd
            Dim javaFileType As String = "*.ntc"
            .Filter = "SENSORE NTC (" & javaFileType & ")|" & javaFileType
            .DefaultExt = "*.ntc"
            .FilterIndex = 1
            .AddExtension = True
        End With
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso ofd.FileName.IsNotEmptyOrWhiteSpace Then
            ' A single parameter set from the file is copied to every channel, including its range
            ' index.
            Dim ntcParameters As Z8NTCChannelParameters = Z8NTCChannelParameters.LoadFromFile(ofd.FileName)
            For canale As Integer = 0 To 7 Step 1
                mUdCoeffA_Ch(canale).Value = ntcParameters.A
                mUdCoeffB_Ch(canale).Value = ntcParameters.B
                mUdCoeffC_Ch(canale).Value = ntcParameters.C
                mCbEnableChRes(canale).SelectedIndex = ntcParameters.CH
            Next
            Me.OnTextChanged(EventArgs.Empty)
        End If
    End Sub


    Private Sub btEsportaNTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEsportaNTC_Ch0.Click, btEsportaNTC_Ch1.Click, btEsportaNTC_Ch2.Click, btEsportaNTC_Ch3.Click, btEsportaNTC_Ch4.Click, btEsportaNTC_Ch5.Click, btEsportaNTC_Ch6.Click, btEsportaNTC_Ch7.Click
        Dim b As Button = CType(sender, Button)
        ' The channel is the last character of the button name, for example btEsportaNTC_Ch5 gives
        ' 5; this works because channel numbers run only from 0 to 7.
        Dim canale As Integer = CInt(Landador.Extensions.StringExtensions.SubstringFrom(b.Name, (b.Name.Length - 1)))
        exportNtcToFile(canale)
    End Sub

    Private Sub exportNtcToFile(ByVal channelIndex As Integer)
        Dim sfd As New SaveFileDialog
        sfd.OverwritePrompt = True
        sfd.Title = ZNET.TestiNs.TestiLoc.frmModuli.ScaricamentoConf
        sfd.InitialDirectory = mTws.CartellaProgetto
        With sfd
            ' The default file name is "ntc_" followed by today's date as year, month and day
            ' digits.
            .FileName = "ntc_" & Now.ToString("yyyyMMdd")
            Dim javaFileType As String = "*.ntc"
            .Filter = "SENSORE NTC (" & javaFileType & ")|" & javaFileType
            .DefaultExt = "*.ntc"
            .FilterIndex = 1
            .AddExtension = True
        End With
        If sfd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' Saves the channel's current A, B, C and range index; any error while building or
                ' saving is only written to the TWS log.
                Dim paramDaScrivere As Z8NTCChannelParameters = New Z8NTCChannelParameters With { _
                .A = mUdCoeffA_Ch(channelIndex).Value, _
                .B = mUdCoeffB_Ch(channelIndex).Value, _
                .C = mUdCoeffC_Ch(channelIndex).Value, _
                .CH = mCbEnableChRes(channelIndex).SelectedIndex}
                paramDaScrivere.SaveToFile(sfd.FileName)
            Catch ex As Exception
                mTws.Log.WriteError(ex.Message)
            End Try
        End If
    End Sub

    Private Sub btImportaNTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImportaNTC_Ch0.Click, btImportaNTC_Ch1.Click, btImportaNTC_Ch2.Click, btImportaNTC_Ch3.Click, btImportaNTC_Ch4.Click, btImportaNTC_Ch5.Click, btImportaNTC_Ch6.Click, btImportaNTC_Ch7.Click
        Dim b As Button = CType(sender, Button)
        ' Uses the same last-character rule as export, so btImportaNTC_Ch3 targets channel 3.
        Dim canale As Integer = CInt(Landador.Extensions.StringExtensions.SubstringFrom(b.Name, (b.Name.Length - 1)))
        importNtcFromFile(canale)
        ' Raised even if the file dialog is cancelled, so cancelling still reports a change.
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Loads one parameter set into a single channel only; btImportAllNtcFromFile_Click applies the
    ''' same kind of file to all eight.
    ''' </summary>
    Private Sub importNtcFromFile(ByVal channelIndex As Integer)
        Dim ofd As New OpenFileDialog
        ofd.CheckFileExists = True
        ofd.Title = ZNET.TestiNs.TestiLoc.frmModuli.CaricamentoConf
        ofd.InitialDirectory = Config.CartellaInstallazione + "NTC"
        ofd.FileName = String.Empty
        With ofd
            Dim javaFileType As String = "*.ntc"
            .Filter = "SENSORE NTC (" & javaFileType & ")|" & javaFileType
            .DefaultExt = "*.ntc"
            .FilterIndex = 1
            .AddExtension = True
        End With
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso ofd.FileName.IsNotEmptyOrWhiteSpace Then
            Dim ntcParameters As Z8NTCChannelParameters = Z8NTCChannelParameters.LoadFromFile(ofd.FileName)
            mUdCoeffA_Ch(channelIndex).Value = ntcParameters.A
            mUdCoeffB_Ch(channelIndex).Value = ntcParameters.B
            mUdCoeffC_Ch(channelIndex).Value = ntcParameters.C
            mCbEnableChRes(channelIndex).SelectedIndex = ntcParameters.CH
            Me.OnTextChanged(EventArgs.Empty)
        End If
    End Sub

End Class
End Namespace
