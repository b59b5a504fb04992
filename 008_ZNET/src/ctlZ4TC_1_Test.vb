' Shows a live test view of a four-input Z4TC_1 module: while the checkbox is checked, the control
' repeatedly reads the module through the shared asynchronous operation and refreshes the error
' LEDs and input readings. Checking the box registers OA_Completed and starts a read into a new
' module from GetNewModulo. Each completion updates the display and starts the next read, forming
' a chain. Unchecking cancels the operation and disables the checkbox until the final completion
' detaches the handler. Registers 3 to 6 choose each input's unit, which drives both the labels
' and the value scaling.
Imports Landador.Utils
Imports ZNET.Controlli
Imports Landador.McLog
Imports Landador.Background
Namespace Moduli.Controlli
Public Class ctlZ4TC_1_Test
    Inherits System.Windows.Forms.UserControl
    Implements IctlModuloTest

    Dim mTws As TWS
    Dim mLog As Log
    Dim mModulo As Global.ZNET.Moduli.Modulo
    ''' <summary>
    ''' When set, the next completion skips the display update and does not start another read; that
    ''' completion clears it again.
    ''' </summary>
    Dim mUsciteModificate As Boolean = False
    ''' <summary>
    ''' Unit labels for the four inputs, indexed 0 to 3 in updateLabel, collected from the input
    ''' group box starting at lblFS0.
    ''' </summary>
    Dim mLblFS As List(Of Label)

    Public Sub New(ByVal t As TWS, ByVal m As Global.ZNET.Moduli.Modulo, ByVal l As Log)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.mTws = t
        Me.mLog = l
        Me.mModulo = m

        mLblFS = Landador.Utils.ControlUtils.GetControlList(Of Label)(Me.gbIngressiS, Me.lblFS0)

    End Sub


#Region " OA e Aggiornamento Dati "

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property OpAsincrona As AsyncOp
        Get
            If Me.DesignMode Then
                Return Nothing
            Else
                ' In design mode this returns Nothing, so the designer never touches the shared
                ' asynchronous operation object.
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property


    Private Sub aggiornaDati(ByVal m As Global.ZNET.Moduli.Modulo)
        Dim ctrl As Windows.Forms.Control = Nothing
        Dim z4tc As Global.ZNET.Moduli.Z4TC_1 = m

        ' This call is outside the Try block, so a failed cast or missing register here is not
        ' logged by the handler below.
        Me.updateLabel(z4tc)

        Try

            Me.ledStatusErrorGeneric.ColoreRosso = z4tc.StatusErrorGeneric

            Me.Overflow1.ColoreRosso = z4tc.StatusErrInputOverflow(1)
            Me.Overflow2.ColoreRosso = z4tc.StatusErrInputOverflow(2)
            Me.Overflow3.ColoreRosso = z4tc.StatusErrInputOverflow(3)
            Me.Overflow4.ColoreRosso = z4tc.StatusErrInputOverflow(4)
            Me.LedUnderflow1.ColoreRosso = z4tc.StatusErrBurnOut(1)
            Me.LedUnderflow2.ColoreRosso = z4tc.StatusErrBurnOut(2)
            Me.LedUnderflow3.ColoreRosso = z4tc.StatusErrBurnOut(3)
            Me.LedUnderflow4.ColoreRosso = z4tc.StatusErrBurnOut(4)

            For i As Integer = 1 To 4
                Dim ingresso As Integer

                ' Input i is read from register 11+i, so inputs 1 to 4 come from registers 12 to
                ' 15.
                ingresso = m.Registri.Item(11 + i).Valore

                Landador.Utils.ControlUtils.ControlFromName(Me.gbIngressiS, "lblValore" & i, ctrl)
                ctrl.Text = ingresso.ToString


                ' Register 2+i selects the unit for input i. With zero the reading is mV, so 1234
                ' becomes 1234*5/1000 = "6.170". Otherwise it is °C in tenths, so 1234 becomes
                ' "123.4".
                If z4tc.Registri(3 + i - 1).Valore = 0 Then
                    ctrl.Text = Format(ingresso * 5 / 10 ^ 3, "0.000")
                Else
                    ctrl.Text = Format(ingresso / 10, "0.0")
                End If

            Next

        Catch ex As Exception
            Me.mLog.Scrivi(ex.Message, TipoLog.Errore)
        End Try

    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        Me.ps.AutoIncrement = Me.chkAggiorna.Checked
        Me.ps.Visible = Me.chkAggiorna.Checked
        If Me.chkAggiorna.Checked Then
            'Catena di aggiornamento
            Me.chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest

            ' The handler is added once per start and removed in OA_Completed after unchecking, so
            ' it does not stack across toggles.
            AddHandler Me.OpAsincrona.Completed, AddressOf Me.OA_Completed
            Dim mx As Global.ZNET.Moduli.Modulo = Me.mModulo.GetNewModulo
            Me.OpAsincrona.BeginAggiornaDatiModulo2(Me.mModulo, mx)
        Else
            ' The box stays disabled until OA_Completed runs after the cancel, so a new chain
            ' cannot start while the old operation is still finishing.
            Me.chkAggiorna.Enabled = False
            Me.chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest

            Me.OpAsincrona.Cancel()
        End If
    End Sub


    Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)

        If Not Me.OpAsincrona.ModuloResult Is Nothing AndAlso Not Me.mUsciteModificate Then
            aggiornaDati(Me.OpAsincrona.ModuloResult)
            Me.mUsciteModificate = False
        End If

        If Me.chkAggiorna.Checked Then
            If Me.mUsciteModificate Then
                Me.mUsciteModificate = False
            Else
                ' The chain continues only while the box is checked, and each pass uses a new
                ' module from GetNewModulo.
                Dim mx As Global.ZNET.Moduli.Modulo = Me.mModulo.GetNewModulo
                Me.OpAsincrona.BeginAggiornaDatiModulo2(Me.mModulo, mx)
            End If
        Else
            ' The box was unchecked, so this is the last completion: the handler is detached and
            ' the checkbox can be used again.
            RemoveHandler Me.OpAsincrona.Completed, AddressOf Me.OA_Completed
            Me.chkAggiorna.Enabled = True
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.mUsciteModificate = True
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' Unchecking raises CheckedChanged, which already requests cancellation. The check below
        ' cancels again only if the operation still reports running.
        Me.chkAggiorna.Checked = False
        If Me.OpAsincrona.IsRunning Then
            Me.OpAsincrona.Cancel()
        End If
    End Sub

#End Region


#Region " Eventi Controllo "

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.chkAggiorna.Image = ZNET.Risorse.AppRes.Z_Online
        Me.chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        ' Refreshes the unit labels from the stored module whenever the control gains focus.
        Me.updateLabel(CType(Me.mModulo, Global.ZNET.Moduli.Z4TC_1))
    End Sub

#End Region


#Region " Metodi Privati "


    Private Sub updateLabel(ByVal m As Global.ZNET.Moduli.Modulo)
        Dim zd As Global.ZNET.Moduli.Z4TC_1 = m

        ' Uses the same unit registers 3 to 6 as aggiornaDati, so the labels match the scaling of
        ' the values.
        For i As Integer = 0 To 3
            If zd.Registri(3 + i).Valore = 0 Then
                Me.mLblFS(i).Text = "mV"
            Else
                Me.mLblFS(i).Text = "°C"
            End If
        Next

    End Sub

#End Region


End Class
End Namespace
