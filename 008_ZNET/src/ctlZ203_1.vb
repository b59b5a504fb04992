' A WinForms user control that edits the settings of a Z203_1 module. The constructor fills the
' combo boxes, then loads the given module into the controls with ModuloToCtl; CtlToModulo copies
' the controls back into a module. Every user edit raises OnTextChanged so the host can notice
' changes. The read and send buttons use the shared asynchronous operations object: reading fills
' a fresh module and loads it if a result comes back, and sending first fills a fresh module from
' the controls.
Imports ZNET.Config
Imports ZNET.Moduli.Z203_1
Imports Landador.Testi
Imports ZNET.TestiNs

Public Class ctlZ203_1
    Implements IctlModulo

#Region "Dichiarazioni"
    ''' <summary>
    ''' mModulo is the module this control was built for; it is the target of read, write and reset,
    ''' and the source of fresh modules through GetNewModulo.
    ''' </summary>
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Moduli.Modulo
#End Region

#Region "Costruttore"
    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As Landador.McLog.Log)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.mTws = t
        Me.mLog = l
        Me.mModulo = m
        Dim i As Integer
        ' Item order matters: ModuloToCtl and cmbTA_SelectedIndexChanged treat index 1 (the second
        ' entry) as the fixed ratio of 5 and index 0 as a free ratio.
        Dim taList As String() = New String() {TestiComuni.Si, TestiComuni.No}
        Dim lc As Integer = taList.Length - 1
        For i = 0 To lc
            Me.cmbTA.Items.Add(taList(i))
        Next

        ' The data sources must be bound before ModuloToCtl runs below, or the SelectedValue
        ' assignments there would find no matching item.
        Config.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)
        Config.SetDataSourceCombo(cmbFrequenzaRete, Config.TabLingua.Z203_1_Frequenza)
        Config.SetDataSourceCombo(cmbUscitaRitrasmessa, Config.TabLingua.Z203_1_GrandezzaRitrasmessa)
        Config.SetDataSourceCombo(cmbTipoSegnale, Config.TabLingua.Z203_1_TipoUscita)
        ' The baud rate can only be edited when the BloccoBaudrate option is off.
        Me.cmbBaudRate.Enabled = Not Me.mTws.Opzioni.BloccoBaudrate
        Me.ModuloToCtl(m)
    End Sub
#End Region

