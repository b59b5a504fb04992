' A Windows Forms user control for editing the settings of a ZDAQ module. The constructor fills
' the combos and then loads the given module through ModuloToCtl, and CtlToModulo copies the
' edited values back into a module. Choosing an input type sets the bounds of the scale boxes, and
' fixed types lock those boxes to set values. Every edit is validated and re-raised as the
' control's TextChanged. The buttons start a read, write or reset of the stored module through
' OpAsincrona, and a write is sent only when IsOK holds.
Imports System.ComponentModel
Imports ZNET.Moduli
Imports ZNET.Moduli.SDK
Imports ZNET.Config
Imports Landador.Utils
Imports Landador.Controlli


Namespace Moduli.Controlli
Public Class ctlZDAQ
    Implements IctlModulo

#Region "Dichiarazioni"
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo
    Private mEP As New ErrorProvider(Me)
#End Region


#Region "Inizializzazione"
    ''' <summary>
    ''' The combos are filled before ModuloToCtl runs, so assigning SelectedValue and SelectedIndex
    ''' there can match existing items.
    ''' </summary>
    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Me.txtIndirizzoLetto.Maximum = 250

        'salva riferimenti
        mTws = t
        mLog = l
        mModulo = m

        ControlUtils.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)

        Dim i As Integer
        ' Items are added in array order, so the combo's SelectedIndex is also an index into
        ' Costante.IngressiAnalogici, both in the type handler and when it is saved as
        ' TipoIngresso.
        For i = 0 To Costante.IngressiAnalogici.Length - 1
            cmbTipoIngresso.Items.Add(Costante.IngressiAnalogici(i).Nome)
        Next
        ControlUtils.SetDataSourceCombo(cmbFiltro, Config.Tabelle.FiltroIngressoAnalogico)

        'Disabilita la modifica del baudrate
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ModuloToCtl(m)
    End Sub

#End Region


#Region "DesignerIgnored"
    ''' <summary>
    ''' Gestore operazioni asincrone, solo runtime
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <EditorBrowsable(ComponentModel.EditorBrowsableState.Never), _
    Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' At design time this returns Nothing, so the designer never touches Config.
            If DesignMode = True Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property


