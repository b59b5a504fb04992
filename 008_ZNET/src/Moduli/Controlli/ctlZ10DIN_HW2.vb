' Windows Forms page for viewing and editing the configuration of a Z10DIN_HW2 module. ModuloToCtl
' copies a module's values onto the controls, and CtlToModulo copies them back into a module. The
' read, send and reset buttons pass modules to the shared asynchronous operations object. Every
' edit handler recomputes the cut-off frequency and raises TextChanged so the host sees the
' change. Versions travel through two labels, where -1 appears as empty text and empty text parses
' back to -1.
Imports Landador.Extensions

Namespace Moduli.Controlli
Partial Public Class ctlZ10DIN_HW2
  Implements IctlModulo

#Region " Variables "

  Private mTws As TWS
  Private mLog As Landador.McLog.Log
  Private mModulo As Modulo
  Private dtTipoMisura1 As DataTable
  Private dtTipoMisura2 As DataTable

#End Region

#Region " Properties "

  <ComponentModel.Browsable(False), ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property OpAsincrona() As AsyncOp
    Get
      ' In the designer this returns Nothing, so Config is never touched at design time.
      If DesignMode Then Return Nothing

      Return Config.OperazioniAsincrone
    End Get
  End Property

  Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
    Get

      Return True
    End Get
  End Property

#End Region

#Region " Costruttore "

  Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
    MyBase.New()
    InitializeComponent()
    ' Caps the register address the user can enter at 250.
    txtIndirizzoLetto.Maximum = 250
    mTws = t
    mLog = l
    mModulo = m
    ' The combo data sources are bound before ModuloToCtl runs, because setting SelectedValue
    ' needs a bound list.
    Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbBaudRate, Config.Tabelle.Baudrate)
    dtTipoMisura1 = Config.TabLingua.TipoMisura10DIN.Copy
    dtTipoMisura2 = Config.TabLingua.TipoMisura10DIN.Copy
    Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbTotIng9_10, Config.TabLingua.Totalizzatori10DIN)
    ' The baud rate combo is locked whenever the TWS options block baud rate changes.
    cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate
    Me.ModuloToCtl(m)
  End Sub

#End Region

