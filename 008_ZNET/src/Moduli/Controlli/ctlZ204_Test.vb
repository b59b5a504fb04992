' Runs a repeating live test of a module and shows its readings. Checking chkAggiorna subscribes
' to the shared asynchronous operation's Completed event and starts a read into a fresh module
' object. Each completion updates a voltage label and two error LEDs, then starts the next read
' while the box stays checked. Unchecking cancels the operation and disables the box until
' OA_Completed removes the handler and re-enables it.
Imports System.ComponentModel
Imports ZNET.TestiNs

Namespace Moduli.Controlli
Public Class ctlZ204_Test
    Implements IctlModuloTest


    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo

    Private mUsciteModificate As Boolean = False
    Public Sub New(t As TWS, m As Modulo, l As Landador.McLog.Log)
        InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m
    End Sub

    <Browsable(False), _
    EditorBrowsable(EditorBrowsableState.Never), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer no shared operation is returned, so designer code never reaches
            ' ZNET.Config.
            If (Me.DesignMode) Then
                Return Nothing
            Else
                Return ZNET.Config.OperazioniAsincrone
            End If
        End Get
    End Property

   


    Private Sub scriviUscite()


    End Sub

    Private Sub aggiornaDati(m As Modulo)

        Dim zm As Z204 = m

        Try

            ' Two fixed decimals, so 12.346 shows as "12.35" with the current culture's separator.
            Dim fmt As String = "0.00"

            lblVrmsFloat.Text = zm.VRMS_FLOAT.ToString(fmt)

            ledFlashSettingError.ColoreRosso = zm.FlashSettingError
            ledFlashTaratureError.ColoreRosso = zm.FlashTaratureError
          
        Catch ex As Exception
            ' Display errors are only logged, so the read loop in OA_Completed carries on.
            mLog.WriteError(ex.Message)
        End Try
    End Sub   

    Private Sub chkAggiorna_CheckedChanged(sender As Object, e As EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If (chkAggiorna.Checked) Then
            chkAggiorna.Text = TestiLoc.frmModuli.FineTest

            ' This handler is removed only in OA_Completed, so each start and stop attaches and
            ' detaches it once.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim newm As Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, newm)

        Else
            ' The box stays disabled until OA_Completed sees the cancellation, so no new run
            ' starts while the old one is still active.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed(sender As Object, e As EventArgs)
        If (OpAsincrona.ErrorOrCancel) Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            ' Unchecking here runs chkAggiorna_CheckedChanged again, which disables the box, so it
            ' is enabled on the next line.
            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
        Else


            If (OpAsincrona.ModuloResult IsNot Nothing) Then
                aggiornaDati(OpAsincrona.ModuloResult)
            Else
                ' A missing result counts as a failure and stops the test, unless the operation
                ' was ScriviUsciteModulo2.
                If (OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2) Then
                    Me.CancelTest()

                End If
            End If

            If (chkAggiorna.Checked) Then

                ' A pending output change takes this cycle's place, so no read starts in this
                ' completion.
                If (mUsciteModificate) Then
                    mUsciteModificate = False
                    scriviUscite()
                Else
                    Dim newm As Modulo = mModulo.GetNewModulo
                    OpAsincrona.BeginAggiornaDatiModulo2(mModulo, newm)
                End If

            Else
                RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
                chkAggiorna.Enabled = True
            End If
        End If


     
    End Sub


    Private Sub uscite_modificate(sender As Object, e As EventArgs)
        ' The flag is cleared and acted on at the next successful completion in OA_Completed.
        mUsciteModificate = True
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        chkAggiorna.Checked = False

        ' Unchecking has already called Cancel through the CheckedChanged handler, and IsRunning
        ' skips the call when nothing is running.
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub

    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkAggiorna.Image = ZNET.Risorse.AppRes.Z_Online
        chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(sender As Object, e As EventArgs) Handles Me.Enter


    End Sub



   
End Class
End Namespace
