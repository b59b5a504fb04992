' Runs a live test of a Z8AI module: while the toggle is checked, it polls the module
' asynchronously and shows a lamp-error LED, eight per-channel error LEDs and eight register
' values. Every operation goes through the shared AsyncOp from Config. Starting the test
' subscribes OA_Completed, which refreshes the display and issues the next read, forming a loop.
' The loop stops on an error, on a cancel or when the toggle is unchecked. Reset is offered only
' while the test is not running.
Namespace Moduli.Controlli
Public Class ctlZ8AI_Test
    Implements IctlModuloTest
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo

    Public Sub New(t As TWS, m As Modulo, l As Landador.McLog.Log)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mTws = t
        mLog = l
        mModulo = m

        ' Labels lbl1..lbl8 in gbIngressi are found by name and given the shared channel caption
        ' plus their 1-based number.
        Dim ctl As Control = Nothing
        For i As Integer = 0 To 7
            Landador.Utils.ControlUtils.ControlFromName(gbIngressi, "lbl" & i + 1, ctl)
            CType(ctl, Label).Text = Landador.Testi.TestiComuni.Canale & " " & (i + 1).ToString
        Next
    End Sub

    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)> _
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer there is no Config to read, so Nothing is returned.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property


    Private Sub aggiornaDati(ByVal m As Modulo)
        Dim num As Integer
        Dim Zm As Z8AI = CType(m, Z8AI)
        Me.LedErrLamp.ColoreRosso = Zm.ERRLAMP
        Dim cnt As Control
        ' Starts at Led1 and follows tab order inside gbIngressi, so the eight LEDs must be
        ' consecutive in tab order; CMERR is indexed 1 to 8.
        cnt = Me.Led1
        For i As Integer = 1 To 8
            CType(cnt, ZNET.Controlli.Led).ColoreRosso = Zm.CMERR(i)
            cnt = Me.gbIngressi.GetNextControl(cnt, True)
        Next
        For i As Integer = 1 To 8
            ' Channel i shows Registri(i+1): channel 1 reads Registri(2) and channel 8 reads
            ' Registri(9).
            num = m.Registri(2 + i - 1).Valore
            Landador.Utils.ControlUtils.ControlFromName(Me.gbIngressi, "lblValore" & i, cnt)
            cnt.Text = num.ToString
        Next
    End Sub

    Private Sub resetStato()
        ' Does nothing while another operation is still pending.
        If Not OpAsincrona.IsDone Then Return
        Dim m As Modulo = mModulo.GetNewModulo
        OpAsincrona.BeginScriviRegistro(m, mModulo, 1, True)
        ' The LEDs are cleared only when the write ended without an error or a cancel.
        If OpAsincrona.ErrorOrCancel Then Exit Sub
        Dim ctl As Control = Me.Led1
        For i As Integer = 1 To 8
            CType(ctl, ZNET.Controlli.Led).ColoreRosso = False
            ctl = Me.gbIngressi.GetNextControl(ctl, True)
        Next
    End Sub

    Private Sub btnResetStato_Click(sender As Object, e As EventArgs) Handles btnResetStato.Click
        resetStato()
    End Sub

    Private Sub chkAggiorna_CheckedChanged(sender As Object, e As EventArgs) Handles chkAggiorna.CheckedChanged
        ' Disabling reset while polling keeps writes from interleaving with the read loop.
        btnResetStato.Enabled = Not chkAggiorna.Checked
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.FineTest
            'start
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim m As Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(Me.mModulo, m)
        Else
            ' The toggle stays disabled until OA_Completed sees the cancel and enables it again.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()

        End If
    End Sub
    Private Sub OA_Completed(sender As Object, e As EventArgs)
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            ' Unchecking reruns chkAggiorna_CheckedChanged, which disables the toggle; the next
            ' line must come after it to enable the toggle again.
            Me.chkAggiorna.Checked = False
            Me.chkAggiorna.Enabled = True
            Exit Sub
        ElseIf OpAsincrona.ModuloResult IsNot Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        Else
            ' An empty result from anything other than an output write is treated as a dead
            ' module.
            If OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then 'Se il modulo è morto
                CancelTest()
            End If

        End If

        If chkAggiorna.Checked Then
            ' A pending output change skips one read by clearing the flag instead of issuing a new
            ' request.
            If mUsciteModificate Then
                mUsciteModificate = False
            Else
                Dim m As Modulo = mModulo.GetNewModulo
                OpAsincrona.BeginAggiornaDatiModulo2(Me.mModulo, m)
            End If
            Exit Sub
        End If
        ' Polling has ended, so the handler is detached to keep a later start from adding it
        ' twice.
        RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed

        chkAggiorna.Enabled = True
    End Sub

    Private mUsciteModificate As Boolean = False

    Private Sub uscite_modificate(sender As Object, e As EventArgs)
        mUsciteModificate = True
    End Sub
    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        chkAggiorna.Checked = False

        ' Cancel is sent only when an operation is actually running.
        If OpAsincrona.IsRunning Then
            OpAsincrona.Cancel()
        End If
    End Sub
    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles Me.Load
        chkAggiorna.Image = ZNET.Risorse.AppRes.Z_Online
        chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(sender As Object, e As EventArgs) Handles Me.Enter

    End Sub
End Class
End Namespace
