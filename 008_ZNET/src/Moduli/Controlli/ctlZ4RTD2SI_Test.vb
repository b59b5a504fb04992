' A live test panel that polls a module and shows, for each of four channels, an out-of-range LED,
' a sensor-fault LED, a measured value and a unit label. Checking the toggle starts an
' asynchronous read through the shared operation object. Each completion handler displays the
' result and starts the next read, so polling loops until the toggle is cleared or the operation
' reports an error or cancellation. A debug-only button feeds a locally built status word through
' the same display routine.
Imports ZNET.Compatibility
Imports ZNET.Moduli.Modbus
Namespace Moduli.Controlli
Public Class ctlZ4RTD2SI_Test : Implements IctlModuloTest

    Dim mTws As TWS = Nothing
    Dim mLog As Landador.McLog.Log
    Dim mModulo As Modulo
    Private mUsciteModificate As Boolean = False

    Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)

        MyBase.New()
        InitializeComponent()
        ' Must follow InitializeComponent so every control exists; each occurrence of "Canale" in
        ' control texts becomes the localized text held by lblCanale.
        channelLanguage()  'IMPOSTO LA LOCALIZZAZIONE DEL LINGUAGGIO
        mTws = t
        mLog = l
        mModulo = m
        btnOfflineTest.Visible = Config.IsDebug

    End Sub

    Private Sub channelLanguage()

        For Each c As Control In Landador.Utils.ControlUtils.GetAllControls(Me)
            c.Text = c.Text.Replace("Canale", Me.lblCanale.Text) ' Replace the string in the control.
        Next

    End Sub

    ' ========================================================================================================================
    ' 	OpAsincrona
    ' ========================================================================================================================
    <System.ComponentModel.Browsable(False), _
  System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), _
  System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            If Me.DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property

    Private Sub scriviUscite()
    End Sub

    Private Sub aggiornaDati(ByVal m As Modulo)

        Dim c As Control = Nothing
        Dim i, buffer As Integer

        Dim ModuloTW As Z4RTD2SI = m
        modificaUdm(ModuloTW)  'CAMBIO SIMBOLO UDM
        Try
            ' Register 1 holds the status word that drives all eight LEDs.
            buffer = m.Registri(1).Valore

            ' For channel i, the out-of-range flag is bit 16 - i and the fault flag is bit 12 - i,
            ' so channel 1 reads bits 15 and 11 and channel 4 reads bits 12 and 8.
            For i = 1 To 4
                Landador.Utils.ControlUtils.ControlFromName(gbIngressi, "FuoriScala" & i, c)
                CType(c, ZNET.Controlli.Led).ColoreRosso = Landador.Utils.Converter.GetBit(buffer, 16 - i)

                Landador.Utils.ControlUtils.ControlFromName(gbIngressi, "SensGuasto" & i, c)
                CType(c, ZNET.Controlli.Led).ColoreRosso = Landador.Utils.Converter.GetBit(buffer, 12 - i)
            Next

            ' Channel i's value spans registers 4 + 2i and 5 + 2i (6/7 for channel 1, 12/13 for
            ' channel 4); SwappedFP decides which word is passed first.
            For i = 1 To 4
                Landador.Utils.ControlUtils.ControlFromName(gbIngressi, "lblValoreF" & i, c)
                If ModuloTW.SwappedFP Then
                    c.Text = Landador.Utils.Converter.Shorts_To_Single(m.Registri(4 + 2 * i).Valore, m.Registri(4 + 2 * i + 1).Valore).ToString
                Else
                    c.Text = Landador.Utils.Converter.Shorts_To_Single(m.Registri(4 + 2 * i + 1).Valore, m.Registri(4 + 2 * i).Valore).ToString
                End If
            Next
        Catch ex As Exception
            ' A missing control, failed cast or bad register index is logged, and the remaining
            ' updates are skipped.
            mLog.WriteError(ex.Message)

        End Try

    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        If Me.chkAggiorna.Checked Then
            Me.chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            ' Attached at each start and detached when the loop ends in OA_Completed, so one
            ' handler is active per run.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim doTest As Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, doTest)
        Else
            ' Stays disabled until OA_Completed sees the stop, so a new run cannot begin while the
            ' cancelled operation is still pending.
            Me.chkAggiorna.Enabled = False
            OpAsincrona.Cancel()
            Me.chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
        End If
        Me.ps.AutoIncrement = Me.chkAggiorna.Checked
        Me.ps.Visible = Me.chkAggiorna.Checked
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)
        ' Clearing Checked re-enters CheckedChanged, which disables the toggle and cancels; the
        ' next line re-enables it.
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            Me.chkAggiorna.Checked = False
            Me.chkAggiorna.Enabled = True
            Exit Sub
        End If
        If OpAsincrona.ModuloResult IsNot Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        ElseIf OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then
            Me.CancelTest()
        End If
        If Me.chkAggiorna.Checked Then
            ' A pending output change is handled before the next read is queued.
            If mUsciteModificate Then
                mUsciteModificate = False
                scriviUscite()
            Else
                Dim doTest As Modulo = mModulo.GetNewModulo
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, doTest)
            End If
        Else
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            Me.chkAggiorna.Enabled = True
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only sets the flag; OA_Completed consumes it at the next completion.
        mUsciteModificate = True
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        Me.chkAggiorna.Checked = False
        ' Cancel is issued only if an operation is actually running.
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.chkAggiorna.Image = Risorse.AppRes.Z_Online
        Me.chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest

    End Sub

    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        modificaUdm(mModulo)
    End Sub


    ''' <summary>
    ''' Called on Enter and on every refresh, so each label follows the channel's current ohm/°C
    ''' setting at indexes 0 to 3.
    ''' </summary>
    Private Sub modificaUdm(ByVal modulo As Z4RTD2SI)

        If modulo.MisuraInOhm(0) Then
            Me.lblUdm1a.Text = " Ω"
        Else
            Me.lblUdm1a.Text = "°C"
        End If
        If modulo.MisuraInOhm(1) Then
            Me.lblUdm2a.Text = " Ω"
        Else
            Me.lblUdm2a.Text = "°C"
        End If
        If modulo.MisuraInOhm(2) Then
            Me.lblUdm3a.Text = " Ω"
        Else
            Me.lblUdm3a.Text = "°C"
        End If
        If modulo.MisuraInOhm(3) Then
            Me.lblUdm4a.Text = " Ω"
        Else
            Me.lblUdm4a.Text = "°C"
        End If

    End Sub

    Private Sub btnOfflineTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOfflineTest.Click

        ' Persists across clicks, giving 1, 2, 4 … 16384, then -32768, then 0. Because shifts
        ' never overflow, the sequence then restarts at 1 and walks a single status bit through
        ' all 16 positions.
        Static errCode As Short = 0

        If errCode = 0 Then
            errCode = 1
        Else
            errCode = errCode << 1
        End If

        Dim mod2 As Z4RTD2SI = mModulo.GetNewModulo

        ' Built from a new module object, so the real module's registers are not written.
        mod2.Registri(Z4RTD2SI.NReg.STATUS_INP).Valore = errCode
        mod2.Compensazione3fili(0) = True
        aggiornaDati(mod2)

    End Sub

End Class
End Namespace
