' Runs a live test loop on a Z203 module and shows its electrical readings. Checking chkAggiorna
' starts an asynchronous read through the shared AsyncOp. Each Completed event shows the returned
' readings and starts the next read while the box stays checked. Unchecking the box, or an error
' or cancel, ends the loop: the handler is detached and the box is re-enabled. On Enter, the LEDs
' in gbIngressi show which index matches the module's UscitaRitrasmessa.
Imports Landador.McLog
Imports ZNET.Controlli
Imports ZNET.TestiNs
Imports ZNET.Risorse

Namespace Moduli.Controlli
Public Class ctlZ203_Test
    Inherits UserControl
    Implements IctlModuloTest

    ''' <summary>
    ''' mLedArray is built here from gbIngressi and Led0 and is later indexed by ctl_Enter, so it
    ''' must be filled before the control is first entered.
    ''' </summary>
    Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Log)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        mTws = t
        mLog = l
        mModulo = m
        Me.Led0.ColoreRosso = True
        mLedArray = Landador.Utils.ControlUtils.GetControlList(Of Led)(gbIngressi, Me.Led0)
    End Sub

    Private mTws As TWS

    Private mLog As Log
    Private mModulo As Modulo
    Private mUsciteModificate As Boolean = False
    Private mLedArray As List(Of Led)

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)>
    Public ReadOnly Property OpAsincrona As AsyncOp
        Get
            ' In design mode the global Config is not reached, so the designer gets Nothing
            ' instead of the shared operation.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    Private Sub scriviUscite()
    End Sub

    Private Sub aggiornaDati(ByVal m As Modulo)
        ' The cast sits outside the Try, so a module that is not a Z203 throws to the caller; only
        ' errors while filling the labels are logged.
        Dim mr As Z203 = CType(m, Z203)
        Try
            ' Float readings show two decimals, e.g. 229.456 becomes "229.46", with the current
            ' culture's separator.
            Dim fstr As String = "0.00"
            lblVrmsFloat.Text = mr.VRMS_FLOAT.ToString(fstr)
            lblIrmsFloat.Text = mr.IRMS_FLOAT.ToString(fstr)
            lblWattFloat.Text = mr.WATT_FLOAT.ToString(fstr)
            lblVarFloat.Text = mr.VARRMS_FLOAT.ToString(fstr)
            lblFreqFloat.Text = mr.FREQ_FLOAT.ToString(fstr)
            lblCosfFloat.Text = mr.COSF_FLOAT.ToString(fstr)

            lblVrmsInt.Text = mr.VRMS_INT.ToString
            lblIrmsInt.Text = mr.IRMS_INT.ToString
            lblWattInt.Text = mr.WATT_INT.ToString
            lblVarInt.Text = mr.VAR_INT.ToString
            lblCosfInt.Text = mr.COSF_INT.ToString

            ' Each fault LED turns red only while the module reports its flag.
            ledSensoreGuasto.ColoreRosso = mr.ComError
            ledZeroCrossError.ColoreRosso = mr.ZeroCrossError

        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged

        ' The progress bar animates only while a test is running.
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiLoc.frmModuli.FineTest
            ' The handler is attached once per start and removed in OA_Completed when the loop
            ' ends; attaching it again without removing it would run each completion twice.
            AddHandler Me.OpAsincrona.Completed, AddressOf Me.OA_Completed
            Dim newModulo As Modulo = mModulo.GetNewModulo
            Me.OpAsincrona.BeginAggiornaDatiModulo2(mModulo, newModulo)
        Else
            ' The box stays disabled until OA_Completed sees the cancel and re-enables it, so a
            ' new test cannot start while the old operation is still running.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
            Me.OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.OpAsincrona.ErrorOrCancel Then
            RemoveHandler Me.OpAsincrona.Completed, AddressOf Me.OA_Completed
            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
        Else
            If Me.OpAsincrona.ModuloResult IsNot Nothing Then
                aggiornaDati(Me.OpAsincrona.ModuloResult)
            Else
                ' A missing result is expected after a write-outputs operation; after any other
                ' operation it stops the test.
                If Me.OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then
                    CancelTest()
                End If
            End If
            ' While the box is checked, each completion starts the next read, so reads run back to
            ' back until the box is unchecked.
            If chkAggiorna.Checked Then
                If mUsciteModificate Then
                    mUsciteModificate = False
                    scriviUscite()
                Else
                    Dim newModulo As Modulo = mModulo.GetNewModulo
                    Me.OpAsincrona.BeginAggiornaDatiModulo2(mModulo, newModulo)
                End If
            Else
                RemoveHandler Me.OpAsincrona.Completed, AddressOf Me.OA_Completed
                chkAggiorna.Enabled = True
            End If
        End If

    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As System.EventArgs)
        mUsciteModificate = True
    End Sub

    ''' <summary>
    ''' Unchecking raises CheckedChanged, which already cancels if the box was checked; the
    ''' IsRunning check avoids cancelling an idle operation.
    ''' </summary>
    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        chkAggiorna.Checked = False
        If Me.OpAsincrona.IsRunning Then
            Me.OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        chkAggiorna.Image = AppRes.Z_Online
        chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Enter
        Dim mm As Z203 = CType(mModulo, Z203)
        For i As Integer = 0 To mLedArray.Count - 1
            ' Only the LED whose index equals UscitaRitrasmessa is red, e.g. a value of 2 lights
            ' the third LED; a value outside the list lights none.
            mLedArray(i).ColoreRosso = (mm.UscitaRitrasmessa = i)
        Next
    End Sub

End Class
End Namespace
