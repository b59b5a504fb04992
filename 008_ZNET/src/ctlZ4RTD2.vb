' Edits the settings of a four-channel Z4RTD2 module inside a WinForms user control. The
' constructor fills every combo with its choices and then calls ModuloToCtl, which copies a module
' object's settings into the controls. CtlToModulo does the reverse: it turns combo positions into
' integer codes or booleans and turns fault values into scaled integers. Change handlers keep each
' channel's fault-value box in step with that channel's sensor type and unit, and they raise
' TextChanged on any edit. The buttons give a fresh module copy to the shared asynchronous
' operations object, which reads, writes or resets the device.
Imports Landador.Extensions
Imports Landador.Utils
Imports ZNET.Controlli
Namespace Moduli.Controlli
Public Class ctlZ4RTD2
    Implements IctlModulo
    ''' <summary>
    ''' Read only for its options, which decide whether the baud rate can be edited.
    ''' </summary>
    Dim mTws As TWS

    Dim mLog As Landador.McLog.Log
    ''' <summary>
    ''' The module this control edits; the buttons pass it to every device operation, and
    ''' GetNewModulo builds scratch copies from it.
    ''' </summary>
    Private mModulo As Global.ZNET.Moduli.Modulo

    ''' <summary>
    ''' Every combo must hold its items before ModuloToCtl sets SelectedIndex, because an index past
    ''' the item count throws ArgumentOutOfRangeException.
    ''' </summary>
    Public Sub New(ByVal t As TWS, ByVal m As ZNET.Moduli.Modulo, ByVal l As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        channelLanguage()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Me.mTws = t
        Me.mLog = l
        Me.mModulo = m

        ' Bound as a data source, so SelectedValue maps directly to and from the module's
        ' BaudRate.
        ControlUtils.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)
        Dim i As Integer
        Dim s As String
        Dim sList As String()
        ' Item position is the code that gets stored: PT100 is 0 and PT1000 is 3. Reordering this
        ' list changes what CtlToModulo writes and what the range lookup finds.
        sList = New String() {"PT100", "Ni100", "PT500", "PT1000"}
        For i = 0 To sList.Length - 1
            cmbTipoSensore1.Items.Add(sList(i))
            cmbTipoSensore2.Items.Add(sList(i))
            cmbTipoSensore3.Items.Add(sList(i))
            cmbTipoSensore4.Items.Add(sList(i))
        Next

        Dim udmList As String()
        ' Index 0 is degrees and index 1 is ohms. MisuraInOhm is True exactly at index 1, and
        ' modificaUdm copies the item text into the unit labels.
        udmList = New String() {"°C", " Ω"}
        For i = 0 To udmList.Length - 1
            cmbTipoDato1.Items.Add(udmList(i))
            cmbTipoDato2.Items.Add(udmList(i))
            cmbTipoDato3.Items.Add(udmList(i))
            cmbTipoDato4.Items.Add(udmList(i))
        Next


        Dim stringList As String()
        ' A single choice serves all four channels; index 1 (60 Hz) sets Reiezione60Hz on every
        ' channel.
        stringList = New String() {"50 Hz", "60 Hz"}
        For i = 0 To stringList.Length - 1
            Me.cmbReiezione.Items.Add(stringList(i))

        Next
        ' Filter names come from the language table in row order. Row position is the stored
        ' filter code.
        For i = 0 To Config.TabLingua.Z4RTD2_Filtro.Rows.Count - 1
            s = Config.TabLingua.Z4RTD2_Filtro(i).Nome
            cmbFiltro1.Items.Add(s)
            cmbFiltro2.Items.Add(s)
            cmbFiltro3.Items.Add(s)
            cmbFiltro4.Items.Add(s)
        Next
        ' Fault actions in table order. CtlToModulo stores index 1 as True, and modifica enables
        ' the fault-value box only at index 0.
        For i = 0 To Config.TabLingua.Z4RTD2_Fault.Rows.Count - 1
            s = Config.TabLingua.Z4RTD2_Fault(i).Nome
            cmbAzioneFault1.Items.Add(s)
            cmbAzioneFault2.Items.Add(s)
            cmbAzioneFault3.Items.Add(s)
            cmbAzioneFault4.Items.Add(s)
        Next

        Me.cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        Me.ModuloToCtl(m)

    End Sub

    ''' <summary>
    ''' Replaces the word Canale in every control's caption with the caption of lblCanale, so all
    ''' channel captions share that label's wording.
    ''' </summary>
    Private Sub channelLanguage()
        Dim ctlList As Control() = Landador.Utils.ControlUtils.GetAllControls(Me)
        For i As Integer = 0 To ctlList.Length - 1
            Dim ctl As Control = ctlList(i)
            ctl.Text = ctl.Text.Replace("Canale", Me.lblCanale.Text)
        Next
    End Sub

    ''' <summary>
    ''' In design mode this returns Nothing, so the designer never reaches the global operations
    ''' object.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
       Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            If Me.DesignMode() Then Return Nothing
            Return ZNET.Config.OperazioniAsincrone
        End Get
    End Property


    ''' <summary>
    ''' The implicit conversion requires m to be a Z4RTD2. Int32.Parse throws FormatException if the
    ''' address text is not a plain integer.
    ''' </summary>
    Public Sub CtlToModulo(ByVal m As ZNET.Moduli.Modulo) Implements ZNET.IctlModulo.CtlToModulo
        Dim mod_ As Global.ZNET.Moduli.Z4RTD2
        mod_ = m
        mod_.BaudRate = Me.cmbBaudRate.SelectedValue
        mod_.IndirizzoReg = System.Int32.Parse(Me.txtIndirizzoLetto.Text)

        mod_.RitardoComunicazione() = CInt(txtRitardoComunicazione.Value)


        ' If no parity button is checked, Parity keeps the value already in the module object.
        If Me.rbNessuna.Checked Then mod_.Parity() = 0
        If Me.rbPari.Checked Then mod_.Parity() = 1
        If Me.rbDispari.Checked Then mod_.Parity() = 2
        ' Example: with 60 Hz selected (index 1), all four channels get True; with 50 Hz, all get
        ' False.
        mod_.Reiezione60Hz(0) = Me.cmbReiezione.SelectedIndex = 1
        mod_.Reiezione60Hz(1) = Me.cmbReiezione.SelectedIndex = 1
        mod_.Reiezione60Hz(2) = Me.cmbReiezione.SelectedIndex = 1
        mod_.Reiezione60Hz(3) = Me.cmbReiezione.SelectedIndex = 1
        mod_.TipoSensore(0) = Me.cmbTipoSensore1.SelectedIndex
        mod_.TipoSensore(1) = Me.cmbTipoSensore2.SelectedIndex
        mod_.TipoSensore(2) = Me.cmbTipoSensore3.SelectedIndex
        mod_.TipoSensore(3) = Me.cmbTipoSensore4.SelectedIndex
        mod_.Filtro(0) = Me.cmbFiltro1.SelectedIndex
        mod_.Filtro(1) = Me.cmbFiltro2.SelectedIndex
        mod_.Filtro(2) = Me.cmbFiltro3.SelectedIndex
        mod_.Filtro(3) = Me.cmbFiltro4.SelectedIndex
        ' True only when ohms (index 1) is selected. With no selection (index -1) the result is
        ' False.
        mod_.MisuraInOhm(0) = Me.cmbTipoDato1.SelectedIndex = 1
        mod_.MisuraInOhm(1) = Me.cmbTipoDato2.SelectedIndex = 1
        mod_.MisuraInOhm(2) = Me.cmbTipoDato3.SelectedIndex = 1
        mod_.MisuraInOhm(3) = Me.cmbTipoDato4.SelectedIndex = 1
        mod_.Compensazione3File(0) = Me.chkCompenzazione3filo1.Checked
        mod_.Compensazione3File(1) = Me.chkCompenzazione3filo2.Checked
        mod_.Compensazione3File(2) = Me.chkCompenzazione3filo3.Checked
        mod_.Compensazione3File(3) = Me.chkCompenzazione3filo4.Checked
        ' Stored as a boolean, so only the first two fault actions can be told apart.
        mod_.AzioneFault(0) = Me.cmbAzioneFault1.SelectedIndex = 1
        mod_.AzioneFault(1) = Me.cmbAzioneFault2.SelectedIndex = 1
        mod_.AzioneFault(2) = Me.cmbAzioneFault3.SelectedIndex = 1
        mod_.AzioneFault(3) = Me.cmbAzioneFault4.SelectedIndex = 1
        ' Each box value becomes an integer scaled by its decimal places. For example, 12.5 shown
        ' with 1 decimal is stored as 125.
        mod_.ValoreFault(0) = Me.getValoreFault(txtValoreFault1)
        mod_.ValoreFault(1) = Me.getValoreFault(txtValoreFault2)
        mod_.ValoreFault(2) = Me.getValoreFault(txtValoreFault3)
        mod_.ValoreFault(3) = Me.getValoreFault(txtValoreFault4)
        ' rbBA checked means LowWord_HighWord is True; rbAB is not read.
        mod_.LowWord_HighWord = Me.rbBA.Checked
        Me.modificaUdm()

    End Sub
    ''' <summary>
    ''' Setting the combos below fires modifica_tipo and modifica, so ranges and enabled states are
    ''' refreshed as a side effect.
    ''' </summary>
    Public Sub ModuloToCtl(ByVal m As ZNET.Moduli.Modulo) Implements ZNET.IctlModulo.ModuloToCtl
        Dim mod_ As Global.ZNET.Moduli.Z4RTD2
        mod_ = m
        Me.cmbBaudRate.SelectedValue = mod_.BaudRate
        Me.txtIndirizzoLetto.SetValue(mod_.IndirizzoReg)
        Me.txtRitardoComunicazione.SetValue(mod_.RitardoComunicazione())
        ' A parity value outside 0 to 2 leaves the radio buttons as they were.
        Select Case mod_.Parity()
            Case 0
                Me.rbNessuna.Checked = True
            Case 1
                Me.rbPari.Checked = True
            Case 2
                Me.rbDispari.Checked = True
        End Select
        ' In VB, CInt(True) is -1, so Math.Abs maps True to index 1 and False to index 0. Only
        ' channel 0's flag is shown, because one combo covers all channels.
        Me.cmbReiezione.SelectedIndex = Math.Abs(CInt(mod_.Reiezione60Hz(0)))
        Me.cmbTipoSensore1.SelectedIndex = mod_.TipoSensore(0)
        Me.cmbTipoSensore2.SelectedIndex = mod_.TipoSensore(1)
        Me.cmbTipoSensore3.SelectedIndex = mod_.TipoSensore(2)
        Me.cmbTipoSensore4.SelectedIndex = mod_.TipoSensore(3)
        Me.cmbFiltro1.SelectedIndex = mod_.Filtro(0)
        Me.cmbFiltro2.SelectedIndex = mod_.Filtro(1)
        Me.cmbFiltro3.SelectedIndex = mod_.Filtro(2)
        Me.cmbFiltro4.SelectedIndex = mod_.Filtro(3)
        Me.cmbTipoDato1.SelectedIndex = Math.Abs(CInt(mod_.MisuraInOhm(0)))
        Me.cmbTipoDato2.SelectedIndex = Math.Abs(CInt(mod_.MisuraInOhm(1)))
        Me.cmbTipoDato3.SelectedIndex = Math.Abs(CInt(mod_.MisuraInOhm(2)))
        Me.cmbTipoDato4.SelectedIndex = Math.Abs(CInt(mod_.MisuraInOhm(3)))
        Me.chkCompenzazione3filo1.Checked = mod_.Compensazione3File(0)
        Me.chkCompenzazione3filo2.Checked = mod_.Compensazione3File(1)
        Me.chkCompenzazione3filo3.Checked = mod_.Compensazione3File(2)
        Me.chkCompenzazione3filo4.Checked = mod_.Compensazione3File(3)
        Me.cmbAzioneFault1.SelectedIndex = Math.Abs(CInt(mod_.AzioneFault(0)))
        Me.cmbAzioneFault2.SelectedIndex = Math.Abs(CInt(mod_.AzioneFault(1)))
        Me.cmbAzioneFault3.SelectedIndex = Math.Abs(CInt(mod_.AzioneFault(2)))
        Me.cmbAzioneFault4.SelectedIndex = Math.Abs(CInt(mod_.AzioneFault(3)))
        ' These calls run after the type and unit combos are set. The handlers triggered above
        ' recomputed the boxes from their old contents, so these calls load the module's stored
        ' values last.
        Me.modificaValoreFault(Me.txtValoreFault1, mod_.TipoSensore(0), Math.Abs(CInt(mod_.MisuraInOhm(0))), mod_.ValoreFault(0))
        Me.modificaValoreFault(Me.txtValoreFault2, mod_.TipoSensore(1), Math.Abs(CInt(mod_.MisuraInOhm(1))), mod_.ValoreFault(1))
        Me.modificaValoreFault(Me.txtValoreFault3, mod_.TipoSensore(2), Math.Abs(CInt(mod_.MisuraInOhm(2))), mod_.ValoreFault(2))
        Me.modificaValoreFault(Me.txtValoreFault4, mod_.TipoSensore(3), Math.Abs(CInt(mod_.MisuraInOhm(3))), mod_.ValoreFault(3))
        ' Both buttons are set explicitly, so exactly one ends up checked.
        Me.rbAB.Checked = Not mod_.LowWord_HighWord
        Me.rbBA.Checked = mod_.LowWord_HighWord
        Me.modificaUdm()

    End Sub

    ''' <summary>
    ''' Looks up the range row for this sensor type and unit, applies its limits and decimals to the
    ''' box, then shows valore divided back into units and clamped.
    ''' </summary>
    Private Sub modificaValoreFault(ByVal c As NumericUpDown, ByVal tipoSensore As Integer, ByVal tipoDato As Integer, ByVal valore As Integer)
        Dim rng As ZNET.DS.TabelleDS.Z4RTD2_RangeRow
        rng = Config.Tabelle.Z4RTD2_Range.FindByIDTipo(tipoSensore, tipoDato)
        ' With no matching row, for example when a combo has index -1, the box keeps its previous
        ' range and value.
        If Not rng Is Nothing Then
            c.Minimum = New Decimal(rng.Min)
            c.Maximum = New Decimal(rng.Max)
            c.DecimalPlaces = rng.Decimals
            Dim valD As Decimal
            ' Example: valore 1234 with Decimals 1 gives 123.4; if Max is 100, the box shows 100
            ' instead.
            valD = New Decimal(valore / (10 ^ rng.Decimals))
            If Convert.ToDouble(valD) < rng.Min Then
                c.Value = New Decimal(rng.Min)
            ElseIf Convert.ToDouble(valD) > rng.Max Then
                c.Value = New Decimal(rng.Max)
            Else
                c.Value = valD
            End If
        End If
    End Sub
    ''' <summary>
    ''' Inverse of the division in modificaValoreFault. For example, 123.4 with 1 decimal place
    ''' returns 1234; ToInt32 drops any remaining fraction toward zero.
    ''' </summary>
    Private Function getValoreFault(ByVal c As NumericUpDown) As Integer
        Return Decimal.ToInt32(c.Value * New Decimal(10 ^ (c.DecimalPlaces)))
    End Function
    ''' <summary>
    ''' Shows the selected unit text next to each channel's fault value.
    ''' </summary>
    Private Sub modificaUdm()
        Me.lblUdm1b.Text = Me.cmbTipoDato1.Text
        Me.lblUdm2b.Text = Me.cmbTipoDato2.Text
        Me.lblUdm3b.Text = Me.cmbTipoDato3.Text
        Me.lblUdm4b.Text = Me.cmbTipoDato4.Text
    End Sub
    ''' <summary>
    ''' Any sensor or unit change refreshes all four channels. Each box's scaled integer is kept and
    ''' reread under the new row's decimals: 123.4 at 1 decimal is 1234, and at 2 decimals it
    ''' becomes 12.34 before clamping.
    ''' </summary>
    Private Sub modifica_tipo(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoSensore4.SelectedIndexChanged, cmbTipoSensore3.SelectedIndexChanged, cmbTipoSensore2.SelectedIndexChanged, cmbTipoSensore1.SelectedIndexChanged, cmbTipoDato1.SelectedIndexChanged, cmbTipoDato2.SelectedIndexChanged, cmbTipoDato3.SelectedIndexChanged, cmbTipoDato4.SelectedIndexChanged
        Me.modificaValoreFault(Me.txtValoreFault1, Me.cmbTipoSensore1.SelectedIndex, Me.cmbTipoDato1.SelectedIndex, Me.getValoreFault(Me.txtValoreFault1))
        Me.modificaValoreFault(Me.txtValoreFault2, Me.cmbTipoSensore2.SelectedIndex, Me.cmbTipoDato2.SelectedIndex, Me.getValoreFault(Me.txtValoreFault2))
        Me.modificaValoreFault(Me.txtValoreFault3, Me.cmbTipoSensore3.SelectedIndex, Me.cmbTipoDato3.SelectedIndex, Me.getValoreFault(Me.txtValoreFault3))
        Me.modificaValoreFault(Me.txtValoreFault4, Me.cmbTipoSensore4.SelectedIndex, Me.cmbTipoDato4.SelectedIndex, Me.getValoreFault(Me.txtValoreFault4))
        Me.modificaUdm()
    End Sub

    ''' <summary>
    ''' No validation is done; this always reports True.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements ZNET.IctlModulo.IsOK

        Get
            Return True

        End Get

    End Property

    ''' <summary>
    ''' Fires for every editable control.
    ''' </summary>
    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbNessuna.CheckedChanged, rbDispari.CheckedChanged, rbPari.CheckedChanged, cmbFiltro1.SelectedIndexChanged, cmbFiltro2.SelectedIndexChanged, cmbFiltro3.SelectedIndexChanged, cmbFiltro4.SelectedIndexChanged, cmbReiezione.SelectedIndexChanged, txtValoreFault1.ValueChanged, txtValoreFault2.ValueChanged, txtValoreFault3.ValueChanged, txtValoreFault4.ValueChanged, txtRitardoComunicazione.ValueChanged, txtIndirizzoLetto.ValueChanged, cmbBaudRate.SelectedIndexChanged, chkCompenzazione3filo1.CheckedChanged, chkCompenzazione3filo2.CheckedChanged, chkCompenzazione3filo3.CheckedChanged, chkCompenzazione3filo4.CheckedChanged, cmbAzioneFault1.SelectedIndexChanged, cmbAzioneFault2.SelectedIndexChanged, cmbAzioneFault3.SelectedIndexChanged, cmbAzioneFault4.SelectedIndexChanged, rbAB.CheckedChanged, rbBA.CheckedChanged, cmbTipoSensore1.SelectedIndexChanged, cmbTipoSensore2.SelectedIndexChanged, cmbTipoSensore3.SelectedIndexChanged, cmbTipoSensore4.SelectedIndexChanged, cmbTipoDato1.SelectedIndexChanged, cmbTipoDato2.SelectedIndexChanged, cmbTipoDato3.SelectedIndexChanged, cmbTipoDato4.SelectedIndexChanged
        ' A channel's fault value can be edited only when fault action index 0 is selected.
        Me.txtValoreFault1.Enabled = Me.cmbAzioneFault1.SelectedIndex = 0
        Me.txtValoreFault2.Enabled = Me.cmbAzioneFault2.SelectedIndex = 0
        Me.txtValoreFault3.Enabled = Me.cmbAzioneFault3.SelectedIndex = 0
        Me.txtValoreFault4.Enabled = Me.cmbAzioneFault4.SelectedIndex = 0

        ' Raises this control's TextChanged so whatever listens to it learns the settings were
        ' edited.
        Me.OnTextChanged(System.EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The read result goes into a fresh module copy. The form is refreshed only if ModuloResult is
    ''' set when checked right after the call.
    ''' </summary>
    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        Dim mod_ As Global.ZNET.Moduli.Modulo
        mod_ = Me.mModulo.GetNewModulo
        Me.OpAsincrona.BeginReadConfigModulo(Me.mModulo, mod_)
        If Not (Me.OpAsincrona.ModuloResult Is Nothing) Then Me.ModuloToCtl(Me.OpAsincrona.ModuloResult)
    End Sub

    ''' <summary>
    ''' The current control values are written into a fresh copy, so mModulo itself is not changed
    ''' before sending.
    ''' </summary>
    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        Dim mod_ As Global.ZNET.Moduli.Modulo
        mod_ = Me.mModulo.GetNewModulo
        Me.CtlToModulo(mod_)
        Me.OpAsincrona.BeginWriteConfigModulo(Me.mModulo, mod_)
    End Sub

    ''' <summary>
    ''' Hands the module to the shared operations object for a reset.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Me.OpAsincrona.BeginReset(Me.mModulo)
    End Sub

    ''' <summary>
    ''' Sets a program-wide flag, not a module setting, so it affects more than this control.
    ''' </summary>
    Private Sub chkJack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkJack.CheckedChanged
        ZNET.Config.IsJack = Me.chkJack.Checked
    End Sub


    ''' <summary>
    ''' Button images and captions are set at load time from the application resources and localized
    ''' texts.
    ''' </summary>
    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.btnLeggiConfig.Image = ZNET.Risorse.AppRes.Z_Download
        Me.btnInviaConfig.Image = ZNET.Risorse.AppRes.Z_Upload


        Me.btnLeggiConfig.Text = ZNET.TestiNs.TestiLoc.frmModuli.LeggiConfig
        Me.btnInviaConfig.Text = ZNET.TestiNs.TestiLoc.frmModuli.InviaConfig

    End Sub

End Class
End Namespace
