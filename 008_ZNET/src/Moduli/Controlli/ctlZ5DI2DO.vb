' A WinForms user control that edits the configuration of a Z5DI2DO module. It covers the serial
' settings, the register address, the digital-output fail mode, the digital-input type and filter,
' and the direction of each pulse counter. The constructor fills the combo items and the baudrate
' list, then calls ModuloToCtl to display the module it was given. CtlToModulo does the reverse,
' copying each control back into a module. Edits raise TextChanged so the hosting form can react,
' and the buttons pass the module to the shared asynchronous operation object to read, write or
' reset the device.
Imports System.ComponentModel
Imports Landador
Imports Landador.Utils
Imports Landador.Extensions
Imports ZNET.TestiNs

Namespace Moduli.Controlli
Public Class ctlZ5DI2DO
    Implements IctlModulo

#Region "Membri"

    Private mTws As TWS
    Private mLog As McLog.Log
    Private mModulo As Modulo
    Private mBaudrateDT As DS.TabelleDS.Baudrate7DataTable
    ''' <summary>
    ''' Counter combos collected from gbDI starting at cmbCounterMode0; the position in this list is
    ''' the counter index used with m_(i) in CtlToModulo and ModuloToCtl.
    ''' </summary>
    Private mCmbCounterMode As List(Of ComboBox)
    Private mLblCounterMode As List(Of Label)

#End Region

#Region "Costruttore"

    Public Sub New(t As TWS, m As Modulo, l As McLog.Log)

        ' La chiamata è richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Upper limit of the selectable register address.
        txtIndirizzoLetto.Maximum = 250

        mTws = t
        mLog = l
        mModulo = m

        mCmbCounterMode = ControlUtils.GetControlList(Of ComboBox)(gbDI, cmbCounterMode0)
        mLblCounterMode = ControlUtils.GetControlList(Of Label)(gbDI, lblCounterMode0)

        Dim i As Int32
        ' Each counter label gets the first label's text followed by its list index, so the labels
        ' end in 0, 1, 2 and so on.
        Dim baseText As String = lblCounterMode0.Text
        For i = 0 To mLblCounterMode.Count - 1
            mLblCounterMode(i).Text = baseText & CStr(i)
        Next

        'inizializzo gli items delle combobox impostando le tipologie di conteggio impulsi
        For i = 0 To mCmbCounterMode.Count - 1
            ' Item order defines the stored value: SelectedIndex 0 is Avanti and 1 is Indietro,
            ' and that index is written to the module unchanged.
            mCmbCounterMode(i).Items.Add(TestiLoc.Moduli.Avanti)
            mCmbCounterMode(i).Items.Add(TestiLoc.Moduli.Indietro)
        Next

        'carico l'elenco del Baudraet
        mBaudrateDT = Config.Tabelle.Baudrate7.Copy
        'Visualizzo l'elenco del baudrate sulla combobox cmbBaudrate
        ControlUtils.SetDataSourceCombo(cmbBaudRate, mBaudrateDT)

        'Reset parametri di trasmissione delll'seriale
        cmbStopBit.Items.Add("1")
        ' StopBits stores the combo index, so index 0 means one stop bit and index 1 means two.
        cmbStopBit.Items.Add("2")

        ' Fail values are stored as indexes: 0 is not energised, 1 is energised.
        cmbFailValue1.Items.Add(TestiLoc.Moduli.NonEccitata)
        cmbFailValue1.Items.Add(TestiLoc.Moduli.Eccitata)
        cmbFailValue2.Items.Add(TestiLoc.Moduli.NonEccitata)
        cmbFailValue2.Items.Add(TestiLoc.Moduli.Eccitata)

        ' TypeDin stores the index: 0 is PNP, 1 is NPN.
        cmbTypeDI.Items.Add("PNP (SOURCE)")
        cmbTypeDI.Items.Add("NPN (SINK)")

        ' The baudrate becomes read-only when the baudrate lock option is set.
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ' Initial text, which txtFilterDI_ValueChanged replaces whenever the filter value changes.
        txtFilterDI2.Text = TestiLoc.Moduli.FiltroDisabilitato

        'riempio i controlli sulla base delle informazioni del modulo
        ModuloToCtl(m)

    End Sub

