' A user control that runs a live test of a Z_PASS2S module. It shows the module's digital inputs
' and outputs as on/off check boxes and polls the module through a shared asynchronous operation.
' Ticking the update box starts a read, and each completion handler refreshes the GUI before
' either writing user-changed outputs or starting the next read, so reads and writes take turns on
' one AsyncOp. The shared flag mUsciteModificate, set by the output boxes' handlers, makes the
' loop write instead of read and keeps polled values from overwriting the user's edits.
Imports Landador.Controlli
Imports Landador.Utils.ControlUtils

Namespace Moduli.Controlli
Public Class ctlZ_PASS2S_2_Test
    Implements IctlModuloTest

    ' Moduli ZNET sono TWS
    Private mTws As TWS

    Private mLog As Landador.McLog.Log
    Private mModulo As Z_PASS2S_IO

    Public Sub New(t As TWS, m As Modulo, l As Landador.McLog.Log)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mTws = t
        mLog = l
        mModulo = CType(m, Z_PASS2S_IO)

        ' List positions are used directly as channel indices into the module's DI, DO and ToWrite
        ' arrays, so their order must match the module's channels.
        mLblDI = GetControlList(Of Label)(gbDI, lblDI0)
        mDI = GetControlList(Of ZNET.Controlli.CheckBoxONOFF)(gbDI, DI0)
        mLblDO = GetControlList(Of Label)(gbDO, lblDO0)
        mDO = GetControlList(Of ZNET.Controlli.CheckBoxONOFF)(gbDO, DO0)

        For i As Integer = 0 To mDO.Count - 1
            AddHandler mDO(i).CheckedChanged, AddressOf uscite_modificate
        Next

        checkOutputVar()

    End Sub

    Public ReadOnly Property OpAsincrona As AsyncOp
        Get
            ' Returning Nothing at design time keeps the designer from touching the runtime
            ' configuration.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    Private Sub chkAggiorna_CheckedChanged(sender As Object, e As EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            ' Inizia test
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            ' OA_Completed removes this handler when the loop ends, so a new start after a
            ' finished run does not stack a second subscription.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, mModulo.GetNewModulo)
        Else
            ' Interrompi test
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub scriviUscite()
        Try
            For i As Integer = 0 To mDO.Count - 1
                mModulo.DO(i) = mDO(i).Checked
            Next
            ' The module's DO array takes the state of every box, and the write's completion
            ' returns to OA_Completed like a read.
            OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub aggiornaDati(m As Modulo)
        Dim Z_PASS2S As Z_PASS2S_IO
        Z_PASS2S = CType(m, Z_PASS2S_IO)
        Try
            With Z_PASS2S
                For i As Integer = 0 To mDI.Count - 1
                    mDI(i).Checked = .DI(i)
                Next
                ' le uscite le aggiorno solo se non sono state modificate
                ' sullo strumento.
                ' Alternativa usare AddressOf ed attendere che vengano modificate e poi
                ' riavviare questo aggiorna.

                If Not mUsciteModificate Then
                    ' Setting Checked fires uscite_modificate whenever the value changes, which
                    ' sets the flag and ToWrite. Clearing ToWrite here and the flag afterwards
                    ' undoes that, so refreshed values are not written back as if the user had
                    ' changed them.
                    For i As Integer = 0 To mDO.Count - 1
                        mDO(i).Checked = .DO(i)
                        .ToWrite(i) = False
                    Next
                    mUsciteModificate = False
                End If
            End With
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub OA_Completed(sender As Object, e As EventArgs)
        ' Se c'è stato un errore fermo il tutto
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
            Exit Sub
        End If

        ' Se il modulo è definito (ovvero sono stati letti i dati) imposto la GUI con i nuovi dati
        If OpAsincrona.ModuloResult IsNot Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        Else
            ' A write completes without a result. Any other operation that returns no module stops
            ' the test.
            If OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then CancelTest()
        End If

        ' Se sono in modlaità aggiora rilancio l'operazionma
        If chkAggiorna.Checked Then
            ' attendi qualche secondo
            For i As Integer = 0 To 20
                ' The wait runs 21 passes of 50 ms, about 1.05 s, and pumps messages so output
                ' clicks are handled. A click during the wait causes an immediate write and skips
                ' this cycle's read.
                If mUsciteModificate Then
                    mUsciteModificate = False
                    scriviUscite()
                    Exit Sub
                End If

                Threading.Thread.Sleep(50)
                Application.DoEvents()
            Next

            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, mModulo.GetNewModulo)
        Else
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
        End If
    End Sub

    Private mUsciteModificate As Boolean = False


    ''' <summary>
    ''' The changed box is found by reference, and only that channel is flagged in ToWrite.
    ''' </summary>
    Private Sub uscite_modificate(sender As Object, e As EventArgs)
        mUsciteModificate = True
        For i As Integer = 0 To mDO.Count - 1
            If sender Is mDO(i) Then
                mModulo.ToWrite(i) = True
                Exit For
            End If
        Next
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        chkAggiorna.Checked = False
        ' Unchecking the box already cancels through its CheckedChanged handler, so this cancels
        ' again only if the operation is still running.
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub


    Private mLblDI As List(Of Label)
    Private mDI As List(Of ZNET.Controlli.CheckBoxONOFF)
    Private mLblDO As List(Of Label)
    Private mDO As List(Of ZNET.Controlli.CheckBoxONOFF)

    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkAggiorna.Image = ZNET.Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub


    ''' <summary>
    ''' Settings are checked again each time focus enters, since they may have changed after
    ''' construction.
    ''' </summary>
    Private Sub ctl_Enter(sender As Object, e As EventArgs) Handles Me.Enter
        checkOutputVar()
    End Sub

    ''' <summary>
    ''' Channels 2 and 3 can be inputs or outputs, so the box for the unused direction is hidden.
    ''' Output boxes are enabled only in specific output modes, and output 0 can never be changed
    ''' here.
    ''' </summary>
    Private Sub checkOutputVar()

        Dim visible As Boolean
        visible = (mModulo.SettingInOut1 = Enums.SettingInOut1.INGRESSO)
        mDI(2).Visible = visible
        mDO(2).Visible = Not (visible)
        mLblDI(2).Visible = visible
        mLblDO(2).Visible = Not (visible)

        visible = (mModulo.SettingInOut2 = Enums.SettingInOut2.INGRESSO)
        mDI(3).Visible = visible
        mDO(3).Visible = Not (visible)
        mLblDI(3).Visible = visible
        mLblDO(3).Visible = Not (visible)

        mDO(0).Enabled = False


        mDO(1).Enabled = (mModulo.SettingOutput2 = ZNET.Enums.SettingUscite.OUT_TEMPO)
        mDO(2).Enabled = (mModulo.SettingInOut1 = ZNET.Enums.SettingInOut1.OUT_PRESENZA)
        mDO(3).Enabled = (mModulo.SettingInOut2 = ZNET.Enums.SettingInOut2.OUT_PRESENZA)
    End Sub

End Class
End Namespace
