' A user control that runs a live test loop on an R_PASS_S module through the shared OpAsincrona
' object. Checking chkAggiorna starts an asynchronous read, and each Completed event shows the
' inputs and, unless the user changed them, the outputs, then starts the next read. Clicking an
' output box flags that channel in ToWrite and sets mUsciteModificate, so the next completion
' writes the outputs instead. The Completed handler is attached on start and removed on stop or
' error.
Imports Landador.McLog
Imports System.Threading
Imports Landador.Utils
Imports ZNET.Controlli

Namespace Moduli.Controlli
Public Class ctlR_PASS_S_Test
    Implements IctlModuloTest

    Private mTws As TWS
    Private mLog As Log
    Private mModulo As R_PASS_S
    Private mUsciteModificate As Boolean = False

    Private mLblDI As List(Of Label)
    Private mDI As List(Of CheckBoxONOFF)
    Private mLblDO As List(Of Label)
    Private mDO As List(Of CheckBoxONOFF)
    Private mAIN As List(Of TextBox)

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        mTws = t
        mLog = l
        mModulo = m

        ' Index i of each list is used as channel i of the module in every loop below.
        mLblDI = ControlUtils.GetControlList(Of Label)(gbDI, lblDI0)
        mDI = ControlUtils.GetControlList(Of CheckBoxONOFF)(gbDI, DI0)
        mLblDO = ControlUtils.GetControlList(Of Label)(gbDO, lblDO0)
        mDO = ControlUtils.GetControlList(Of CheckBoxONOFF)(gbDO, DO0)
        mAIN = ControlUtils.GetControlList(Of TextBox)(gbAIN, txtAIN0)

        For i As Integer = 0 To mDO.Count - 1
            AddHandler mDO(i).CheckedChanged, AddressOf uscite_modificate
        Next


        checkOutputVar()
    End Sub

    Public ReadOnly Property OpAsincrona As AsyncOp
        Get
            ' Keeps the form designer from reading Config.
            If Me.DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property

#Region " Test "
    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged

        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked

        If chkAggiorna.Checked Then

            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest

            ' Attached on each start; every path that ends the test removes it, so it is never
            ' attached twice.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed

            Dim task As Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, task)

        Else
            ' Stays disabled until the cancelled operation raises Completed, where OA_Completed
            ' enables it again.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If

    End Sub

    Private Sub scriviUscite()

        Try

            For i = 0 To mDO.Count - 1
                mModulo.DO(i) = mDO(i).Checked
            Next

            ' The module receives all DO values, and ToWrite tells which channels the user
            ' changed.
            OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try

    End Sub

    Private Sub aggiornaDati(ByVal m As Modulo)
        Dim r As R_PASS_S = m

        Try

            With r
                For i = 0 To mDI.Count - 1
                    mDI(i).Checked = .DI(i)
                Next

                For i As Integer = 0 To mAIN.Count - 1
                    mAIN(i).Text = .AI(i).ToString
                Next

                If Not mUsciteModificate Then

                    For i = 0 To mDO.Count - 1
                        mDO(i).Checked = .DO(i)
                        mModulo.ToWrite(i) = False
                    Next
                    ' Setting Checked above raises CheckedChanged, which sets this flag and
                    ' ToWrite. Clearing both keeps refreshed values from being taken as user
                    ' edits.
                    mUsciteModificate = False

                End If


            End With

        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)

        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed

            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True

            Exit Sub
        End If

        If OpAsincrona.ModuloResult IsNot Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        ElseIf OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then
            CancelTest()
        End If

        If chkAggiorna.Checked Then

            ' Waits up to 21 × 50 ms, about 1.05 s, before the next read, pumping messages so an
            ' output click can arrive. A change ends the wait and starts a write, whose completion
            ' resumes the loop.
            For i = 0 To 20

                If mUsciteModificate Then
                    mUsciteModificate = False
                    scriviUscite()
                    Exit Sub
                Else
                    Thread.Sleep(50)
                    Application.DoEvents()
                End If

            Next

            Dim task As Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, task)
        Else
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
        End If

    End Sub

#End Region

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As System.EventArgs)

        mUsciteModificate = True

        For i = 0 To mDO.Count - 1
            ' The sender is matched by reference to find the channel to flag.
            If sender Is mDO(i) Then
                mModulo.ToWrite(i) = True
                Exit For
            End If
        Next

    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        chkAggiorna.Checked = False
        ' Cancel is only called while an operation is running.
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub

    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkAggiorna.Image = ZNET.Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(sender As Object, e As EventArgs) Handles MyBase.Enter
        ' Runs at construction and again each time the control gets focus.
        checkOutputVar()
    End Sub

    Private Sub checkOutputVar()

    End Sub
End Class
End Namespace
