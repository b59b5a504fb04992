' Shows a live test panel for a ZPID module. Checking chkAggiorna starts a loop of asynchronous
' reads through the shared AsyncOp. Each completion refreshes the labels and status LEDs, then
' starts the next read while the box stays checked. Unchecking disables the box and cancels the
' read, and OA_Completed then unhooks itself and re-enables the box.
Imports Landador.McLog

Namespace Moduli.Controlli
Public Class ctlZPID_Test
  Implements IctlModuloTest

#Region "FIELDS"

    Private mTws As TWS
  Private mLog As Log
  Private mModulo As Modulo
  Private mUsciteModificate As Boolean = False
#End Region

#Region "CREATOR"

  Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Log)
    InitializeComponent()
    mTws = t
    mLog = l
    mModulo = m
  End Sub

#End Region

#Region "METHODS"

  <System.ComponentModel.Browsable(False), ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
  Public ReadOnly Property OpAsincrona() As AsyncOp
    Get
      ' Returning Nothing keeps the designer from reaching the shared Config object.
      If Me.DesignMode Then
        Return Nothing
      End If
      Return Config.OperazioniAsincrone
    End Get
  End Property

  Private Sub scriviUscite()

  End Sub

  Private Sub aggiornaDati(ByVal m As Modulo)

    Try
      lblVALUT.Text = m.Registri(19).Valore.ToString
      lblVALLIN.Text = m.Registri(20).Valore.ToString

      ' The labels are filled before this cast, so if m is not a ZPID they still update and only
      ' the cast failure is logged.
      Dim pp As ZPID = CType(m, ZPID)
      LedStatusErrADConverter.ColoreRosso = pp.StatusErrADConverter
      LedStatusErrBurnOut.ColoreRosso = pp.StatusErrBurnOut
      LedStatusErrEEPROM.ColoreRosso = pp.StatusErrEEPROM
      LedStatusErrInputOverflow.ColoreRosso = pp.StatusErrInputOverflow
      LedStatusErrInputUnderflow.ColoreRosso = pp.StatusErrInputUnderflow
      LedStatusErrProgrammazione.ColoreRosso = pp.StatusErrProgrammazione
      LedStatusErrOutputOverflow.ColoreRosso = pp.StatusErrOutputOverflow
      LedStatusErrOutputUnderflow.ColoreRosso = pp.StatusErrOutputUnderflow


    Catch ex As Exception
      mLog.WriteError(ex.Message)
    End Try


  End Sub

  Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged

    ps.AutoIncrement = chkAggiorna.Checked
    ps.Visible = chkAggiorna.Checked
    If chkAggiorna.Checked Then
      chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
      ' The handler is removed on every stop path in OA_Completed, so subscriptions do not pile up
      ' across runs.
      AddHandler OpAsincrona.Completed, AddressOf OA_Completed

      Dim OAState As Modulo = mModulo.GetNewModulo()

      OpAsincrona.BeginAggiornaDatiModulo2(mModulo, OAState)
    Else
      ' The box stays disabled until OA_Completed sees the stop and re-enables it, so a new loop
      ' cannot start early.
      chkAggiorna.Enabled = False
      chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
      OpAsincrona.Cancel()
    End If

  End Sub

  Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)

    If OpAsincrona.ErrorOrCancel Then
      RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
      ' This runs the CheckedChanged stop branch, which disables the box and cancels again; the
      ' next line re-enables it.
      chkAggiorna.Checked = False
      chkAggiorna.Enabled = True
      Exit Sub
    End If

    If Not OpAsincrona.ModuloResult Is Nothing Then
      aggiornaDati(OpAsincrona.ModuloResult)
    Else
      ' A null result after a write of outputs is accepted; after any other operation it ends the
      ' test.
      If OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then
        CancelTest()
      End If

    End If

    If chkAggiorna.Checked Then
      If mUsciteModificate Then
        mUsciteModificate = False
        scriviUscite()

      Else


        Dim OAState As Modulo = mModulo.GetNewModulo()

        OpAsincrona.BeginAggiornaDatiModulo2(mModulo, OAState)
      End If

    Else
      RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
      chkAggiorna.Enabled = True
    End If

  End Sub

  Private Sub uscite_modificate(ByVal sender As Object, ByVal e As System.EventArgs)
    mUsciteModificate = True
  End Sub

  Public Sub CancelTest() Implements IctlModuloTest.CancelTest
    ' This runs the CheckedChanged stop branch first; the explicit Cancel covers an operation
    ' still running.
    chkAggiorna.Checked = False
    If OpAsincrona.IsRunning Then
      OpAsincrona.Cancel()
    End If
  End Sub

  Private Sub ctl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
    chkAggiorna.Image = Risorse.AppRes.Z_Online
    chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest

  End Sub


#End Region


End Class
End Namespace
