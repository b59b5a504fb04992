' A WinForms user control for editing the configuration of a ZPID module: baud rate, register
' address, scale ranges, span and zero trims, PID registers and flag bits. ModuloToCtl copies a
' module into the controls and CtlToModulo copies them back. IsOK is true only when every
' validated text box is valid. The Modifica handler refreshes error marks and raises the control's
' own TextChanged, so the host sees every edit. The read, write and reset buttons hand modules to
' the shared asynchronous operation object from Config, and the input-type combo sets the allowed
' scale ranges and whether the scale fields are locked.
Imports Landador
Imports Landador.Controlli
Imports Landador.Utils
Imports ZNET.Moduli

Namespace Moduli.Controlli


    Partial Public Class ctlZPID
        Implements IctlModulo

#Region "Proprietà"

        Private mTws As TWS
        Private mLog As Landador.McLog.Log
        ''' <summary>Impostazioni dell'interfaccia grafica</summary>
        Private mModulo As Modulo
        ''' <summary>
        ''' Bound to this control; Modifica uses it to show or clear a per-field error icon, and an
        ''' empty message clears it.
        ''' </summary>
        Private mEP As New ErrorProvider(Me)


#End Region


#Region "Costruttori"

        ''' <summary>Costruttore base con l'inserimento del gestore delle impostazioni TWS e il file log</summary>
        ''' <param name="t">gestore delle impostazioni TWS</param>
        ''' <param name="l">file log</param>
        Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)

            ' Must run first, because every following line uses controls that the designer
            ' creates.
            Me.InitializeComponent()

            ' Caps the selectable register address at 250.
            Me.txtIndirizzoLetto.Maximum = 250

            'Inserimento dei riferimenti al gestore delle impostazioni TWS e al file log
            Me.mTws = t
            Me.mLog = l
            Me.mModulo = m

            ControlUtils.SetDataSourceCombo(cmbBaudRate, Tabelle.Baudrate)
            ' Items are added in array order, so the combo's SelectedIndex is a position in
            ' IngressiAnalogici. cmbTipoIngresso_SelectedIndexChanged and TipoIngresso both rely
            ' on that.
            For i = 0 To Costante.IngressiAnalogici.Length - 1
                cmbTipoIngresso.Items.Add(Costante.IngressiAnalogici(i).Nome)
            Next
            ControlUtils.SetDataSourceCombo(cmbFiltro, Tabelle.FiltroIngressoAnalogico)

            ' Locks the baud rate when the TWS option asks for it; CtlToModulo still reads the
            ' combo's current value.
            Me.cmbBaudRate.Enabled = Not (mTws.Opzioni.BloccoBaudrate)

            'Caricamento delle impostazioni
            ModuloToCtl(m)

        End Sub

#End Region


#Region "Proprietà"

        ''' <summary>
        ''' Hidden from the designer and from serialization. In design mode it returns Nothing, so
        ''' the designer never reaches Config.
        ''' </summary>
        <ComponentModel.Browsable(False), ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property OpAsincrona() As AsyncOp
            Get
                If Me.DesignMode Then
                    Return Nothing
                End If
                Return Config.OperazioniAsincrone
            End Get
        End Property

#End Region

