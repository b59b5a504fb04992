' A Windows Forms user control for editing a Z8AI module: baud rate, register address,
' communication delay and eight per-channel sub-controls, one per tab. ModuloToCtl copies a
' module's values into the controls and CtlToModulo copies them back; each passes channels 1 to 8
' to the matching sub-control. The buttons read, write or reset the module through the shared
' asynchronous-operation object held by Config. Writing fills a new module from GetNewModulo and
' leaves the stored one unchanged. Every edit raises this control's own TextChanged.
Option Strict Off
Option Explicit On
Imports System.ComponentModel
Imports Landador.Testi
Imports Landador.Extensions

Namespace Moduli.Controlli
Public Class ctlZ8AI
  Implements IctlModulo

  Private mTws As TWS
  Private mLog As Landador.McLog.Log
  Private mModulo As Modulo

  Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
    MyBase.New
    Me.InitializeComponent()
    ' The maximum is set before ModuloToCtl loads values, so stored addresses up to 250 can be
    ' shown.
    Me.txtIndirizzoLetto.Maximum = 250
    Me.mTws = t
    Me.mLog = l
    Me.mModulo = m

    ' Captions use the 1-based channel number, so tab page 0 reads as channel 1; at least eight
    ' tab pages must exist.
    For i As Integer = 0 To 7
      Me.TabControl.TabPages(i).Text = TestiComuni.Canale & " " & i + 1
    Next

    Landador.Utils.ControlUtils.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)
    ' A locked combo still has its value written back by CtlToModulo.
    Me.cmbBaudRate.Enabled = Not Me.mTws.Opzioni.BloccoBaudrate
    Me.ModuloToCtl(m)
  End Sub

  <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property OpAsincrona() As AsyncOp
    Get
      ' In the designer there is no runtime configuration, so Nothing is returned.
      If Me.DesignMode Then
        Return Nothing
      Else
        Return Config.OperazioniAsincrone
      End If
    End Get
  End Property

  Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
    ' Option Strict Off allows this implicit narrowing cast; a module that is not a Z8AI fails
    ' here with InvalidCastException.
    Dim dev As Z8AI = m

    dev.BaudRate = Me.cmbBaudRate.SelectedValue
    dev.IndirizzoReg = Convert.ToInt32(txtIndirizzoLetto.Value)
    dev.RitardoComunicazione = Convert.ToInt32(Me.txtRitardoComunicazione.Value)

    Me.CtlZ8AI1.CtlToModulo(dev, 1)
    Me.CtlZ8AI2.CtlToModulo(dev, 2)
    Me.CtlZ8AI3.CtlToModulo(dev, 3)
    Me.CtlZ8AI4.CtlToModulo(dev, 4)

    Me.CtlZ8AI5.CtlToModulo(dev, 5)
    Me.CtlZ8AI6.CtlToModulo(dev, 6)
    Me.CtlZ8AI7.CtlToModulo(dev, 7)
    Me.CtlZ8AI8.CtlToModulo(dev, 8)

  End Sub

  Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
    Dim dev As Z8AI = m

    cmbBaudRate.SelectedValue = dev.BaudRate
    txtIndirizzoLetto.SetValue(dev.IndirizzoReg)
    txtRitardoComunicazione.SetValue(dev.RitardoComunicazione)

    Me.CtlZ8AI1.ModuloToCtl(dev, 1)
    Me.CtlZ8AI2.ModuloToCtl(dev, 2)
    Me.CtlZ8AI3.ModuloToCtl(dev, 3)
    Me.CtlZ8AI4.ModuloToCtl(dev, 4)

    Me.CtlZ8AI5.ModuloToCtl(dev, 5)
    Me.CtlZ8AI6.ModuloToCtl(dev, 6)
    Me.CtlZ8AI7.ModuloToCtl(dev, 7)
    Me.CtlZ8AI8.ModuloToCtl(dev, 8)

  End Sub

  ''' <summary>
  ''' Reports the inputs as valid without checking any of them.
  ''' </summary>
  Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
    Get
      Return True
    End Get
  End Property

  ''' <summary>
  ''' Funnels all field, sub-control and combo changes into one TextChanged notification for the
  ''' host.
  ''' </summary>
  Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtlZ8AI1.TextChanged, _
                                                                                    CtlZ8AI2.TextChanged, _
                                                                                    txtRitardoComunicazione.ValueChanged, _
                                                                                    txtIndirizzoLetto.ValueChanged, _
                                                                                    CtlZ8AI3.TextChanged, _
                                                                                    CtlZ8AI4.TextChanged, _
                                                                                    CtlZ8AI5.TextChanged, _
                                                                                    CtlZ8AI6.TextChanged, _
                                                                                    CtlZ8AI7.TextChanged, _
                                                                                    CtlZ8AI8.TextChanged, _
                                                                                    cmbBaudRate.SelectedIndexChanged
    Me.OnTextChanged(EventArgs.Empty)
  End Sub

  Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
    Dim m As Modulo = Me.mModulo.GetNewModulo
    Me.OpAsincrona.BeginReadConfigModulo(Me.mModulo, m)
    ' The form is refreshed only if ModuloResult holds a module at this point; otherwise the
    ' controls keep their current values.
    If Me.OpAsincrona.ModuloResult IsNot Nothing Then
      Me.ModuloToCtl(Me.OpAsincrona.ModuloResult)
    End If
  End Sub

  Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
    ' The new module receives the edited values, and both it and the stored module are passed to
    ' the write operation.
    Dim m As Modulo = Me.mModulo.GetNewModulo
    Me.CtlToModulo(m)
    Me.OpAsincrona.BeginWriteConfigModulo(Me.mModulo, m)
  End Sub

  Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
    Me.OpAsincrona.BeginReset(Me.mModulo)
  End Sub


  Private Sub chkJack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkJack.CheckedChanged
    ' Sets a shared Config flag, not a setting of this module.
    Config.IsJack = Me.chkJack.Checked
  End Sub


  Private Sub ctl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ' Button images and localized captions are assigned at load, not in the constructor.
    btnLeggiConfig.Image = ZNET.Risorse.AppRes.Z_Download
    btnInviaConfig.Image = ZNET.Risorse.AppRes.Z_Upload
    btnLeggiConfig.Text = ZNET.TestiNs.TestiLoc.frmModuli.LeggiConfig
    btnInviaConfig.Text = ZNET.TestiNs.TestiLoc.frmModuli.InviaConfig
  End Sub

End Class
End Namespace
