' Reads a TWS device's network settings over HTTP, shows them in labels and editable text boxes,
' and sends edited values back. Load fills the project address and clicks the read button, which
' builds a fresh Http client and starts an asynchronous read while the status window is shown.
' OperationCompleted dispatches on the finished operation: a read fills the fields, and a write
' logs the summary, updates the TWS address and offers a device reset. TextChanged handlers keep
' the error marks and the write button in step with field validity. mStrInfo is built when the
' write starts and consumed only when it completes.
Option Explicit On

Imports GEN = ZNET.TestiNs.TestiLoc.Common
Imports Landador
Imports Landador.Controlli
Imports Landador.Extensions
Imports Landador.Controlli.ControlsExtensions

Namespace Finestre
Public Class frmCambioIndirizzo5

    ''' <summary>
    ''' Replaced on every initHttp call; WithEvents moves the handlers to the new instance.
    ''' </summary>
    WithEvents mHttp As Http
    WithEvents mStato As New Background.Stato
    ''' <summary>
    ''' Log summary prepared by btnSetIP_Click and written only after the write operation succeeds.
    ''' </summary>
    Dim mStrInfo As String
    Dim mLog As McLog.Log
    Dim mTWS As TWS
    Dim mEP As New ErrorProvider(Me)

#Region "Eventi HTTP"
    ''' <summary>
    ''' After a read, the status window is closed here; after a write, fineSetIP decides whether it
    ''' closes.
    ''' </summary>
    Private Sub mHttp_OperationCompleted(ByVal sender As Object, ByVal e As OperationCompletedEventArgs) Handles mHttp.OperationCompleted
        Select Case e.Operation
            Case Http.Operazione.GetIP
                getIP()
                mStato.Close()
            Case Http.Operazione.SetIP
                mLog.WriteInfo(mStrInfo)
                ' The TWS address changes only after the device confirmed the write, so the
                ' project label shows what was actually sent.
                mTWS.IndirizzoTCP = Me.txtIndirizzo.Text
                Me.lblIndirizzoProgetto.Text = Me.txtIndirizzo.Text
                fineSetIP()
        End Select
    End Sub

    Private Sub mStato_Cancel(ByVal sender As Object, ByVal e As EventArgs) Handles mStato.Cancel
        ' Cancel is forwarded only while a request is running.
        If (mHttp.IsRunning) Then
            mHttp.Cancel()
        End If
    End Sub

    Private Sub mHttp_Cancelled(ByVal sender As Object, ByVal e As System.EventArgs) Handles mHttp.Cancelled
        mStato.Close()
    End Sub

    Private Sub mHttp_Failed(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs) Handles mHttp.Failed
        mLog.WriteError(e.Exception.Message)
        mStato.Close()
    End Sub

    Private Sub mHttp_CommandCompleted(ByVal sender As Object, ByVal e As ZNET.CommandCompletedEventArgs) Handles mHttp.CommandCompleted
        mLog.WriteInfo(e.Result)
        mStato.Close()
    End Sub
#End Region

    Public Sub New(ByVal plc As TWS, ByVal logger As McLog.Log)
        InitializeComponent()
        Me.mTWS = plc
        Me.mLog = logger
    End Sub

    Private Sub initHttp()
        With mTWS
            ' Connection values come from the TWS; a new client is created for each read.
            mHttp = New Http(Me, .ConnIndirizzoTCP, .ConnHttpProtocol, .ConnHttpPort, .HttpUser, .HttpPassword, .TimeoutTCP)
            Me.mHttp.TWS = Me.mTWS
        End With
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        Me.lblIndirizzoIP2.Text = Me.lblIndirizzoIP1.Text

        Me.lblIndirizzoProgetto.Text = Me.mTWS.IndirizzoTCP

        Me.txtIndirizzo.Text = Me.mTWS.IndirizzoTCP

        ' Shown before PerformClick because a button raises Click this way only when it is visible
        ' and selectable.
        Me.Show()

        btnGetIP.PerformClick()
    End Sub