#Region "Metodi"
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp Implements IctlModulo.OpAsincrona
        Get
            ' In the designer the shared Config is not used, so the designer never touches
            ' asynchronous operations.
            If DesignMode() Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property
    Public Sub CtlToModulo(ByVal m As Moduli.Modulo) Implements IctlModulo.CtlToModulo
        ' The cast throws InvalidCastException if m is not a Z203_1; the same holds in
        ' ModuloToCtl.
        With CType(m, Moduli.Z203_1)
            .BaudRate = CInt(cmbBaudRate.SelectedValue)
            ' The address comes from the control's displayed text, not from its Value.
            .IndirizzoReg = Integer.Parse(txtIndirizzoLetto.Text)
            .RitardoComunicazione = Convert.ToInt32(Me.txtRitardoComunicazione.Value)
            ' Parity mapping: rbNessuna gives 0, rbPari gives 1, and any other state, meaning
            ' rbDispari, gives 2.
            If rbNessuna.Checked Then
                .Parità = 0
            ElseIf rbPari.Checked Then
                .Parità = 1
            Else
                .Parità = 2
            End If

            .TA_Ratio = txtTA_Ratio.Value
            .UscitaRitrasmessa = cmbUscitaRitrasmessa.SelectedIndex
            .Frequency = CShort(Me.cmbFrequenzaRete.SelectedValue)
            .UscitaRitrasmessa = CShort(cmbUscitaRitrasmessa.SelectedValue)
            .OutType = CShort(Me.cmbTipoSegnale.SelectedValue)
            .StartScale = Me.txtISI.Value
            .EndScale = Me.txtFSI.Value
            .StartScaleAO = Me.txtISU.Value
            .EndScaleAO = Me.txtFSU.Value
            .ENERGY_RATIO = Me.txtEnergyRatio.Value
            .DIG_OUT_ENERGY_RATIO = Me.txtDigRatio.Value
            .EnergyAux = Me.txtEnergyAux.Value
        End With
    End Sub
    Public Sub ModuloToCtl(ByVal m As Moduli.Modulo) Implements IctlModulo.ModuloToCtl
        Dim Z As Moduli.Z203_1 = CType(m, Moduli.Z203_1)


        cmbBaudRate.SelectedValue = Z.BaudRate
        Config.SetNumericUpDownValue(Me.txtIndirizzoLetto, Z.IndirizzoReg)
        Config.SetNumericUpDownValue(Me.txtRitardoComunicazione, Z.RitardoComunicazione)
        ' A parity outside 0 to 2 leaves the radio buttons as they were.
        Select Case Z.Parità
            Case 0
                rbNessuna.Checked = True
            Case 1
                rbPari.Checked = True
            Case 2
                rbDispari.Checked = True
        End Select

        ' The ratio is set before cmbTA, so when cmbTA's handler runs it sees the loaded value.
        ' With TA_Ratio = 5 the handler disables the field and keeps 5; otherwise it enables it.
        Config.SetNumericUpDownValue(txtTA_Ratio, Decimal.Parse(Z.TA_Ratio.ToString()))
        If Z.TA_Ratio = 5 Then
            cmbTA.SelectedIndex = 1
        Else
            cmbTA.SelectedIndex = 0
        End If


        ' These combo assignments fire the handlers that reset scale ranges and values. The scale
        ' values are written after them, so the module's values replace the handlers' defaults.
        cmbFrequenzaRete.SelectedValue = Z.Frequency
        cmbUscitaRitrasmessa.SelectedValue = Z.UscitaRitrasmessa
        cmbTipoSegnale.SelectedValue = Z.OutType
        Config.SetNumericUpDownValue(Me.txtISI, Z.StartScale)
        Config.SetNumericUpDownValue(Me.txtFSI, Z.EndScale)
        Config.SetNumericUpDownValue(Me.txtISU, Z.StartScaleAO)
        Config.SetNumericUpDownValue(Me.txtFSU, Z.EndScaleAO)
        Config.SetNumericUpDownValue(Me.txtEnergyRatio, Z.ENERGY_RATIO)
        Config.SetNumericUpDownValue(Me.txtDigRatio, Z.DIG_OUT_ENERGY_RATIO)
        Config.SetNumericUpDownValue(Me.txtEnergyAux, Z.EnergyAux)

    End Sub


    ''' <summary>
    ''' Reports valid unconditionally; no field check is done here.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Shared change handler for most inputs. cmbTA, cmbUscitaRitrasmessa and cmbTipoSegnale raise
    ''' OnTextChanged in their own handlers; chkJack raises nothing.
    ''' </summary>
    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDispari.CheckedChanged, rbNessuna.CheckedChanged, rbPari.CheckedChanged, txtFSI.ValueChanged, txtTA_Ratio.ValueChanged, cmbFrequenzaRete.SelectedIndexChanged, txtRitardoComunicazione.ValueChanged, txtIndirizzoLetto.ValueChanged, cmbBaudRate.SelectedIndexChanged, txtFSU.ValueChanged, txtISU.ValueChanged, txtISI.ValueChanged, txtEnergyRatio.ValueChanged, txtEnergyAux.ValueChanged, txtDigRatio.ValueChanged
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub cmbTA_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTA.SelectedIndexChanged
        If Me.cmbTA.SelectedIndex = 0 Then
            Me.txtTA_Ratio.Enabled = True
        Else
            Me.txtTA_Ratio.Enabled = False
            ' Setting the value also fires txtTA_Ratio.ValueChanged and so modifica, so the host
            ' is notified twice.
            Me.txtTA_Ratio.Value = 5
        End If
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub cmbUscitaRitrasmessa_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUscitaRitrasmessa.SelectedIndexChanged
        ' Picks the unit and the allowed range for the input scale start (ISI) and end (ISI's twin
        ' FSI). Both fields get the same range, and by default they are set to the range ends, so
        ' the full span is selected. For example, choosing A gives 0 to 5, with ISI = 0 and FSI =
        ' 5.
        Select Case cmbUscitaRitrasmessa.SelectedIndex
            Case 0 'V
                Me.lblUdmISI.Text = "V"
                Me.txtISI.Minimum = 0
                Me.txtISI.Maximum = 500
                Me.txtFSI.Maximum = Me.txtISI.Maximum
                Me.txtFSI.Minimum = Me.txtISI.Minimum
                Me.txtISI.Value = Me.txtISI.Minimum
                Me.txtFSI.Value = Me.txtFSI.Maximum
            Case 1 'A
                Me.lblUdmISI.Text = "A"
                Me.txtISI.Minimum = 0D
                Me.txtISI.Maximum = 5D
                Me.txtFSI.Maximum = Me.txtISI.Maximum
                Me.txtFSI.Minimum = Me.txtISI.Minimum
                Me.txtISI.Value = Me.txtISI.Minimum
                Me.txtFSI.Value = Me.txtFSI.Maximum
            Case 2 'W
                Me.lblUdmISI.Text = "W"
                Me.txtISI.Minimum = 0
                Me.txtISI.Maximum = 2500
                Me.txtFSI.Maximum = Me.txtISI.Maximum
                Me.txtFSI.Minimum = Me.txtISI.Minimum
                Me.txtISI.Value = Me.txtISI.Minimum
                Me.txtFSI.Value = Me.txtFSI.Maximum
            Case 3 'cosfi
                Me.lblUdmISI.Text = ""
                Me.txtISI.Minimum = 0
                Me.txtISI.Maximum = 1
                Me.txtFSI.Maximum = Me.txtISI.Maximum
                Me.txtFSI.Minimum = Me.txtISI.Minimum
                Me.txtISI.Value = Me.txtISI.Minimum
                Me.txtFSI.Value = Me.txtFSI.Maximum
            Case 4 'Hz
                Me.lblUdmISI.Text = "Hz"
                ' Frequency is the only case whose defaults are not the range ends: the range is
                ' 35 to 75, but the values are set to 45 and 65.
                Me.txtISI.Minimum = 35
                Me.txtISI.Maximum = 75
                Me.txtFSI.Maximum = Me.txtISI.Maximum
                Me.txtFSI.Minimum = Me.txtISI.Minimum
                Me.txtISI.Value = 45
                Me.txtFSI.Value = 65
            Case 5 'VAr
                Me.lblUdmISI.Text = "Var"
                Me.txtISI.Minimum = 0
                Me.txtISI.Maximum = 2500
                Me.txtFSI.Maximum = Me.txtISI.Maximum
                Me.txtFSI.Minimum = Me.txtISI.Minimum
                Me.txtISI.Value = Me.txtISI.Minimum
                Me.txtFSI.Value = Me.txtFSI.Maximum
        End Select

        ' The end-scale unit always mirrors the start-scale unit, including the empty unit for
        ' cosfi.
        Me.lblUdmFSI.Text = Me.lblUdmISI.Text
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub cmbTipoSegnale_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoSegnale.SelectedIndexChanged
        ' Only the maximum changes with the signal type; the minimum is left as it was. For
        ' 4-20mA, ISU is reset to its minimum, and FSU gets maximum 20 and value 20.
        Select Case cmbTipoSegnale.SelectedIndex
            Case 0 '0-10V
                Me.lblUdmISU.Text = "V"
                Me.txtISU.Maximum = 10
            Case 1 '4-20mA
                Me.lblUdmISU.Text = "mA"
                Me.txtISU.Maximum = 20
        End Select

        Me.lblUdmFSU.Text = Me.lblUdmISU.Text
        Me.txtFSU.Maximum = Me.txtISU.Maximum
        Me.txtISU.Value = Me.txtISU.Minimum
        Me.txtFSU.Value = Me.txtISU.Maximum
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        Dim m As Moduli.Modulo
        ' A fresh module is passed to receive the read data, so mModulo itself is not overwritten
        ' here.
        m = mModulo.GetNewModulo
        Me.OpAsincrona.BeginReadConfigModulo(Me.mModulo, m)
        ' ModuloResult is checked as soon as the call returns; when it is Nothing, the controls
        ' keep their current values.
        If Me.OpAsincrona.ModuloResult IsNot Nothing Then
            Me.ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        Dim m As Moduli.Modulo
        ' The module sent is a fresh one filled from the controls, so mModulo is not changed by
        ' sending.
        m = Me.mModulo.GetNewModulo
        Me.CtlToModulo(m)
        Me.OpAsincrona.BeginWriteConfigModulo(Me.mModulo, m, &H40, True)
    End Sub
#End Region

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Me.OpAsincrona.BeginReset(Me.mModulo)
    End Sub


    Private Sub chkJack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkJack.CheckedChanged
        ' This sets the shared Config flag used by other code, not a module field, so it raises no
        ' change notification.
        Config.IsJack = Me.chkJack.Checked
    End Sub

    ''' <summary>
    ''' Button images and localized captions are set when the control loads, not in the constructor.
    ''' </summary>
    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnLeggiConfig.Image = ZNET.Risorse.AppRes.Z_Download
        btnInviaConfig.Image = ZNET.Risorse.AppRes.Z_Upload
        btnLeggiConfig.Text = TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiLoc.frmModuli.InviaConfig
    End Sub
End Class
