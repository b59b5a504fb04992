''' <summary>
''' A user control that edits a ZDAQ module's configuration. ModuloToCtl fills the controls from a
''' module's baud rate, address, registers 2–7, filter, input type and flags, and CtlToModulo parses
''' them back into a module. Every edit passes through modifica, which updates the error marker on
''' regex text boxes and raises this control's TextChanged. Choosing an input type resets the limits
''' of the four scale fields and may lock them to fixed values. The toolbar buttons work on a fresh
''' module from mModulo.GetNewModulo and pass it, with mModulo, to the shared asynchronous
''' operations object.
''' </summary>
Public Class ctlZDAQ
    Implements IctlModulo


#Region "Variabili"
    ''' <summary>
    ''' Its Opzioni.BloccoBaudrate setting decides whether the baud rate combo can be changed.
    ''' </summary>
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    ''' <summary>
    ''' The module this control edits; it supplies GetNewModulo and is the target of every read,
    ''' write and reset.
    ''' </summary>
    Private mModulo As Moduli.Modulo
    ''' <summary>
    ''' Shows validation messages beside regex text boxes that hold invalid text.
    ''' </summary>
    Private mEP As New System.Windows.Forms.ErrorProvider(Me)
#End Region

#Region "Costruttori"
    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m
        ' All combos are filled before ModuloToCtl runs, so that the module's values can be
        ' selected in them.
        Config.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)

        ' Names are added in array order, so combo index i is IngressiAnalogici(i); TipoIngresso
        ' and the input type handler rely on this match.
        For i As Integer = 0 To Config.Costante.IngressiAnalogici.Length - 1
            cmbTipoIngresso.Items.Add(Config.Costante.IngressiAnalogici(i).Nome)
        Next
        Config.SetDataSourceCombo(cmbFiltro, Config.Tabelle.FiltroIngressoAnalogico)

        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ModuloToCtl(m)
    End Sub
#End Region

#Region "Proprietà"

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), System.ComponentModel.Browsable(False)> Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' Returns Nothing in design mode, so the designer never reaches
            ' Config.OperazioniAsincrone.
            If Me.DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property


#End Region

#Region "Eventi"
    Public Sub CtlToModulo(ByVal m As Moduli.Modulo) Implements IctlModulo.CtlToModulo
        ' CType throws if the module is not a ZDAQ.
        Dim mm As Moduli.ZDAQ = CType(m, Moduli.ZDAQ)
        mm.BaudRate = CInt(cmbBaudRate.SelectedValue)
        mm.IndirizzoReg = Integer.Parse(txtIndirizzoLetto.Text)
        ' Register mapping: 5 start of scale, 4 full scale, 3 measure start, 2 measure full scale,
        ' 6 span, 7 zero. Short.Parse throws on empty, non-numeric or out-of-range text.
        mm.Registri(5).Valore = Short.Parse(txtISCALA.Text)
        mm.Registri(4).Valore = Short.Parse(txtFSCALA.Text)
        mm.Registri(3).Valore = Short.Parse(txtISCAM.Text)
        mm.Registri(2).Valore = Short.Parse(txtFSCAM.Text)
        mm.Registri(6).Valore = Short.Parse(txtSpan.Text)
        mm.Registri(7).Valore = Short.Parse(txtZero.Text)
        mm.Filtro = CInt(cmbFiltro.SelectedValue)
        ' The input type is stored as the combo index, which works only because the combo follows
        ' the IngressiAnalogici order.
        mm.TipoIngresso = cmbTipoIngresso.SelectedIndex
        mm.Flag(mm.EPRFLG.EstrazioneRadice) = chkEstrazioneRadice.Checked
        mm.Flag(mm.EPRFLG.QuatteroFili) = chkQuattroFili.Checked
        mm.Flag(mm.EPRFLG.RilevamentoRotturaSensore) = chkRotturaSensore.Checked
        mm.Flag(mm.EPRFLG.ModbusAslowedFixedResponseTime) = chkRitardoRisposta.Checked

    End Sub

    Public Sub ModuloToCtl(ByVal m As Moduli.Modulo) Implements IctlModulo.ModuloToCtl
        Dim mm As Moduli.ZDAQ = CType(m, Moduli.ZDAQ)
        ' Span and zero limits are set before their text, so the loaded values fall inside the
        ' range.
        txtSpan.Minimum = mm.Registri(6).Min
        txtSpan.Maximum = mm.Registri(6).Max
        txtZero.Minimum = mm.Registri(7).Min
        txtZero.Maximum = mm.Registri(7).Max
        cmbBaudRate.SelectedValue = mm.BaudRate
        txtIndirizzoLetto.Text = mm.IndirizzoReg.ToString
        ' Scale registers are loaded only for input types 0–2. For any other type the four fields
        ' keep their earlier text, unless the input type handler overwrites them.
        If mm.TipoIngresso < 3 Then
            txtISCALA.Text = mm.Registri(5).Valore.ToString
            txtFSCALA.Text = mm.Registri(4).Valore.ToString
            txtISCAM.Text = mm.Registri(3).Valore.ToString
            txtFSCAM.Text = mm.Registri(2).Valore.ToString
        End If
        txtSpan.Text = mm.Registri(6).Valore.ToString
        txtZero.Text = mm.Registri(7).Valore.ToString

        ' If the index changes, this fires cmbTipoIngresso_SelectedIndexChanged, which sets the
        ' scale limits and may replace the scale text loaded above.
        cmbTipoIngresso.SelectedIndex = mm.TipoIngresso
        cmbFiltro.SelectedValue = mm.Filtro
        chkEstrazioneRadice.Checked = mm.Flag(mm.EPRFLG.EstrazioneRadice)
        chkQuattroFili.Checked = mm.Flag(mm.EPRFLG.QuatteroFili)
        chkRotturaSensore.Checked = mm.Flag(mm.EPRFLG.RilevamentoRotturaSensore)
        chkRitardoRisposta.Checked = mm.Flag(mm.EPRFLG.ModbusAslowedFixedResponseTime)
    End Sub

    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            ' Only the four scale fields are checked. Span, zero and address are not part of this
            ' result.
            Return txtFSCALA.IsValid AndAlso _
                   txtISCALA.IsValid AndAlso _
                   txtFSCAM.IsValid AndAlso _
                   txtISCAM.IsValid
        End Get
    End Property

#Region "Gestione Eventi Controllo"
    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
     txtFSCALA.TextChanged, _
     txtISCALA.TextChanged, _
     txtFSCAM.TextChanged, _
     txtISCAM.TextChanged, _
     txtSpan.ValueChanged, _
     txtZero.ValueChanged, _
     txtIndirizzoLetto.ValueChanged, _
     cmbBaudRate.SelectedIndexChanged, _
     cmbFiltro.SelectedIndexChanged, _
     cmbTipoIngresso.SelectedIndexChanged, _
     chkEstrazioneRadice.CheckedChanged, _
     chkQuattroFili.CheckedChanged, _
     chkRotturaSensore.CheckedChanged, _
     chkRitardoRisposta.CheckedChanged
        ' Senders of other types skip validation, but every call still raises TextChanged. Direct
        ' calls pass Nothing for e.
        If TypeOf (sender) Is Landador.Controlli.RegExTextBox2 Then
            Dim ctl As Landador.Controlli.RegExTextBox2 = CType(sender, Landador.Controlli.RegExTextBox2)
            If ctl.IsValid Then
                mEP.SetError(ctl, String.Empty)
            Else
                mEP.SetError(ctl, ctl.GetErrorMessage)
            End If
        End If
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub cmbTipoIngresso_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipoIngresso.SelectedIndexChanged
        Dim idx As Integer = cmbTipoIngresso.SelectedIndex
        txtFSCAM.MinValue = Config.Costante.IngressiAnalogici(idx).FSmin.ToString
        txtFSCAM.MaxValue = Config.Costante.IngressiAnalogici(idx).FSmax.ToString

        txtISCAM.MinValue = Config.Costante.IngressiAnalogici(idx).ISmin.ToString
        txtISCAM.MaxValue = Config.Costante.IngressiAnalogici(idx).ISmax.ToString

        Dim fisso As Boolean = Config.Costante.IngressiAnalogici(idx).Fisso
        If fisso Then
            ' For a fixed type the scale value gets min = max = the constant. For example,
            ' FondoScala 100 makes "100" the only valid full-scale text, and the field is then
            ' disabled.
            txtFSCAM.Text = Config.Costante.IngressiAnalogici(idx).FondoScala.ToString
            txtFSCALA.MinValue = txtFSCAM.Text
            txtFSCALA.MaxValue = txtFSCAM.Text
            txtFSCALA.Text = txtFSCAM.Text

            txtISCAM.Text = Config.Costante.IngressiAnalogici(idx).InizioScala.ToString
            txtISCALA.MinValue = txtISCAM.Text
            txtISCALA.MaxValue = txtISCAM.Text
            txtISCALA.Text = txtISCAM.Text
        Else
            txtFSCALA.MinValue = "-32000"
            txtFSCALA.MaxValue = "32000"
            ' Validates again so the error marker reflects the new ±32000 limits.
            modifica(txtFSCALA, Nothing)

            txtISCALA.MinValue = "-32000"
            txtISCALA.MaxValue = "32000"
            modifica(txtISCALA, Nothing)
        End If
        txtFSCALA.Enabled = Not fisso
        txtFSCAM.Enabled = Not fisso

        txtISCALA.Enabled = Not fisso
        txtISCAM.Enabled = Not fisso
        lblUdMFS.Text = Config.Costante.IngressiAnalogici(idx).UdM
        lblUdMIS.Text = lblUdMFS.Text

        ' All four fields are validated at the end of both branches, and the host is notified.
        modifica(txtFSCALA, Nothing)
        modifica(txtFSCAM, Nothing)
        modifica(txtISCALA, Nothing)
        modifica(txtISCAM, Nothing)
    End Sub

#End Region

#Region "Gestione Eventi Toolbar"
    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        Dim m As Moduli.Modulo = mModulo.GetNewModulo
        ' The result is loaded only when ModuloResult is set. Otherwise the controls keep their
        ' current values.
        OpAsincrona.BeginReadConfigModulo(mModulo, m)
        If Not OpAsincrona.ModuloResult Is Nothing Then
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        Dim m As Moduli.Modulo = mModulo.GetNewModulo()
        ' The edited values go into a fresh module, not into mModulo, which is passed alongside it
        ' as the target.
        CtlToModulo(m)
        OpAsincrona.BeginWriteConfigModulo(mModulo, m, 64, True)
    End Sub


    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub

#End Region

#End Region

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets the toolbar images and the localized button texts at load time.
        Me.btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        Me.btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub

End Class
