' A Windows Forms user control that edits the serial settings and the input and output scaling of
' a Z204 module. Values go from a Modulo into the controls through ModuloToCtl, which runs at
' construction and after a read. They go back through CtlToModulo before a write. Any edit raises
' TextChanged for the host. The input scale and output set combos also change the field limits and
' which output fields are enabled. Read, write and reset go through the shared object returned by
' OpAsincrona, which is Nothing in design mode.
Imports ZNET.Moduli
Imports ZNET.Moduli.Z204
Imports Landador.Utility

Partial Public Class ctlZ204
    Implements IctlModulo

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    ''' <summary>
    ''' This is the module being edited. It is the device passed to read, write and reset, and it
    ''' supplies fresh Modulo instances for them.
    ''' </summary>
    Private mModulo As Modulo

#Region " Costruttore "

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        mTws = t
        mLog = l
        mModulo = m
        ' Inserimento valori nelle combo
        Config.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)

        ' The combos are bound before ModuloToCtl runs, so that assigning SelectedValue there can
        ' find the stored values among the items.
        Config.SetDataSourceCombo(cmbInputScale, Config.TabLingua.Z204_InputScale)
        Config.SetDataSourceCombo(cmbOutSet, Config.TabLingua.Z204_OutSet)
        '
        ' Blocco combo per protezione
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate
        ' Inserimento valori nei controls
        ModuloToCtl(m)
    End Sub

#End Region

#Region " Accesso ai dati dei moduli "
    Public Sub CtlToModulo(ByVal m As Modulo)
        ' CType throws InvalidCastException when m is not a Z204.
        Dim tmp As Z204 = CType(m, Z204)

        tmp.BaudRate = CInt(cmbBaudRate.SelectedValue)
        tmp.IndirizzoReg = Integer.Parse(txtIndirizzoLetto.Text)
        tmp.RitardoComunicazione = txtRitardoComunicazione.Value
        ' rbNessuna maps to 0 and rbPari to 1. Any other state maps to 2, the same encoding the
        ' Select Case in ModuloToCtl reads back.
        If rbNessuna.Checked Then
            tmp.Parità = 0
        ElseIf rbPari.Checked Then
            tmp.Parità = 1
        Else
            tmp.Parità = 2
        End If
        tmp.InputScale = CShort(cmbInputScale.SelectedValue)
        tmp.OutSet = CShort(cmbOutSet.SelectedValue)
        ' Decimal.ToSingle keeps only about seven significant digits, so very precise entries are
        ' rounded when stored.
        tmp.InputStart = Decimal.ToSingle(txtISI.Value)
        tmp.InputStop = Decimal.ToSingle(txtFSI.Value)
        tmp.CurrentOutStart = Decimal.ToSingle(txtISUCurrent.Value)
        tmp.CurrentOutStop = Decimal.ToSingle(txtFSUCurrent.Value)
        tmp.VoltageOutStart = Decimal.ToSingle(txtISUVoltage.Value)
        tmp.VoltageOutStop = Decimal.ToSingle(txtFSUVoltage.Value)

    End Sub

    Public Sub ModuloToCtl(ByVal m As Modulo)
        Dim tmp As Z204 = CType(m, Z204)

        cmbBaudRate.SelectedValue = tmp.BaudRate
        Config.SetNumericUpDownValue(txtIndirizzoLetto, tmp.IndirizzoReg)
        Config.SetNumericUpDownValue(txtRitardoComunicazione, tmp.RitardoComunicazione)
        '
        Select Case tmp.Parità
            ' A parity outside 0 to 2 matches no case and leaves the radio buttons as they were.
            Case 0
                rbNessuna.Checked = True
            Case 1
                rbPari.Checked = True
            Case 2
                rbDispari.Checked = True
        End Select
        '
        cmbInputScale.SelectedValue = tmp.InputScale
        cmbOutSet.SelectedValue = tmp.OutSet
        ' These values are set after cmbInputScale, so its handler has already applied the
        ' matching limits. For example, scale index 1 caps both fields at 500 before the stored
        ' start and stop are written.
        Config.SetNumericUpDownValue(txtISI, tmp.InputStart)
        Config.SetNumericUpDownValue(txtFSI, tmp.InputStop)
        Config.SetNumericUpDownValue(txtISUCurrent, tmp.CurrentOutStart)
        Config.SetNumericUpDownValue(txtFSUCurrent, tmp.CurrentOutStop)
        Config.SetNumericUpDownValue(txtISUVoltage, tmp.VoltageOutStart)
        Config.SetNumericUpDownValue(txtFSUVoltage, tmp.VoltageOutStop)
    End Sub

