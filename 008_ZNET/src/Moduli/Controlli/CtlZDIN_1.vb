' Edits the configuration of a ZDIN_1 module in a WinForms user control. ModuloToCtl copies the
' module's versions, baud rate, address, filter register and flag bits into the controls, and
' CtlToModulo writes them back the same way. The read, send and reset buttons go through the
' shared asynchronous operation object. Reading fills a fresh module and shows the result; sending
' first builds a fresh module from the controls. Edits raise TextChanged so the host can tell that
' the form changed.
Imports Landador.Extensions

Namespace Moduli.Controlli
Public Class ctlZDIN_1
  Implements IctlModulo


#Region "Variabili Private"
  Private mTws As TWS
  Private mLog As Landador.McLog.Log
  Private mModulo As Modulo

#End Region


#Region "Costruttori e Proprietà"

  Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
    ' This call is required by the Windows Form Designer.
    InitializeComponent()
    ' The maximum is set before ModuloToCtl runs, so the loaded address is shown against this
    ' range.
    txtIndirizzoLetto.Maximum = 250

    mTws = t
    mLog = l
    mModulo = m

    Landador.Utils.ControlUtils.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)
    ' The baud rate can be locked by a program option, which leaves it read-only here.
    cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

    ModuloToCtl(m)
  End Sub


  <System.ComponentModel.Browsable(False), _
   System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), _
   System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property OpAsincrona() As AsyncOp
    Get
      ' At design time this returns Nothing, so the designer never reaches the runtime
      ' configuration.
      If Not Me.DesignMode Then
        Return Config.OperazioniAsincrone
      End If
      Return Nothing
    End Get
  End Property


#End Region

#Region "Versions"
  Private Sub setVersion(ByVal m As Modulo)
    ' -1 marks an unknown version and shows as an empty label. TextChanged is raised only when the
    ' displayed number actually changes.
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
  ''' Inverse of setVersion. "7" gives 7, "-3" is clamped to 0, and an empty or non-numeric text
  ''' gives -1, which setVersion shows again as an empty label.
  ''' </summary>
  Private Function getVersionFromString(ByVal versionStr As String) As Integer
    Dim minor As Integer
    If versionStr.IsNotEmptyOrWhiteSpace AndAlso Integer.TryParse(versionStr, minor) Then
      If minor < 0 Then minor = 0
      Return minor
    End If
    Return -1
  End Function

  Private Sub getVersion(ByVal m As Modulo)
    m.HardwareVersion = getVersionFromString(lblVerHW.Text)
    m.FirmwareVersion = getVersionFromString(lblVerFW.Text)
  End Sub

#End Region

#Region "CtlToModulo / ModuloToCtl"

  Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
    ' ---------------------------------------------------------------------------------
    ' Carica sul modulo le info presenti sulla form...se è stata già verificata
    ' ---------------------------------------------------------------------------------
    Dim z As ZDIN_1 = TryCast(m, ZDIN_1)
    ' A module that is not a ZDIN_1 is left untouched, with no error.
    If z IsNot Nothing Then
      getVersion(z)

      z.BaudRate = CInt(cmbBaudRate.SelectedValue)
      z.IndirizzoReg = Convert.ToInt32(txtIndirizzoLetto.Value)
      ' Int16.Parse throws if the filter text is not a valid 16-bit integer.
      z.Registri(ZDIN_1.NReg.FILTER).Valore = Int16.Parse(txtFiltro.Text)
      z(ZDIN_1.EPRFLG.IngressiInvertiti) = chkIngressiNegati.Checked
      z(ZDIN_1.EPRFLG.ConteggioIndietro) = chkConteggioIndietro.Checked
      z(ZDIN_1.EPRFLG.Tot5_32Bit) = chkDI5_32Bit.Checked
      z(ZDIN_1.EPRFLG.LetturaVeloce) = chkLetturaVeloce.Checked
      z(ZDIN_1.EPRFLG.RitardoRisposta) = chkRitardoRisposta.Checked
      ' The three radio buttons map onto two flags. None gives ParityActive off; odd gives
      ' ParityActive and ParityOdd on; even gives ParityActive on and ParityOdd off.
      z(ZDIN_1.EPRFLG.ParityActive) = Not rbNessuna.Checked
      z(ZDIN_1.EPRFLG.ParityOdd) = rbDispari.Checked
    End If
  End Sub

  Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
    ' ---------------------------------------------------------------------------------
    ' Carica sulla form le info lette dal modulo
    ' ---------------------------------------------------------------------------------
    Dim z As ZDIN_1 = TryCast(m, ZDIN_1)
    If z IsNot Nothing Then
      setVersion(z)
      ' The filter limits come from the register itself and are applied before its value is
      ' loaded.
      txtFiltro.Minimum = z.Registri(ZDIN_1.NReg.FILTER).Min
      txtFiltro.Maximum = z.Registri(ZDIN_1.NReg.FILTER).Max
      cmbBaudRate.SelectedValue = z.BaudRate
      txtIndirizzoLetto.Text = z.IndirizzoReg.ToString
      txtFiltro.Text = z.Registri(ZDIN_1.NReg.FILTER).Valore.ToString
      chkIngressiNegati.Checked = z(ZDIN_1.EPRFLG.IngressiInvertiti)
      chkConteggioIndietro.Checked = z(ZDIN_1.EPRFLG.ConteggioIndietro)
      chkDI5_32Bit.Checked = z(ZDIN_1.EPRFLG.Tot5_32Bit)
      chkLetturaVeloce.Checked = z(ZDIN_1.EPRFLG.LetturaVeloce)
      chkRitardoRisposta.Checked = z(ZDIN_1.EPRFLG.RitardoRisposta)

      ' This reverses the mapping in CtlToModulo. ParityOdd is consulted only when ParityActive is
      ' set.
      If z(ZDIN_1.EPRFLG.ParityActive) Then
        If z(ZDIN_1.EPRFLG.ParityOdd) Then
          rbDispari.Checked = True
        Else
          rbPari.Checked = True
        End If
      Else
        rbNessuna.Checked = True
      End If
    End If
  End Sub

  ''' <summary>
  ''' No validation is done here; the control always reports itself valid.
  ''' </summary>
  Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
    Get
      Return True
    End Get
  End Property