#Region "GetIP"
    Private Sub btnGetIP_Click(sender As Object, e As EventArgs) Handles btnGetIP.Click
        Me.initHttp()
        Me.mHttp.BeginGetIP()
        Me.mStato.Show(GEN.TentativoLettura, Background.WindowOptions.DisabilitaCancel)
    End Sub

    Private Sub getIP()
        ' Expects at least five entries in the order address, netmask, broadcast, gateway, server;
        ' a shorter array throws.
        Dim lista() As String = Me.mHttp.GetIPResult

        Me.lblIndirizzoIP.Text = lista(0)
        Me.lblNetmask.Text = lista(1)
        Me.lblBroadcast.Text = lista(2)
        Me.lblGateway.Text = lista(3)
        Me.lblServer.Text = lista(4)

        ' Setting the boxes raises their TextChanged handlers, which revalidate and refresh the
        ' write button.
        Me.txtIndirizzo.Text = lista(0)
        Me.txtNetmask.Text = lista(1)
        Me.txtBroadcast.Text = lista(2)
        Me.txtGateway.Text = lista(3)
        Me.txtServer.Text = lista(4)
    End Sub
#End Region

#Region "Eventi Text"
    ''' <summary>
    ''' Controlla che venga rispettato il formato degli ip
    ''' </summary>
    Private Sub eventiValidazioneInd(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzo.TextChanged
        Dim txt As RegExTextBox2 = CType(sender, RegExTextBox2)
        If txt.IsValid Then mEP.SetError(txt, String.Empty) _
        Else mEP.SetError(txt, txt.GetErrorMessage)
        statoPulsanti()
    End Sub

    ''' <summary>
    ''' Controlla che venga rispettato il formato degli ip
    ''' </summary>
    Private Sub eventiValidazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtServer.TextChanged, txtNetmask.TextChanged, txtGateway.TextChanged, txtBroadcast.TextChanged
        Dim txt As RegExTextBox2 = CType(sender, RegExTextBox2)
        ' These four fields are optional, so an empty box clears its error mark.
        If txt.IsValid Or txt.Text = String.Empty Then mEP.SetError(txt, String.Empty) _
        Else mEP.SetError(txt, txt.GetErrorMessage)
        statoPulsanti()
    End Sub

    Private Sub statoPulsanti()
        ' For example, a valid address with an empty gateway and valid other fields enables the
        ' button; an invalid address disables it whatever the rest hold.
        btnSetIP.Enabled = Me.txtIndirizzo.IsValid AndAlso (Me.txtBroadcast.IsValid OrElse Me.txtBroadcast.Text = String.Empty) _
            AndAlso ((Me.txtGateway.IsValid Or Me.txtGateway.Text = String.Empty) AndAlso (Me.txtNetmask.IsValid Or Me.txtNetmask.Text = String.Empty)) _
            AndAlso (Me.txtServer.IsValid Or Me.txtServer.Text = String.Empty)
    End Sub
#End Region

#Region "setIP"
    Private Sub btnSetIP_Click(sender As Object, e As EventArgs) Handles btnSetIP.Click
        Dim stringaComando As String = "ip=" & Me.txtIndirizzo.Text

        mStrInfo = GEN.EseguitoAggiornamentoCI
        mStrInfo &= vbCrLf & Landador.Testi.TestiComuni.IndirizzoIP & ": " & Me.txtIndirizzo.Text

        stringaComando &= "&nm=" & Me.txtNetmask.Text
        mStrInfo &= vbCrLf & "Subnet Mask: " & Me.txtNetmask.Text

        stringaComando &= "&ba=" & Me.txtBroadcast.Text
        mStrInfo &= vbCrLf & "Broadcast Address: " & Me.txtBroadcast.Text

        stringaComando &= "&gtwa=" & Me.txtGateway.Text
        mStrInfo &= vbCrLf & "Default Gateway: " & Me.txtGateway.Text

        stringaComando &= "&sa=" & Me.txtServer.Text
        mStrInfo &= vbCrLf & "Server Address: " & Me.txtServer.Text

        ' Uses the client created by the read that Load triggers.
        Me.mHttp.BeginSetIP(stringaComando)
        Me.mStato.Show(GEN.TentativoModifica, Background.WindowOptions.DisabilitaCancel)
    End Sub

    Private Sub fineSetIP()
        ' On Yes, a reset is sent and the status window stays open with the reset text; on No, it
        ' closes.
        If MessageBox.Show(GEN.MessaggioRiavvio.FormatWith("TWS"), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            mHttp.BeginTWScontrol(Http.ComandiTWS.Reset)
            mStato.Text = ZNET.TestiNs.TestiLoc.frmMain.ResetTWS.FormatWith("TWS")
        Else
            mStato.Close()
        End If
    End Sub
#End Region

End Class
End Namespace
