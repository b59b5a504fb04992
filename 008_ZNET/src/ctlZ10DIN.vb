' A Windows Forms user control that edits the configuration of a Z10DIN module through the
' IctlModulo interface. The constructor fills the combos and then calls ModuloToCtl, so the
' controls start out showing the module passed in. CtlToModulo does the reverse and writes the
' control values back into a module. Every edit raises TextChanged on the control. The buttons
' read, write or reset the stored module through the shared asynchronous operations object.
Imports Landador.Utils
Imports ZNET.Controlli
Imports ZNET.Moduli
Imports ZNET.TestiNs
Namespace Moduli.Controlli

Public Class ctlZ10DIN
    Implements IctlModulo

#Region "Variabili private"
    ''' <summary>
    ''' Kept for the life of the control: mTws supplies the baud-rate lock option, and mModulo is
    ''' the target of every read, write and reset.
    ''' </summary>
    Private mTws As TWS
    Private mLog As Landador.McLog.Log

    Private mModulo As Global.ZNET.Moduli.Modulo
    Private dtTipoMisura1 As DataTable
    Private dtTipoMisura2 As DataTable

#End Region

#Region "Costruttore"
    Public Sub New(ByVal t As TWS, ByVal m As Global.ZNET.Moduli.Modulo, ByVal l As Landador.McLog.Log)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        mTws = t
        mLog = l
        mModulo = m

        ControlUtils.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)

        ' Each measure-type combo gets its own copy of the table, so the two combos do not share
        ' one data source.
        dtTipoMisura1 = Config.TabLingua.TipoMisura10DIN.Copy
        dtTipoMisura2 = Config.TabLingua.TipoMisura10DIN.Copy

        ControlUtils.SetDataSourceCombo(cmbTipoMisura1, dtTipoMisura1)
        ControlUtils.SetDataSourceCombo(cmbTipoMisura2, dtTipoMisura2)

        ' riempio le combo degli ingressi
        cmbIngresso1.Items.Add(TestiLoc.frmModuli.Nessuno)
        cmbIngresso2.Items.Add(TestiLoc.frmModuli.Nessuno)
        For i As Integer = 1 To 10
            cmbIngresso1.Items.Add(i)
            cmbIngresso2.Items.Add(i)
        Next

        ControlUtils.SetDataSourceCombo(cmbTotIng9_10, Config.TabLingua.Totalizzatori10DIN)
        ' The option can lock the baud-rate choice.
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ' Runs last, after every combo has its data source, so the saved values can be selected.
        ModuloToCtl(m)
    End Sub

#End Region

#Region "Billetta"
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
     <System.ComponentModel.Browsable(False)> _
     <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer this returns Nothing, so the buttons' calls are only meaningful at
            ' run time.
            If Me.DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property
#End Region


#Region "Public"
    ' copia i dati dalla billetta al modulo
    Public Sub CtlToModulo(ByVal m As Global.ZNET.Moduli.Modulo) Implements IctlModulo.CtlToModulo
        Dim mm As Global.ZNET.Moduli.Z10DIN
        Dim i As Integer

        ' This is an implicit narrowing conversion. If m is not a Z10DIN, it fails at run time.
        mm = m

        mm.BaudRate = CInt(cmbBaudRate.SelectedValue)

        ' Int32.Parse throws if the text is not a whole number.
        mm.IndirizzoReg = Int32.Parse(txtIndirizzoLetto.Text)

        ' FILTRO
        mm.Registri(Z10DIN.NReg.FILTER).Valore = Short.Parse(txtFiltro.Text)

        mm.Flag(Global.ZNET.Moduli.Z10DIN.EPRFLG.IngressiInvertiti) = chkIngressiNegati.Checked
        mm.Flag(Global.ZNET.Moduli.Z10DIN.EPRFLG.ConteggioIndietro) = chkConteggioIndietro.Checked
        mm.Flag(Global.ZNET.Moduli.Z10DIN.EPRFLG.RitardoRisposta) = chkRitardoRisposta.Checked
        mm.Flag(Global.ZNET.Moduli.Z10DIN.EPRFLG.AutoAzzeramento) = chkAutoAzzeramento.Checked

        ' Parity uses two flags: none gives Attiva=False; odd gives Attiva=True and Dispari=True;
        ' even gives Attiva=True and Dispari=False.
        mm.Flag(Global.ZNET.Moduli.Z10DIN.EPRFLG.ParityAttiva) = Not rbNessuna.Checked
        mm.Flag(Global.ZNET.Moduli.Z10DIN.EPRFLG.ParityDispari) = rbDispari.Checked

        ' codifica ingressi 9 e 10
        mm.Registri(Z10DIN.NReg.MEASURETYPE).Valore = cmbIngresso1.SelectedIndex + CInt(cmbTipoMisura1.SelectedValue) * &H10 + cmbIngresso2.SelectedIndex * &H100 + CInt(cmbTipoMisura2.SelectedValue) * &H1000
        ' propago il totalizzatore alle flag singole
        For i = 0 To 4
            ' Exactly one flag ends up True when the combo value is 1 to 5. For example, a value
            ' of 3 sets Tot9_10_1+2 and clears the other four. Any other value clears all five.
            mm.Flag(Global.ZNET.Moduli.Z10DIN.EPRFLG.Tot9_10_1 + i) = CInt(cmbTotIng9_10.SelectedValue) = i + 1
        Next

    End Sub

    ' copia i dati del modulo nella billetta
    Public Sub ModuloToCtl(ByVal m As Global.ZNET.Moduli.Modulo) Implements IctlModulo.ModuloToCtl
        Dim mm As Global.ZNET.Moduli.Z10DIN
        Dim i As Integer

        mm = m

        ' The range is set before the value, so the stored value falls inside the limits when Text
        ' is assigned.
        txtFiltro.Minimum = mm.Registri(Z10DIN.NReg.FILTER).Min
        txtFiltro.Maximum = mm.Registri(Z10DIN.NReg.FILTER).Max

        cmbBaudRate.SelectedValue = mm.BaudRate
        txtIndirizzoLetto.Text = mm.IndirizzoReg.ToString
        txtFiltro.Text = mm.Registri(Z10DIN.NReg.FILTER).Valore.ToString
        chkIngressiNegati.Checked = mm.Flag(Global.ZNET.Moduli.Z10DIN.EPRFLG.IngressiInvertiti)
        chkConteggioIndietro.Checked = mm.Flag(Global.ZNET.Moduli.Z10DIN.EPRFLG.ConteggioIndietro)
        chkRitardoRisposta.Checked = mm.Flag(Global.ZNET.Moduli.Z10DIN.EPRFLG.RitardoRisposta)
        chkAutoAzzeramento.Checked = mm.Flag(Global.ZNET.Moduli.Z10DIN.EPRFLG.AutoAzzeramento)

        If mm.Flag(Global.ZNET.Moduli.Z10DIN.EPRFLG.ParityAttiva) Then
            If mm.Flag(Global.ZNET.Moduli.Z10DIN.EPRFLG.ParityDispari) Then
                rbDispari.Checked = True
            Else
                rbPari.Checked = True
            End If
        Else
            rbNessuna.Checked = True
        End If

        ' MEASURETYPE packs four fields of four bits each. From low to high they are: input 1
        ' index, measure type 1, input 2 index and measure type 2. For example, &H2305 decodes to
        ' input 1 = 5, type 1 = 0, input 2 = 3, type 2 = 2.
        Dim ing As Integer = mm.Registri(Z10DIN.NReg.MEASURETYPE).Valore
        cmbIngresso1.SelectedIndex = ing Mod &H10
        ing = ing \ &H10
        cmbTipoMisura1.SelectedValue = ing Mod &H10
        ing = ing \ &H10
        cmbIngresso2.SelectedIndex = ing Mod &H10
        ing = ing \ &H10
        cmbTipoMisura2.SelectedValue = ing Mod &H10
        ing = ing \ &H10

        ' analizzo le flag sfasate di 1 byte
        cmbTotIng9_10.SelectedIndex = 0
        ' Only the first set flag is used. If none is set, index 0 stays selected.
        For i = 0 To 4
            If mm.Flag(Global.ZNET.Moduli.Z10DIN.EPRFLG.Tot9_10_1 + i) Then
                cmbTotIng9_10.SelectedValue = i + 1
                Exit For
            End If
        Next
    End Sub
