' A test panel for a Z4AI_1 module that polls it in a loop. Ticking the check box starts an
' asynchronous read into a fresh module object, and each completion refreshes the labels and LEDs
' and then, while the box is still ticked, starts the next read. Unticking cancels the operation,
' and the completion handler then detaches itself and re-enables the box. The mUsciteModificate
' flag, set by uscite_modificate, makes one completion skip both the refresh and the restart.
Imports Landador.Utils
Imports ZNET.TestiNs

Public Class ctlZ4AI_1_Test
    Implements IctlModuloTest

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Moduli.Modulo
    ''' <summary>
    ''' When True, the next completion neither shows its result nor starts another read, and the
    ''' flag is then cleared.
    ''' </summary>
    Private mUsciteModificate As Boolean = False

    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As Landador.McLog.Log)
        ' La chiamata è richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m
    End Sub

    <ComponentModel.Browsable(False), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp Implements IctlModuloTest.OpAsincrona
        Get
            ' In the designer the shared Config operation is not touched, so the property returns
            ' Nothing.
            If DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    Private Sub aggiornaDati(ByVal m As Moduli.Modulo)
        Dim c As Control = Nothing
        Dim z4Ai_1 As ZNET.Moduli.Z4AI_1 = m
        Dim i As Int32

        Try
            ' Registers 16 to 19 fill lblValore1 to 4, and registers 20 to 23 fill lblValUCH1 to
            ' 4; for example num = 3 puts Registri(18) in lblValore3 and Registri(22) in
            ' lblValUCH3.
            For num As Int32 = 1 To 4
                i = m.Registri(15 + num).Valore
                ControlUtils.ControlFromName(gbIngressiS, "lblValore" & num, c)
                c.Text = i.ToString
            Next
            For num As Int32 = 1 To 4
                i = m.Registri(19 + num).Valore
                ControlUtils.ControlFromName(gbIngressiS, "lblValUCH" & num, c)
                c.Text = i.ToString
            Next

            Overflow1.ColoreRosso = z4Ai_1.StatusErrInputOverflow(1)
            Overflow2.ColoreRosso = z4Ai_1.StatusErrInputOverflow(2)
            Overflow3.ColoreRosso = z4Ai_1.StatusErrInputOverflow(3)
            Overflow4.ColoreRosso = z4Ai_1.StatusErrInputOverflow(4)

            LedUnderflow1.ColoreRosso = z4Ai_1.StatusErrInputUnderflow(1)
            LedUnderflow2.ColoreRosso = z4Ai_1.StatusErrInputUnderflow(2)
            LedUnderflow3.ColoreRosso = z4Ai_1.StatusErrInputUnderflow(3)
            LedUnderflow4.ColoreRosso = z4Ai_1.StatusErrInputUnderflow(4)

        Catch ex As Exception
            ' A failure is only logged, so every label or LED not yet reached keeps its previous
            ' value.
            mLog.Scrivi(ex.Message, Landador.McLog.TipoLog.Errore)
        End Try
    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiLoc.frmModuli.FineTest

            ' The handler is attached before the first read is started so that its completion is
            ' caught; OA_Completed removes it once the box is unticked.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed

            Dim m As Moduli.Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m)
        Else
            ' The box stays disabled until the cancelled read completes, so a new start cannot
            ' attach a second handler in the meantime.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The result is shown only if the read returned a module and no outputs were changed
        ' meanwhile.
        If OpAsincrona.ModuloResult IsNot Nothing AndAlso Me.mUsciteModificate = False Then
            aggiornaDati(OpAsincrona.ModuloResult)
            mUsciteModificate = False
        End If
        If chkAggiorna.Checked Then
            If mUsciteModificate Then   'alcune uscite sono state modificate: riparto più tardi, lontano dall'altro thread
                mUsciteModificate = False
            Else
                Dim m As Moduli.Modulo = mModulo.GetNewModulo
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m)
            End If
        Else
            ' Detaching here keeps a later start from receiving this completion twice.
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As System.EventArgs)
        mUsciteModificate = True
    End Sub

    Public Sub CancelTest() Implements Global.ZNET.IctlModuloTest.CancelTest
        ' Unticking raises CheckedChanged, which already cancels; the check below cancels again
        ' only if the operation is still running.
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Dim z4ai_1 As Moduli.Z4AI_1 = mModulo
    End Sub
End Class
