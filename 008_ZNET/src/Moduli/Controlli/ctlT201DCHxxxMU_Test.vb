' Hosts a test panel for a T201DCHxxxMU module that, while the toggle is checked, keeps polling
' the module through the shared asynchronous operation object and shows its currents, output
' voltage and status-register alarm bits. Each Completed event starts the next step. If the
' outputs were flagged as modified, it issues a write; otherwise it issues a fresh read. The reset
' buttons only set the module's write type and raise that flag. The Completed handler is attached
' when the test starts and removed in stopComunicazione.
Imports ZNET.Moduli
Imports Landador.Extensions

Namespace Moduli.Controlli
Public Class ctlT201DCHxxxMU_Test
    Implements IctlModuloTest

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mT201DCH As T201DCHxxxMU
    Private mUsciteModificate As Boolean = False

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata InitializeComponent().
        mTws = t
        mLog = l
        ' The constructor throws an InvalidCastException unless the given module is a
        ' T201DCHxxxMU.
        mT201DCH =CType(m,T201DCHxxxMU)
    End Sub
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), _
System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer this returns Nothing, so no shared configuration is touched at
            ' design time.
            If Me.DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property
    Private Sub scriviUscite()
        Try
            ' Errors raised when the write is started are only logged.
            OpAsincrona.BeginScriviUsciteModulo2(mT201DCH, mT201DCH)

        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub aggiornaDati(ByVal m As Modulo)

        Dim tm As T201DCHxxxMU = CType(m, T201DCHxxxMU)
        Try
            ' Values show five decimals, so 1.5 becomes "1.50000".
            lblCurrentFloat.Text = tm.CurrentFloat.ToString("F5")
            lblCurrentMin.Text = tm.CurrentMin.ToString("F5")
            lblCurrentMax.Text = tm.CurrentMax.ToString("F5")
            lblOutputVoltage.Text = tm.OutputVoltage.ToString("F5")

            ' Bits 0 to 3 light the pre-alarm LEDs and bits 8 to 11 light the matching alarms, so
            ' bit n+8 is the alarm for pre-alarm bit n.
            ledPreAlarmMax.ColoreRosso = tm.StatusRegister.Bit(0)
            ledPreAlarmMin.ColoreRosso = tm.StatusRegister.Bit(1)
            ledPreAlarmInterna.ColoreRosso = tm.StatusRegister.Bit(2)
            ledPreAlarmEsterna.ColoreRosso = tm.StatusRegister.Bit(3)
            ledAlarmMax.ColoreRosso = tm.StatusRegister.Bit(8)
            ledAlarmMin.ColoreRosso = tm.StatusRegister.Bit(9)
            ledAlarmInterna.ColoreRosso = tm.StatusRegister.Bit(10)
            ledAlarmEsterna.ColoreRosso = tm.StatusRegister.Bit(11)


        Catch ex As Exception
            ' An exception only gets logged, and the labels not yet updated keep their old values.
            mLog.WriteError(ex.Message)
        End Try


    End Sub
    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged

        btnCurrentMax.Enabled = True
        btnCurrentMin.Enabled = True
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.FineTest
            ' Utilizzo delegato
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            ' Results are read into a fresh instance from GetNewModulo, while mT201DCH is passed
            ' as the source.
            Dim tm As Modulo = mT201DCH.GetNewModulo
            'Utilizzo delegato            
            OpAsincrona.BeginAggiornaDatiModulo2(mT201DCH, tm)
        Else
            ' The toggle stays disabled until the cancelled operation completes and
            ' stopComunicazione enables it again.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)
        If OpAsincrona.ErrorOrCancel Then
            stopComunicazione()
            Return
        End If
        If OpAsincrona.ModuloResult IsNot Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        Else
            ' A write completes without a module result and is not a failure; any other operation
            ' without a result cancels the test.
            If OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then

                CancelTest()
            End If
        End If
        ' A pending write replaces one read, and the next completion goes back to reading.
        If chkAggiorna.Checked Then


            'Se le uscite sono state modificate
            If mUsciteModificate Then
                'Reset della variabile uscite/eventi modificati
                mUsciteModificate = False

                'retriggero l'operazione di scrittura 
                scriviUscite()
            Else
                Dim tm As Modulo = mT201DCH.GetNewModulo
                OpAsincrona.BeginAggiornaDatiModulo2(mT201DCH, tm)
            End If
        Else
            stopComunicazione()
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As System.EventArgs)
        mUsciteModificate = True
    End Sub

    ''' <summary>
    ''' Setting Checked to False may raise CheckedChanged, which enables the buttons and disables
    ''' the toggle, so the lines that follow must run after it to leave the toggle enabled and the
    ''' buttons disabled.
    ''' </summary>
    Private Sub stopComunicazione()
        RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
        chkAggiorna.Checked = False
        chkAggiorna.Enabled = True
        btnCurrentMax.Enabled = False
        btnCurrentMin.Enabled = False

    End Sub
    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' Unchecking raises CheckedChanged, which already calls Cancel; the second Cancel runs
        ' only while the operation is still running.
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then
            OpAsincrona.Cancel()
        End If
    End Sub
    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.chkAggiorna.Image = ZNET.Risorse.AppRes.Z_Online
        Me.chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub btnCurrentMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCurrentMax.Click
        ' The reset is sent only at the next completion in OA_Completed, so it needs a test that
        ' is running.
        mT201DCH.WriteType = T201DCHxxxMU.WriteTypeEnum.ResetIMax
        mUsciteModificate = True

    End Sub

    Private Sub btnCurrentMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCurrentMin.Click
        mT201DCH.WriteType = T201DCHxxxMU.WriteTypeEnum.ResetIMin
        mUsciteModificate = True
    End Sub


End Class
End Namespace