#Region " Procedure "

  Private Sub setVersion(ByVal m As Modulo)
    ' -1 means no version is known, so the label is cleared instead of showing "-1".
    If m.FirmwareVersion = -1 Then
      lblVerFW.Text = String.Empty
    Else
      ' TextChanged is raised only when the text really differs, so a refresh with the same
      ' version does not mark the page as changed.
      If lblVerFW.Text <> m.FirmwareVersion.ToString Then
        lblVerFW.Text = m.FirmwareVersion.ToString
        Me.OnTextChanged(EventArgs.Empty)
      End If
    End If

    If m.HardwareVersion = -1 Then
      lblVerHW.Text = String.Empty
    Else
      If lblVerHW.Text <> m.HardwareVersion.ToString Then
        lblVerHW.Text = m.HardwareVersion.ToString
        Me.OnTextChanged(EventArgs.Empty)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Reads a version back from label text: empty or non-numeric text gives -1 and negative numbers
  ''' become 0, so "" gives -1, "-3" gives 0 and "12" gives 12.
  ''' </summary>
  Private Function getVersionFromString(ByVal versionStr As String) As Integer
    Dim tmpInt As Integer
    If versionStr.IsNotEmptyOrWhiteSpace AndAlso Integer.TryParse(versionStr, tmpInt) Then

      If tmpInt < 0 Then tmpInt = 0

      Return tmpInt

    Else
      Return -1
    End If
  End Function

  Private Sub getVersion(ByVal m As Modulo)
    m.HardwareVersion = getVersionFromString(lblVerHW.Text)
    m.FirmwareVersion = getVersionFromString(lblVerFW.Text)
  End Sub

  ''' <summary>
  ''' Copies the page into the module: the inverse of ModuloToCtl.
  ''' </summary>
  Public Sub CtlToModulo(ByVal m_base As Modulo) Implements IctlModulo.CtlToModulo
    ' DirectCast throws if the module passed in is not a Z10DIN_HW2.
    Dim m As Z10DIN_HW2 = DirectCast(m_base, Z10DIN_HW2)

    getVersion(m)

    m.BaudRate = CInt(cmbBaudRate.SelectedValue)
    m.IndirizzoReg = Convert.ToInt32(txtIndirizzoLetto.Value)
    ' Short.Parse throws if the filter text is not a valid Short.
    m.Registri(Z10DIN_HW2.NReg.FILTER).Valore = Short.Parse(txtFiltro.Text)
    m(Z10DIN_HW2.EPRFLG_HW2.NormalLogic) = chkIngressiNegati.Checked
    m(Z10DIN_HW2.EPRFLG_HW2.UpDown1_8) = chkConteggioIndietro.Checked
    m(Z10DIN_HW2.EPRFLG_HW2.AnswerDelay) = chkRitardoRisposta.Checked
    ' Parity on unless None is selected; ParityMode True means odd.
    m(Z10DIN_HW2.EPRFLG_HW2.IsParityActive) = Not rbNessuna.Checked
    m(Z10DIN_HW2.EPRFLG_HW2.ParityMode) = rbDispari.Checked

    ' Totalizing mode of inputs 9 and 10: only the flag of the chosen item (value x + 1) is set,
    ' value 0 clears all five.
    For x As Integer = 0 To 4
      m(CType(Z10DIN_HW2.EPRFLG_HW2.FlagUpDown9Up10 + x, Z10DIN_HW2.EPRFLG_HW2)) = (CInt(cmbTotIng9_10.SelectedValue) = x + 1)
    Next
  End Sub

  Public Sub ModuloToCtl(ByVal m_base As Modulo) Implements IctlModulo.ModuloToCtl
    Dim m As Z10DIN_HW2 = DirectCast(m_base, Z10DIN_HW2)

    setVersion(m)

    ' The range is taken from the FILTER register before its value is written, so the control
    ' accepts exactly that register's limits.
    txtFiltro.Minimum = m.Registri(Z10DIN_HW2.NReg.FILTER).Min
    txtFiltro.Maximum = m.Registri(Z10DIN_HW2.NReg.FILTER).Max

    cmbBaudRate.SelectedValue = m.BaudRate
    txtIndirizzoLetto.Text = m.IndirizzoReg.ToString
    txtFiltro.Text = m.Registri(Z10DIN_HW2.NReg.FILTER).Valore.ToString
    chkIngressiNegati.Checked = m(Z10DIN_HW2.EPRFLG_HW2.NormalLogic)
    chkConteggioIndietro.Checked = m(Z10DIN_HW2.EPRFLG_HW2.UpDown1_8)
    chkRitardoRisposta.Checked = m(Z10DIN_HW2.EPRFLG_HW2.AnswerDelay)
    If m(Z10DIN_HW2.EPRFLG_HW2.IsParityActive) Then
      If m(Z10DIN_HW2.EPRFLG_HW2.ParityMode) = True Then
        rbDispari.Checked = True
      Else
        rbPari.Checked = True
      End If
    Else
      rbNessuna.Checked = True
    End If

    'Totalizzatore Ing 9 10
    cmbTotIng9_10.SelectedIndex = 0
    ' Item 0 stays selected when none of the five flags is set. Otherwise the first set flag wins:
    ' with the flags at offsets 2 and 3 both set, value 3 is selected.
    For x As Integer = 0 To 4
      If m(CType(Z10DIN_HW2.EPRFLG_HW2.FlagUpDown9Up10 + x, Z10DIN_HW2.EPRFLG_HW2)) Then
        cmbTotIng9_10.SelectedValue = x + 1
        Exit For
      End If
    Next

  End Sub

  Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBaudRate.SelectedIndexChanged, chkIngressiNegati.CheckedChanged, chkConteggioIndietro.CheckedChanged, chkRitardoRisposta.CheckedChanged, txtFiltro.ValueChanged, txtIndirizzoLetto.ValueChanged, cmbTotIng9_10.SelectedIndexChanged, rbNessuna.CheckedChanged, rbPari.CheckedChanged, rbDispari.CheckedChanged
    'Frequenza di taglio Hz
    If txtFiltro.Value = 0 Then

      ' A filter of 0 shows a fixed text with a comma decimal separator, and the division below is
      ' skipped.
      txtCutFrequency.Text = "2500,0"
    Else
      ' The cut-off frequency is 1000 divided by the filter, rounded to one decimal: a filter of 3
      ' gives 333.333… and is shown as 333.3.
      Dim dCutFrequency As Decimal = (1 / txtFiltro.Value) * 1000
      dCutFrequency = Math.Round(dCutFrequency, 1)
      txtCutFrequency.Text = dCutFrequency.ToString

    End If
    Me.OnTextChanged(EventArgs.Empty)
  End Sub

  Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
    ' A blank module of the same kind receives the configuration read from the device.
    Dim moduloRead As Modulo = mModulo.GetNewModulo
    Me.OpAsincrona.BeginReadConfigModulo(mModulo, moduloRead)

    ' The page is refreshed only when ModuloResult is not Nothing after the read call.
    If Not Me.OpAsincrona.ModuloResult Is Nothing Then
      moduloRead.HardwareVersion = mModulo.HardwareVersion
      ' Firmware comes from register 22 of the read module and hardware is carried over from
      ' mModulo. The page, though, is filled from ModuloResult, not from moduloRead.
      moduloRead.FirmwareVersion = moduloRead.Registri(22).Valore

      Me.ModuloToCtl(Me.OpAsincrona.ModuloResult)
    End If

  End Sub

  Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
    ' A fresh module is filled from the page and sent with mModulo as the target, so mModulo
    ' itself is left unchanged here.
    Dim moduloWrite As Modulo = mModulo.GetNewModulo
    Me.CtlToModulo(moduloWrite)
    OpAsincrona.BeginWriteConfigModulo(mModulo, moduloWrite)
  End Sub

#End Region

  Private Sub btnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset.Click
    OpAsincrona.BeginReset(mModulo)
  End Sub

  Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    btnLeggiConfig.Image = ZNET.Risorse.AppRes.Z_Download
    btnInviaConfig.Image = ZNET.Risorse.AppRes.Z_Upload

    btnLeggiConfig.Text = ZNET.TestiNs.TestiLoc.frmModuli.LeggiConfig
    btnInviaConfig.Text = ZNET.TestiNs.TestiLoc.frmModuli.InviaConfig
  End Sub


End Class
End Namespace