#End Region

#Region "Property"
    ''' <summary>
    ''' Always True, so this control never blocks the caller.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Also fires while ModuloToCtl loads values, so loading a module counts as a change too.
    ''' </summary>
    Private Sub modifica(ByVal sender As Object, ByVal e As EventArgs) Handles _
      cmbBaudRate.SelectedIndexChanged, txtIndirizzoLetto.ValueChanged, txtFiltro.ValueChanged, _
      chkIngressiNegati.CheckedChanged, cmbIngresso1.SelectedIndexChanged, cmbTipoMisura1.SelectedIndexChanged, _
      cmbIngresso2.SelectedIndexChanged, cmbTipoMisura2.SelectedIndexChanged, cmbTotIng9_10.SelectedIndexChanged, _
      chkAutoAzzeramento.CheckedChanged, chkRitardoRisposta.CheckedChanged, chkConteggioIndietro.CheckedChanged, _
      rbDispari.CheckedChanged, rbPari.CheckedChanged, rbNessuna.CheckedChanged
        ' rilancio l'evento
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

#End Region

#Region "Eventi"
    ''' <summary>
    ''' An index above 8 means input 9 or 10. For those inputs the measure type is forced to the
    ''' first entry and locked.
    ''' </summary>
    Private Sub selezioneIngressi(ByVal sender As Object, ByVal e As EventArgs) Handles _
       cmbIngresso1.SelectedIndexChanged, cmbIngresso2.SelectedIndexChanged

        If cmbIngresso1.SelectedIndex > 8 Then
            cmbTipoMisura1.SelectedIndex = 0
            cmbTipoMisura1.Enabled = False
        Else
            cmbTipoMisura1.Enabled = True
        End If

        If cmbIngresso2.SelectedIndex > 8 Then
            cmbTipoMisura2.SelectedIndex = 0
            cmbTipoMisura2.Enabled = False
        Else
            cmbTipoMisura2.Enabled = True
        End If
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLeggiConfig.Click
        ' The read configuration goes into a fresh module. The control is refreshed only if
        ' ModuloResult is not Nothing when the call returns.
        Dim benModulo As Global.ZNET.Moduli.Modulo = mModulo.GetNewModulo
        OpAsincrona.BeginReadConfigModulo(mModulo, benModulo)
        If OpAsincrona.ModuloResult IsNot Nothing Then ModuloToCtl(OpAsincrona.ModuloResult)
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInviaConfig.Click
        ' A fresh module is filled from the controls, so mModulo itself is left unchanged.
        Dim benModulo As Global.ZNET.Moduli.Modulo = mModulo.GetNewModulo
        CtlToModulo(benModulo)
        OpAsincrona.BeginWriteConfigModulo(mModulo, benModulo)
    End Sub

    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Button images and localized texts are assigned at load time.
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download

        btnInviaConfig.Image = Risorse.AppRes.Z_Upload

        btnLeggiConfig.Text = TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiLoc.frmModuli.InviaConfig
    End Sub

#End Region


End Class
End Namespace
