' A user control for viewing and editing a ZPID module's configuration. The constructor fills the
' combo boxes and loads the module; ModuloToCtl and CtlToModulo then copy the same fixed register
' slots and flags between the module and the controls, in opposite directions. Every edit passes
' through Modifica, which refreshes the error indicator and raises the control's TextChanged for
' the host, while IsOK reports whether the validated boxes are acceptable. Choosing an input type
' rewrites the scale limits and may lock the scale fields. The buttons read, write or reset the
' device through the shared asynchronous operation object.
Imports Landador

Public Class ctlZPID
    Implements IctlModulo

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As ZNET.Moduli.Modulo
    ''' <summary>
    ''' Shows the per-box validation messages that Modifica sets or clears.
    ''' </summary>
    Private mEP As New ErrorProvider(Me)

    Public Sub New(ByVal t As TWS, ByVal m As ZNET.Moduli.Modulo, ByVal l As Landador.McLog.Log)
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m

        ' The combos must be filled before ModuloToCtl sets SelectedValue and SelectedIndex. Input
        ' types are added in array order, so a SelectedIndex is also an index into
        ' IngressiAnalogici.
        Config.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)
        Dim k As Int32
        For k = 0 To Config.Costante.IngressiAnalogici.Length - 1
            cmbTipoIngresso.Items.Add(Config.Costante.IngressiAnalogici(k).Nome)
        Next
        Config.SetDataSourceCombo(Me.cmbFiltro, Config.Tabelle.FiltroIngressoAnalogico)

        ' CtlToModulo still copies the baud rate when the combo is locked, so the module keeps the
        ' loaded value.
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate
        ' Setting control values here raises the same change events as user edits, so Modifica and
        ' the input-type handler also run during construction.
        ModuloToCtl(m)
    End Sub

    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)> _
    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp Implements IctlModulo.OpAsincrona
        Get
            ' At design time it returns Nothing, so the designer never reaches Config; at run time
            ' every caller shares Config.OperazioniAsincrone.
            If Me.DesignMode Then Return Nothing Else Return Config.OperazioniAsincrone
        End Get
    End Property

    ''' <summary>
    ''' Throws InvalidCastException unless m is a ZPID. The register index used for each box must
    ''' match the one in ModuloToCtl, or values would cross over on a read and write round trip.
    ''' </summary>
    Public Sub CtlToModulo(ByVal m As ZNET.Moduli.Modulo) Implements IctlModulo.CtlToModulo
        With DirectCast(m, ZNET.Moduli.ZPID)
            .BaudRate = cmbBaudRate.SelectedValue
            .IndirizzoReg = txtIndirizzoLetto.Text

            'Ingresso Analogico
            .Registri(5).Valore = txtISCALA.Text
            .Registri(4).Valore = txtFSCALA.Text
            .Registri(3).Valore = txtISCAM.Text
            .Registri(2).Valore = txtFSCAM.Text

            .Registri(6).Valore = txtSpan.Text
            .Registri(7).Valore = txtZero.Text
            .Filtro = cmbFiltro.SelectedValue
            ' Stores the combo index, relying on the items being in IngressiAnalogici order.
            .TipoIngresso = cmbTipoIngresso.SelectedIndex

            .Registri(11).Valore = txtSETPOINT.Text
            .Registri(12).Valore = txtGAIN.Text
            .Registri(13).Valore = txtINTTIME.Text
            .Registri(14).Valore = txtDERTIME.Text

            .Registri(16).Valore = txtOUTHLIM.Text
            .Registri(17).Valore = txtOUTLLIM.Text

            .Registri(15).Valore = txtMANRST.Text
            .Registri(18).Valore = txtOUTPUT.Text

            .Registri(9).Valore = txtTIMEOUT.Text

            .Flag(ZNET.Moduli.ZPID.EPRFLG.EPRADR) = chkEstrazioneRadice.Checked
            .Flag(ZNET.Moduli.ZPID.EPRFLG.EPRTC) = chkQuattroFili.Checked
            .Flag(ZNET.Moduli.ZPID.EPRFLG.EPRRS) = chkRotturaSensore.Checked
            .Flag(ZNET.Moduli.ZPID.EPRFLG.EPROH) = chkOutput4_20.Checked
            .Flag(ZNET.Moduli.ZPID.EPRFLG.EPRSR) = chkRipristinoRegistri.Checked
            .Flag(ZNET.Moduli.ZPID.EPRFLG.EPRZT) = chkResetTimer.Checked
            .Flag(ZNET.Moduli.ZPID.EPRFLG.EPRDT) = chkRitardoRisposta.Checked
            .Flag(ZNET.Moduli.ZPID.EPRFLG.EPRAS) = chkAutomatico.Checked
            .Flag(ZNET.Moduli.ZPID.EPRFLG.EPRRA) = chkAzioneInversa.Checked
        End With
    End Sub
    ''' <summary>
    ''' Register limits for span and zero are applied before their text, so the loaded value is
    ''' checked against this module's range.
    ''' </summary>
    Public Sub ModuloToCtl(ByVal m As ZNET.Moduli.Modulo) Implements IctlModulo.ModuloToCtl
        With DirectCast(m, ZNET.Moduli.ZPID)
            txtSpan.Minimum = .Registri(6).Min
            txtSpan.Maximum = .Registri(6).Max
            txtZero.Minimum = .Registri(7).Min
            txtZero.Maximum = .Registri(7).Max

            cmbBaudRate.SelectedValue = .BaudRate
            txtIndirizzoLetto.Text = .IndirizzoReg.ToString
            ' For other input types the scale boxes keep their current text, or the fixed values
            ' the input-type handler writes when the selection changes below.
            If .TipoIngresso < 3 Then ' non per termocoppia e PT1000
                'Ingresso Analogico
                txtISCALA.Text = .Registri(5).Valore.ToString
                txtFSCALA.Text = .Registri(4).Valore.ToString
                txtISCAM.Text = .Registri(3).Valore.ToString
                txtFSCAM.Text = .Registri(2).Valore.ToString
            End If

            txtSpan.Text = .Registri(6).Valore.ToString
            txtZero.Text = .Registri(7).Valore.ToString
            cmbFiltro.SelectedValue = .Filtro
            ' This raises cmbTipoIngresso_SelectedIndexChanged only when the index actually
            ' changes. That handler then resets the scale limits and, for fixed types, overwrites
            ' the scale text.
            cmbTipoIngresso.SelectedIndex = .TipoIngresso

            txtSETPOINT.Text = .Registri(11).Valore.ToString
            txtGAIN.Text = .Registri(12).Valore.ToString
            txtINTTIME.Text = .Registri(13).Valore.ToString
            txtDERTIME.Text = .Registri(14).Valore.ToString

            txtOUTHLIM.Text = .Registri(16).Valore.ToString
            txtOUTLLIM.Text = .Registri(17).Valore.ToString

            txtMANRST.Text = .Registri(15).Valore.ToString
            txtOUTPUT.Text = .Registri(18).Valore.ToString

            txtTIMEOUT.Text = .Registri(9).Valore.ToString

            chkEstrazioneRadice.Checked = .Flag(ZNET.Moduli.ZPID.EPRFLG.EPRADR)
            chkQuattroFili.Checked = .Flag(ZNET.Moduli.ZPID.EPRFLG.EPRTC)
            chkRotturaSensore.Checked = .Flag(ZNET.Moduli.ZPID.EPRFLG.EPRRS)
            chkOutput4_20.Checked = .Flag(ZNET.Moduli.ZPID.EPRFLG.EPROH)
            chkRipristinoRegistri.Checked = .Flag(ZNET.Moduli.ZPID.EPRFLG.EPRSR)
            chkResetTimer.Checked = .Flag(ZNET.Moduli.ZPID.EPRFLG.EPRZT)
            chkRitardoRisposta.Checked = .Flag(ZNET.Moduli.ZPID.EPRFLG.EPRDT)
            chkAutomatico.Checked = .Flag(ZNET.Moduli.ZPID.EPRFLG.EPRAS)
            chkAzioneInversa.Checked = .Flag(ZNET.Moduli.ZPID.EPRFLG.EPRRA)

        End With
    End Sub
    ''' <summary>
    ''' Only these text boxes are checked; span, zero, the address box and the combos are not part
    ''' of the result.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return txtFSCALA.IsValid AndAlso txtISCALA.IsValid AndAlso txtFSCAM.IsValid AndAlso txtISCAM.IsValid AndAlso _
                txtSETPOINT.IsValid AndAlso txtGAIN.IsValid AndAlso txtINTTIME.IsValid AndAlso txtDERTIME.IsValid AndAlso _
                txtMANRST.IsValid AndAlso txtOUTPUT.IsValid AndAlso txtOUTHLIM.IsValid AndAlso txtOUTLLIM.IsValid AndAlso _
                txtTIMEOUT.IsValid
        End Get
    End Property

    Private Sub Modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZero.ValueChanged, txtSpan.ValueChanged, txtIndirizzoLetto.ValueChanged, _
    txtISCALA.TextChanged, txtFSCALA.TextChanged, txtISCAM.TextChanged, txtFSCAM.TextChanged, txtSETPOINT.TextChanged, txtGAIN.TextChanged, _
    txtINTTIME.TextChanged, txtDERTIME.TextChanged, txtMANRST.TextChanged, txtOUTPUT.TextChanged, txtOUTHLIM.TextChanged, txtOUTLLIM.TextChanged, _
    txtTIMEOUT.TextChanged, cmbFiltro.SelectedIndexChanged, cmbBaudRate.SelectedIndexChanged, cmbTipoIngresso.SelectedIndexChanged, _
    chkEstrazioneRadice.CheckedChanged, chkQuattroFili.CheckedChanged, chkRotturaSensore.CheckedChanged, chkOutput4_20.CheckedChanged, chkRipristinoRegistri.CheckedChanged, _
    chkResetTimer.CheckedChanged, chkRitardoRisposta.CheckedChanged, chkAutomatico.CheckedChanged, chkAzioneInversa.CheckedChanged
        ' Only RegExTextBox2 sources get an indicator; an empty message clears it.
        If TypeOf (sender) Is Landador.Controlli.RegExTextBox2 Then
            Dim tb As Landador.Controlli.RegExTextBox2 = sender
            If tb.IsValid Then mEP.SetError(tb, String.Empty) Else mEP.SetError(tb, tb.GetErrorMessage)
        End If
        ' Raising the control's own TextChanged lets the host detect any change in any child.
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' If no item is selected the index is -1, and the array access below throws.
    ''' </summary>
    Private Sub cmbTipoIngresso_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipoIngresso.SelectedIndexChanged
        Dim i As Int32 = cmbTipoIngresso.SelectedIndex
        txtFSCAM.MinValue = Config.Costante.IngressiAnalogici(i).FSmin.ToString
        txtFSCAM.MaxValue = Config.Costante.IngressiAnalogici(i).FSmax.ToString
        txtISCAM.MinValue = Config.Costante.IngressiAnalogici(i).ISmin.ToString
        txtISCAM.MaxValue = Config.Costante.IngressiAnalogici(i).ISmax.ToString

        ' For a fixed type, each scale box's minimum and maximum equal the fixed value, so that
        ' value is the only one it accepts. For example, a FondoScala of 100 makes txtFSCALA
        ' accept only "100".
        If Config.Costante.IngressiAnalogici(i).Fisso Then
            txtFSCAM.Text = Config.Costante.IngressiAnalogici(i).FondoScala.ToString
            txtFSCALA.MinValue = txtFSCAM.Text
            txtFSCALA.MaxValue = txtFSCAM.Text
            txtFSCALA.Text = txtFSCAM.Text
            txtISCAM.Text = Config.Costante.IngressiAnalogici(i).InizioScala.ToString
            txtISCALA.MinValue = txtISCAM.Text
            txtISCALA.MaxValue = txtISCAM.Text
            txtISCALA.Text = txtISCAM.Text
        Else
            ' Free types accept -32000 to 32000. The boxes are revalidated at once because only
            ' their limits changed, not their text.
            txtFSCALA.MinValue = "-32000"
            txtFSCALA.MaxValue = "32000"
            Modifica(txtFSCALA, Nothing)
            txtISCALA.MinValue = "-32000"
            txtISCALA.MaxValue = "32000"
            Modifica(txtISCALA, Nothing)
        End If
        ' The scale boxes can be edited only for non-fixed types.
        txtFSCALA.Enabled = Not Config.Costante.IngressiAnalogici(i).Fisso
        txtFSCAM.Enabled = Not Config.Costante.IngressiAnalogici(i).Fisso
        txtISCALA.Enabled = Not Config.Costante.IngressiAnalogici(i).Fisso
        txtISCAM.Enabled = Not Config.Costante.IngressiAnalogici(i).Fisso

        lblUdMFS.Text = Config.Costante.IngressiAnalogici(i).UdM
        lblUdMIS.Text = lblUdMFS.Text
        ' Revalidates all four boxes so their error indicators match the new limits.
        Modifica(txtFSCALA, Nothing)
        Modifica(txtFSCAM, Nothing)
        Modifica(txtISCALA, Nothing)
        Modifica(txtISCAM, Nothing)
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        ' The read fills a fresh module. ModuloResult is checked right after BeginReadConfigModulo
        ' returns, and the controls are updated only when it is not Nothing.
        Dim m As Moduli.Modulo = mModulo.GetNewModulo
        OpAsincrona.BeginReadConfigModulo(mModulo, m)
        If OpAsincrona.ModuloResult IsNot Nothing Then ModuloToCtl(OpAsincrona.ModuloResult)
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        ' The controls are copied into a fresh module rather than mModulo, so mModulo itself is
        ' not changed here.
        Dim m As Moduli.Modulo = mModulo.GetNewModulo
        CtlToModulo(m)
        OpAsincrona.BeginWriteConfigModulo(mModulo, m, 64, True)
    End Sub

    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ' The reset targets the module this control was built for.
        OpAsincrona.BeginReset(mModulo)
    End Sub

    ''' <summary>
    ''' The images and localized button texts are set on Load rather than in the constructor.
    ''' </summary>
    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub

End Class
