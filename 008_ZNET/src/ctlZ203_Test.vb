' A user control that runs a repeating live readout of a Z203 module, showing its float and
' integer voltage, current, power, reactive power, frequency and power-factor values plus two
' error flags. Checking chkAggiorna subscribes to the shared asynchronous operation's Completed
' event and starts a module read. Each completion refreshes the labels and, while the box stays
' checked, starts the next read. Unchecking cancels the read and disables the box until the last
' completion unsubscribes the handler. Entering the control lights the LED of the retransmitted
' output.
Imports Landador

Public Class ctlZ203_Test
    Implements ZNET.IctlModuloTest

    Private mTws As TWS
    Private mLog As McLog.Log
    Private mModulo As ZNET.Moduli.Modulo
    ''' <summary>
    ''' Set by uscite_modificate; OA_Completed reads it to spend one cycle writing outputs instead
    ''' of starting another read.
    ''' </summary>
    Private mUsciteModificate As Boolean = False
    Private mLedArray As List(Of Led)

    Public Sub New(ByVal t As TWS, ByVal m As ZNET.Moduli.Modulo, ByVal l As McLog.Log)
        InitializeComponent()
        Me.mTws = t
        mLog = l
        mModulo = m
        'impongo che visualizzi quale uscita (led) sia stata ritrasmessa
        Led0.ColoreRosso = True
        ' ctl_Enter relies on this order: the LED at index n stands for output n.
        mLedArray = Landador.Utils.ControlUtils.GetControlList(Of Led)(Me.gbIngressi, Led0)
    End Sub

    <ComponentModel.Browsable(False), ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), _
    ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' At design time no runtime operation is returned, so the designer never reaches
            ' Config.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    Private Sub scriviUscite()

    End Sub

    Private Sub aggiornaDati(ByVal m As Moduli.Modulo)
        ' The cast sits outside the Try, so a module that is not a Z203 throws to the caller.
        Dim mz203 As Moduli.Z203 = CType(m, Moduli.Z203)
        Try
            ' For example, a value of 230.456 is shown as 230.46.
            Dim f As String = "0.00"
            'dati float
            lblVrmsFloat.Text = mz203.VRMS_FLOAT.ToString(f)
            lblIrmsFloat.Text = mz203.IRMS_FLOAT.ToString(f)
            lblWattFloat.Text = mz203.WATT_FLOAT.ToString(f)
            lblVarFloat.Text = mz203.VARRMS_FLOAT.ToString(f)
            lblFreqFloat.Text = mz203.FREQ_FLOAT.ToString(f)
            lblCosfFloat.Text = mz203.COSF_FLOAT.ToString(f)
            'dati integer
            lblVrmsInt.Text = mz203.VRMS_INT.ToString
            lblIrmsInt.Text = mz203.IRMS_INT.ToString
            lblWattInt.Text = mz203.WATT_INT.ToString
            lblVarInt.Text = mz203.VAR_INT.ToString
            lblCosfInt.Text = mz203.COSF_INT.ToString
            'errori
            ledSensoreGuasto.ColoreRosso = mz203.ComError
            ledZeroCrossError.ColoreRosso = mz203.ZeroCrossError

        Catch ex As Exception
            ' Display failures are only logged, so the polling loop keeps running.
            mLog.Scrivi(ex.Message, McLog.TipoLog.Errore)
        End Try
    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            ' This handler is removed only in OA_Completed after unchecking, so that pairing
            ' depends on the final completion firing.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim m As Moduli.Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m)
        Else
            ' Re-enabled in OA_Completed, which stops a restart that would add a second handler
            ' before the cancelled read ends.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The result can be Nothing, for example after a cancel.
        If OpAsincrona.ModuloResult IsNot Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        End If
        If chkAggiorna.Checked Then
            If mUsciteModificate Then
                'siccome procedura di scrittura uscite è intrinsecamente bloccante, me la faccio qua
                'il ciclo ricomincia non appena fininta la scrittura
                mUsciteModificate = False
                scriviUscite()
            Else
                Dim m As Moduli.Modulo = mModulo.GetNewModulo
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m)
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
        ' Unchecking already cancels through CheckedChanged, so the IsRunning test only catches an
        ' operation still running.
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Enter
        'visualizzo quali sono le uscite impostate
        Dim mod_z203 As ZNET.Moduli.Z203 = CType(mModulo, ZNET.Moduli.Z203)
        Dim n As Integer
        For n = 0 To mLedArray.Count - 1
            ' With UscitaRitrasmessa = 2, only mLedArray(2) turns red.
            mLedArray(n).ColoreRosso = mod_z203.UscitaRitrasmessa = n
        Next

    End Sub
End Class
