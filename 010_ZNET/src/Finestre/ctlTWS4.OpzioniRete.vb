' Event handlers for the network options of this partial user control keep dependent inputs
' consistent with the checkboxes and combo boxes that govern them. Most handlers leave at once
' while mEnableEvents is false, so settings can be loaded without cascading, and otherwise end by
' calling modifica. When a text field is switched off, its ZeroOrOne flag is set to the opposite
' of its enabling checkbox and eventiValidazione is rerun, so the field's validity follows its new
' state. The five VPN file buttons act as toggles: an empty label means pick a file and copy it to
' a path held by mTWS.ParametriStraton, and a filled label means delete that file, with
' setButtonsImage updating the icons afterwards. setDhcp ties the DHCP client checkboxes to the
' static address, gateway and DNS mode fields.
Imports System.IO
Imports Eyefinder
Imports ZNET.TWS

Namespace Finestre
Partial Public Class ctlTWS4
    Inherits UserControl
    Implements IChiusura

    Private Sub chkRedundancyEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chkRedundancyEnable.CheckedChanged
        If Not mEnableEvents Then Exit Sub
        txtRedundancyAddress.Enabled = chkRedundancyEnable.Checked
        txtRedundancyAddress.ZeroOrOne = Not chkRedundancyEnable.Checked
        eventiValidazione(txtRedundancyAddress, EventArgs.Empty)
        modifica()
    End Sub

    ''' <summary>
    ''' Handles both the PPP checkbox and the APN mode combo. The APN, user, password and
    ''' authentication fields need PPP on and APN mode index 1, so PPP on with index 0 enables the
    ''' combo but leaves those four fields disabled.
    ''' </summary>
    Private Sub chkPPPEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chkPPPEnable.CheckedChanged, cmbApnMode.SelectedIndexChanged
        If Not mEnableEvents Then Exit Sub
        Dim abilitato As Boolean = (cmbApnMode.SelectedIndex = 1)
        cmbApnMode.Enabled = chkPPPEnable.Checked
        txtPPPGprsApn.Enabled = If(chkPPPEnable.Checked = False, False, abilitato)
        txtPPPUserGprs.Enabled = If(chkPPPEnable.Checked = False, False, abilitato)
        txtPPPPasswordGprs.Enabled = If(chkPPPEnable.Checked = False, False, abilitato)
        cmbPPPAutenticazione.Enabled = If(chkPPPEnable.Checked = False, False, abilitato)
        txtTestPing.Enabled = chkPPPEnable.Checked
        ' Network redundancy depends on PPP, so turning PPP off clears it. The redundancy handler
        ' only acts on a check, so this does not loop back.
        If Not chkPPPEnable.Checked Then
            chkNetworkRedundancy.Checked = False
        End If
        modifica()
    End Sub

    ''' <summary>
    ''' setPPPSerialPort runs before setUpsMode, and both run before modifica records the change.
    ''' </summary>
    Private Sub cmbModemAvailable_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbModemAvailable.SelectedValueChanged
        If Not mEnableEvents Then Exit Sub
        setPPPSerialPort()
        setUpsMode()
        modifica()
    End Sub

    Private Sub chkNetworkRedundancy_CheckedChanged(sender As Object, e As EventArgs) Handles chkNetworkRedundancy.CheckedChanged
        If Not mEnableEvents Then Exit Sub
        ' Checking redundancy forces PPP on, which fires the PPP handler. That handler leaves
        ' redundancy alone because PPP is now checked.
        If chkNetworkRedundancy.Checked Then
            chkPPPEnable.Checked = True
        End If
        modifica()
    End Sub


    Private Sub chkNTPEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chkNTPEnable.CheckedChanged
        If Not mEnableEvents Then Exit Sub
        txtNTPPrimaryServer.Enabled = chkNTPEnable.Checked
        txtNTPPrimaryServer.ZeroOrOne = Not chkNTPEnable.Checked
        eventiValidazione(txtNTPPrimaryServer, EventArgs.Empty)
        ' Only the primary server gets a ZeroOrOne flag and revalidation; the secondary server
        ' just follows the checkbox's Enabled state.
        txtNTPSecondaryServer.Enabled = chkNTPEnable.Checked
        modifica()
    End Sub

    Private Sub chk2AddressEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chk2AddressEnable.CheckedChanged
        If Not mEnableEvents Then Exit Sub
        ' The second DHCP client checkbox stays disabled while Ethernet mode is index 0, even when
        ' the second address is on.
        chkDhcp2.Enabled = chk2AddressEnable.Checked AndAlso cmbModoEthernet.SelectedIndex <> 0
        txtAddress2.Enabled = chk2AddressEnable.Checked
        txtAddress2.ZeroOrOne = Not chk2AddressEnable.Checked
        eventiValidazione(txtAddress2, EventArgs.Empty)
        txtNetmask2.Enabled = chk2AddressEnable.Checked
        txtNetmask2.ZeroOrOne = Not chk2AddressEnable.Checked
        eventiValidazione(txtNetmask2, EventArgs.Empty)
        ' setDhcp runs after the Enabled assignments above and overwrites txtAddress2 and
        ' txtNetmask2, which also stay disabled while chkDhcp2 is checked.
        setDhcp()
        modifica()
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one has no mEnableEvents guard, so VPN controls are
    ''' rearranged even while settings are being loaded.
    ''' </summary>
    Private Sub chkVPN(sender As Object, e As EventArgs) Handles chkVPNEnable.CheckedChanged, cmbVpnMode.SelectedIndexChanged, chkVpnBoxEnable.CheckedChanged
        setVPN()
    End Sub
    ''' <summary>
    ''' VPN mode index 0 selects the client section and any other index selects the VPN box section.
    ''' Each branch unchecks and disables the other section's checkbox, so at most one of them stays
    ''' checked. Unchecking raises CheckedChanged, which re-enters setVPN through chkVPN only when
    ''' the value actually changes.
    ''' </summary>
    Private Sub setVPN()
        If cmbVpnMode.SelectedIndex = 0 Then
            'vpn client
            chkVPNEnable.Enabled = True
            btnConfigurazione.Enabled = chkVPNEnable.Checked
            btnCertificatoCA.Enabled = chkVPNEnable.Checked
            btnCertificatoClient.Enabled = chkVPNEnable.Checked
            btnChiaveClient.Enabled = chkVPNEnable.Checked
            btnFileAggiuntivo.Enabled = chkVPNEnable.Checked

            chkVpnBoxEnable.Checked = False
            chkVpnBoxEnable.Enabled = False

            txtVpnBoxServer.Enabled = False
            txtVpnBoxPassword.Enabled = False
            txtVpnBoxTagName.Enabled = False
        Else
            'VPN BOX
            chkVPNEnable.Checked = False
            chkVPNEnable.Enabled = False

            btnConfigurazione.Enabled = False
            btnCertificatoCA.Enabled = False
            btnCertificatoClient.Enabled = False
            btnChiaveClient.Enabled = False
            btnFileAggiuntivo.Enabled = False

            chkVpnBoxEnable.Enabled = True
            txtVpnBoxServer.Enabled = chkVpnBoxEnable.Checked
            txtVpnBoxPassword.Enabled = chkVpnBoxEnable.Checked
            txtVpnBoxTagName.Enabled = chkVpnBoxEnable.Checked
        End If

        ' Either VPN type clears mobile access. An active VPN box also forces the router and
        ' LAN-access options on.
        If chkVPNEnable.Checked Then
            chkMobileAccess.Checked = False
        End If

        If chkVpnBoxEnable.Checked Then
            chkMobileAccess.Checked = False
            chkRouterAbilitato.Checked = True
            chkVpnLanAccess.Checked = True
        End If

        ' The box server, password and tag fields take ZeroOrOne only while the box is off. They
        ' are then revalidated so their state matches the checkbox.
        Dim zeroOrOne As Boolean = Not chkVpnBoxEnable.Checked
        txtVpnBoxServer.ZeroOrOne = zeroOrOne
        eventiValidazione(txtVpnBoxServer, EventArgs.Empty)
        txtVpnBoxPassword.ZeroOrOne = zeroOrOne
        eventiValidazione(txtVpnBoxPassword, EventArgs.Empty)
        txtVpnBoxTagName.ZeroOrOne = zeroOrOne
        eventiValidazione(txtVpnBoxTagName, EventArgs.Empty)
        modifica()
    End Sub

    Private Sub chkWatchdog_CheckedChanged(sender As Object, e As EventArgs) Handles chkWatchdog.CheckedChanged
        If Not mEnableEvents Then Exit Sub
        txtWatchdogTimeout.Enabled = chkWatchdog.Checked
        modifica()
    End Sub

    ''' <summary>
    ''' The label doubles as the state: empty means no configuration is stored. Whichever .ovpn or
    ''' .conf file is picked is copied over FileNameVpnConfiguration, and the label is set to the
    ''' fixed text "ovpn.conf" rather than the source name.
    ''' </summary>
    Private Sub btnConfigurazione_Click(sender As Object, e As EventArgs) Handles btnConfigurazione.Click
        If String.IsNullOrEmpty(lblConfigurazione.Text) Then
            Dim dlg As OpenFileDialog = New OpenFileDialog()
            dlg.CheckFileExists = True
            dlg.InitialDirectory = Config.CartellaProgetti
            dlg.FileName = String.Empty
            dlg.Filter = "File ovpn (*.ovpn)|*.ovpn|File conf (*.conf)|*.conf"
            dlg.FilterIndex = 1
            dlg.AddExtension = True

            If dlg.ShowDialog() = DialogResult.OK Then
                ' A failed copy is only logged, so the label stays empty, modifica is skipped and
                ' the button keeps its "Open" icon.
                Try
                    File.Copy(dlg.FileName, mTWS.ParametriStraton.FileNameVpnConfiguration, True)
                    lblConfigurazione.Text = "ovpn.conf"
                    modifica()
                Catch ex As Exception
                    mTWS.Log.WriteError(ex.Message)
                End Try
            End If
            dlg = Nothing
        Else
            File.Delete(mTWS.ParametriStraton.FileNameVpnConfiguration)
            lblConfigurazione.Text = String.Empty
            modifica()
        End If
        setButtonsImage()
    End Sub

    ''' <summary>
    ''' The certificate is copied to the fixed FileNameCaCertificate path. FileCaCert keeps only the
    ''' source file name without its folder, and the label shows that name.
    ''' </summary>
    Private Sub btnCertificatoCA_Click(sender As Object, e As EventArgs) Handles btnCertificatoCA.Click
        If String.IsNullOrEmpty(lblCertificatoCA.Text) Then
            Dim dlg As OpenFileDialog = New OpenFileDialog()
            dlg.CheckFileExists = True
            dlg.InitialDirectory = Config.CartellaProgetti
            dlg.FileName = String.Empty
            dlg.Filter = "File crt (*.crt)|*.crt"
            dlg.FilterIndex = 1
            dlg.AddExtension = True

            If dlg.ShowDialog() = DialogResult.OK Then
                Try
                    File.Copy(dlg.FileName, mTWS.ParametriStraton.FileNameCaCertificate, True)
                    mTWS.ParametriStraton.FileCaCert = Path.GetFileName(dlg.FileName)
                    lblCertificatoCA.Text = mTWS.ParametriStraton.FileCaCert
                    modifica()
                Catch ex As Exception
                    mTWS.Log.WriteError(ex.Message)
                End Try
            End If
            dlg = Nothing
        Else
            File.Delete(mTWS.ParametriStraton.FileNameCaCertificate)
            mTWS.ParametriStraton.FileCaCert = String.Empty
            lblCertificatoCA.Text = String.Empty
            modifica()
        End If
        setButtonsImage()
    End Sub

    ''' <summary>
    ''' Follows the same toggle as the CA certificate, but its stored name is FileClientCert and its
    ''' destination path is FileNameClientCertificate.
    ''' </summary>
    Private Sub btnCertificatoClient_Click(sender As Object, e As EventArgs) Handles btnCertificatoClient.Click
        If String.IsNullOrEmpty(lblCertificatoClient.Text) Then
            Dim dlg As OpenFileDialog = New OpenFileDialog()
            dlg.CheckFileExists = True
            dlg.InitialDirectory = Config.CartellaProgetti
            dlg.FileName = String.Empty
            dlg.Filter = "File crt (*.crt)|*.crt"
            dlg.FilterIndex = 1
            dlg.AddExtension = True

            If dlg.ShowDialog() = DialogResult.OK Then
                Try
                    mTWS.ParametriStraton.FileClientCert = Path.GetFileName(dlg.FileName)
                    File.Copy(dlg.FileName, mTWS.ParametriStraton.FileNameClientCertificate, True)
                    lblCertificatoClient.Text = mTWS.ParametriStraton.FileClientCert
                    modifica()
                Catch ex As Exception
                    mTWS.Log.WriteError(ex.Message)
                End Try
            End If
            dlg = Nothing
        Else
            File.Delete(mTWS.ParametriStraton.FileNameClientCertificate)
            mTWS.ParametriStraton.FileClientCert = String.Empty
            lblCertificatoClient.Text = String.Empty
            modifica()
        End If
        setButtonsImage()
    End Sub

    ''' <summary>
    ''' Follows the same toggle for the client key, restricted to .key files and copied to
    ''' FileNameClientKey.
    ''' </summary>
    Private Sub btnChiaveClient_Click(sender As Object, e As EventArgs) Handles btnChiaveClient.Click
        If String.IsNullOrEmpty(lblChiaveClient.Text) Then
            Dim dlg As OpenFileDialog = New OpenFileDialog()
            dlg.CheckFileExists = True
            dlg.InitialDirectory = Config.CartellaProgetti
            dlg.FileName = String.Empty
            dlg.Filter = "File key (*.key)|*.key"
            dlg.FilterIndex = 1
            dlg.AddExtension = True

            If dlg.ShowDialog() = DialogResult.OK Then
                Try
                    File.Copy(dlg.FileName, mTWS.ParametriStraton.FileNameClientKey, True)
                    mTWS.ParametriStraton.FileClientKey = Path.GetFileName(dlg.FileName)
                    lblChiaveClient.Text = mTWS.ParametriStraton.FileClientKey
                    modifica()
                Catch ex As Exception
                    mTWS.Log.WriteError(ex.Message)
                End Try
            End If
            dlg = Nothing
        Else
            File.Delete(mTWS.ParametriStraton.FileNameClientKey)
            mTWS.ParametriStraton.FileClientKey = String.Empty
            lblChiaveClient.Text = String.Empty
            modifica()
        End If
        setButtonsImage()
    End Sub

    ''' <summary>
    ''' Accepts any file type. Its source name is kept in FileAggiuntivo and the file is copied to
    ''' FileNameAggiuntivo.
    ''' </summary>
    Private Sub btnFileAggiuntivo_Click(sender As Object, e As EventArgs) Handles btnFileAggiuntivo.Click
        If String.IsNullOrEmpty(lblFileAggiuntivo.Text) Then
            Dim dlg As OpenFileDialog = New OpenFileDialog()
            dlg.CheckFileExists = True
            dlg.InitialDirectory = Config.CartellaProgetti
            dlg.FileName = String.Empty
            dlg.Filter = "Tutti i file (*.*)|*.*"
            dlg.FilterIndex = 1
            dlg.AddExtension = True

            If dlg.ShowDialog() = DialogResult.OK Then
                Try
                    mTWS.ParametriStraton.FileAggiuntivo = Path.GetFileName(dlg.FileName)
                    File.Copy(dlg.FileName, mTWS.ParametriStraton.FileNameAggiuntivo, True)
                    lblFileAggiuntivo.Text = mTWS.ParametriStraton.FileAggiuntivo
                    modifica()
                Catch ex As Exception
                    mTWS.Log.WriteError(ex.Message)
                End Try
            End If
            dlg = Nothing
        Else
            File.Delete(mTWS.ParametriStraton.FileNameAggiuntivo)
            mTWS.ParametriStraton.FileAggiuntivo = String.Empty
            lblFileAggiuntivo.Text = String.Empty
            modifica()
        End If
        setButtonsImage()
    End Sub

    ''' <summary>
    ''' Each of the five buttons shows "Open" while its label is empty and "DeleteRed" once a file
    ''' is stored. Every click handler calls this after acting, so the icon always signals what the
    ''' next click will do.
    ''' </summary>
    Private Sub setButtonsImage()
        If String.IsNullOrEmpty(lblConfigurazione.Text) Then
            btnConfigurazione.ImageKey = "Open"
        Else
            btnConfigurazione.ImageKey = "DeleteRed"
        End If

        If String.IsNullOrEmpty(lblCertificatoCA.Text) Then
            btnCertificatoCA.ImageKey = "Open"
        Else
            btnCertificatoCA.ImageKey = "DeleteRed"
        End If

        If String.IsNullOrEmpty(lblCertificatoClient.Text) Then
            btnCertificatoClient.ImageKey = "Open"
        Else
            btnCertificatoClient.ImageKey = "DeleteRed"
        End If

        If String.IsNullOrEmpty(lblChiaveClient.Text) Then
            btnChiaveClient.ImageKey = "Open"
        Else
            btnChiaveClient.ImageKey = "DeleteRed"
        End If

        If String.IsNullOrEmpty(lblFileAggiuntivo.Text) Then
            btnFileAggiuntivo.ImageKey = "Open"
        Else
            btnFileAggiuntivo.ImageKey = "DeleteRed"
        End If
    End Sub

    ''' <summary>
    ''' The DHCP server and DHCP on the first interface are exclusive: enabling the server unchecks
    ''' and disables chkDhcp1.
    ''' </summary>
    Private Sub chkDhcpEnabled_CheckedChanged(sender As Object, e As EventArgs) Handles chkDhcpEnabled.CheckedChanged
        If Not mEnableEvents Then Exit Sub
        If chkDhcpEnabled.Checked Then
            chkDhcp1.Enabled = False
            chkDhcp1.Checked = False
        Else
            chkDhcp1.Enabled = True
        End If
        ' Enabled range fields lose ZeroOrOne so they must be filled in. When the server is off
        ' they get ZeroOrOne back, and any text that is still invalid is cleared, so a disabled
        ' field never holds a bad value.
        If chkDhcpEnabled.Checked Then
            txtDhcplFirstAddress.Enabled = True
            txtDhcplLastAddress.Enabled = True
            txtDhcplFirstAddress.ZeroOrOne = False
            txtDhcplLastAddress.ZeroOrOne = False

        Else
            txtDhcplFirstAddress.Enabled = False
            txtDhcplLastAddress.Enabled = False
            txtDhcplFirstAddress.ZeroOrOne = True
            txtDhcplLastAddress.ZeroOrOne = True
            If Not txtDhcplFirstAddress.IsValid Then
                txtDhcplFirstAddress.Text = String.Empty
            End If
            If Not txtDhcplLastAddress.IsValid Then
                txtDhcplLastAddress.Text = String.Empty
            End If

        End If
        ' The lease time has no ZeroOrOne flag; it just follows the server checkbox.
        txtDhcpLeaseTime.Enabled = chkDhcpEnabled.Checked
        modifica()
    End Sub

    Private Sub chkVpnLanAccess_CheckedChanged(sender As Object, e As EventArgs) Handles chkVpnLanAccess.CheckedChanged
        If Not mEnableEvents Then Exit Sub
        modifica()
    End Sub

    Private Sub cmbPPPAutenticazione_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPPPAutenticazione.SelectedIndexChanged
        If Not mEnableEvents Then Exit Sub
        ' Authentication index 0 puts ZeroOrOne on the user and password fields, and they are
        ' revalidated. Any other index removes ZeroOrOne from both.
        Dim abilitaCampi As Boolean = cmbPPPAutenticazione.SelectedIndex = 0
        txtPPPUserGprs.ZeroOrOne = abilitaCampi
        txtPPPPasswordGprs.ZeroOrOne = abilitaCampi
        eventiValidazione(txtPPPUserGprs, EventArgs.Empty)
        eventiValidazione(txtPPPPasswordGprs, EventArgs.Empty)
        modifica()
    End Sub

    ''' <summary>
    ''' Serves both DHCP client checkboxes. The sender tells which one the user changed.
    ''' </summary>
    Private Sub chkDhcp_CheckedChanged(sender As Object, e As EventArgs) Handles chkDhcp1.CheckedChanged, chkDhcp2.CheckedChanged
        If Not mEnableEvents Then Exit Sub
        ' Only in Ethernet mode index 1 are the two DHCP checkboxes exclusive. Unchecking the
        ' other box re-enters this handler, which then only reruns setDhcp and modifica.
        If cmbModoEthernet.SelectedIndex = 1 Then
            If sender Is chkDhcp1 Then
                If chkDhcp1.Checked Then
                    chkDhcp2.Checked = False
                End If
            Else
                If chkDhcp2.Checked Then
                    chkDhcp1.Checked = False
                End If
            End If
        End If
        setDhcp()
        modifica()
    End Sub

    Private Sub cmbDnsMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDnsMode.SelectedIndexChanged
        If Not mEnableEvents Then Exit Sub
        ' The DNS text field is editable only at DNS mode index 0.
        txtDNS.Enabled = cmbDnsMode.SelectedIndex = 0
        modifica()
    End Sub

    ''' <summary>
    ''' Example: with chkDhcp1 checked, the DHCP server is unchecked and disabled, address, netmask
    ''' and gateway are disabled, and DNS mode is enabled and set to index 1. The same gateway and
    ''' DNS result follows when DHCP1 is off but the second address is on with chkDhcp2 checked.
    ''' Unchecking chkDhcpEnabled and setting the DNS index fire their own handlers whenever events
    ''' are enabled.
    ''' </summary>
    Private Sub setDhcp()
        If chkDhcp1.Checked Then
            chkDhcpEnabled.Enabled = False
            chkDhcpEnabled.Checked = False
        Else
            chkDhcpEnabled.Enabled = True
        End If

        ' The netmask follows the address's Enabled state, so both are edited together or not at
        ' all.
        txtAddress.Enabled = Not chkDhcp1.Checked
        txtNetmask.Enabled = txtAddress.Enabled

        txtAddress2.Enabled = chk2AddressEnable.Checked AndAlso Not chkDhcp2.Checked
        txtNetmask2.Enabled = txtAddress2.Enabled

        Dim disabilitaGatewayEnableDNS As Boolean = chkDhcp1.Checked OrElse (chk2AddressEnable.Checked AndAlso chkDhcp2.Checked)
        txtGateway.Enabled = Not disabilitaGatewayEnableDNS
        cmbDnsMode.Enabled = disabilitaGatewayEnableDNS
        ' The guard skips the index change while the combo has no items, since setting
        ' SelectedIndex on an empty ComboBox throws ArgumentOutOfRangeException.
        If cmbDnsMode.Items.Count > 0 Then
            If Not disabilitaGatewayEnableDNS Then
                cmbDnsMode.SelectedIndex = 0
            Else
                cmbDnsMode.SelectedIndex = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every listed combo, numeric and port control routes its MouseWheel event here.
    ''' </summary>
    Private Sub disableMouseWheel(sender As Object, e As MouseEventArgs) Handles cmbModbusWritePeriodic.MouseWheel, _
        cmbFileTransferProtocol.MouseWheel, cmbWebServerProtocol.MouseWheel, udSlaveAddressTCP.MouseWheel, txtDhcpLeaseTime.MouseWheel, _
        cmbTimeZone.MouseWheel, cmbVpnMode.MouseWheel, txtWebServerHttpsPort.MouseWheel, txtWebServerHttpUserPort.MouseWheel, _
        cmbSharedMemorySize.MouseWheel, txtSftpPort.MouseWheel, txtFtpPort.MouseWheel, txtWebServerPort.MouseWheel, txtWatchdogTimeout.MouseWheel, _
        cmbApnMode.MouseWheel, cmbModemAvailable.MouseWheel, cmbModoEthernet.MouseWheel, cmbDnsMode.MouseWheel, cmbPPPAutenticazione.MouseWheel, _
        cmbUpsMode.MouseWheel, cmbTarget.MouseWheel, txtStratonPort.MouseWheel
        ' Marking the WinForms HandledMouseEventArgs as handled stops the control's default wheel
        ' processing, so scrolling over it does not change its value.
        CType(e, HandledMouseEventArgs).Handled = True
    End Sub

End Class
End Namespace
