' Windows Forms editor for the settings of an eight-channel module of type Z8TC, implementing
' IctlModulo. The constructor gathers the per-channel controls inside gbCanali into arrays, fills
' the combos and loads the given module through ModuloToCtl. CtlToModulo writes the controls back,
' so both methods must keep the same mapping between combo positions and module values. Channels
' come in pairs: each of the four data-type, filter and cold-junction controls governs two of the
' eight channels (channel i uses group i \ 2). Any edit raises TextChanged, and the read, send and
' reset buttons hand module copies to the shared asynchronous operations object.
Imports Landador.Extensions
Imports Landador.Utils
Imports ZNET.Controlli
Imports System.Windows.Forms
Namespace Moduli.Controlli

Public Class ctlZ8TC
    Implements IctlModulo

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As ZNET.Moduli.Modulo

    ''' <summary>
    ''' Per-channel arrays (type, fault action, enable, fault value) are indexed 0 to 7, and
    ''' per-pair arrays (data type, filter, cold junction) 0 to 3, matching the handler loops in the
    ''' constructor.
    ''' </summary>
    Private mCmbTipo() As ComboBox
    Private mCmbTipoDato() As ComboBox
    Private mCmbFiltro() As ComboBox
    Private mCmbAzioneFault() As ComboBox

    Private mChkEnable() As CheckBox
    Private mChkCompGF() As CheckBox

    Private mTxtValoreFault() As NumericUpDown

    ''' <summary>
    ''' Unit labels, two per data-type group: group i drives entries 2i and 2i+1.
    ''' </summary>
    Private mLblUdmC() As Label

    Public Sub New(ByVal t As TWS, ByVal m As ZNET.Moduli.Modulo, ByVal l As Landador.McLog.Log)
        InitializeComponent()
        ' Runs before the arrays are built so the "Canale" substitution reaches every control
        ' text, including those later found by name.
        channelLanguage()

        Me.mTws = t
        Me.mLog = l
        Me.mModulo = m

        ' Arrays are taken by name prefix from gbCanali, and their order defines the channel index
        ' used everywhere below.
        mCmbTipo = CType(Landador.Utils.ControlUtils.GetControlArray(gbCanali, "cmbTipo"), ComboBox())
        mCmbTipoDato = CType(Landador.Utils.ControlUtils.GetControlArray(gbCanali, "cmbTipoDato"), ComboBox())
        mCmbFiltro = CType(Landador.Utils.ControlUtils.GetControlArray(gbCanali, "cmbFiltro"), ComboBox())
        mCmbAzioneFault = CType(Landador.Utils.ControlUtils.GetControlArray(gbCanali, "cmbAzioneFault"), ComboBox())

        mChkEnable = CType(Landador.Utils.ControlUtils.GetControlArray(gbCanali, "chkEnable"), CheckBox())
        mChkCompGF = CType(Landador.Utils.ControlUtils.GetControlArray(gbCanali, "chkCompGF"), CheckBox())

        mTxtValoreFault = CType(Landador.Utils.ControlUtils.GetControlArray(gbCanali, "txtValoreFault"), NumericUpDown())
        mLblUdmC = CType(Landador.Utils.ControlUtils.GetControlArray(gbCanali, "lblUdmC"), Label())

        Dim i As Integer
        For i = 0 To 7
            AddHandler mCmbTipo(i).SelectedIndexChanged, AddressOf modifica
            AddHandler mChkEnable(i).CheckedChanged, AddressOf modifica
            AddHandler mCmbAzioneFault(i).SelectedIndexChanged, AddressOf modifica
            AddHandler mTxtValoreFault(i).ValueChanged, AddressOf modifica
        Next

        For i = 0 To 3
            ' modifica_tipo is attached before modifica, so the fault ranges are rescaled before
            ' the change notification is raised.
            AddHandler mCmbTipoDato(i).SelectedIndexChanged, AddressOf modifica_tipo
            AddHandler mCmbTipoDato(i).SelectedIndexChanged, AddressOf modifica
            AddHandler mCmbFiltro(i).SelectedIndexChanged, AddressOf modifica
            AddHandler mChkCompGF(i).CheckedChanged, AddressOf modifica
        Next

        ControlUtils.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)

        Dim d() As String

        ' Item order is the value stored in TipoTC: index 0 is "TC J", 7 is "TC N".
        d = New String() {"TC J", "TC K", "TC R", "TC S", "TC T", "TC B", "TC E", "TC N"}
        Dim t1, t2, j As Integer
        For t1 = 0 To d.Length - 1
            For t2 = 0 To mCmbTipo.Length - 1
                mCmbTipo(t2).Items.Add(d(t1))
            Next
        Next

        ' Index 0 means °C and index 1 means mV, which is how TipoMisura_mV is read and written.
        d = New String() {"°C", "mV"}
        For i = 0 To d.Length - 1
            For j = 0 To mCmbTipoDato.Length - 1
                mCmbTipoDato(j).Items.Add(d(i))
            Next
        Next

        d = New String() {"50 Hz", "60 Hz"}
        For i = 0 To d.Length - 1
            cmbReiezione.Items.Add(d(i))
        Next

        Dim nome As String
        For i = 0 To TabLingua.Z4RTD2_Filtro.Rows.Count - 1
            nome = TabLingua.Z4RTD2_Filtro(i).Nome
            For j = 0 To mCmbFiltro.Length - 1
                mCmbFiltro(j).Items.Add(nome)
            Next
        Next

        For i = 0 To TabLingua.Z4RTD2_Fault.Rows.Count - 1
            nome = TabLingua.Z4RTD2_Fault(i).Nome
            For j = 0 To mCmbAzioneFault.Length - 1
                mCmbAzioneFault(j).Items.Add(nome)
            Next
        Next

        ' Baud rate stays read-only when the options lock it.
        Me.cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ' Loading happens after the combos are filled, otherwise the SelectedIndex assignments
        ' would be out of range.
        Me.ModuloToCtl(m)
    End Sub

    Private Sub channelLanguage()
        Dim ctlArray As Control()
        Dim ctl As Control
        Dim i As Integer

        ' Walks all controls of the form and puts the localized channel word from lblCanale into
        ' their texts.
        ctlArray = Landador.Utils.ControlUtils.GetAllControls(Me)
        For i = 0 To ctlArray.Length - 1
            ctl = ctlArray(i)
            ctl.Text = ctl.Text.Replace("Canale", lblCanale.Text)
        Next

    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As ZNET.AsyncOp
        Get
            ' Returns Nothing in the designer so design-time hosting never touches the runtime
            ' configuration.
            If Me.DesignMode Then Return Nothing Else Return Config.OperazioniAsincrone
        End Get
    End Property

    Public Sub CtlToModulo(ByVal m As ZNET.Moduli.Modulo) Implements IctlModulo.CtlToModulo
        Dim c As ZNET.Moduli.Z8TC
        c = CType(m, ZNET.Moduli.Z8TC)

        c.BaudRate = cmbBaudRate.SelectedValue
        c.IndirizzoReg = Integer.Parse(txtIndirizzoLetto.Text)
        c.RitardoComunicazione = txtRitardoComunicazione.Value

        Dim i As Integer

        ' Parity code: 0 none, 1 even (rbPari), 2 odd.
        If rbNessuna.Checked Then
            c.Parity = 0
        Else
            If rbPari.Checked Then
                c.Parity = 1
            Else
                c.Parity = 2
            End If
        End If

        For i = 0 To Me.mCmbFiltro.Length - 1
            ' One rejection combo feeds every filter slot; index 1 (60 Hz) stores True.
            c.Reiezione60Hz(i) = cmbReiezione.SelectedIndex = 1
        Next

        For i = 0 To Me.mCmbTipo.Length - 1
            c.TipoTC(i) = mCmbTipo(i).SelectedIndex
        Next

        For i = 0 To Me.mCmbFiltro.Length - 1
            c.Filtro(i) = mCmbFiltro(i).SelectedIndex
        Next

        For i = 0 To Me.mCmbTipoDato.Length - 1
            c.TipoMisura_mV(i) = mCmbTipoDato(i).SelectedIndex = 1
        Next

        For i = 0 To mChkEnable.Length - 1
            c.ChannelEnabled(i) = mChkEnable(i).Checked
        Next

        For i = 0 To mChkCompGF.Length - 1
            c.CompensazioneGiuntoFreddoON(i) = mChkCompGF(i).Checked
        Next

        For i = 0 To mCmbAzioneFault.Length - 1
            ' Only fault action index 1 stores True; any other selection stores False.
            c.AzioneFault(i) = mCmbAzioneFault(i).SelectedIndex = 1
        Next

        For i = 0 To mTxtValoreFault.Length - 1
            ' The scaled integer is narrowed to Short, so it must fit in -32768 to 32767.
            c.ValoreFault(i) = CType(getValoreFault(mTxtValoreFault(i)), Short)
        Next

        c.LowWord_HighWord = rbBA.Checked

        modificaUdm()
    End Sub

    Public Sub ModuloToCtl(ByVal m As ZNET.Moduli.Modulo) Implements IctlModulo.ModuloToCtl
        Dim c As ZNET.Moduli.Z8TC
        c = CType(m, ZNET.Moduli.Z8TC)

        cmbBaudRate.SelectedValue = c.BaudRate
        txtIndirizzoLetto.SetValue(c.IndirizzoReg)
        txtRitardoComunicazione.SetValue(c.RitardoComunicazione)

        Select Case c.Parity
            Case 0
                rbNessuna.Checked = True
            Case 1
                rbPari.Checked = True
            Case 2
                rbDispari.Checked = True
        End Select

        ' CInt(True) is -1 in Visual Basic, so Math.Abs turns a Boolean into combo index 1 and
        ' False into 0. The same trick is used below.
        cmbReiezione.SelectedIndex = Math.Abs(CInt(c.Reiezione60Hz(0)))

        Dim i As Integer

        For i = 0 To Me.mCmbTipo.Length - 1
            mCmbTipo(i).SelectedIndex = c.TipoTC(i)
        Next

        For i = 0 To Me.mCmbFiltro.Length - 1
            mCmbFiltro(i).SelectedIndex = c.Filtro(i)
        Next

        For i = 0 To mCmbTipoDato.Length - 1
            mCmbTipoDato(i).SelectedIndex = Math.Abs(CInt(c.TipoMisura_mV(i)))
        Next

        For i = 0 To mChkCompGF.Length - 1
            mChkCompGF(i).Checked = c.CompensazioneGiuntoFreddoON(i)
        Next

        For i = 0 To mChkEnable.Length - 1
            mChkEnable(i).Checked = c.ChannelEnabled(i)
        Next

        For i = 0 To mCmbAzioneFault.Length - 1
            mCmbAzioneFault(i).SelectedIndex = Math.Abs(CInt(c.AzioneFault(i)))
        Next

        For i = 0 To mTxtValoreFault.Length - 1
            ' Channel i takes its range from data-type group i \ 2, e.g. channel 5 uses
            ' TipoMisura_mV(2).
            modificaValoreFault(mTxtValoreFault(i), Math.Abs(CInt(c.TipoMisura_mV(i \ 2))), c.ValoreFault(i))
        Next

        rbAB.Checked = Not c.LowWord_HighWord
        rbBA.Checked = c.LowWord_HighWord

        modificaUdm()
    End Sub

    ''' <summary>
    ''' Applies the range row for the data type (min, max, decimals) to the spinner, then shows the
    ''' raw integer divided by 10^Decimals and clamped. Example: raw 1234 with 1 decimal shows
    ''' 123.4. If the type has no row, the spinner is left unchanged.
    ''' </summary>
    Private Sub modificaValoreFault(ByVal c As NumericUpDown, ByVal tipoDato As Integer, ByVal valore As Integer)
        Dim r As ZNET.DS.TabelleDS.Z8TC_RangeRow
        r = Tabelle.Z8TC_Range.FindByTipo(tipoDato)
        If Not r Is Nothing Then
            c.Minimum = New Decimal(r.Min)
            c.Maximum = New Decimal(r.Max)
            c.DecimalPlaces = r.Decimals
            Dim v As New Decimal(valore / (10 ^ r.Decimals))
            If v < r.Min Then
                c.Value = New Decimal(r.Min)
            ElseIf v > r.Max Then
                c.Value = New Decimal(r.Max)
            Else
                c.Value = v
            End If
        End If
    End Sub

    Private Function getValoreFault(ByVal c As NumericUpDown) As Integer
        ' Inverse of modificaValoreFault: 123.4 with 1 decimal place gives 1234. Decimal.ToInt32
        ' drops any remaining fraction toward zero.
        Return Decimal.ToInt32(c.Value * New Decimal(10 ^ c.DecimalPlaces))
    End Function

    Private Sub modificaUdm()
        Dim i As Integer

        Dim udm As String
        ' Copies each data-type combo's text ("°C" or "mV") to both unit labels of its channel
        ' pair.
        For i = 0 To Me.mCmbTipoDato.Length - 1
            udm = Me.mCmbTipoDato(i).Text
            mLblUdmC(i * 2).Text = udm
            mLblUdmC(i * 2 + 1).Text = udm
        Next
    End Sub

    Private Sub modifica_tipo(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer
        ' The raw value is read with the old DecimalPlaces before the new range is applied. The
        ' stored integer is kept, read with the new type's decimals and clamped to the new limits.
        For i = 0 To mTxtValoreFault.Length - 1
            modificaValoreFault(mTxtValoreFault(i), mCmbTipoDato(i \ 2).SelectedIndex, getValoreFault(mTxtValoreFault(i)))
        Next
        modificaUdm()
    End Sub

    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            ' No validation is done; the control always reports itself valid.
            Return True
        End Get
    End Property

    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbReiezione.SelectedIndexChanged, rbDispari.CheckedChanged, rbPari.CheckedChanged, rbNessuna.CheckedChanged, txtRitardoComunicazione.ValueChanged, txtIndirizzoLetto.ValueChanged, cmbBaudRate.SelectedIndexChanged, rbBA.CheckedChanged, rbAB.CheckedChanged
        ' TextChanged is used as a generic "settings edited" signal for the hosting form.
        OnTextChanged(EventArgs.Empty)
        ' Handles-bound events can fire inside InitializeComponent, before the arrays exist, hence
        ' the Nothing check.
        If mCmbAzioneFault IsNot Nothing Then
            Dim i As Integer
            For i = 0 To mCmbAzioneFault.Length - 1
                ' A fault value can only be edited while its fault action is index 0.
                mTxtValoreFault(i).Enabled = mCmbAzioneFault(i).SelectedIndex = 0
            Next
        End If
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        Dim m As Global.ZNET.Moduli.Modulo
        ' A fresh module of the same kind receives the read configuration; the controls are
        ' reloaded only if a result is present.
        m = Me.mModulo.GetNewModulo
        Me.OpAsincrona.BeginReadConfigModulo(Me.mModulo, m)
        If Me.OpAsincrona.ModuloResult IsNot Nothing Then Me.ModuloToCtl(Me.OpAsincrona.ModuloResult)
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        Dim m As Global.ZNET.Moduli.Modulo
        m = Me.mModulo.GetNewModulo
        ' The controls are copied into a new module, and the edited copy is sent to mModulo.
        Me.CtlToModulo(m)
        Me.OpAsincrona.BeginWriteConfigModulo(Me.mModulo, m)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Me.OpAsincrona.BeginReset(Me.mModulo)
    End Sub

    Private Sub chkJack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkJack.CheckedChanged
        Config.IsJack = Me.chkJack.Checked
    End Sub

    Private Sub btnDebug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebug.Click
        Dim i As Integer
        Dim r As Registro
        For i = 0 To Me.mModulo.NumeroRegistri - 1
            r = Me.mModulo.Registri(i)
            ' Logs each register as its address type, then the unsigned value in 4-digit hex and
            ' 5-digit decimal, then the signed value.
            mLog.Scrivi(r.TipoIndirizzo & ": " & r.ValoreUnsigned.ToString("X4") & " | " & r.ValoreUnsigned.ToString("00000") & " | " & r.Valore.ToString("00000"), Landador.McLog.TipoLog.Diagnostico)
        Next
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Button images and localized captions are set at load time.
        Me.btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        Me.btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        Me.btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        Me.btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub
End Class
End Namespace
