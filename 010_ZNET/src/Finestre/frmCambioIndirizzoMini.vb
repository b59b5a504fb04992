' Reads and changes a device's network settings (IP address, netmask, gateway, HTTP port) over
' HTTP, and copies confirmed values into the project's parameters. On load the form shows the
' project's values and starts a read at once. Each request runs in the background while a
' cancellable progress window stays open. The result events of the shared HTTP helper close that
' window. A successful write updates the project and labels, then asks whether to restart the
' device, which sends a reset command while the progress window stays open.
Imports Landador.Extensions
Imports Landador.Background
Imports ZNET.TestiNs

Namespace Finestre
Public Class frmCambioIndirizzoMini

#Region "Variabili"
    Private mTWS As TWS
    ''' <summary>
    ''' Created by initHttp on each read; the write and reset commands reuse the instance from the
    ''' last read.
    ''' </summary>
    Private WithEvents mHttp As Http
    Private WithEvents mStato As New Landador.Background.Stato
    ''' <summary>
    ''' Summary built when a write starts and logged only after the device confirms it.
    ''' </summary>
    Private mStrInfo As String
    Private mLog As Landador.McLog.Log
    Private mEP As New ErrorProvider(Me)
#End Region

#Region "Costruttori"
    Public Sub New(plc As TWS, logger As Landador.McLog.Log)
        Me.InitializeComponent()
        Me.mTWS = plc
        Me.mLog = logger
    End Sub
#End Region

#Region "mHttp_OperationCompleted"
    ''' <summary>
    ''' Both branches run only after a successful operation; failures and cancels arrive through
    ''' their own handlers.
    ''' </summary>
    Private Sub mHttp_OperationCompleted(sender As Object, e As OperationCompletedEventArgs) Handles mHttp.OperationCompleted
        Select Case e.Operation
            Case Http.Operazione.GetIP
                getIP()
                mStato.Close()
            Case Http.Operazione.SetIP
                mLog.WriteInfo(mStrInfo)
                ' Project parameters take the text box values, not a fresh read from the device.
                With Me.mTWS.ParametriStraton
                    .IpAddress = Me.txtIndirizzo.Text
                    .IpMask = Me.txtNetmask.Text
                    .Gateway = Me.txtGateway.Text
                    .WebServerPort = Decimal.ToInt32(Me.txtPortaHttp.Value)
                End With
                mTWS.Modificato = True
                Me.lblIndirizzoProgetto.Text = Me.txtIndirizzo.Text
                Me.lblNetmask.Text = Me.txtNetmask.Text
                Me.lblGateway.Text = Me.txtGateway.Text
                Me.lblPortaHttp.Text = Me.txtPortaHttp.Value.ToString()
                Me.lblPortaHttpProgetto.Text = Me.txtPortaHttp.Value.ToString()
                ' The progress window stays open here; fineSetIP closes it or reuses it for the
                ' reset.
                fineSetIP()
        End Select
    End Sub
#End Region
#Region "mStato.Cancel"
    ''' <summary>
    ''' Cancel on the progress window stops a running request, and the Cancelled event then closes
    ''' the window.
    ''' </summary>
    Private Sub mStato_Cancel(sender As Object, e As EventArgs) Handles mStato.Cancel
        If mHttp.IsRunning Then mHttp.Cancel()
    End Sub
#End Region
#Region "mHttp_Cancelled"
    Private Sub mHttp_Cancelled(sender As Object, ByVal e As EventArgs) Handles mHttp.Cancelled
        mStato.Close()
    End Sub
#End Region
#Region "mHttp_Failed"
    Private Sub mHttp_Failed(sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs) Handles mHttp.Failed
        mLog.WriteError(e.Exception.Message)
        mStato.Close()
    End Sub
#End Region
#Region "mHttp_CommandCompleted"
    Private Sub mHttp_CommandCompleted(sender As Object, ByVal e As CommandCompletedEventArgs) Handles mHttp.CommandCompleted
        mLog.WriteInfo(e.Result)
        mStato.Close()
    End Sub
#End Region

#Region "initHttp"
    ''' <summary>
    ''' Builds a new helper from the project's current connection settings, so changed settings
    ''' apply on the next read.
    ''' </summary>
    Private Sub initHttp()
        With Me.mTWS
            Me.mHttp = New Http(Me, .ConnIndirizzoTCP, .ConnHttpProtocol, .ConnHttpPort, .ConnUser, .ConnPassword, .TimeoutTCP)
            Me.mHttp.TWS = Me.mTWS
        End With
    End Sub
#End Region

#Region "OnLoad"
    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.Icon = Res.CommonRes.IconZNET
        Me.lblIndirizzoIP2.Text = Me.lblIndirizzoIP1.Text
        Me.lblPortaHttp2.Text = Me.lblPortaHttp1.Text
        With mTWS
            Me.lblIndirizzoProgetto.Text = .IndirizzoTCP
            Me.lblPortaHttpProgetto.Text = .ParametriStraton.WebServerPort.ToString()
            Me.txtIndirizzo.Text = .IndirizzoTCP
            Me.txtPortaHttp.Value = .ParametriStraton.WebServerPort
        End With


        ' The form is shown before the automatic read starts, and that read also creates mHttp for
        ' later writes.
        Me.Show()
        Me.btnGetIP.PerformClick()
    End Sub
#End Region
#Region "Click dei Buttons"
    Private Sub btnGetIP_Click(sender As Object, ByVal e As EventArgs) Handles btnGetIP.Click
        initHttp()
        mHttp.BeginGetIP()
        Me.mStato.Show(TestiLoc.Common.TentativoLettura, WindowOptions.AllowCancel + WindowOptions.Background)
    End Sub

    ''' <summary>
    ''' Uses the first three entries of the result as address, netmask and gateway; the port comes
    ''' from the project, not the device.
    ''' </summary>
    Private Sub getIP()
        Dim string_array As String() = mHttp.GetIPResult
        lblIndirizzoIP.Text = string_array(0)
        lblNetmask.Text = string_array(1)
        lblGateway.Text = string_array(2)
        lblPortaHttp.Text = mTWS.ParametriStraton.WebServerPort.ToString()
        Me.txtIndirizzo.Text = string_array(0)
        Me.txtNetmask.Text = string_array(1)
        Me.txtGateway.Text = string_array(2)
        Me.txtPortaHttp.Value = mTWS.ParametriStraton.WebServerPort
    End Sub

    Private Sub eventiValidazioneInd(ByVal sender As Object, ByVal e As EventArgs) Handles txtIndirizzo.TextChanged
        Dim RegEx As Landador.Controlli.RegExTextBox2 = sender
        ' The address is required, so an empty or invalid value shows an error.
        If RegEx.IsValid Then
            mEP.SetError(RegEx, String.Empty)
        Else
            mEP.SetError(RegEx, RegEx.GetErrorMessage)
        End If
        statoPulsanti()
    End Sub
    Private Sub eventiValidazione(ByVal sender As Object, ByVal e As EventArgs) Handles txtGateway.TextChanged, txtNetmask.TextChanged
        Dim RegEx As Landador.Controlli.RegExTextBox2 = sender
        ' Netmask and gateway may be left empty without an error.
        If RegEx.IsValid Or RegEx.Text = String.Empty Then
            mEP.SetError(RegEx, String.Empty)
        Else
            mEP.SetError(RegEx, RegEx.GetErrorMessage)
        End If
        statoPulsanti()
    End Sub

    Private Sub statoPulsanti()
        ' Set is enabled only when the address is valid and the optional fields are valid or
        ' empty.
        Me.btnSetIP.Enabled = Me.txtIndirizzo.IsValid AndAlso (Me.txtGateway.IsValid Or Me.txtGateway.Text = String.Empty) _
            AndAlso (Me.txtNetmask.IsValid Or Me.txtNetmask.Text = String.Empty)
    End Sub

    Private Sub btnSetIP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSetIP.Click
        Dim strCmd As String = "IP=" + Me.txtIndirizzo.Text
        mStrInfo = TestiLoc.Common.EseguitoAggiornamentoCI
        mStrInfo &= Chr(13) & Chr(10) & Landador.Testi.TestiComuni.IndirizzoIP & ": " & Me.txtIndirizzo.Text
        ' Invalid or empty optional fields are left out of the command.
        If Me.txtNetmask.IsValid Then
            strCmd += "&MK=" + Me.txtNetmask.Text
            mStrInfo &= Chr(13) & Chr(10) & "Netmask: " & Me.txtNetmask.Text
        End If
        If Me.txtGateway.IsValid Then
            strCmd += "&GW=" + Me.txtGateway.Text
            mStrInfo &= Chr(13) & Chr(10) & "Gateway: " & Me.txtGateway.Text
        End If
        strCmd += "&HP=" + Me.txtPortaHttp.Value.ToString
        mStrInfo &= Chr(13) & Chr(10) & "Http Port: " & Me.txtPortaHttp.Value.ToString

        mHttp.BeginSetIP(strCmd)
        Me.mStato.Show(TestiLoc.Common.TentativoModifica, WindowOptions.AllowCancel + WindowOptions.Background)
    End Sub

    Private Sub fineSetIP()
        If MessageBox.Show(TestiLoc.Common.MessaggioRiavvio.FormatWith("TWS"), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
            mHttp.BeginTWScontrol(Http.ComandiTWS.RESET)

            ' Only the progress text changes; CommandCompleted, Cancelled or Failed closes the
            ' window.
            mStato.Text = TestiLoc.frmMain.ResetTWS.FormatWith("TWS")
        Else
            mStato.Close()
        End If
    End Sub

#End Region

End Class
End Namespace