#End Region

#Region "Proprietà"

    <Browsable(False), _
      EditorBrowsable(EditorBrowsableState.Never), _
      DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' At design time it returns Nothing, so the designer never touches Config.
            If DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

#End Region

#Region "Metodi Privati"

    Private Sub setVersion(ByVal m As Modulo)

        ' A version of -1 means unknown and is shown as an empty label; getVersionFromString turns
        ' an empty label back into -1, so the value survives the round trip.
        If m.FirmwareVersion = -1 Then
            lblVerFW.Text = String.Empty
        Else
            'Riscrivo la versione solo se è cambiata
            If lblVerFW.Text <> m.FirmwareVersion.ToString Then
                lblVerFW.Text = m.FirmwareVersion.ToString
                ' TextChanged is raised only when the displayed version actually changes.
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
    ''' Turns empty or non-numeric text into -1 and clamps negative numbers to 0. For example, "12"
    ''' gives 12, "-5" gives 0 and "" gives -1.
    ''' </summary>
    Private Function getVersionFromString(versionStr As String) As Int32

        Dim ver As Int32

        If versionStr.IsNotEmptyOrWhiteSpace AndAlso Int32.TryParse(versionStr, ver) Then
            If ver < 0 Then
                ver = 0
            End If
            Return ver
        End If

        Return -1

    End Function

    Private Sub getVersion(ByVal m As Modulo)
        m.HardwareVersion = getVersionFromString(lblVerHW.Text)
        m.FirmwareVersion = getVersionFromString(lblVerFW.Text)
    End Sub
#End Region

#Region "Implmentazione IctlModulo"

    Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
        ' The implicit narrowing conversion fails at run time if m is not a Z5DI2DO.
        Dim m_ As Z5DI2DO = m

        getVersion(m_)
        m_.BaudRate = DirectCast(cmbBaudRate.SelectedValue, Integer)
        m_.IndirizzoReg = Convert.ToInt32(txtIndirizzoLetto.Value)

        ' Codes are 0 for none, 1 for even and 2 for odd; odd is used whenever neither of the
        ' other two buttons is checked.
        If rbNessuna.Checked Then
            m_.Parity = 0
        ElseIf rbPari.Checked Then
            m_.Parity = 1
        Else
            m_.Parity = 2
        End If

        m_.StopBits = cmbStopBit.SelectedIndex

        m_.DoutFailMode = chkDoutFailMode.Checked
        ' Decimal.ToUInt16 throws if the control value falls outside the 0 to 65535 range.
        m_.DoutFailTimeout = Decimal.ToUInt16(txtFailTimeout.Value)
        m_.Dout1FailValue = cmbFailValue1.SelectedIndex
        m_.Dout2FailValue = cmbFailValue2.SelectedIndex

        m_.TypeDin = cmbTypeDI.SelectedIndex
        m_.FilterDin = Decimal.ToUInt16(txtFilterDI.Value)

        Dim i As Int32
        For i = 0 To mCmbCounterMode.Count - 1
            ' Writes each counter's direction index into the module, indexed the same way as the
            ' combo list.
            m_(i) = mCmbCounterMode(i).SelectedIndex
        Next

    End Sub

    Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
        Dim m_ As Z5DI2DO = m
        'Visualizzo la versione dell'hardware e del firmware
        setVersion(m_)
        txtIndirizzoLetto.SetValue(m_.IndirizzoReg)

        cmbBaudRate.SelectedValue = m_.BaudRate

        ' If Parity matches none of the cases, the radio buttons keep their previous state.
        Select Case m_.Parity
            Case ParitySeriale.Nessuna
                rbNessuna.Checked = True
            Case ParitySeriale.Pari
                rbPari.Checked = True
            Case ParitySeriale.Dispari
                rbDispari.Checked = True
        End Select


        cmbStopBit.SelectedIndex = m_.StopBits

        chkDoutFailMode.Checked = m_.DoutFailMode
        txtFailTimeout.SetValue(CInt(m_.DoutFailTimeout))
        cmbFailValue1.SelectedIndex = m_.Dout1FailValue
        cmbFailValue2.SelectedIndex = m_.Dout2FailValue

        cmbTypeDI.SelectedIndex = m_.TypeDin
        txtFilterDI.SetValue(CInt(m_.FilterDin))

        Dim i As Int32
        For i = 0 To mCmbCounterMode.Count - 1
            mCmbCounterMode(i).SelectedIndex = m_(i)
        Next

    End Sub

    ''' <summary>
    ''' No validation is performed; the control always reports itself as valid.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

#End Region

#Region "Gestione dell'interfaccia utente"

    ''' <summary>
    ''' Forwards edits to TextChanged. The filter and fail-mode controls have their own handlers,
    ''' which also raise it.
    ''' </summary>
    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles txtIndirizzoLetto.ValueChanged, rbNessuna.CheckedChanged, _
             rbPari.CheckedChanged, rbDispari.CheckedChanged, cmbBaudRate.SelectedIndexChanged, _
             cmbStopBit.SelectedIndexChanged, txtFailTimeout.ValueChanged, cmbTypeDI.SelectedIndexChanged,
             cmbFailValue1.SelectedIndexChanged, cmbFailValue2.SelectedIndexChanged, cmbCounterMode0.SelectedIndexChanged, _
             cmbCounterMode1.SelectedIndexChanged, cmbCounterMode2.SelectedIndexChanged, cmbCounterMode3.SelectedIndexChanged, cmbCounterMode4.SelectedIndexChanged
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub txtFilterDI_ValueChanged(sender As Object, e As System.EventArgs) Handles txtFilterDI.ValueChanged

        Dim fT As Integer = txtFilterDI.IntegerValue
        If fT = 0 Then
            txtFilterDI2.Text = TestiLoc.Moduli.FiltroDisabilitato
        Else
            ' Shows 10000 divided by the filter value with two decimals, for example 3 gives
            ' "3333.33". Zero shows the disabled text instead of dividing.
            txtFilterDI2.Text = (10000 / fT).ToString("0.00")
        End If

        OnTextChanged(EventArgs.Empty)

    End Sub

    Private Sub chkDoutFailMode_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkDoutFailMode.CheckedChanged
        ' The fail values and timeout can be edited only while the fail mode is checked.
        cmbFailValue1.Enabled = chkDoutFailMode.Checked
        cmbFailValue2.Enabled = chkDoutFailMode.Checked
        txtFailTimeout.Enabled = chkDoutFailMode.Checked
        OnTextChanged(EventArgs.Empty)
    End Sub

#End Region

#Region "Bottoni"

    Private Sub btnLeggiConfig_Click(sender As Object, e As EventArgs) Handles btnLeggiConfig.Click
        ' An empty module of the same kind receives the configuration read from the device.
        Dim mO As Modulo = mModulo.GetNewModulo

        OpAsincrona.BeginReadConfigModulo(mModulo, mO)
        ' The form is refreshed only when the asynchronous operation has left a result in
        ' ModuloResult.
        If Not OpAsincrona.ModuloResult Is Nothing Then
            mO.HardwareVersion = mModulo.HardwareVersion
            ' The firmware version comes from the value of register 1 of mO.
            mO.FirmwareVersion = mO.Registri(1).Valore
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub

    Private Sub btnInviaConfig_Click(sender As Object, e As EventArgs) Handles btnInviaConfig.Click
        ' The controls are copied into a new module, which is sent as the configuration for
        ' mModulo.
        Dim mO As Modulo = mModulo.GetNewModulo
        CtlToModulo(mO)
        OpAsincrona.BeginWriteConfigModulo(mModulo, mO)
    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub

#End Region

#Region "Gestione controlli"

    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Button images and localized texts are set when the control loads.
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload

        btnLeggiConfig.Text = TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiLoc.frmModuli.InviaConfig

    End Sub

#End Region

End Class

End Namespace
