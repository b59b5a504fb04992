' Runs a live test panel for a Z10DIN_HW2 module. Ticking chkAggiorna starts a chain of
' asynchronous reads through the shared Config.OperazioniAsincrone object, and each Completed
' event refreshes the labels before starting the next operation. The per-channel send buttons put
' a new counter value on the module and raise mUsciteModificate, so the next completion sends a
' write instead of another read. Unticking cancels the operation, and the checkbox stays disabled
' until the completion handler sees the cancel, detaches itself and enables it again.
Imports Landador.Controlli
Imports Landador.McLog
Imports Landador.Utils
Imports Landador.Interfacce
Imports ZNET.Interfacce
Imports ZNET.TestiNs
Namespace Moduli.Controlli
Public Class ctlZ10DIN_HW2_Test
    Implements IctlModuloTest
    Private mTws As TWS
    Private mLog As Log
    Private mModulo As Modulo
    ''' <summary>
    ''' Set by a send button and consumed once in OA_Completed, where it schedules a single write
    ''' before reading resumes.
    ''' </summary>
    Private mUsciteModificate As Boolean = False
    Private mBtnSend As List(Of Button)
    Private mTxtNewValueTot As List(Of NumericUpDownEx)
    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Log)
        MyBase.New()
        InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m
        mBtnSend = ControlUtils.GetControlList(Of Button)(Me.gbIngressi, Me.btnSend0)
        mTxtNewValueTot = ControlUtils.GetControlList(Of NumericUpDownEx)(Me.gbIngressi, Me.txtNewValueTot0)
        Dim mod2 As Z10DIN_HW2
        mod2 = CType(CObj(mModulo), Z10DIN_HW2)
        For i = 0 To mBtnSend.Count - 1
            AddHandler mBtnSend(i).Click, AddressOf btnSend_Click
            ' Clears any pending counter write, so nothing is sent until a button is pressed.
            mod2.TotToWrite(i) = False
        Next

        ' Channels 0 to 7 take 16-bit totals and channels 8 and 9 take full 32-bit unsigned
        ' values; the UInt32 conversion in btnSend_Click accepts both ranges.
        For i = 0 To 7
            mTxtNewValueTot(i).Maximum = 65535
        Next i

        For i = 8 To 9
            mTxtNewValueTot(i).Maximum = 4294967295L
        Next i

    End Sub
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            If DesignMode Then Return Nothing 'Non accede a Config se in fase di progettazione
            Return Config.OperazioniAsincrone
        End Get
    End Property
    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAggiorna.CheckedChanged
        For i = 0 To mBtnSend.Count - 1
            mBtnSend(i).Enabled = Me.chkAggiorna.Checked
        Next
        Me.ps.AutoIncrement = Me.chkAggiorna.Checked
        Me.ps.Visible = Me.chkAggiorna.Checked
        If Me.chkAggiorna.Checked Then
            Me.chkAggiorna.Text = TestiLoc.frmModuli.FineTest
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim newMod As Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, newMod)
        Else
            ' Stays disabled until OA_Completed sees the cancellation, so the test cannot be
            ' restarted while the previous operation is still running.
            Me.chkAggiorna.Enabled = False
            Me.chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub
    Private Sub scriviUscite()
        Try
            ' Passes the same module as source and target, so the Counter and TotToWrite values
            ' set by the send buttons are what gets written.
            OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub
    Private Sub aggiornaDati(ByVal m As Modulo)
        Dim newCont As Integer
        Dim newFreq As UInteger
        Dim ctrl As Control = Nothing
        Dim mod2 As Z10DIN_HW2
        mod2 = CType(CObj(m), Z10DIN_HW2)
        Try
            newCont = mod2.Registri(Z10DIN_HW2.NReg.INPUTS).Valore
            For i = 0 To 9
                ControlUtils.ControlFromName(Me.gbIngressi, "lblValore" & CStr(i + 1), ctrl)
                ' In Visual Basic, CInt of a True bit gives -1, so Math.Abs shows it as 1; for
                ' example, an INPUTS value of 5 shows 1 on labels 1 and 3 and 0 on the rest.
                ctrl.Text = Math.Abs((CInt(Landador.Utils.Converter.GetBit(newCont, i)))).ToString
            Next
            For i = 0 To 9
                ' Frequency, on-time and off-time are read from three blocks of ten consecutive
                ' registers, starting at 53, 63 and 73, one register per channel.
                newFreq = mod2.Registri(53 + i).ValoreUnsigned
                ControlUtils.ControlFromName(Me.gbIngressi, "LbFrequencyVal" & CStr(i + 1), ctrl)
                ctrl.Text = newFreq.ToString
            Next
            For i = 0 To 9
                newFreq = mod2.Registri(63 + i).ValoreUnsigned
                ControlUtils.ControlFromName(Me.gbIngressi, "LbTONVal" & CStr(i + 1), ctrl)
                ctrl.Text = newFreq.ToString
            Next
            For i = 0 To 9
                newFreq = mod2.Registri(73 + i).ValoreUnsigned
                ControlUtils.ControlFromName(Me.gbIngressi, "LbTOFFVal" & CStr(i + 1), ctrl)
                ctrl.Text = newFreq.ToString
            Next
            Dim newcount As UInteger

            For i = 0 To 9
                newcount = mod2.Counter(i)
                ControlUtils.ControlFromName(Me.gbIngressi, "lblTot" & CStr(i + 1), ctrl)
                ctrl.Text = newcount.ToString
            Next

        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub
    Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The handler is detached so that later completions of the shared object no longer reach
        ' this control.
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            Me.chkAggiorna.Checked = False
            Me.chkAggiorna.Enabled = True
            Exit Sub
        End If
        If OpAsincrona.ModuloResult IsNot Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        ElseIf (OpAsincrona.OperazioneCorrente = AsyncOp.Operazione.ScriviUsciteModulo2) Then

        Else
            CancelTest()
        End If
        ' While the test is active, the next step is chosen here: a pending write if there is one,
        ' otherwise another read into a fresh module.
        If Me.chkAggiorna.Checked Then
            If mUsciteModificate Then
                mUsciteModificate = False
                scriviUscite()
            Else
                Dim newMod As Modulo = mModulo.GetNewModulo
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, newMod)
            End If
        Else
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            Me.chkAggiorna.Enabled = True
        End If
    End Sub
    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As EventArgs)
        mUsciteModificate = True
    End Sub
    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        Me.chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then
            OpAsincrona.Cancel()
        End If
    End Sub
    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.chkAggiorna.Image = Risorse.AppRes.Z_Online
        Me.chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
    End Sub
    Private Sub ctl_Enter(sender As Object, e As EventArgs) Handles Me.Enter
    End Sub
    Private Sub btnSend_Click(sender As Object, e As EventArgs)
        Dim bt As Control = CType(sender, Control)
        Dim txt As String = bt.Name
        ' The channel index is the last character of the button name, so btnSend3 addresses
        ' counter 3.
        Dim i As Integer = CInt(txt.Substring(txt.Length - 1))

        Dim mod2 As Z10DIN_HW2 = CType(CObj(mModulo), Z10DIN_HW2)
        mod2.Counter(i) = Convert.ToUInt32(mTxtNewValueTot(i).Value)
        ' The value is only marked for sending; it is written at the next completion through
        ' scriviUscite.
        mod2.TotToWrite(i) = True

        mUsciteModificate = True
    End Sub
End Class
End Namespace