#End Region

    ''' <summary>
    ''' Sposta le impostazioni da interfaccia a modulo
    ''' </summary>
    ''' <param name="m">modulo</param>
    ''' <remarks></remarks>
    Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
        ' DirectCast throws InvalidCastException if the module is not a ZDAQ.
        Dim cm As ZDAQ = DirectCast(m, ZDAQ)
        cm.BaudRate = CType(cmbBaudRate.SelectedValue, Integer)
        cm.IndirizzoReg = Convert.ToInt32(txtIndirizzoLetto.Value)
        ' Short.Parse throws on empty or non-numeric text and on values outside -32768..32767, so
        ' callers check IsOK first, as btnInviaConfig_Click does.
        cm.Registri(ZDAQ.NReg.ISCALA).Valore = Short.Parse(txtISCALA.Text)
        cm.Registri(ZDAQ.NReg.FSCALA).Valore = Short.Parse(txtFSCALA.Text)
        cm.Registri(ZDAQ.NReg.ISCAM).Valore = Short.Parse(txtISCAM.Text)
        cm.Registri(ZDAQ.NReg.FSCAM).Valore = Short.Parse(txtFSCAM.Text)

        cm.Registri(ZDAQ.NReg.STRIM).Valore = Short.Parse(txtSpan.Text)
        cm.Registri(ZDAQ.NReg.ZTRIM).Valore = Short.Parse(txtZero.Text)
        cm.Filtro = CType(cmbFiltro.SelectedValue, Integer)
        ' The input type is stored as the combo position, not as a value from a data source.
        cm.TipoIngresso = cmbTipoIngresso.SelectedIndex
        cm.Flag(ZDAQ.EPRFLG.EstrazioneRadice) = chkEstrazioneRadice.Checked
        cm.Flag(ZDAQ.EPRFLG.QuattroFili) = chkQuattroFili.Checked
        cm.Flag(ZDAQ.EPRFLG.RotturaSensore) = chkRotturaSensore.Checked
        cm.Flag(ZDAQ.EPRFLG.RitardoRisposta) = chkRitardoRisposta.Checked
    End Sub

    ''' <summary>
    ''' Sposta le impostazioni da modulo a interfaccia
    ''' </summary>
    ''' <param name="m">modulo</param>
    ''' <remarks></remarks>
    Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
        Dim cm As ZDAQ = DirectCast(m, ZDAQ)

        ' The trim bounds come from this module's registers and are set before the trim values are
        ' assigned.
        txtSpan.Minimum = cm.Registri(ZDAQ.NReg.STRIM).Min
        txtSpan.Maximum = cm.Registri(ZDAQ.NReg.STRIM).Max
        txtZero.Minimum = cm.Registri(ZDAQ.NReg.ZTRIM).Min
        txtZero.Maximum = cm.Registri(ZDAQ.NReg.ZTRIM).Max

        cmbBaudRate.SelectedValue = cm.BaudRate
        txtIndirizzoLetto.Text = cm.IndirizzoReg.ToString
        ' For input type 3 and above, the four scale boxes are not loaded from the module. They
        ' keep their contents unless the type handler, triggered when SelectedIndex changes below,
        ' sets them.
        If cm.TipoIngresso < 3 Then
            txtISCALA.Text = cm.Registri(ZDAQ.NReg.ISCALA).Valore.ToString
            txtFSCALA.Text = cm.Registri(ZDAQ.NReg.FSCALA).Valore.ToString
            txtISCAM.Text = cm.Registri(ZDAQ.NReg.ISCAM).Valore.ToString
            txtFSCAM.Text = cm.Registri(ZDAQ.NReg.FSCAM).Valore.ToString
        End If
        txtSpan.Text = cm.Registri(ZDAQ.NReg.STRIM).Valore.ToString
        txtZero.Text = cm.Registri(ZDAQ.NReg.ZTRIM).Valore.ToString

        ' This is assigned after the scale texts. If the index changes, the type handler then
        ' applies its bounds and any fixed values on top of the loaded ones.
        cmbTipoIngresso.SelectedIndex = cm.TipoIngresso
        cmbFiltro.SelectedValue = cm.Filtro
        chkEstrazioneRadice.Checked = cm.Flag(ZDAQ.EPRFLG.EstrazioneRadice)
        chkQuattroFili.Checked = cm.Flag(ZDAQ.EPRFLG.QuattroFili)
        chkRotturaSensore.Checked = cm.Flag(ZDAQ.EPRFLG.RotturaSensore)
        chkRitardoRisposta.Checked = cm.Flag(ZDAQ.EPRFLG.RitardoRisposta)
    End Sub

    ''' <summary>
    ''' Restituisce l'esito del controllo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            ' Only the four scale boxes count toward validity.
            Return txtFSCALA.IsValid AndAlso _
                txtISCALA.IsValid AndAlso _
                txtFSCAM.IsValid AndAlso _
                txtISCAM.IsValid
        End Get
    End Property

    ''' <summary>
    ''' Tiene traccia delle modifiche
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub modifica(ByVal sender As Object, ByVal e As EventArgs) Handles _
        txtISCALA.TextChanged, txtFSCALA.TextChanged, txtISCAM.TextChanged, txtFSCAM.TextChanged, _
        chkEstrazioneRadice.CheckedChanged, chkQuattroFili.CheckedChanged, chkRotturaSensore.CheckedChanged, _
        chkRitardoRisposta.CheckedChanged, _
        cmbBaudRate.SelectedIndexChanged, cmbFiltro.SelectedIndexChanged, cmbTipoIngresso.SelectedIndexChanged, _
        txtIndirizzoLetto.ValueChanged, txtSpan.ValueChanged, txtZero.ValueChanged
        'controlla il campo
        If TypeOf sender Is RegExTextBox2 Then
            ' The error provider shows the box's own message while its text is invalid and clears
            ' it once the text is valid again.
            Dim txt As RegExTextBox2 = DirectCast(sender, RegExTextBox2)
            If txt.IsValid = True Then
                mEP.SetError(txt, String.Empty)
            Else
                mEP.SetError(txt, txt.GetErrorMessage)
            End If
        End If

        ' Raising TextChanged lets the hosting form notice that some setting was edited.
        Me.OnTextChanged(EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Bounds for the measurement scale come from the selected entry of Costante.IngressiAnalogici,
    ''' found by combo position.
    ''' </summary>
    Private Sub cmbTipoIngresso_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoIngresso.SelectedIndexChanged
        Dim sel As Integer = cmbTipoIngresso.SelectedIndex
        txtFSCAM.MinValue = Costante.IngressiAnalogici(sel).FSmin.ToString
        txtFSCAM.MaxValue = Costante.IngressiAnalogici(sel).FSmax.ToString
        txtISCAM.MinValue = Costante.IngressiAnalogici(sel).ISmin.ToString
        txtISCAM.MaxValue = Costante.IngressiAnalogici(sel).ISmax.ToString
        Dim disabilita As Boolean = Costante.IngressiAnalogici(sel).Fisso
        ' For a fixed input, each scale box gets equal minimum and maximum, so only one value is
        ' valid. For example, a FondoScala of 850 gives txtFSCALA the bounds 850..850 and the text
        ' 850.
        If disabilita = True Then
            'imposta RTD
            txtFSCAM.Text = Costante.IngressiAnalogici(sel).FondoScala.ToString
            txtFSCALA.MinValue = txtFSCAM.Text
            txtFSCALA.MaxValue = txtFSCAM.Text
            txtFSCALA.Text = txtFSCAM.Text

            txtISCAM.Text = Costante.IngressiAnalogici(sel).InizioScala.ToString
            txtISCALA.MinValue = txtISCAM.Text
            txtISCALA.MaxValue = txtISCAM.Text
            txtISCALA.Text = txtISCAM.Text

        Else
            ' A free input reopens the scale bounds to ±32000 and revalidates at once, so error
            ' marks left from a fixed type disappear.
            txtFSCALA.MinValue = "-32000"
            txtFSCALA.MaxValue = "32000"
            modifica(txtFSCALA, Nothing)

            txtISCALA.MinValue = "-32000"
            txtISCALA.MaxValue = "32000"
            modifica(txtISCALA, Nothing)

        End If
        ' Fixed inputs leave all four scale boxes read-only for the user.
        txtFSCALA.Enabled = Not disabilita
        txtFSCAM.Enabled = Not disabilita
        txtISCALA.Enabled = Not disabilita
        txtISCAM.Enabled = Not disabilita

        lblUdMFS.Text = Costante.IngressiAnalogici(sel).UdM
        lblUdMIS.Text = lblUdMFS.Text
        ' All four boxes are rechecked because their bounds may have just changed.
        modifica(txtFSCALA, Nothing)
        modifica(txtFSCAM, Nothing)
        modifica(txtISCALA, Nothing)
        modifica(txtISCAM, Nothing)
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        ' A fresh module receives the read, so the stored one is only a source of connection
        ' details for OpAsincrona.
        Dim m As Modulo = mModulo.GetNewModulo
        OpAsincrona.BeginReadConfigModulo(mModulo, m)
        ' ModuloResult is checked right after the Begin call, and the controls are refreshed only
        ' if a result is already present then.
        If OpAsincrona.ModuloResult IsNot Nothing Then
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        ' Nothing is sent while a scale box is invalid, and its error icon already shows the
        ' reason.
        If Not IsOK Then Return
        Dim m As Modulo = mModulo.GetNewModulo
        ' The edited values go into a new module, so mModulo keeps its earlier settings while the
        ' write is sent.
        CtlToModulo(m)
        OpAsincrona.BeginWriteConfigModulo(mModulo, m)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub

    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Images and localized captions are set at Load, outside the designer code.
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload

        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub

End Class
End Namespace
