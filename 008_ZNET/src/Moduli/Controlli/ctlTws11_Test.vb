' A user control that repeatedly reads a Tws11 module's analog inputs while a toggle button is
' checked, and shows each value both raw and as a float. Checking the toggle subscribes to the
' shared async operation's Completed event and starts a read. Each completion refreshes the
' labels, then either writes the outputs or starts the next read. An error, a cancel or unchecking
' the toggle removes the handler again. The labels are kept in lists matched by index to the
' module's channels.
Option Strict On
Option Explicit On
Option Infer On

Imports Landador.Utils

Namespace Moduli.Controlli
Public Class ctlTws11_Test
    Implements IctlModuloTest

#Region "Membri privati"

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo

    ''' <summary>
    ''' Checked in the completion loop; when it is true, an output write is issued instead of the
    ''' next read.
    ''' </summary>
    Private mUsciteModificate As Boolean = False

    'Liste di controlli:
    Private mLblAI, mLblAiUdM As List(Of Label)
    ''' <summary>
    ''' aggiornaDati indexes mAI_Float with the same index as mAI, so it must hold at least as many
    ''' labels.
    ''' </summary>
    Private mAI, mAI_Float As List(Of Label)

#End Region

#Region "Costruttore"

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)

        Dim i As Integer

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        mTws = t
        mLog = l
        mModulo = m

        'Creazione liste di controlli:
        mLblAI = ControlUtils.GetControlList(Of Label)(Me.gbAI, Me.lblAI0)
        mAI = ControlUtils.GetControlList(Of Label)(Me.gbAI, Me.AI0)
        mAI_Float = ControlUtils.GetControlList(Of Label)(Me.gbAI_Float, Me.AI_Float0)
        mLblAiUdM = ControlUtils.GetControlList(Of Label)(Me.gbAI, Me.lblAiUdM0)

        ' Each unit label comes from its channel's type: a voltage channel shows mV, any other
        ' shows μA.
        Dim m11 As Tws11 = CType(m, Tws11)
        For i = 0 To mLblAiUdM.Count - 1
            If m11.AI_TypeVoltage(i) Then
                mLblAiUdM(i).Text = "mV"
            Else
                mLblAiUdM(i).Text = "μA"
            End If
        Next

    End Sub

#End Region

#Region "Proprietà private"

    ''' <summary>
    ''' In the designer this returns Nothing, so it must only be used at run time.
    ''' </summary>
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            If MyBase.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

#End Region

#Region "Metodi e funzioni private"

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged

        Me.ps.AutoIncrement = chkAggiorna.Checked
        Me.ps.Visible = chkAggiorna.Checked

        If chkAggiorna.Checked Then
            chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.FineTest

            AddHandler Me.OpAsincrona.Completed, AddressOf OA_Completed
            Dim nuovoModulo As Modulo = Me.mModulo.GetNewModulo()
            ' The read fills a fresh module instance, which comes back as ModuloResult in
            ' OA_Completed.
            Me.OpAsincrona.BeginAggiornaDatiModulo2(Me.mModulo, nuovoModulo)
        Else
            ' The toggle stays disabled until OA_Completed removes the handler and re-enables it,
            ' so a new test can't start while the cancelled operation is still finishing.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.InizioTest
            Me.OpAsincrona.Cancel()
        End If

    End Sub

    Private Sub scriviUscite()

        Try
            Dim m As Tws11 = CType(mModulo, Tws11)
            ' Writes the module's outputs from itself; exceptions thrown when starting the write
            ' are logged and not rethrown.
            Me.OpAsincrona.BeginScriviUsciteModulo2(Me.mModulo, Me.mModulo)

        Catch ex As Exception
            mLog.WriteError(ex.Message)

        End Try

    End Sub

    Private Sub aggiornaDati(ByVal m As Modulo)

        Dim i As Integer
        Dim m11 As Tws11 = CType(m, Tws11)

        Try

            With m11

                For i = 0 To mAI.Count - 1
                    mAI(i).Text = .AI(i).ToString
                    ' For example, 3.14159 is shown as "3.14".
                    mAI_Float(i).Text = .AI_Float(i).ToString("0.00")
                Next

                mUsciteModificate = False

            End With

        Catch ex As Exception
            mLog.WriteError(ex.Message)

        End Try

    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)

        If Me.OpAsincrona.ErrorOrCancel Then
            RemoveHandler Me.OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
        Else
            ' A write completes with no module result, so only an empty result from a read
            ' triggers CancelTest.
            If Me.OpAsincrona.ModuloResult IsNot Nothing Then
                aggiornaDati(Me.OpAsincrona.ModuloResult)
            ElseIf Me.OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then
                CancelTest()
            End If
            If Me.chkAggiorna.Checked Then
                ' Waits up to 21 × 50 ms, about 1.05 s, pumping UI messages so the flag can
                ' change. The first time the flag is set, it starts a write and returns, and that
                ' write's completion comes back here.
                For i As Integer = 0 To 20
                    If mUsciteModificate Then
                        mUsciteModificate = False
                        scriviUscite()
                        Exit Sub
                    End If
                    System.Threading.Thread.Sleep(50)
                    System.Windows.Forms.Application.DoEvents()
                Next

                Dim nuovoModulo As Modulo = Me.mModulo.GetNewModulo()
                Me.OpAsincrona.BeginAggiornaDatiModulo2(Me.mModulo, nuovoModulo)

            Else
                RemoveHandler Me.OpAsincrona.Completed, AddressOf OA_Completed
                Me.chkAggiorna.Enabled = True

            End If

        End If

    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' Unchecking the toggle also cancels through chkAggiorna_CheckedChanged; the explicit Cancel
    ''' runs only if the operation is still running.
    ''' </summary>
    Public Sub CancelTest() Implements IctlModuloTest.CancelTest

        chkAggiorna.Checked = False
        If Me.OpAsincrona.IsRunning Then
            Me.OpAsincrona.Cancel()
        End If

    End Sub

#End Region

#Region "Gestori di eventi"

    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles Me.Load

        '----------------------------
        'Immagini dei buttons...
        chkAggiorna.Image = ZNET.Risorse.AppRes.Z_Online
        'Testo dei buttons...
        chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.InizioTest

    End Sub

    Private Sub ctl_Enter(sender As Object, e As EventArgs) Handles Me.Enter

    End Sub

#End Region

End Class
End Namespace
