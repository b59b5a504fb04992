' A user control that runs a live test of a Z4AI module. Ticking the check box starts a repeating
' asynchronous read through the shared AsyncOp, and each completion either refreshes the status
' LEDs and value labels or stops the loop. The Completed handler is attached when a test starts.
' It is detached when an operation ends in error or cancel, or when the box has been unchecked, so
' new reads are issued only while the box stays checked.
Imports Landador.McLog
Imports Landador.Utils
Imports ZNET.TestiNs

Namespace Moduli.Controlli
Public Class ctlZ4AI_Test
    Implements IctlModuloTest

    Private mTws As TWS
    Private mLog As Log
    Private mModulo As Modulo

    Public Sub New(t As TWS, m As Modulo, l As Log)

        ' La chiamata è richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        mTws = t
        mLog = l
        mModulo = m
    End Sub

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility( _
         System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     System.ComponentModel.EditorBrowsable( _
         System.ComponentModel.EditorBrowsableState.Never)> _
Public ReadOnly Property OpAsincrona As AsyncOp
        Get
            ' Returns Nothing at design time, so the designer never reaches the shared Config
            ' object.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    Private Sub aggiornaDati(m As Modulo)

        Dim c As Control = Nothing

        Dim ma As Z4AI = CType(m, Z4AI)
        Try
            Me.LedStatusErrEEPROM.ColoreRosso = ma.StatusErrEEPROM
            Me.LedStatusErrProgrammazione.ColoreRosso = ma.StatusErrProgrammazione

            ' Channel indices run 1 to 4, one LED per input for overflow and one for underflow.
            Me.Overflow1.ColoreRosso = ma.StatusErrInputOverflow(1)
            Me.Overflow2.ColoreRosso = ma.StatusErrInputOverflow(2)
            Me.Overflow3.ColoreRosso = ma.StatusErrInputOverflow(3)
            Me.Overflow4.ColoreRosso = ma.StatusErrInputOverflow(4)
            Me.LedUnderflow1.ColoreRosso = ma.StatusErrInputUnderflow(1)
            Me.LedUnderflow2.ColoreRosso = ma.StatusErrInputUnderflow(2)
            Me.LedUnderflow3.ColoreRosso = ma.StatusErrInputUnderflow(3)
            Me.LedUnderflow4.ColoreRosso = ma.StatusErrInputUnderflow(4)

            Dim i As Integer
            Dim val As Integer

            For i = 1 To 4

                ' Registers 16 to 19 hold the four input values; for example, i = 1 reads register
                ' 16 into lblValore1.
                val = m.Registri(15 + i).Valore
                ' The label is found by name inside gbIngressi and returned through c; any failure
                ' here falls to the Catch and is only logged.
                ControlUtils.ControlFromName(Me.gbIngressi, "lblValore" & i, c)
                c.Text = val.ToString()

            Next

            For i = 1 To 4

                ' Registers 20 to 23 fill lblValUCH1 to lblValUCH4.
                val = m.Registri(19 + i).Valore
                ControlUtils.ControlFromName(Me.gbIngressi, "lblValUCH" & i, c)
                c.Text = val.ToString()

            Next

        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub chkAggiorna_CheckedChanged(sender As System.Object, e As System.EventArgs) _
        Handles chkAggiorna.CheckedChanged

        ' The progress indicator is visible and animating only while the test runs.
        Me.ps.AutoIncrement = Me.chkAggiorna.Checked
        Me.ps.Visible = Me.chkAggiorna.Checked
        If Me.chkAggiorna.Checked Then
            chkAggiorna.Text = TestiLoc.frmModuli.FineTest
            AddHandler Me.OpAsincrona.Completed, AddressOf OA_Completed
            Dim m As Modulo = Me.mModulo.GetNewModulo()
            Me.OpAsincrona.BeginAggiornaDatiModulo2(Me.mModulo, m)
        Else
            ' The box stays disabled until OA_Completed sees the cancelled operation finish and
            ' re-enables it, which blocks a restart while cancellation is pending.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
            Me.OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed(sender As Object, e As EventArgs)

        If Me.OpAsincrona.ErrorOrCancel Then
            RemoveHandler Me.OpAsincrona.Completed, AddressOf OA_Completed
            ' Unchecking raises CheckedChanged again, which disables the box and calls Cancel; the
            ' next line then re-enables it.
            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
        Else
            If Not Me.OpAsincrona.ModuloResult Is Nothing Then
                aggiornaDati(Me.OpAsincrona.ModuloResult)
            Else
                ' A missing result is accepted after an output write; any other operation without
                ' a result stops the test.
                If Me.OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then
                    Me.CancelTest()
                End If
            End If

            If chkAggiorna.Checked Then
                ' When the flag is set, it suppresses one re-read and clears itself.
                If Me.mUsciteModificate Then
                    Me.mUsciteModificate = False
                Else
                    Dim m As Modulo = Me.mModulo.GetNewModulo()
                    Me.OpAsincrona.BeginAggiornaDatiModulo2(Me.mModulo, m)
                End If
            Else
                RemoveHandler Me.OpAsincrona.Completed, AddressOf OA_Completed
                chkAggiorna.Enabled = True
            End If
        End If
    End Sub

    Private mUsciteModificate As Boolean = False
    Private Sub uscite_modificate(sender As System.Object, e As System.EventArgs)

        Me.mUsciteModificate = True
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' Unchecking already triggers the cancel path in CheckedChanged; the IsRunning check
        ' guards the direct Cancel call.
        Me.chkAggiorna.Checked = False
        If Me.OpAsincrona.IsRunning Then
            Me.OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub ctl_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.chkAggiorna.Image = ZNET.Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(sender As Object, e As System.EventArgs) Handles MyBase.Enter
    End Sub

End Class
End Namespace
