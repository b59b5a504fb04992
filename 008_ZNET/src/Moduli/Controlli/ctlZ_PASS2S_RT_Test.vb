' Provides a live test panel for a Z_PASS2S_RT module: it shows digital and analog inputs and lets
' the user switch the digital outputs. Checking chkAggiorna attaches OA_Completed and starts an
' asynchronous read. Each completion refreshes the controls, then starts either a write of pending
' outputs or the next read, so reads and writes alternate in a loop on one AsyncOp. The
' mUsciteModificate flag and the module's ToWrite entries carry user edits from the checkbox
' events into that loop. Unchecking, an error or a cancel ends the loop and detaches the handler.
Option Explicit On
Imports Landador.Utils
Imports Landador.Win32

Namespace Moduli.Controlli
Public Class ctlZ_PASS2S_RT_Test
    Implements IctlModuloTest
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Z_PASS2S_RT
    ''' <summary>
    ''' Set when the user toggles an output. While it is set, aggiornaDati leaves the output
    ''' checkboxes alone and OA_Completed sends a write instead of the next read.
    ''' </summary>
    Private mUsciteModificate As Boolean = False
    Private mLblDI As List(Of Label)
    ''' <summary>
    ''' The checkbox indexes line up with the module's DI, DO and AI arrays, since the loops index
    ''' both with the same i.
    ''' </summary>
    Private mDI As List(Of ZNET.Controlli.CheckBoxONOFF)
    Private mLblDO As List(Of Label)
    Private mDO As List(Of ZNET.Controlli.CheckBoxONOFF)
    Private mAIN As List(Of TextBox)


    Public Sub New(t As TWS, m As Modulo, l As Landador.McLog.Log)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        mTws = t
        mLog = l
        mModulo = CType(m, Z_PASS2S_RT)
        mLblDI = ControlUtils.GetControlList(Of Label)(gbDI, lblDI0)
        mDI = ControlUtils.GetControlList(Of ZNET.Controlli.CheckBoxONOFF)(gbDI, DI0)
        mLblDO = ControlUtils.GetControlList(Of Label)(gbDO, lblDO0)
        mDO = ControlUtils.GetControlList(Of ZNET.Controlli.CheckBoxONOFF)(gbDO, DO0)
        mAIN = ControlUtils.GetControlList(Of TextBox)(gbAIN, txtAIN0)

        ' Both user clicks and the refreshes in aggiornaDati raise CheckedChanged on these
        ' checkboxes.
        For i As Integer = 0 To mDO.Count - 1
            AddHandler mDO(i).CheckedChanged, AddressOf uscite_modificate
        Next
        checkOutputVar()
    End Sub

    Public ReadOnly Property OpAsincrona As AsyncOp
        Get
            ' In the designer no config is touched; callers would get Nothing.
            If DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    Private Sub chkAggiorna_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.FineTest
            ' The handler is attached once per run and detached in OA_Completed when the run
            ' stops, fails or is cancelled.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim NewMod = mModulo.GetNewModulo()
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, NewMod)
        Else
            ' The checkbox stays disabled until the cancelled operation completes and OA_Completed
            ' enables it again.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub scriviUscite()
        Try
            For i As Integer = 0 To mDO.Count - 1
                ' The full output state is copied, and ToWrite marks which entries the user
                ' changed.
                mModulo.[DO](i) = mDO(i).Checked
            Next
            OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub


    Private Sub aggiornaDati(m As Modulo)
        Dim mz = CType(m, Z_PASS2S_RT)
        Try
            With mz
                For i As Integer = 0 To mDI.Count - 1
                    mDI(i).Checked = .DI(i)
                Next

                For i As Integer = 0 To mAIN.Count - 1
                    mAIN(i).Text = .AI(i).ToString
                Next

                ' A read already in flight would otherwise revert a toggle the user just made.
                ' ToWrite is cleared because the module's outputs now match the read values.
                If Not mUsciteModificate Then
                    For i As Integer = 0 To mDO.Count - 1
                        mDO(i).Checked = .[DO](i)
                        mModulo.ToWrite(i) = False
                    Next
                    mUsciteModificate = False
                End If

            End With
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub OA_Completed(sender As Object, e As System.EventArgs)
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            ' Unchecking runs the CheckedChanged branch, which disables the checkbox, so Enabled
            ' must be set to True afterwards.
            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
            Exit Sub
        End If
        If OpAsincrona.ModuloResult IsNot Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        Else
            ' A write completes with no module result, so that case is expected. A missing result
            ' after any other operation stops the test.
            If OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then
                CancelTest()
            End If
        End If
        If chkAggiorna.Checked Then
            ' Waits up to 21 × 50 ms, about one second, pumping messages so output clicks can
            ' register. On a click, a write is started and its completion comes back here.
            For i As Integer = 0 To 20
                If mUsciteModificate Then
                    mUsciteModificate = False
                    scriviUscite()
                    Exit Sub
                Else
                    System.Threading.Thread.Sleep(50)
                    Application.DoEvents()
                End If
            Next
            Dim NewMod = mModulo.GetNewModulo()
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, NewMod)
        Else
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
        End If

    End Sub

    Private Sub uscite_modificate(sender As Object, e As EventArgs)
        mUsciteModificate = True
        For i As Integer = 0 To mDO.Count - 1
            ' The sender is matched by reference to find which output index to flag.
            If sender Is mDO(i) Then
                mModulo.ToWrite(i) = True
                Exit Sub
            End If
        Next
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        chkAggiorna.Checked = False
        ' Cancel is only called while an operation is running.
        If OpAsincrona.IsRunning Then
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkAggiorna.Image = ZNET.Risorse.AppRes.Z_Online
        chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(sender As Object, e As EventArgs) Handles MyBase.Enter
        checkOutputVar()
    End Sub

    Private Sub checkOutputVar()
    End Sub

End Class
End Namespace
