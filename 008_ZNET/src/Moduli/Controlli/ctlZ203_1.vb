' Implements a WinForms user control that edits the settings of a Z203_1 module. ModuloToCtl
' copies the module's fields into combos, numeric boxes and radio buttons, and CtlToModulo copies
' them back, casting the Modulo to Z203_1. Nearly every edit raises the control's TextChanged
' event, so a host can tell that something changed. The read, send and reset buttons pass the
' module to the asynchronous operations object held in Config. Reading repaints the control from
' the result, and sending first fills a fresh module from the control.
Imports Landador.Utility
Imports System.ComponentModel
Imports Landador.McLog
Imports Landador.Utils
Imports Landador.Extensions

Namespace Moduli.Controlli
Public Class ctlZ203_1
    Implements IctlModulo

    Dim mTws As TWS
    Dim mLog As Landador.McLog.Log
    Dim mModulo As Modulo


    ''' <summary>
    ''' Hidden from the designer and its serializer. In design mode it returns Nothing, so Config is
    ''' not touched there. At run time it returns the shared Config.OperazioniAsincrone.
    ''' </summary>
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona As AsyncOp
        Get
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    ''' <summary>
    ''' The combo items and data sources are filled before ModuloToCtl runs, because assigning
    ''' SelectedValue can only match values that are already in a data source.
    ''' </summary>
    Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Limits the module address that can be entered to 250.
        txtIndirizzoLetto.Maximum = 250

        ' Add any initialization after the InitializeComponent() call.
        mTws = t
        mLog = l
        mModulo = m

        ' Si goes to index 0 and No to index 1. ModuloToCtl and cmbTA_SelectedIndexChanged rely on
        ' these positions.
        Dim lista As String() = {Landador.Testi.TestiComuni.Si, Landador.Testi.TestiComuni.No}
        For i As Integer = 0 To lista.Length - 1
            cmbTA.Items.Add(lista(i))
        Next

        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbFrequenzaRete, Config.TabLingua.Z203_1_Frequenza)
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbUscitaRitrasmessa, Config.TabLingua.Z203_1_GrandezzaRitrasmessa)
        Landador.Utils.ControlUtils.SetDataSourceCombo(cmbTipoSegnale, Config.TabLingua.Z203_1_TipoUscita)


        ' When the options lock the baud rate, the combo still shows the module's value but cannot
        ' be edited.
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ModuloToCtl(m)
    End Sub

    ''' <summary>
    ''' A version of -1 means none and clears the label. TextChanged is raised only when the shown
    ''' text actually differs.
    ''' </summary>
    Private Sub setVersion(ByVal m As Modulo)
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
    ''' Parses a version label: "12" gives 12, "-3" gives 0, and "" or "abc" gives -1. An empty
    ''' label therefore turns back into the -1 that setVersion treats as no version.
    ''' </summary>
    Private Function getVersionFromString(ByVal versionStr As String) As Integer
        Dim verNum As Integer
        If versionStr.IsNotEmptyOrWhiteSpace AndAlso Integer.TryParse(versionStr, verNum) Then
            If verNum < 0 Then verNum = 0
            Return verNum
        End If
        Return -1
    End Function

    Private Sub getVersion(m As Modulo)
        m.HardwareVersion = getVersionFromString(lblVerHW.Text)
        m.FirmwareVersion = getVersionFromString(lblVerFW.Text)
    End Sub

    ''' <summary>
    ''' DirectCast throws if m is not a Z203_1. The versions are read back from the labels, not from
    ''' any input box.
    ''' </summary>
    Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
        With DirectCast(m, Z203_1)
            getVersion(m)
            .BaudRate = Me.cmbBaudRate.SelectedValue
            .IndirizzoReg = Convert.ToInt32(Me.txtIndirizzoLetto.Value)
            .RitardoComunicazione = txtRitardoComunicazione.Value
            ' The radio buttons map to parity codes: none is 0, even is 1, and anything else is 2.
            If Me.rbNessuna.Checked Then
                .Parity = 0
            ElseIf Me.rbPari.Checked Then
                .Parity = 1
            Else
                .Parity = 2
            End If

            .TA_Ratio = txtTA_Ratio.Value
            .UscitaRitrasmessa = Me.cmbUscitaRitrasmessa.SelectedIndex
            .Frequency = CType(cmbFrequenzaRete.SelectedValue, Short)
            ' This replaces the SelectedIndex stored a few lines above, so the module receives the
            ' combo's value and not its position.
            .UscitaRitrasmessa = cmbUscitaRitrasmessa.SelectedValue
            .OutType = cmbTipoSegnale.SelectedValue

            .StartScale = txtISI.Value
            .EndScale = txtFSI.Value
            .StartScaleAO = txtISU.Value
            .EndScaleAO = txtFSU.Value
            .ENERGY_RATIO = Me.txtEnergyRatio.Value
            .DIG_OUT_ENERGY_RATIO = Me.txtDigRatio.Value

        End With
    End Sub

    ''' <summary>
    ''' The combos are set before the scale boxes. Their SelectedIndexChanged handlers reset the
    ''' ISI/FSI and ISU/FSU ranges and values to defaults, and the SetValue calls below then
    ''' overwrite those defaults with the module's values.
    ''' </summary>
    Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
        With DirectCast(m, Z203_1)
            setVersion(m)

            Me.cmbBaudRate.SelectedValue = .BaudRate
            Me.txtIndirizzoLetto.SetValue(.IndirizzoReg)
            txtRitardoComunicazione.SetValue(.RitardoComunicazione)
            ' A parity outside 0 to 2 leaves the radio buttons unchanged.
            Select Case .Parity
                Case 0 : Me.rbNessuna.Checked = True
                Case 1 : Me.rbPari.Checked = True
                Case 2 : Me.rbDispari.Checked = True
            End Select

            Me.txtTA_Ratio.SetValue(Decimal.Parse(.TA_Ratio.ToString))
            ' A ratio of exactly 5 selects No (index 1). Its handler then disables the ratio box
            ' and forces it to 5. Any other ratio selects Si and leaves the box editable.
            If .TA_Ratio = 5 Then
                Me.cmbTA.SelectedIndex = 1
            Else
                Me.cmbTA.SelectedIndex = 0
            End If
            Me.cmbFrequenzaRete.SelectedValue = .Frequency
            Me.cmbUscitaRitrasmessa.SelectedValue = .UscitaRitrasmessa
            Me.cmbTipoSegnale.SelectedValue = .OutType
            Me.txtISI.SetValue(.StartScale)
            Me.txtFSI.SetValue(.EndScale)
            Me.txtISU.SetValue(.StartScaleAO)
            Me.txtFSU.SetValue(.EndScaleAO)
            txtEnergyRatio.SetValue(.ENERGY_RATIO)
            Me.txtDigRatio.SetValue(.DIG_OUT_ENERGY_RATIO)

        End With
    End Sub

    ''' <summary>
    ''' Always reports the control as valid.
    ''' </summary>
    Public ReadOnly Property IsOK As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Shared handler for the plain input controls. cmbTA, cmbUscitaRitrasmessa and cmbTipoSegnale
    ''' have their own handlers, which also raise TextChanged.
    ''' </summary>
    Private Sub modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFSI.ValueChanged, rbNessuna.CheckedChanged, rbPari.CheckedChanged, rbDispari.CheckedChanged, txtIndirizzoLetto.ValueChanged, txtRitardoComunicazione.ValueChanged, txtTA_Ratio.ValueChanged, cmbBaudRate.SelectedIndexChanged, txtFSU.ValueChanged, cmbFrequenzaRete.SelectedIndexChanged, txtEnergyRatio.ValueChanged, txtDigRatio.ValueChanged, txtISU.ValueChanged, txtISI.ValueChanged
        OnTextChanged(EventArgs.Empty)
    End Sub


    Private Sub cmbTA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTA.SelectedIndexChanged
        If Me.cmbTA.SelectedIndex = 0 Then
            Me.txtTA_Ratio.Enabled = True
        Else
            txtTA_Ratio.Enabled = False
            ' Setting Value also triggers modifica through txtTA_Ratio.ValueChanged.
            txtTA_Ratio.Value = 5
        End If
        OnTextChanged(EventArgs.Empty)
    End Sub


    Private Sub cmbUscitaRitrasmessa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUscitaRitrasmessa.SelectedIndexChanged
        ' Each retransmitted quantity sets the unit and the range for both ISI and FSI, then
        ' resets them to the full range. For example, index 4 gives Hz with a range of 35 to 75,
        ' and it starts at 45 and 65 instead of the limits. An index outside 0 to 5 keeps the
        ' previous ranges.
        Select Case Me.cmbUscitaRitrasmessa.SelectedIndex
            Case 0
                Me.lblUdmISI.Text = "V"
                Me.txtISI.Minimum = 0
                Me.txtISI.Maximum = 500
                Me.txtFSI.Maximum = Me.txtISI.Maximum
                Me.txtFSI.Minimum = Me.txtISI.Minimum
                Me.txtISI.Value = txtISI.Minimum
                Me.txtFSI.Value = txtFSI.Maximum

            Case 1
                Me.lblUdmISI.Text = "A"
                Me.txtISI.Minimum = 0
                Me.txtISI.Maximum = 5
                Me.txtFSI.Maximum = Me.txtISI.Maximum
                Me.txtFSI.Minimum = Me.txtISI.Minimum
                Me.txtISI.Value = txtISI.Minimum
                Me.txtFSI.Value = txtFSI.Maximum

            Case 2
                Me.lblUdmISI.Text = "W"
                Me.txtISI.Minimum = 0
                Me.txtISI.Maximum = 2500
                Me.txtFSI.Maximum = Me.txtISI.Maximum
                Me.txtFSI.Minimum = Me.txtISI.Minimum
                Me.txtISI.Value = txtISI.Minimum
                Me.txtFSI.Value = txtFSI.Maximum
            Case 3
                Me.lblUdmISI.Text = ""
                Me.txtISI.Minimum = 0
                Me.txtISI.Maximum = 1
                Me.txtFSI.Maximum = Me.txtISI.Maximum
                Me.txtFSI.Minimum = Me.txtISI.Minimum
                Me.txtISI.Value = txtISI.Minimum
                Me.txtFSI.Value = txtFSI.Maximum
            Case 4
                Me.lblUdmISI.Text = "Hz"
                Me.txtISI.Minimum = 35
                Me.txtISI.Maximum = 75
                Me.txtFSI.Maximum = Me.txtISI.Maximum
                Me.txtFSI.Minimum = Me.txtISI.Minimum
                Me.txtISI.Value = 45
                Me.txtFSI.Value = 65

            Case 5
                Me.lblUdmISI.Text = "Var"
                Me.txtISI.Minimum = 0
                Me.txtISI.Maximum = 2500
                Me.txtFSI.Maximum = Me.txtISI.Maximum
                Me.txtFSI.Minimum = Me.txtISI.Minimum
                Me.txtISI.Value = txtISI.Minimum
                Me.txtFSI.Value = txtFSI.Maximum

        End Select
        ' The end-scale unit always mirrors the start-scale unit.
        Me.lblUdmFSI.Text = Me.lblUdmISI.Text
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub cmbTipoSegnale_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipoSegnale.SelectedIndexChanged
        ' Index 0 is volts with a maximum of 10, and index 1 is milliamps with a maximum of 20.
        ' The minimum is left as it is. Afterwards ISU goes to its minimum and FSU to the shared
        ' maximum.
        Select Case Me.cmbTipoSegnale.SelectedIndex
            Case 0
                Me.lblUdmISU.Text = "V"
                Me.txtISU.Maximum = 10
            Case 1
                Me.lblUdmISU.Text = "mA"
                Me.txtISU.Maximum = 20
        End Select
        Me.lblUdmFSU.Text = Me.lblUdmISU.Text
        Me.txtFSU.Maximum = txtISU.Maximum
        txtISU.Value = txtISU.Minimum
        txtFSU.Value = txtISU.Maximum
        OnTextChanged(EventArgs.Empty)
    End Sub


    ''' <summary>
    ''' Sends mModulo and a new empty module to BeginReadConfigModulo. If a result comes back, the
    ''' hardware version is copied from the current module onto mod1, and the firmware version is
    ''' taken from the value of register 4. The control is then repainted from ModuloResult.
    ''' </summary>
    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        Dim mod1 As Modulo = mModulo.GetNewModulo
        OpAsincrona.BeginReadConfigModulo(mModulo, mod1)
        If OpAsincrona.ModuloResult IsNot Nothing Then
            mod1.HardwareVersion = mModulo.HardwareVersion
            mod1.FirmwareVersion = mod1.Registri(4).Valore
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub

    ''' <summary>
    ''' The configuration is written from a fresh module filled from the control. mModulo itself is
    ''' not changed here.
    ''' </summary>
    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        Dim mod1 As Modulo = mModulo.GetNewModulo
        CtlToModulo(mod1)
        OpAsincrona.BeginWriteConfigModulo(mModulo, mod1)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub
    Private Sub chkJack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkJack.CheckedChanged
        ' Writes a global Config flag, so the choice affects everything else that reads
        ' Config.IsJack.
        Config.IsJack = chkJack.Checked
    End Sub


    ''' <summary>
    ''' Sets the download and upload images and the localized button captions when the control
    ''' loads.
    ''' </summary>
    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload

        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub
End Class
End Namespace