#End Region

#Region " Controllo per l'abilitazione dell'invio dei comandi e della memorizzazione dei canali"

    ''' <summary>
    ''' This always returns True, so this control never blocks the host from sending or storing.
    ''' Limits come only from the NumericUpDown ranges.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements ZNET.IctlModulo.IsOK
        Get
            ' I controlli sono già fatti in inserimento dati, non è necessario ripeterli
            Return True
        End Get
    End Property

#End Region

    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    cmbBaudRate.SelectedIndexChanged, _
    rbDispari.CheckedChanged, _
    rbNessuna.CheckedChanged, _
    rbPari.CheckedChanged, _
    txtRitardoComunicazione.ValueChanged, _
    txtIndirizzoLetto.ValueChanged, _
    txtISI.ValueChanged, _
    txtISUCurrent.ValueChanged, _
    txtFSUCurrent.ValueChanged, _
    txtISUVoltage.ValueChanged, _
    txtFSUVoltage.ValueChanged, _
    txtFSI.ValueChanged

        ' Raising TextChanged tells the host that the configuration was edited. The two scale
        ' combos have their own handlers and raise it themselves.
        OnTextChanged(EventArgs.Empty)

    End Sub

    ' Scelgo il valore iniziale e finale della scala applicata al modulo
    ' usando come punto di riferimento quanto scritto sul manuale
    Private Sub cmbInputScale_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInputScale.SelectedIndexChanged

        ' For example, index 2 gives both the start and the full-scale input fields a range of 0
        ' to 850. An index outside 0 to 3, such as -1, keeps the previous maximum.
        Select Case cmbInputScale.SelectedIndex
            Case 0
                txtISI.Maximum = 150D
            Case 1
                txtISI.Maximum = 500D
            Case 2
                txtISI.Maximum = 850D
            Case 3
                txtISI.Maximum = 1200D
        End Select
        txtISI.Minimum = 0D
        ' The full-scale field copies the start field's range so both fields always accept the
        ' same interval.
        txtFSI.Maximum = txtISI.Maximum
        txtFSI.Minimum = txtISI.Minimum
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub cmbOutSet_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOutSet.SelectedIndexChanged

        ' Index 0 enables the current start and stop fields and disables the voltage ones. Any
        ' other index, including -1, does the opposite.
        Dim current As Boolean = (cmbOutSet.SelectedIndex = 0)
        txtISUCurrent.Enabled = current
        txtFSUCurrent.Enabled = current
        txtISUVoltage.Enabled = Not current
        txtFSUVoltage.Enabled = Not current
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        ' The read fills a fresh module. The controls are refreshed only when ModuloResult is not
        ' Nothing.
        Dim newm As Modulo = mModulo.GetNewModulo

        OpAsincrona.BeginReadConfigModulo(mModulo, newm)

        If OpAsincrona.ModuloResult IsNot Nothing Then
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        ' The controls are copied into a fresh module, so mModulo itself keeps its values while
        ' the write uses the edited copy.
        Dim m As Modulo = mModulo.GetNewModulo

        CtlToModulo(m)

        OpAsincrona.BeginWriteConfigModulo(mModulo, m, 64, True)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub

    Private Sub chkJack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkJack.CheckedChanged
        ' This sets a shared flag in Config, so it affects every reader of Config.IsJack, not only
        ' this control.
        Config.IsJack = chkJack.Checked
    End Sub

    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '
        ' Inizializzazione pulsanti in alto a destra
        '
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub

#Region " Proprietà per accedere al modulo asincrono "

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
   System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), _
   System.ComponentModel.Browsable(False)> _
   Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In design mode this returns Nothing, so the designer never reaches Config. The
            ' attributes hide the property from serialization, IntelliSense and the property grid.
            If Not Me.DesignMode Then
                Return Config.OperazioniAsincrone
            Else
                Return Nothing
            End If
        End Get
    End Property

#End Region

End Class
