' A Windows Forms user control that edits the setup of a Z4RTD2SI module with four RTD channels
' and shows it on screen. The constructor fills each channel's combos from fixed lists and
' language tables, then ModuloToCtl copies the module's values into the controls, and CtlToModulo
' copies them back. Fault values are kept in the module as scaled integers, and
' modificaValoreFault and getValoreFault convert between those integers and NumericUpDown
' decimals. The limits and decimals come from a range table keyed by sensor index and data-type
' index. Edits to the inputs raise the control's TextChanged, and the read, send and reset buttons
' go through the shared asynchronous operations object.
Imports Landador.Utils.ControlUtils
Imports ZNET.DS.TabelleDS.Tabelle.Tabelle
Imports ZNET.DS.TabelleDS
Imports ZNET.Moduli
Imports Landador.Extensions

Namespace Moduli.Controlli
Public Class ctlZ4RTD2SI
    Implements IctlModulo

    ''' <summary>
    ''' Read only for Opzioni.BloccoBaudrate, which decides whether the baud rate can be edited.
    ''' </summary>
    Private mTws As TWS

    Private mLog As Landador.McLog.Log

    ''' <summary>
    ''' The module given to the constructor; it is the source for GetNewModulo and the target of the
    ''' asynchronous read, write and reset.
    ''' </summary>
    Private mModulo As Modulo

    ''' <summary>
    ''' Combos must hold their items before ModuloToCtl sets SelectedIndex, so the filling has to
    ''' come first and ModuloToCtl last. Setting indices there also fires the change handlers during
    ''' construction.
    ''' </summary>
    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Upper bound of 250 for the register address.
        txtIndirizzoLetto.Maximum = 25 * 10

        channelLanguage()

        mTws = t
        mLog = l
        mModulo = m


        SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)
        'CARICO I DATI NELLE COMBO DI SCELTA DEL TIPO DI SENSORE RTD

        Dim tipoSensore() As String = {"PT100", "Ni100", "PT500", "PT1000", "CU50", "CU100", "NI120", "NI1000"}
        Dim i As Integer
        For i = 0 To tipoSensore.Length - 1
            cmbTipoSensore1.Items.Add(tipoSensore(i))
            cmbTipoSensore2.Items.Add(tipoSensore(i))
            cmbTipoSensore3.Items.Add(tipoSensore(i))
            cmbTipoSensore4.Items.Add(tipoSensore(i))
        Next

        ' Index 1 (" Ω") maps to MisuraInOhm = True. The text, leading space included, is copied
        ' into the unit labels.
        Dim tipoDato() As String = {"°C", " Ω"}
        For i = 0 To tipoDato.Length - 1
            cmbTipoDato1.Items.Add(tipoDato(i))
            cmbTipoDato2.Items.Add(tipoDato(i))
            cmbTipoDato3.Items.Add(tipoDato(i))
            cmbTipoDato4.Items.Add(tipoDato(i))
        Next

        ' The selected index is stored as ChannelSpeed, so index 0 stands for a disabled channel.
        Dim speed() As String = {"CH DISABLED", "25 ms", "50 ms", "100 ms", "200 ms", "400 ms"}
        For i = 0 To speed.Length - 1
            cmbSpeed1.Items.Add(speed(i))
            cmbSpeed2.Items.Add(speed(i))
            cmbSpeed3.Items.Add(speed(i))
            cmbSpeed4.Items.Add(speed(i))
        Next

        ' Row order of the language table sets the index, and index 1 maps to FiltroAttivo = True.
        For i = 0 To Config.TabLingua.Z4RTD2SI_Filtro.Rows.Count - 1
            Dim s As String = Config.TabLingua.Z4RTD2SI_Filtro(i).Nome
            cmbFiltro1.Items.Add(s)
            cmbFiltro2.Items.Add(s)
            cmbFiltro3.Items.Add(s)
            cmbFiltro4.Items.Add(s)
        Next

        ' Index 1 maps to AzioneFault = True, and only index 0 enables the fault value box (see
        ' modifica).
        For i = 0 To Config.TabLingua.Z4RTD2SI_Fault.Rows.Count - 1
            Dim s As String = Config.TabLingua.Z4RTD2SI_Fault(i).Nome
            cmbAzioneFault1.Items.Add(s)
            cmbAzioneFault2.Items.Add(s)
            cmbAzioneFault3.Items.Add(s)
            cmbAzioneFault4.Items.Add(s)
        Next


        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ModuloToCtl(m)

    End Sub

    ''' <summary>
    ''' Replaces the word "Canale" in the text of every child control with lblCanale's text. It runs
    ''' before any item is added and before ctl_Load sets the button texts, so only designer texts
    ''' are affected.
    ''' </summary>
    Private Sub channelLanguage()
        Dim ctlChilds() As Control = Landador.Utils.ControlUtils.GetAllControls(Me)

        'ogni controllo lo riporto al testo originale così la parola 'canale' è messa al posto giusto
        For Each c As Control In ctlChilds
            c.Text = c.Text.Replace("Canale", lblCanale.Text)
        Next
    End Sub

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' Returns Nothing in the designer so that design time never touches Config.
            If Me.DesignMode Then
                Return Nothing
            End If
            Return Config.OperazioniAsincrone
        End Get
    End Property

    ''' <summary>
    ''' -1 means unknown and blanks the label without raising TextChanged. Otherwise TextChanged is
    ''' raised only when the shown text actually changes, so reloading the same versions signals
    ''' nothing.
    ''' </summary>
    Private Sub setVersion(ByVal m As Modulo)
        If m.FirmwareVersion = -1 Then
            lblVerFW.Text = String.Empty
        Else
            If lblVerFW.Text <> m.FirmwareVersion.ToString Then
                lblVerFW.Text = m.FirmwareVersion.ToString
                'FIX 5525: Modificata la versione del modulo
                Me.OnTextChanged(EventArgs.Empty)
            End If
        End If

        If m.HardwareVersion = -1 Then
            lblVerHW.Text = String.Empty
        Else
            If lblVerHW.Text <> m.HardwareVersion.ToString Then
                lblVerHW.Text = m.HardwareVersion.ToString
                'FIX 5525: Modificata la versione del modulo
                Me.OnTextChanged(EventArgs.Empty)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Inverse of setVersion: blank or non-numeric text gives -1 and negative numbers are clamped
    ''' to 0. For example "7" gives 7, "" gives -1 and "-3" gives 0, so an unknown version
    ''' round-trips as -1.
    ''' </summary>
    Private Function getVersionFromString(ByVal versionStr As String) As Integer
        Dim n As Integer
        If versionStr.IsNotEmptyOrWhiteSpace AndAlso Integer.TryParse(versionStr, n) Then
            If n < 0 Then
                n = 0
            End If
            Return n
        End If
        Return -1
    End Function
    Private Sub getVersion(ByVal m As Modulo)
        m.HardwareVersion = getVersionFromString(lblVerHW.Text)
        m.FirmwareVersion = getVersionFromString(lblVerFW.Text)
    End Sub

    ''' <summary>
    ''' DirectCast throws if m is not a Z4RTD2SI. Each array slot 0..3 is filled from the matching
    ''' channel 1..4 controls.
    ''' </summary>
    Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
        Dim z4 As Z4RTD2SI = DirectCast(m, Z4RTD2SI)
        getVersion(z4)
        z4.BaudRate = CInt(cmbBaudRate.SelectedValue)
        z4.IndirizzoReg = Convert.ToInt32(txtIndirizzoLetto.Value)

        ' rbDispari is not tested: any state other than "none" or "even" is stored as 2.
        If rbNessuna.Checked Then
            z4.Parity = 0
        ElseIf rbPari.Checked Then
            z4.Parity = 1
        Else
            z4.Parity = 2
        End If

        z4.ChannelSpeed(0) = cmbSpeed1.SelectedIndex
        z4.ChannelSpeed(1) = cmbSpeed2.SelectedIndex
        z4.ChannelSpeed(2) = cmbSpeed3.SelectedIndex
        z4.ChannelSpeed(3) = cmbSpeed4.SelectedIndex

        z4.TipoSensoreRTD(0) = cmbTipoSensore1.SelectedIndex
        z4.TipoSensoreRTD(1) = cmbTipoSensore2.SelectedIndex
        z4.TipoSensoreRTD(2) = cmbTipoSensore3.SelectedIndex
        z4.TipoSensoreRTD(3) = cmbTipoSensore4.SelectedIndex

        ' Only index 1 gives True, so an unselected combo (index -1) stores False here and in the
        ' similar lines below.
        z4.FiltroAttivo(0) = cmbFiltro1.SelectedIndex = 1
        z4.FiltroAttivo(1) = cmbFiltro2.SelectedIndex = 1
        z4.FiltroAttivo(2) = cmbFiltro3.SelectedIndex = 1
        z4.FiltroAttivo(3) = cmbFiltro4.SelectedIndex = 1


        z4.MisuraInOhm(0) = cmbTipoDato1.SelectedIndex = 1
        z4.MisuraInOhm(1) = cmbTipoDato2.SelectedIndex = 1
        z4.MisuraInOhm(2) = cmbTipoDato3.SelectedIndex = 1
        z4.MisuraInOhm(3) = cmbTipoDato4.SelectedIndex = 1

        z4.Compensazione3fili(0) = chkCompensazione3fili1.Checked
        z4.Compensazione3fili(1) = chkCompensazione3fili2.Checked
        z4.Compensazione3fili(2) = chkCompensazione3fili3.Checked
        z4.Compensazione3fili(3) = chkCompensazione3fili4.Checked

        z4.AzioneFault(0) = cmbAzioneFault1.SelectedIndex = 1
        z4.AzioneFault(1) = cmbAzioneFault2.SelectedIndex = 1
        z4.AzioneFault(2) = cmbAzioneFault3.SelectedIndex = 1
        z4.AzioneFault(3) = cmbAzioneFault4.SelectedIndex = 1

        ' The box value is scaled back to an integer (123.4 with 1 decimal gives 1234). CShort
        ' throws if the result falls outside the Short range.
        z4.FaultValue(0) = CShort(getValoreFault(txtValoreFault1))
        z4.FaultValue(1) = CShort(getValoreFault(txtValoreFault2))
        z4.FaultValue(2) = CShort(getValoreFault(txtValoreFault3))
        z4.FaultValue(3) = CShort(getValoreFault(txtValoreFault4))

        z4.SwappedFP = rbBA.Checked
        '-------------------------------------------------------
        modificaUdm()
    End Sub

    ''' <summary>
    ''' A Parity outside 0..2 leaves the radio buttons as they were. Indices outside a combo's item
    ''' range make SelectedIndex throw.
    ''' </summary>
    Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
        Dim z4 As Z4RTD2SI = DirectCast(m, Z4RTD2SI)

        setVersion(z4)
        cmbBaudRate.SelectedValue = z4.BaudRate
        txtIndirizzoLetto.SetValue(z4.IndirizzoReg)
        Select Case z4.Parity
            Case 0
                rbNessuna.Checked = True
            Case 1
                rbPari.Checked = True
            Case 2
                rbDispari.Checked = True
        End Select

        cmbSpeed1.SelectedIndex = z4.ChannelSpeed(0)
        cmbSpeed2.SelectedIndex = z4.ChannelSpeed(1)
        cmbSpeed3.SelectedIndex = z4.ChannelSpeed(2)
        cmbSpeed4.SelectedIndex = z4.ChannelSpeed(3)

        cmbTipoSensore1.SelectedIndex = z4.TipoSensoreRTD(0)
        cmbTipoSensore2.SelectedIndex = z4.TipoSensoreRTD(1)
        cmbTipoSensore3.SelectedIndex = z4.TipoSensoreRTD(2)
        cmbTipoSensore4.SelectedIndex = z4.TipoSensoreRTD(3)

        '------------------------------------------------------------------------

        cmbFiltro1.SelectedIndex = Math.Abs(-CInt(z4.FiltroAttivo(0)))
        ' CInt(True) is -1 in VB, so -CInt turns True into index 1 and False into 0, and Math.Abs
        ' keeps the result non-negative. The same expression is used for MisuraInOhm and
        ' AzioneFault.
        cmbFiltro2.SelectedIndex = Math.Abs(-CInt(z4.FiltroAttivo(1)))
        cmbFiltro3.SelectedIndex = Math.Abs(-CInt(z4.FiltroAttivo(2)))
        cmbFiltro4.SelectedIndex = Math.Abs(-CInt(z4.FiltroAttivo(3)))

        cmbTipoDato1.SelectedIndex = Math.Abs(-CInt(z4.MisuraInOhm(0)))
        cmbTipoDato2.SelectedIndex = Math.Abs(-CInt(z4.MisuraInOhm(1)))
        cmbTipoDato3.SelectedIndex = Math.Abs(-CInt(z4.MisuraInOhm(2)))
        cmbTipoDato4.SelectedIndex = Math.Abs(-CInt(z4.MisuraInOhm(3)))

        chkCompensazione3fili1.Checked = z4.Compensazione3fili(0)
        chkCompensazione3fili2.Checked = z4.Compensazione3fili(1)
        chkCompensazione3fili3.Checked = z4.Compensazione3fili(2)
        chkCompensazione3fili4.Checked = z4.Compensazione3fili(3)

        cmbAzioneFault1.SelectedIndex = Math.Abs(-CInt(z4.AzioneFault(0)))
        cmbAzioneFault2.SelectedIndex = Math.Abs(-CInt(z4.AzioneFault(1)))
        cmbAzioneFault3.SelectedIndex = Math.Abs(-CInt(z4.AzioneFault(2)))
        cmbAzioneFault4.SelectedIndex = Math.Abs(-CInt(z4.AzioneFault(3)))


        ' Setting the sensor and data-type indices above already fired modifica_tipo, which
        ' reapplied the ranges using the old box values. These calls run afterwards and overwrite
        ' the boxes with the module's stored fault values.
        modificaValoreFault(txtValoreFault1, z4.TipoSensoreRTD(0), Math.Abs(-CInt(z4.MisuraInOhm(0))), z4.FaultValue(0))
        modificaValoreFault(txtValoreFault2, z4.TipoSensoreRTD(1), Math.Abs(-CInt(z4.MisuraInOhm(1))), z4.FaultValue(1))
        modificaValoreFault(txtValoreFault3, z4.TipoSensoreRTD(2), Math.Abs(-CInt(z4.MisuraInOhm(2))), z4.FaultValue(2))
        modificaValoreFault(txtValoreFault4, z4.TipoSensoreRTD(3), Math.Abs(-CInt(z4.MisuraInOhm(3))), z4.FaultValue(3))

        ' Both radios are set explicitly, so the pair always matches SwappedFP.
        rbAB.Checked = Not z4.SwappedFP
        rbBA.Checked = z4.SwappedFP

        modificaUdm()
    End Sub


    ''' <summary>
    ''' If the table has no row for this sensor and data type, the box keeps its limits and value.
    ''' Min and Max are set before Value so that the assigned value is inside the range.
    ''' </summary>
    Private Sub modificaValoreFault(ByVal c As NumericUpDown, ByVal tipoSensore As Integer, ByVal tipoDato As Integer, ByVal valore As Integer)
        Dim row As Z4RTD2SI_RangeRow = Config.Tabelle.Z4RTD2SI_Range.FindByIDTipo(tipoSensore, tipoDato)
        If row IsNot Nothing Then

            c.Minimum = row.Min
            c.Maximum = row.Max
            c.DecimalPlaces = row.Decimals
            ' valore is unscaled by the row's decimals; for example 1234 with 1 decimal gives
            ' 123.4. If Max were 100, the next checks would clamp it to 100.
            Dim v As Decimal = valore / (10 ^ row.Decimals)

            If v < row.Min Then
                c.Value = row.Min
                Return
            End If

            If v > row.Max Then
                c.Value = row.Max
                Return
            End If

            c.Value = v

        End If
    End Sub

    ''' <summary>
    ''' Scales by the box's current DecimalPlaces; Decimal.ToInt32 drops any fraction beyond them.
    ''' </summary>
    Private Function getValoreFault(ByVal c As NumericUpDown) As Integer
        Return Decimal.ToInt32(c.Value * CDec(10 ^ c.DecimalPlaces))
    End Function

    ''' <summary>
    ''' Keeps each channel's unit label equal to its data-type combo text.
    ''' </summary>
    Private Sub modificaUdm()
        lblUdm1b.Text = cmbTipoDato1.Text
        lblUdm2b.Text = cmbTipoDato2.Text
        lblUdm3b.Text = cmbTipoDato3.Text
        lblUdm4b.Text = cmbTipoDato4.Text
    End Sub

    ''' <summary>
    ''' Rereads each fault value as an integer using the old decimals, then reapplies it with the
    ''' new row's decimals. For example, 12.3 at 1 decimal becomes 123, and under a row with 2
    ''' decimals it shows 1.23 unless clamped.
    ''' </summary>
    Private Sub modifica_tipo(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoSensore1.SelectedIndexChanged, _
    cmbTipoSensore2.SelectedIndexChanged, _
    cmbTipoSensore3.SelectedIndexChanged, _
    cmbTipoSensore4.SelectedIndexChanged, _
    cmbTipoDato1.SelectedIndexChanged, _
    cmbTipoDato2.SelectedIndexChanged, _
    cmbTipoDato3.SelectedIndexChanged, _
    cmbTipoDato4.SelectedIndexChanged


        modificaValoreFault(txtValoreFault1, cmbTipoSensore1.SelectedIndex, cmbTipoDato1.SelectedIndex, getValoreFault(txtValoreFault1))
        modificaValoreFault(txtValoreFault2, cmbTipoSensore2.SelectedIndex, cmbTipoDato2.SelectedIndex, getValoreFault(txtValoreFault2))
        modificaValoreFault(txtValoreFault3, cmbTipoSensore3.SelectedIndex, cmbTipoDato3.SelectedIndex, getValoreFault(txtValoreFault3))
        modificaValoreFault(txtValoreFault4, cmbTipoSensore4.SelectedIndex, cmbTipoDato4.SelectedIndex, getValoreFault(txtValoreFault4))

        modificaUdm()
    End Sub

    ''' <summary>
    ''' Always True: this control never blocks acceptance.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Shared change handler for every editable input, including the combos that modifica_tipo also
    ''' handles.
    ''' </summary>
    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzoLetto.ValueChanged, _
    txtValoreFault1.ValueChanged, _
    txtValoreFault2.ValueChanged, _
    txtValoreFault3.ValueChanged, _
    txtValoreFault4.ValueChanged, _
    cmbBaudRate.SelectedIndexChanged, _
    cmbAzioneFault1.SelectedIndexChanged, _
    cmbAzioneFault2.SelectedIndexChanged, _
    cmbAzioneFault3.SelectedIndexChanged, _
    cmbAzioneFault4.SelectedIndexChanged, _
    rbNessuna.CheckedChanged, _
    rbPari.CheckedChanged, _
    rbDispari.CheckedChanged, _
    rbAB.CheckedChanged, _
    rbBA.CheckedChanged, _
    cmbFiltro1.SelectedIndexChanged, _
    cmbFiltro2.SelectedIndexChanged, _
    cmbFiltro3.SelectedIndexChanged, _
    cmbFiltro4.SelectedIndexChanged, _
    cmbSpeed1.SelectedIndexChanged, _
    cmbSpeed2.SelectedIndexChanged, _
    cmbSpeed3.SelectedIndexChanged, _
    cmbSpeed4.SelectedIndexChanged, _
    chkCompensazione3fili1.CheckedChanged, _
    chkCompensazione3fili2.CheckedChanged, _
    chkCompensazione3fili3.CheckedChanged, _
    chkCompensazione3fili4.CheckedChanged, _
    cmbTipoSensore1.SelectedIndexChanged, _
    cmbTipoSensore2.SelectedIndexChanged, _
    cmbTipoSensore3.SelectedIndexChanged, _
    cmbTipoSensore4.SelectedIndexChanged, _
    cmbTipoDato1.SelectedIndexChanged, _
    cmbTipoDato2.SelectedIndexChanged, _
    cmbTipoDato3.SelectedIndexChanged, _
    cmbTipoDato4.SelectedIndexChanged

        ' A fixed fault value is only editable when the fault action is index 0.
        txtValoreFault1.Enabled = cmbAzioneFault1.SelectedIndex = 0
        txtValoreFault2.Enabled = cmbAzioneFault2.SelectedIndex = 0
        txtValoreFault3.Enabled = cmbAzioneFault3.SelectedIndex = 0
        txtValoreFault4.Enabled = cmbAzioneFault4.SelectedIndex = 0


        ' TextChanged is used as the control's change notification, as in setVersion.
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Reads the configuration into a fresh module built from mModulo. ModuloResult is checked
    ''' right after BeginReadConfigModulo returns. When it is set, the hardware version is copied
    ''' from mModulo and the firmware version comes from register 14 divided by 4 as an integer (37
    ''' gives 9). Then ModuloResult is shown.
    ''' </summary>
    Private Sub btnLeggiConfig_Click(sender As Object, e As EventArgs) Handles btnLeggiConfig.Click
        Dim newModulo As Modulo = mModulo.GetNewModulo
        Me.OpAsincrona.BeginReadConfigModulo(mModulo, newModulo)
        If Not Me.OpAsincrona.ModuloResult Is Nothing Then
            newModulo.HardwareVersion = mModulo.HardwareVersion
            newModulo.FirmwareVersion = newModulo.Registri(14).Valore \ 4
            Me.ModuloToCtl(Me.OpAsincrona.ModuloResult)
        End If
    End Sub

    ''' <summary>
    ''' Fills a fresh module from the controls and hands both the current and the new module to
    ''' BeginWriteConfigModulo.
    ''' </summary>
    Private Sub btnInviaConfig_Click(sender As Object, e As EventArgs) Handles btnInviaConfig.Click
        Dim newModulo As Modulo = mModulo.GetNewModulo
        Me.CtlToModulo(newModulo)
        Me.OpAsincrona.BeginWriteConfigModulo(mModulo, newModulo)
    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        Me.OpAsincrona.BeginReset(mModulo)
    End Sub

    ''' <summary>
    ''' Images and localized texts are set at load, after the constructor's channelLanguage, so the
    ''' "Canale" replacement never touches them.
    ''' </summary>
    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles Me.Load
        btnLeggiConfig.Image = ZNET.Risorse.AppRes.Z_Download
        btnInviaConfig.Image = ZNET.Risorse.AppRes.Z_Upload

        btnLeggiConfig.Text = ZNET.TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = ZNET.TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub

End Class
End Namespace