#End Region

#Region "Event Handlers"

  Private Sub modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLetturaVeloce.CheckedChanged, cmbBaudRate.SelectedIndexChanged, chkIngressiNegati.CheckedChanged, rbPari.CheckedChanged, rbNessuna.CheckedChanged, rbDispari.CheckedChanged, txtIndirizzoLetto.ValueChanged, txtFiltro.ValueChanged, chkRitardoRisposta.CheckedChanged, chkConteggioIndietro.CheckedChanged, chkDI5_32Bit.CheckedChanged
    ' The 32-bit total option is allowed only with fast reading. Clearing fast reading also
    ' unchecks it, so CtlToModulo never sends that flag alone.
    If chkLetturaVeloce.Checked Then
      chkDI5_32Bit.Enabled = True
    Else
      chkDI5_32Bit.Enabled = False
      chkDI5_32Bit.Checked = False
    End If
    OnTextChanged(EventArgs.Empty)
  End Sub

  Private Sub btnLeggiConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
    Dim m As Modulo = mModulo.GetNewModulo
    OpAsincrona.BeginReadConfigModulo(mModulo, m)
    ' The form is refreshed only when the read produced a result module. The new module takes its
    ' hardware version from the current module and its firmware version from register 18.
    If OpAsincrona.ModuloResult IsNot Nothing Then
      m.HardwareVersion = mModulo.HardwareVersion
      m.FirmwareVersion = m.Registri(18).Valore
      ModuloToCtl(OpAsincrona.ModuloResult)
    End If
  End Sub

  Private Sub btnInviaConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
    ' A fresh module carries the edited values, so mModulo stays as it was and serves only as the
    ' write target.
    Dim m As Modulo = mModulo.GetNewModulo
    CtlToModulo(m)
    OpAsincrona.BeginWriteConfigModulo(mModulo, m)
  End Sub

  Private Sub btnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset.Click
    OpAsincrona.BeginReset(mModulo)
  End Sub

  Private Sub ctl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
    btnLeggiConfig.Image = Risorse.AppRes.Z_Download
    btnInviaConfig.Image = Risorse.AppRes.Z_Upload
    btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
    btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
  End Sub
#End Region

End Class
End Namespace
