' Test panel for a ZDAQ module. While its toggle is checked, it reads the module in a loop through
' the shared async operation and shows two register values and six error LEDs. Checking the toggle
' subscribes OA_Completed to the Completed event and starts the first read. Each completion either
' redraws and starts the next read or stops the loop, and on an error or cancel it unchecks the
' toggle and unsubscribes.
Namespace Moduli.Controlli
Public Class ctlZDAQ_Test
    Implements IctlModuloTest


    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo

    Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m

    End Sub

    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), ComponentModel.Browsable(False), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' The designer gets Nothing, so it never reaches the shared Config object at design
            ' time.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If

        End Get
    End Property

    ''' <summary>
    ''' Set by uscite_modificate. After a completed operation, a true value makes the loop call
    ''' scriviUscite once instead of starting the next read.
    ''' </summary>
    Private mUsciteModificate As Boolean = False

    Private Sub scriviUscite()


    End Sub


    Private Sub aggiornaDati(ByVal m As Modulo)

        ' Registers 10 and 11 must exist in the module's register list.
        lblVALUT.Text = m.Registri(10).Valore.ToString
        lblVALLIN.Text = m.Registri(11).Valore.ToString

        ' This cast fails if the returned module is not a ZDAQ.
        With CType(m, ZDAQ)

            Me.LedStatusErrADConverter.ColoreRosso = .StatusErrADConverter
            Me.LedStatusErrBurnOut.ColoreRosso = .StatusErrBurnOut
            Me.LedStatusErrEEPROM.ColoreRosso = .StatusErrEEPROM
            Me.LedStatusErrInputOverflow.ColoreRosso = .StatusErrInputOverflow
            Me.LedStatusErrInputUnderflow.ColoreRosso = .StatusErrInputUnderflow
            Me.LedStatusErrProgrammazione.ColoreRosso = .StatusErrProgrammazione


        End With

    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        Me.ps.AutoIncrement = Me.chkAggiorna.Checked
        Me.ps.Visible = Me.chkAggiorna.Checked


        If Me.chkAggiorna.Checked Then
            Me.chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            ' Each read gets a fresh Modulo from GetNewModulo, passed along with mModulo.
            Dim t As Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, t)

        Else
            ' The toggle stays disabled until OA_Completed sees the operation end and enables it
            ' again, so a second loop cannot start early.
            Me.chkAggiorna.Enabled = False
            Me.chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            Me.chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
        Else
            If OpAsincrona.ModuloResult IsNot Nothing Then
                aggiornaDati(OpAsincrona.ModuloResult)
            Else
                ' A missing result is accepted only after an output write. For any other
                ' operation, it stops the test.
                If OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then
                    Me.CancelTest()
                End If
            End If
            ' The loop keeps going only while the toggle stays checked.
            If Me.chkAggiorna.Checked Then
                If mUsciteModificate Then
                    mUsciteModificate = False
                    scriviUscite()
                Else
                    Dim t As Modulo = mModulo.GetNewModulo
                    OpAsincrona.BeginAggiornaDatiModulo2(mModulo, t)
                End If

            Else
                RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
                chkAggiorna.Enabled = True
            End If
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As System.EventArgs)
        mUsciteModificate = True
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' Unchecking runs the CheckedChanged handler. The IsRunning check skips Cancel when no
        ' operation is pending.
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.chkAggiorna.Image = Risorse.AppRes.Z_Online
        Me.chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub


End Class
End Namespace
