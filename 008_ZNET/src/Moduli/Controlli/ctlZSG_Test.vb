' Shows a live test panel for a ZSG weighing module. Checking chkAggiorna starts a polling loop on
' the asynchronous operation object held in Config: each Completed event refreshes the weight
' labels, status LEDs and DIP switch displays, then starts the next read. Unchecking, or an error
' or cancel, ends the loop and detaches the handler. A hidden button feeds a moving status bit
' through the same display path without any device.
Imports ZNET.TestiNs.TestiLoc
Namespace Moduli.Controlli
Public Class ctlZSG_Test
    Implements IctlModuloTest
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo
    Private mUsciteModificate As Boolean = False
    Private mSW1 As List(Of ZNET.Controlli.ctlDipSwitch)
    Private mSW2 As List(Of ZNET.Controlli.ctlDipSwitch)
    Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        InitializeComponent()
        Me.mTws = t
        Me.mLog = l
        Me.mModulo = m
        ' aggiornaDIP reads both lists with the same index, so mSW2 needs at least as many
        ' switches as mSW1.
        Me.mSW1 = Landador.Utils.ControlUtils.GetControlList(Of ZNET.Controlli.ctlDipSwitch)(gbSW, sw1_0)
        Me.mSW2 = Landador.Utils.ControlUtils.GetControlList(Of ZNET.Controlli.ctlDipSwitch)(gbSW, sw2_0)
        btnOfflineTest.Visible = False
    End Sub
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), _
    ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' Returning Nothing at design time keeps the designer from reaching Config.
            If Me.DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property
    Private Sub scriviUscite()
    End Sub
    Private Sub aggiornaDati(ByVal m As Modulo)
        Dim lm As ZSG = m
        Try
            Me.lblPesoNetto.Text = lm.Pesata.ToString
            Me.lblPesoNettoFL.Text = lm.Pesata_FL.ToString
            Me.ledPesataStabile.ColoreRosso = lm.PesataStabile
            Me.ledPesataLordaMinoreTara.ColoreRosso = lm.PesataLordaMinoreTara
            Me.ledPesataMaggioreFondoScala.ColoreRosso = lm.PesataMaggioreFondoScala
            Me.ledSuperamentoSoglia.ColoreRosso = lm.SuperamentoSoglia
            aggiornaDIP(lm)
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub
    Private Sub aggiornaDIP(ByVal lm As ZSG)
        ' The module's DIP arrays start at 1, so mSW1(0) shows DIP1(1) and mSW1(7) shows DIP1(8).
        For i As Integer = 0 To Me.mSW1.Count - 1
            Me.mSW1(i).IsON = lm.DIP1(i + 1)
            Me.mSW2(i).IsON = lm.DIP2(i + 1)
        Next
    End Sub
    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = frmModuli.FineTest
            ' The handler is attached before the first read starts, so that read's completion is
            ' caught.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim dummy As Modulo = Me.mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(Me.mModulo, dummy)
        Else
            ' Stays disabled until OA_Completed sees the cancelled operation and turns it back on,
            ' so no new loop starts while the old one is still running.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub
    Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)
        ' On error or cancel the loop stops here without reading any result.
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
            Exit Sub
        End If
        If OpAsincrona.ModuloResult IsNot Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        Else
            ' An output write completes with no module result, so only a missing result from any
            ' other operation stops the test.
            If OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then CancelTest()
        End If
        If chkAggiorna.Checked Then
            ' A pending output change is written before the next read, and the flag is cleared
            ' first so the change is written once.
            If mUsciteModificate Then
                mUsciteModificate = False
                scriviUscite()
            Else
                Dim dummy As Modulo = Me.mModulo.GetNewModulo
                OpAsincrona.BeginAggiornaDatiModulo2(Me.mModulo, dummy)
            End If
        Else
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
        End If
    End Sub
    Private Sub uscite_modificate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mUsciteModificate = True
    End Sub
    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        Me.chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub
    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = frmModuli.InizioTest
    End Sub
    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        Dim m As ZSG = Me.mModulo
        aggiornaDIP(m)
    End Sub

    Private Sub btnOfflineTest_Click(sender As Object, e As EventArgs) Handles btnOfflineTest.Click
        ' Static keeps v between clicks. It goes 1, 2, 4 … up to -32768 (the sign bit of a Short).
        ' The next shift gives 0, and the click after that gives 1 again.
        Static v As Short = 0
        If v = 0 Then
            v = 1
        Else
            v <<= 1
        End If
        Dim m As ZSG = Me.mModulo.GetNewModulo
        ' The status bits go into a fresh module from GetNewModulo, so mModulo is never changed.
        m.Registri(ZSG.NReg.STATUS).Valore = v
        aggiornaDati(m)
    End Sub
End Class
End Namespace