#Region "Trasferimento informazioni tra interfaccia e classi"

        ''' <summary>
        ''' Casts to ZPID, so the module passed in must be a ZPID. Short.Parse throws on empty or
        ''' non-numeric text or on values outside -32768..32767 (for example "40000"), so the fields
        ''' should pass IsOK before this runs.
        ''' </summary>
        Public Sub CtlToModulo(m As Modulo) Implements IctlModulo.CtlToModulo

            Dim mi As ZPID = m
            mi.BaudRate = Me.cmbBaudRate.SelectedValue
            mi.IndirizzoReg = Convert.ToInt32(Me.txtIndirizzoLetto.Value)
            mi.Registri(ZPID.NReg.ISCALA).Valore = Short.Parse(txtISCALA.Text) 'IS valore basso
            mi.Registri(ZPID.NReg.FSCALA).Valore = Short.Parse(txtFSCALA.Text) 'FS valore alto
            mi.Registri(ZPID.NReg.ISCAM).Valore = Short.Parse(txtISCAM.Text)
            mi.Registri(ZPID.NReg.FSCAM).Valore = Short.Parse(txtFSCAM.Text)
            mi.Registri(ZPID.NReg.STRIM).Valore = Short.Parse(txtSpan.Text)
            mi.Registri(ZPID.NReg.ZTRIM).Valore = Short.Parse(txtZero.Text)
            mi.Filtro = cmbFiltro.SelectedValue
            ' Stores the combo index itself, which matches the position in IngressiAnalogici.
            mi.TipoIngresso = cmbTipoIngresso.SelectedIndex
            mi.Registri(ZPID.NReg.SETPOINT).Valore = Short.Parse(txtSETPOINT.Text)
            mi.Registri(ZPID.NReg.GAIN).Valore = Short.Parse(txtGAIN.Text)
            mi.Registri(ZPID.NReg.INTTIME).Valore = Short.Parse(txtINTTIME.Text)
            mi.Registri(ZPID.NReg.DERTIME).Valore = Short.Parse(txtDERTIME.Text)
            mi.Registri(ZPID.NReg.OUTHLIM).Valore = Short.Parse(txtOUTHLIM.Text)
            mi.Registri(ZPID.NReg.OUTLLIM).Valore = Short.Parse(txtOUTLLIM.Text)
            mi.Registri(ZPID.NReg.MANRST).Valore = Short.Parse(txtMANRST.Text)
            mi.Registri(ZPID.NReg.OUTPUT).Valore = Short.Parse(txtOUTPUT.Text)
            mi.Registri(ZPID.NReg.TIMEOUT).Valore = Short.Parse(txtTIMEOUT.Text)
            ' The module's default property, indexed by an EPRFLG value, sets one flag from each
            ' check box.
            mi(ZPID.EPRFLG.EstrazioneRadice) = Me.chkEstrazioneRadice.Checked
            mi(ZPID.EPRFLG.QuattroFili) = Me.chkQuattroFili.Checked
            mi(ZPID.EPRFLG.RotturaSensore) = Me.chkRotturaSensore.Checked
            mi(ZPID.EPRFLG.Output4_20) = Me.chkOutput4_20.Checked
            mi(ZPID.EPRFLG.RipristinoRegistri) = Me.chkRipristinoRegistri.Checked
            mi(ZPID.EPRFLG.ResetTimer) = Me.chkResetTimer.Checked
            mi(ZPID.EPRFLG.RitardoRisposta) = Me.chkRitardoRisposta.Checked
            mi(ZPID.EPRFLG.Automatico) = Me.chkAutomatico.Checked
            mi(ZPID.EPRFLG.AzioneInversa) = Me.chkAzioneInversa.Checked

        End Sub

        ''' <summary>
        ''' Span and zero ranges are applied before their values so the module's values fit the
        ''' limits.
        ''' </summary>
        Public Sub ModuloToCtl(m As Modulo) Implements IctlModulo.ModuloToCtl

            Dim mi As ZPID = m
            Me.txtSpan.Minimum = mi.Registri(ZPID.NReg.STRIM).Min
            Me.txtSpan.Maximum = mi.Registri(ZPID.NReg.STRIM).Max
            Me.txtZero.Minimum = mi.Registri(ZPID.NReg.ZTRIM).Min
            Me.txtZero.Maximum = mi.Registri(ZPID.NReg.ZTRIM).Max
            cmbBaudRate.SelectedValue = (mi).BaudRate
            txtIndirizzoLetto.Text = mi.IndirizzoReg.ToString
            ' Scale texts are loaded only for input types below 3; otherwise the boxes keep their
            ' current text.
            If mi.TipoIngresso < 3 Then
                txtISCALA.Text = mi.Registri(ZPID.NReg.ISCALA).Valore.ToString
                txtFSCALA.Text = mi.Registri(ZPID.NReg.FSCALA).Valore.ToString
                txtISCAM.Text = mi.Registri(ZPID.NReg.ISCAM).Valore.ToString
                txtFSCAM.Text = mi.Registri(ZPID.NReg.FSCAM).Valore.ToString
            End If
            Me.txtSpan.Text = mi.Registri(ZPID.NReg.STRIM).Valore.ToString
            Me.txtZero.Text = mi.Registri(ZPID.NReg.ZTRIM).Valore.ToString
            cmbFiltro.SelectedValue = mi.Filtro
            ' Set after the scale texts. If the index changes, the combo raises
            ' SelectedIndexChanged, and for a fixed input type that handler overwrites the scale
            ' fields with the type's constants.
            cmbTipoIngresso.SelectedIndex = mi.TipoIngresso
            txtSETPOINT.Text = mi.Registri(ZPID.NReg.SETPOINT).Valore.ToString
            txtGAIN.Text = mi.Registri(ZPID.NReg.GAIN).Valore.ToString
            txtINTTIME.Text = mi.Registri(ZPID.NReg.INTTIME).Valore.ToString
            txtDERTIME.Text = mi.Registri(ZPID.NReg.DERTIME).Valore.ToString
            txtOUTHLIM.Text = mi.Registri(ZPID.NReg.OUTHLIM).Valore.ToString
            txtOUTLLIM.Text = mi.Registri(ZPID.NReg.OUTLLIM).Valore.ToString
            txtMANRST.Text = mi.Registri(ZPID.NReg.MANRST).Valore.ToString
            txtOUTPUT.Text = mi.Registri(ZPID.NReg.OUTPUT).Valore.ToString
            txtTIMEOUT.Text = mi.Registri(ZPID.NReg.TIMEOUT).Valore.ToString
            chkEstrazioneRadice.Checked = mi(ZPID.EPRFLG.EstrazioneRadice)
            chkQuattroFili.Checked = mi(ZPID.EPRFLG.QuattroFili)
            chkRotturaSensore.Checked = mi(ZPID.EPRFLG.RotturaSensore)
            chkOutput4_20.Checked = mi(ZPID.EPRFLG.Output4_20)
            chkRipristinoRegistri.Checked = mi(ZPID.EPRFLG.RipristinoRegistri)
            chkResetTimer.Checked = mi(ZPID.EPRFLG.ResetTimer)
            chkRitardoRisposta.Checked = mi(ZPID.EPRFLG.RitardoRisposta)
            chkAutomatico.Checked = mi(ZPID.EPRFLG.Automatico)
            chkAzioneInversa.Checked = mi(ZPID.EPRFLG.AzioneInversa)

        End Sub

#End Region

#Region "IsOK"

        ''' <summary>
        ''' Checks only the RegExTextBox2 fields. Span, zero, address and the combos are not part of
        ''' it, and AndAlso stops at the first invalid box.
        ''' </summary>
        Public ReadOnly Property IsOK As Boolean Implements IctlModulo.IsOK
            Get
                Return txtFSCALA.IsValid AndAlso
                    txtISCALA.IsValid AndAlso
                    txtFSCAM.IsValid AndAlso
                    txtISCAM.IsValid AndAlso
                    txtSETPOINT.IsValid AndAlso
                    txtGAIN.IsValid AndAlso
                    txtINTTIME.IsValid AndAlso
                    txtDERTIME.IsValid AndAlso
                    txtMANRST.IsValid AndAlso
                    txtOUTPUT.IsValid AndAlso
                    txtOUTHLIM.IsValid AndAlso
                    txtOUTLLIM.IsValid AndAlso
                    txtTIMEOUT.IsValid
            End Get
        End Property

#End Region


        ''' <summary>
        ''' One handler serves every editable control. Only RegExTextBox2 senders get their error
        ''' icon updated, but every change raises this control's TextChanged. It is also called
        ''' directly, with Nothing as e, to revalidate a box after its limits change.
        ''' </summary>
        Private Sub Modifica(sender As Object, e As System.EventArgs) Handles txtFSCALA.TextChanged, txtISCALA.TextChanged, txtFSCAM.TextChanged, txtISCAM.TextChanged, txtSETPOINT.TextChanged, txtGAIN.TextChanged, txtINTTIME.TextChanged, txtDERTIME.TextChanged, txtMANRST.TextChanged, txtOUTPUT.TextChanged, txtOUTHLIM.TextChanged, txtOUTLLIM.TextChanged, txtTIMEOUT.TextChanged, chkEstrazioneRadice.CheckedChanged, chkQuattroFili.CheckedChanged, chkRotturaSensore.CheckedChanged, chkOutput4_20.CheckedChanged, chkRipristinoRegistri.CheckedChanged, chkResetTimer.CheckedChanged, chkRitardoRisposta.CheckedChanged, chkAutomatico.CheckedChanged, chkAzioneInversa.CheckedChanged, txtSpan.ValueChanged, txtZero.ValueChanged, cmbBaudRate.SelectedIndexChanged, cmbFiltro.SelectedIndexChanged, txtIndirizzoLetto.ValueChanged, cmbTipoIngresso.SelectedIndexChanged
            If TypeOf sender Is RegExTextBox2 Then
                Dim c As RegExTextBox2 = sender
                If c.IsValid Then
                    mEP.SetError(c, String.Empty)
                Else
                    mEP.SetError(c, c.GetErrorMessage())
                End If
            End If
            Me.OnTextChanged(EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' Runs alongside Modifica for the same event, and reads the per-type limits using the
        ''' selected index.
        ''' </summary>
        Private Sub cmbTipoIngresso_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoIngresso.SelectedIndexChanged
            Dim i As Integer = Me.cmbTipoIngresso.SelectedIndex
            ' The instrument-side scale limits (FSCAM, ISCAM) always come from the selected input
            ' type.
            txtFSCAM.MinValue = Costante.IngressiAnalogici(i).FSmin.ToString
            txtFSCAM.MaxValue = Costante.IngressiAnalogici(i).FSmax.ToString
            txtISCAM.MinValue = Costante.IngressiAnalogici(i).ISmin.ToString
            txtISCAM.MaxValue = Costante.IngressiAnalogici(i).ISmax.ToString
            Dim fisso As Boolean = Costante.IngressiAnalogici(i).Fisso
            ' For a fixed type, each scale value is pinned: MinValue, MaxValue and text all become
            ' the type's constant. Only that exact value is then valid, and the boxes are
            ' disabled.
            If fisso Then
                txtFSCAM.Text = Costante.IngressiAnalogici(i).FondoScala.ToString
                txtFSCALA.MinValue = txtFSCAM.Text
                txtFSCALA.MaxValue = txtFSCAM.Text
                txtFSCALA.Text = txtFSCAM.Text
                txtISCAM.Text = Costante.IngressiAnalogici(i).InizioScala.ToString
                txtISCALA.MinValue = txtISCAM.Text
                txtISCALA.MaxValue = txtISCAM.Text
                txtISCALA.Text = txtISCAM.Text
            Else
                ' For other types, the scale fields accept anything from -32000 to 32000 and stay
                ' editable.
                txtFSCALA.MinValue = "-32000"
                txtFSCALA.MaxValue = "32000"
                Modifica(txtFSCALA, Nothing)
                txtISCALA.MinValue = "-32000"
                txtISCALA.MaxValue = "32000"
                Modifica(txtISCALA, Nothing)
            End If
            txtFSCALA.Enabled = Not fisso
            txtFSCAM.Enabled = Not fisso
            txtISCALA.Enabled = Not fisso
            txtISCAM.Enabled = Not fisso
            ' Both unit labels show the unit of the selected input type.
            lblUdMFS.Text = Costante.IngressiAnalogici(i).UdM
            lblUdMIS.Text = lblUdMFS.Text
            ' Changing MinValue or MaxValue does not raise TextChanged, so validation is rerun by
            ' hand. Otherwise an error icon could stay on a value that is now valid, or be missing
            ' from one that is now out of range.
            Modifica(txtFSCALA, Nothing)
            Modifica(txtFSCAM, Nothing)
            Modifica(txtISCALA, Nothing)
            Modifica(txtISCAM, Nothing)
        End Sub


        Private Sub btnLeggiConfig_Click(sender As System.Object, e As System.EventArgs) Handles btnLeggiConfig.Click
            ' A fresh module from GetNewModulo is passed as the read target, while mModulo
            ' identifies the device.
            Dim modResult As Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginReadConfigModulo(mModulo, modResult)
            ' Only ModuloResult is shown; if it is Nothing, the controls keep their current
            ' values.
            If Not OpAsincrona.ModuloResult Is Nothing Then
                ModuloToCtl(OpAsincrona.ModuloResult)
            End If
        End Sub

        Private Sub btnInviaConfig_Click(sender As System.Object, e As System.EventArgs) Handles btnInviaConfig.Click
            ' Builds a fresh module from the controls and sends it with mModulo as the target.
            ' CtlToModulo throws here if a field cannot be parsed as Short.
            Dim modInput As Modulo = mModulo.GetNewModulo
            CtlToModulo(modInput)
            OpAsincrona.BeginWriteConfigModulo(mModulo, modInput)
        End Sub

        Private Sub btnReset_Click(sender As System.Object, e As System.EventArgs) Handles btnReset.Click
            ' Delegates the module reset to the shared asynchronous operations, with no change to
            ' the controls.
            OpAsincrona.BeginReset(mModulo)
        End Sub

        Private Sub ctl_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
            ' Button images and localized captions are applied at load time rather than in the
            ' constructor.
            Me.btnLeggiConfig.Image = Risorse.AppRes.Z_Download
            Me.btnInviaConfig.Image = Risorse.AppRes.Z_Upload
            Me.btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
            Me.btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
        End Sub
    End Class

End Namespace
