' Runs a live test panel for a module with four analog inputs, repeatedly reading the module in
' the background and showing per-input overflow and underflow LEDs and values. Checking
' chkAggiorna attaches OA_Completed to the shared asynchronous operation and starts a read. Each
' completion refreshes the display and starts the next read for as long as the box stays checked.
' Unchecking, an error or a cancellation detaches the handler and re-enables the box.
' mUsciteModificate lets one completion pass without starting a new read.
Imports Landador.Utils
Namespace Moduli.Controlli
Public Class ctlZ4AI_1_Test
    Implements IctlModuloTest
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo
    ''' <summary>
    ''' When True, the next successful completion clears it instead of starting another read; it is
    ''' set by uscite_modificate.
    ''' </summary>
    Private mUsciteModificate As Boolean = False


    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m
    End Sub
    <System.ComponentModel.Browsable(False), System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer the shared configuration is not consulted.
            If Me.DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property
    'Aggiorna i valori visualizzati con i valori attuali letti nel Modulo
    Private Sub aggiornaDati(ByVal m As Modulo)
        Dim lbl As Control = Nothing
        Dim i As Integer
        Dim mCorr As Z4AI_1 = CType(m, Z4AI_1)

        Try
            Overflow1.ColoreRosso = mCorr.StatusErrInputOverflow(1)
            Overflow2.ColoreRosso = mCorr.StatusErrInputOverflow(2)
            Overflow3.ColoreRosso = mCorr.StatusErrInputOverflow(3)
            Overflow4.ColoreRosso = mCorr.StatusErrInputOverflow(4)

            LedUnderflow1.ColoreRosso = mCorr.StatusErrInputUnderflow(1)
            LedUnderflow2.ColoreRosso = mCorr.StatusErrInputUnderflow(2)
            LedUnderflow3.ColoreRosso = mCorr.StatusErrInputUnderflow(3)
            LedUnderflow4.ColoreRosso = mCorr.StatusErrInputUnderflow(4)

            ' Labels lblValore1..4 show registers 16 to 19, so i = 1 reads Registri(16); a label
            ' not found by name is skipped.
            For i = 1 To 4
                If ControlUtils.ControlFromName(Me.gbIngressiS, "lblValore" & i, lbl) Then
                    lbl.Text = CStr(m.Registri(15 + i).Valore)
                End If
            Next
            ' Offset by four more, so lblValUCH1 shows Registri(20) and lblValUCH4 shows
            ' Registri(23).
            For i = 1 To 4
                If ControlUtils.ControlFromName(Me.gbIngressiS, "lblValUCH" & i, lbl) Then
                    lbl.Text = CStr(m.Registri(15 + 4 + i).Valore)
                End If
            Next
        Catch ex As Exception
            ' Errors are logged only, so the display can stay partly updated.
            mLog.WriteError(ex.Message)
        End Try

    End Sub
    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        Me.ps.AutoIncrement = Me.chkAggiorna.Checked
        Me.ps.Visible = Me.chkAggiorna.Checked

        If chkAggiorna.Checked = True Then
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            ' The handler is attached before the read starts, so its completion reaches
            ' OA_Completed.
            AddHandler OpAsincrona.Completed, AddressOf Me.OA_Completed

            Dim moduloLetto As Modulo = mModulo.GetNewModulo
            Me.OpAsincrona.BeginAggiornaDatiModulo2(mModulo, moduloLetto)
        Else
            ' The box stays disabled until OA_Completed confirms the operation ended, so a new
            ' test cannot start while the cancel is pending.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            Me.OpAsincrona.Cancel()
        End If
    End Sub
    Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim moduloLetto As Modulo

        If Me.OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf Me.OA_Completed
            ' Unchecking re-enters chkAggiorna_CheckedChanged, which disables the box and cancels
            ' again, so re-enabling must come after it.
            Me.chkAggiorna.Checked = False
            Me.chkAggiorna.Enabled = True
            Return
        End If

        If Not Me.OpAsincrona.ModuloResult Is Nothing Then
            aggiornaDati(Me.OpAsincrona.ModuloResult)
        Else
            ' A missing result stops the test, except during an output-write operation.
            If Me.OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then Me.CancelTest()
        End If

        ' While checked, each completion queues the next read, forming the polling loop.
        If Me.chkAggiorna.Checked Then
            If mUsciteModificate Then
                mUsciteModificate = False
            Else
                moduloLetto = mModulo.GetNewModulo()
                Me.OpAsincrona.BeginAggiornaDatiModulo2(mModulo, moduloLetto)
            End If
        Else
            'Fine aggiornamento automatico dati da modulo
            'Si scollega e attende fino al prossimo comando da utente
            RemoveHandler OpAsincrona.Completed, AddressOf Me.OA_Completed
            Me.chkAggiorna.Enabled = True
        End If
    End Sub
    Private Sub uscite_modificate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.mUsciteModificate = True
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        Me.chkAggiorna.Checked = False
        ' Unchecking above has already triggered a cancel through CheckedChanged, and Cancel is
        ' called here only while an operation is running.
        If OpAsincrona.IsRunning Then Me.OpAsincrona.Cancel()
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.chkAggiorna.Image = Risorse.AppRes.Z_Online
        Me.chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
    End Sub

End Class
End Namespace
