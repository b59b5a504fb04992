' Reads the network settings of the device at the TWS TCP address and shows them in labels. On
' load the form shows itself and clicks the read button. That click builds a new Http client,
' starts an asynchronous GetIP request and opens a cancellable status window. Every Http outcome
' (completion, command result, failure or cancellation) closes that window, and a completed GetIP
' fills the labels from the result array.
Imports System.ComponentModel
Imports it.dratefen.ui
Imports Landador.Background
Imports Landador.McLog
Imports System.Threading

Namespace Finestre
Public Class frmCambioIndirizzo4

    ''' <summary>
    ''' Each value is an index into the array returned by GetIPResult, so this order must match the
    ''' order of entries in the device response.
    ''' </summary>
    Private Enum ValoriGetIP
        IPaddress = 0
        Netmask = 1
        IPaddress2 = 2
        Netmask2 = 3
        Gateway = 4
        DNS1 = 5
        DNS2 = 6
        DHCP1 = 7
        DHCP2 = 8
        PPP = 9
        VPN = 10
    End Enum

    Private mTWS As ZNET.TWS
    Private WithEvents mHttp As Http
    ''' <summary>
    ''' Shared status window: its Cancel button stops a running request, and each Http event handler
    ''' closes it.
    ''' </summary>
    Private WithEvents mStato As Stato = New Stato()

    Private strInfo As String
    Private mLog As Landador.McLog.Log
    Private mEP As New ErrorProvider(Me)

#Region "Gestione Http"

    Private Sub mHttp_OperationCompleted(ByVal sender As Object, ByVal e As OperationCompletedEventArgs) Handles mHttp.OperationCompleted
        Select Case e.Operation
            Case Http.Operazione.GetIP
                getIP()
                mStato.Close()
        End Select
    End Sub

    Private Sub mStato_Cancel(ByVal sender As Object, ByVal e As EventArgs) Handles mStato.Cancel
        If mHttp.IsRunning Then mHttp.Cancel()
    End Sub

    Private Sub mHttp_Cancelled(ByVal sender As Object, ByVal e As EventArgs) Handles mHttp.Cancelled
        mStato.Close()
    End Sub

    Private Sub mHttp_Failed(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs) Handles mHttp.Failed
        mLog.WriteError(e.Exception.Message)
        mStato.Close()
    End Sub

    Private Sub mHttp_CommandCompleted(ByVal sender As Object, ByVal e As CommandCompletedEventArgs) Handles mHttp.CommandCompleted
        mLog.WriteInfo(e.Result)
        mStato.Close()
    End Sub

    ''' <summary>
    ''' A new client is built on every read, so changed TWS connection settings apply on the next
    ''' click, and WithEvents moves the handlers to the new instance.
    ''' </summary>
    Private Sub initHttp()
        mHttp = New Http(Me, mTWS.ConnIndirizzoTCP, mTWS.ConnHttpProtocol, mTWS.ConnHttpPort, mTWS.HttpUser, mTWS.HttpPassword, mTWS.TimeoutTCP)
        mHttp.TWS = mTWS
    End Sub

#End Region

    Public Sub New(ByVal plc As TWS, ByVal logger As Log)
        ' This call is required by the designer.
        InitializeComponent()
        mTWS = plc
        mLog = logger
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Icon = Res.CommonRes.IconZNET
        lblIndirizzoProgetto.Text = mTWS.ConnIndirizzoTCP

        ' The form is not yet visible during Load, and Button.PerformClick raises Click only when
        ' the button can be selected, so the form is shown first.
        Me.Show()

        'rileggo indirizzo
        btnGetIP.PerformClick()
    End Sub

    Private Sub btnGetIP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGetIP.Click
        initHttp()
        mHttp.BeginGetIP()
        mStato.Show(TestiNs.TestiLoc.Common.TentativoLettura, Landador.Background.WindowOptions.CancelButton)
    End Sub

    Private Sub getIP()
        Dim ipResult As String() = mHttp.GetIPResult
        ' A short array or an entry whose text after "=" is too short throws here, and the catch
        ' stops the update, leaving the remaining labels unchanged.
        Try
            lblIndirizzoIP.Text = getValue(ipResult(ValoriGetIP.IPaddress))
            lblNetmask.Text = getValue(ipResult(ValoriGetIP.Netmask))
            lblIndirizzoIP2.Text = getValue(ipResult(ValoriGetIP.IPaddress2))
            lblNetmask2.Text = getValue(ipResult(ValoriGetIP.Netmask2))

            lblGateway.Text = getValue(ipResult(ValoriGetIP.Gateway))
            lblDNS1.Text = getValue(ipResult(ValoriGetIP.DNS1))
            lblDNS2.Text = getValue(ipResult(ValoriGetIP.DNS2))

            ' Only the exact value "1" shows ON; anything else, including blank, shows OFF.
            If getValue(ipResult(ValoriGetIP.DHCP1)) = "1" Then
                lblDhcpLan.Text = "ON"
            Else
                lblDhcpLan.Text = "OFF"
            End If

            If getValue(ipResult(ValoriGetIP.DHCP2)) = "1" Then
                lblDhcpWan.Text = "ON"
            Else
                lblDhcpWan.Text = "OFF"
            End If

            lblMobile.Text = getValue(ipResult(ValoriGetIP.PPP))
            lblVPN.Text = getValue(ipResult(ValoriGetIP.VPN))
        Catch ex As Exception

        End Try
    End Sub

    Private Function getValue(ByVal s As String) As String
        Dim f As String = s.Substring(s.IndexOf("=") + 2)
        ' The all-zero address is shown as a blank label.
        If f = "0.0.0.0" Then
            Return String.Empty
        Else
            Return f
        End If
    End Function
End Class
End Namespace
