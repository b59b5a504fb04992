' Loads the Straton settings of the edited TWS object into the form's controls, writes them back,
' and keeps the target-specific I/O tab and the DDNS tab in step with the chosen target. toFrm
' copies mTWS and its ParametriStraton into the controls and then refreshes the operator fields,
' the tabs and the button images. fromFrm does the reverse. It creates or drops the RTU1 module to
' match the target and raises IsReboot when certain settings change. It then pulls values from the
' child controls and asks the main form to refresh its modules and tree. The Apply, OK and Cancel
' handlers run fromFrm only when mModificato is set. A shared change handler marks invalid
' RegExTextBox2 fields before calling modifica, and isModbusAddressRangeOk checks that the slave
' ranges of Modbus master serials do not overlap.
Imports Landador
Imports Landador.Controlli
Imports Landador.Extensions
Imports ZNET.Controlli
Imports System.IO
Imports ZNET.TestiNs
Imports Landador.Utility

Namespace Finestre
Partial Public Class ctlTWS4
    Inherits UserControl
    Implements IChiusura

#Region "Main"
    ''' <summary>
    ''' Fills every control from mTWS. isRT and isCyber are read once up front because they decide
    ''' below whether the file transfer protocol combo stays editable.
    ''' </summary>
    Private Sub toFrm()
        Dim fr As Integer
        Dim isCyber As Boolean = mTWS.HasCyberSec
        Dim isRT As Boolean = mTWS.IsRT
        With mTWS
            lblProgSystem.Text = "Straton"
            udSlaveAddressTCP.SetValue(.SlaveAddressTCP)

            With .ParametriStraton
                chkSharedMemoryEnabled.Checked = .SharedMemoryEnabled
                ' A size of zero or less leaves the combo's current selection untouched rather
                ' than assigning it.
                If .SharedMemorySize > 0 Then cmbSharedMemorySize.SelectedValue = .SharedMemorySize
                chkDhcp1.Checked = .DHCP
                txtAddress.Text = .IpAddress
                txtNetmask.Text = .IpMask
                txtGateway.Text = .Gateway
                txtStratonPort.SetValue(.StratonPort)
                cmbTimeZone.SelectedValue = .TimeZone
                chkRedundancyEnable.Checked = .Redundancy
                txtRedundancyAddress.Text = .RedundancyIp
                chkNTPEnable.Checked = .NTP
                txtNTPPrimaryServer.Text = .PrimaryNTPServer
                txtNTPSecondaryServer.Text = .SecondaryNTPServer

                ' Any mode other than OpenVpn shows as index 1, and applying index 1 always
                ' stores VpnBox.
                If .VpnMode = StratonProperties.VpnModeType.OpenVpn Then
                    cmbVpnMode.SelectedIndex = 0
                Else
                    cmbVpnMode.SelectedIndex = 1
                End If

                ' The stored UPS mode is used directly as the combo index, so the stored values
                ' and the order of the combo items must stay in step.
                cmbUpsMode.SelectedIndex = .UpsMode

                chkVPNEnable.Checked = .VPN
                ' When the VPN configuration file exists, the label shows the fixed name
                ' "ovpn.conf". Unlike the certificate and key fields below, nothing in the model
                ' is cleared when this file is missing.
                If File.Exists(.FileNameVpnConfiguration) Then
                    lblConfigurazione.Text = "ovpn.conf"
                End If
                ' For the CA certificate, client certificate, client key and additional file, a
                ' file missing on disk clears the stored name. Loading the form therefore changes
                ' mTWS even if the user later cancels.
                If File.Exists(.FileNameCaCertificate) Then
                    lblCertificatoCA.Text = .FileCaCert
                Else
                    .FileCaCert = String.Empty
                End If
                If File.Exists(.FileNameClientCertificate) Then
                    lblCertificatoClient.Text = .FileClientCert
                Else
                    .FileClientCert = String.Empty
                End If
                If File.Exists(.FileNameClientKey) Then
                    lblChiaveClient.Text = .FileClientKey
                Else
                    .FileClientKey = String.Empty
                End If
                If File.Exists(.FileNameAggiuntivo) Then
                    lblFileAggiuntivo.Text = .FileAggiuntivo
                Else
                    .FileAggiuntivo = String.Empty
                End If

                chkVpnBoxEnable.Checked = .VpnBox
                txtVpnBoxServer.Text = .VpnBoxServer
                txtVpnBoxPassword.Text = .VpnBoxPassword
                ' When no tag is stored, a default is built from the target name: underscores
                ' become hyphens, the text is lowercased and then passed through ReplaceWith with
                ' "z-" and "z". fromFrm repeats the same expression, so the two must change
                ' together.
                txtVpnBoxTagName.Text = IIf(.VpnBoxTagName.IsNotEmpty, .VpnBoxTagName, mTWS.Target.ToString.ReplaceAll({"_"}, "-").ToLower.ReplaceWith("z-", "z"))

                chk2AddressEnable.Checked = .IpAddress2ON
                chkDhcp2.Checked = .DHCP2
                txtAddress2.Text = .IpAddress2
                txtNetmask2.Text = .IpMask2
                chkWatchdog.Checked = .Watchdog
                txtWatchdogTimeout.SetValue(.WatchdogTimeout)

                chkLogEnable.Checked = .Log
                chkLogFolderShared.Checked = .LogFolderShared

                ' The protocol index also drives which port boxes
                ' cmbWebServerProtocol_SelectedIndexChanged enables.
                cmbWebServerProtocol.SelectedIndex = .WebServerProtocol
                txtWebServerPort.SetValue(.WebServerPort)
                txtWebServerHttpUserPort.SetValue(.WebServerHttpUserPort)
                txtWebServerHttpsPort.SetValue(.WebServerHttpsPort)

                cmbFileTransferProtocol.SelectedIndex = .FileTransferProtocol
                ' On RT or cyber-security devices the combo is locked. fromFrm still reads its
                ' SelectedIndex, so the loaded value is written back unchanged.
                If isRT OrElse isCyber Then
                    cmbFileTransferProtocol.Enabled = False
                End If
                txtFtpPort.SetValue(.FtpPort)
                txtSftpPort.SetValue(.SftpPort)

                ' The Boolean maps to index 0 for False and 1 for True, and fromFrm reverses the
                ' same mapping.
                If .ModbusWritePeriodic Then
                    cmbModbusWritePeriodic.SelectedIndex = 1
                Else
                    cmbModbusWritePeriodic.SelectedIndex = 0
                End If


                txtUserFTP.Text = .FtpUser
                txtPasswordFTP.Text = .FtpPassword
                txtUserAdmin.Text = .WebRootUser
                txtPasswordAdmin.Text = .WebRootPassword
                txtUserUser.Text = .WebUser
                txtPasswordUser.Text = .WebPassword
                txtUserWebGuest.Text = .WebUserGuest
                txtPasswordWebGuest.Text = .WebPasswordGuest
                chkRouterAbilitato.Checked = .Router
                chkDNSAbilitato.Checked = .DnsServer

                chkVpnLanAccess.Checked = .VpnLanAccess
                chkMobileAccess.Checked = .MobileAccess

                chkDhcpEnabled.Checked = .DhcpServer
                txtDhcplFirstAddress.Text = .DhcpFirstAddress
                txtDhcplLastAddress.Text = .DhcpLastAddress
                txtDhcpLeaseTime.SetValue(.DhcpLeaseTime)

                chkNetworkRedundancy.Checked = .NetworkRedundancy
                txtNpPingTest.Text = .NpTestPing

                ' Each port-mapping control is bound to the forwarding rule at the same index, so
                ' ForwardingRule must accept every index up to mCtlPortMapping.Count - 1.
                For fr = 0 To mCtlPortMapping.Count - 1
                    mCtlPortMapping(fr).Init(.ForwardingRule(fr))
                Next

                ' This method only shows the firmware group when a release text is present; it
                ' never hides it.
                If .FirmwareRelease.IsNotEmptyOrWhiteSpace Then
                    gbFwRelease.Visible = True
                    lblFwRelease.Text = .FirmwareRelease
                End If

            End With

            ' The target combo is bound by the integer value of the enum, not by its index.
            cmbTarget.SelectedValue = CInt(.Target)
            With .ParametriStraton
                chkPPPEnable.Checked = .PPP
                cmbModemAvailable.SelectedValue = .ModemAvailable

                ' Manual APN mode is index 1 and automatic is index 0, matching the comparison in
                ' fromFrm.
                If .ApnModeManual Then
                    cmbApnMode.SelectedIndex = 1
                Else
                    cmbApnMode.SelectedIndex = 0
                End If

                txtPPPGprsApn.Text = .GprsApn
                cmbPPPAutenticazione.SelectedIndex = .PppAutentication
                txtPPPUserGprs.Text = .GprsUser
                txtPPPPasswordGprs.Text = .GprsPassword
                txtPIN.Text = .PIN
                txtTestPing.Text = .TestPing

            End With
            ' Ethernet and DNS modes are stored as combo indices. fromFrm compares the Ethernet
            ' index with the stored mode to decide whether a reboot is needed.
            cmbModoEthernet.SelectedIndex = .ParametriStraton.EthernetMode
            cmbDnsMode.SelectedIndex = .ParametriStraton.DnsMode
            txtDns.Text = .ParametriStraton.Dns
            chkDiscovery.Checked = .ParametriStraton.ModificaDaDiscovery
            ' Only the first availableSerials serial controls are made visible and bound; the
            ' others keep their current visibility.
            For fr = 0 To availableSerials - 1
                mCtlSerial(fr).Visible = True
                mCtlSerial(fr).Init(.Serials(fr))
            Next fr
            ' The handler is invoked directly, with Nothing for sender and arguments, so the state
            ' it manages matches the checkbox value loaded above.
            chkVpnLanAccess_CheckedChanged(Nothing, Nothing)
        End With

        ' The target-dependent parts are refreshed only after the whole model has been copied into
        ' the controls.
        showOperator(mTWS.Target)

        showTpIO()
        showTpDDNS()
        setButtonsImage()
    End Sub

    Private Sub showOperator(target As TWS.TargetType)

        ' The operator fields are editable only for Z_PASS2S_2.
        txtOperatorMode.Enabled = target = TWS.TargetType.Z_PASS2S_2
        txtOperatorName.Enabled = txtOperatorMode.Enabled

        With mTWS.ParametriStraton
            ' Mode 1 shows the manual text and 4 the manual/auto text. Every other value,
            ' including 0, shows the automatic text.
            Select Case .OperatorMode
                Case 1
                    txtOperatorMode.Text = TestiLoc.TWS.OperatorModeManuale
                Case 4
                    txtOperatorMode.Text = TestiLoc.TWS.OperatorModeManAuto
                Case Else
                    txtOperatorMode.Text = TestiLoc.TWS.OperatorModeAuto
            End Select

            txtOperatorName.Text = .OperatorName

        End With
    End Sub

    ''' <summary>
    ''' Writes the controls back into mTWS. wasRTU1 is captured before the target changes so the end
    ''' of the method can tell whether the device gained or lost its RTU1 module.
    ''' </summary>
    Private Sub fromFrm()
        Dim fr As Integer
        Dim wasRTU1 As Boolean = mTWS.IsRTU1
        With mTWS
            ' The target is assigned first because the module switch and the IsRTU1 test below
            ' depend on the new value.
            .Target = CType(cmbTarget.SelectedValue, TWS.TargetType)

            With .ParametriStraton
                Dim modEth As StratonProperties.EthernetModeType = cmbModoEthernet.SelectedIndex
                ' IsReboot is only ever set to True or OR-ed in this method, never cleared. A
                ' reboot request raised by any step therefore survives to the end.
                If modEth <> .EthernetMode Then .IsReboot = True

                .EthernetMode = modEth
                .ModificaDaDiscovery = chkDiscovery.Checked
            End With

            ' For each target that carries an I/O module, an existing module of the matching type
            ' is kept. A missing or mismatched module is replaced through AggiungiModulo, and the
            ' target's I/O control is re-initialised on it. S6001 has no such control to
            ' initialise.
            Select Case .Target
                Case TWS.TargetType.S6001
                    If .ModuloRTU1 Is Nothing OrElse .ModuloRTU1.Tipo <> Config.TipoModulo.S6001 Then
                        .ModuloRTU1 = .AggiungiModulo(Config.TipoModulo.S6001, 0, 0, "")
                    End If
                Case TWS.TargetType.Z_PASS2S_2
                    If .ModuloRTU1 Is Nothing OrElse .ModuloRTU1.Tipo <> Config.TipoModulo.Z_PASS2S_IO Then
                        .ModuloRTU1 = .AggiungiModulo(Config.TipoModulo.Z_PASS2S_IO, 0, 0, "")
                        ctlZ_PASS2S_2.Init(mTWS)
                    End If
                Case TWS.TargetType.R_PASS_S
                    If .ModuloRTU1 Is Nothing OrElse .ModuloRTU1.Tipo <> Config.TipoModulo.R_PASS_S Then
                        .ModuloRTU1 = .AggiungiModulo(Config.TipoModulo.R_PASS_S, 0, 0, "")
                        ctlR_PASS_S.Init(mTWS)
                    End If
                Case TWS.TargetType.Z_TWS4_2
                    If .ModuloRTU1 Is Nothing OrElse .ModuloRTU1.Tipo <> Config.TipoModulo.TWS4_IO Then
                        .ModuloRTU1 = .AggiungiModulo(Config.TipoModulo.TWS4_IO, 0, 0, "")
                        ctlTWS4_IO.Init(mTWS)
                    End If
                Case TWS.TargetType.Z_TWS4_RT
                    If .ModuloRTU1 Is Nothing OrElse .ModuloRTU1.Tipo <> Config.TipoModulo.Z_TWS4_RT Then
                        .ModuloRTU1 = .AggiungiModulo(Config.TipoModulo.Z_TWS4_RT, 0, 0, "")
                        ctlZ_TWS4_RT.Init(mTWS)
                    End If
                Case TWS.TargetType.Z_PASS2S_RT
                    If .ModuloRTU1 Is Nothing OrElse .ModuloRTU1.Tipo <> Config.TipoModulo.Z_PASS2S_RT Then
                        .ModuloRTU1 = .AggiungiModulo(Config.TipoModulo.Z_PASS2S_RT, 0, 0, "")
                        ctlZ_PASS2S_RT.Init(mTWS)
                    End If
            End Select
            ' IsRTU1 is evaluated on the new target. Any target that does not use RTU1 loses its
            ' module reference here.
            If Not mTWS.IsRTU1 Then .ModuloRTU1 = Nothing


            .SlaveAddressTCP = udSlaveAddressTCP.Value

            With .ParametriStraton
                .SharedMemoryEnabled = chkSharedMemoryEnabled.Checked
                ' A null selection keeps the stored shared memory size, and the same guard keeps
                ' the stored time zone.
                If cmbSharedMemorySize.SelectedValue IsNot Nothing Then .SharedMemorySize = DirectCast(cmbSharedMemorySize.SelectedValue, Integer)
                .DHCP = chkDhcp1.Checked
                .IpAddress = txtAddress.Text
                .IpMask = txtNetmask.Text
                .Gateway = txtGateway.Text
                .DnsMode = cmbDnsMode.SelectedIndex
                .Dns = txtDns.Text
                .StratonPort = txtStratonPort.Value
                If cmbTimeZone.SelectedValue IsNot Nothing Then .TimeZone = cmbTimeZone.SelectedValue.ToString
                .Redundancy = chkRedundancyEnable.Checked
                .RedundancyIp = txtRedundancyAddress.Text
                .NTP = chkNTPEnable.Checked
                .PrimaryNTPServer = txtNTPPrimaryServer.Text
                .SecondaryNTPServer = txtNTPSecondaryServer.Text
                ' Index 0 stores OpenVpn and any other index stores VpnBox.
                If cmbVpnMode.SelectedIndex = 0 Then
                    .VpnMode = StratonProperties.VpnModeType.OpenVpn
                Else
                    .VpnMode = StratonProperties.VpnModeType.VpnBox
                End If
                .VPN = chkVPNEnable.Checked

                .VpnBox = chkVpnBoxEnable.Checked
                .VpnBoxServer = txtVpnBoxServer.Text
                .VpnBoxPassword = txtVpnBoxPassword.Text
                ' An empty box stores the generated default tag, not an empty string.
                .VpnBoxTagName = IIf(txtVpnBoxTagName.Text.IsNotEmpty, txtVpnBoxTagName.Text, mTWS.Target.ToString.ReplaceAll({"_"}, "-").ToLower.ReplaceWith("z-", "z"))

                .PPP = chkPPPEnable.Checked
                ' The selected value converts implicitly to Integer. A change in modem
                ' availability flags a reboot and is the only case where the stored value is
                ' reassigned.
                Dim modemAvailable As Integer = cmbModemAvailable.SelectedValue
                If .ModemAvailable <> modemAvailable Then
                    .IsReboot = True
                    .ModemAvailable = modemAvailable
                End If

                .GprsApn = txtPPPGprsApn.Text
                .PppAutentication = cmbPPPAutenticazione.SelectedIndex
                .ApnModeManual = (cmbApnMode.SelectedIndex = 1)
                .GprsUser = txtPPPUserGprs.Text
                .GprsPassword = txtPPPPasswordGprs.Text
                .PIN = txtPIN.Text
                .TestPing = txtTestPing.Text

                .IpAddress2ON = chk2AddressEnable.Checked
                .DHCP2 = chkDhcp2.Checked
                .IpAddress2 = txtAddress2.Text
                .IpMask2 = txtNetmask2.Text
                ' A reboot is flagged only when the watchdog is switched off. For example, stored
                ' True with the box unchecked flags it, while stored False with the box checked
                ' does not. The log flag below follows the same rule.
                If .Watchdog <> chkWatchdog.Checked AndAlso Not chkWatchdog.Checked Then .IsReboot = True
                .Watchdog = chkWatchdog.Checked
                .WatchdogTimeout = txtWatchdogTimeout.Value
                If .Log <> chkLogEnable.Checked AndAlso Not chkLogEnable.Checked Then .IsReboot = True
                .Log = chkLogEnable.Checked
                .LogFolderShared = chkLogFolderShared.Checked
                ' Any change to the web server protocol or to one of its three ports flags a
                ' reboot. The ports are compared through IntegerValue.
                If .WebServerProtocol <> cmbWebServerProtocol.SelectedIndex Then
                    .WebServerProtocol = cmbWebServerProtocol.SelectedIndex
                    .IsReboot = True
                End If
                If txtWebServerPort.IntegerValue <> .WebServerPort Then
                    .WebServerPort = txtWebServerPort.IntegerValue
                    .IsReboot = True
                End If
                If .WebServerHttpUserPort <> txtWebServerHttpUserPort.IntegerValue Then
                    .WebServerHttpUserPort = txtWebServerHttpUserPort.IntegerValue
                    .IsReboot = True
                End If
                If .WebServerHttpsPort <> txtWebServerHttpsPort.IntegerValue Then
                    .WebServerHttpsPort = txtWebServerHttpsPort.IntegerValue
                    .IsReboot = True
                End If
                ' The file transfer protocol and the FTP and SFTP ports are written without any
                ' reboot check.
                .FileTransferProtocol = cmbFileTransferProtocol.SelectedIndex
                .FtpPort = txtFtpPort.IntegerValue
                .SftpPort = txtSftpPort.IntegerValue

                .ModbusWritePeriodic = (cmbModbusWritePeriodic.SelectedIndex = 1)

                .FtpUser = txtUserFTP.Text
                .FtpPassword = txtPasswordFTP.Text
                .WebRootUser = txtUserAdmin.Text
                .WebRootPassword = txtPasswordAdmin.Text
                .WebUser = txtUserUser.Text
                .WebPassword = txtPasswordUser.Text
                .WebUserGuest = txtUserWebGuest.Text
                .WebPasswordGuest = txtPasswordWebGuest.Text
                .Router = chkRouterAbilitato.Checked
                .DnsServer = chkDNSAbilitato.Checked

                .VpnLanAccess = chkVpnLanAccess.Checked
                .MobileAccess = chkMobileAccess.Checked

                .DhcpServer = chkDhcpEnabled.Checked
                .DhcpFirstAddress = txtDhcplFirstAddress.Text
                .DhcpLastAddress = txtDhcplLastAddress.Text
                .DhcpLeaseTime = txtDhcpLeaseTime.Value

                .NetworkRedundancy = chkNetworkRedundancy.Checked
                .NpTestPing = txtNpPingTest.Text


                ' Each port-mapping control writes its own forwarding rule back into the model.
                For fr = 0 To mCtlPortMapping.Count - 1
                    mCtlPortMapping(fr).FromCtl()
                Next

            End With

            ' The UPS mode is saved only for R_PASS_S. Other targets keep whatever value is stored,
            ' even if the combo was changed.
            If .Target = TWS.TargetType.R_PASS_S AndAlso cmbUpsMode.SelectedIndex <> .ParametriStraton.UpsMode Then
                .ParametriStraton.UpsMode = cmbUpsMode.SelectedIndex
                .ParametriStraton.IsReboot = True
            End If

            ' The serials are first written into the model and then reloaded from it, so the
            ' controls display the values exactly as the model holds them after writing.
            For fr = 0 To availableSerials - 1
                mCtlSerial(fr).CtlToTws()
            Next fr

            For fr = 0 To availableSerials - 1
                mCtlSerial(fr).TwsToCtl()
            Next fr

            ' The TWS is marked modified whenever this method runs, even if no field actually
            ' differs.
            .Modificato = True

            With .ParametriStraton
                ' Only the current target's I/O control is read back, and its own reboot flag is
                ' OR-ed into the Straton one. S6001 has no I/O control and contributes nothing.
                Select Case mTWS.Target
                    Case TWS.TargetType.Z_PASS2S_2
                        ctlZ_PASS2S_2.FromCtl()
                        .IsReboot = .IsReboot OrElse ctlZ_PASS2S_2.IsReboot
                    Case TWS.TargetType.Z_TWS4_2
                        ctlTWS4_IO.FromCtl()
                        .IsReboot = .IsReboot OrElse ctlTWS4_IO.IsReboot
                    Case TWS.TargetType.R_PASS_S
                        ctlR_PASS_S.FromCtl()
                        .IsReboot = .IsReboot OrElse ctlR_PASS_S.IsReboot
                    Case TWS.TargetType.Z_TWS4_RT
                        ctlZ_TWS4_RT.FromCtl()
                        .IsReboot = .IsReboot OrElse ctlZ_TWS4_RT.IsReboot
                    Case TWS.TargetType.Z_PASS2S_RT
                        ctlZ_PASS2S_RT.FromCtl()
                        .IsReboot = .IsReboot OrElse ctlZ_PASS2S_RT.IsReboot
                End Select
            End With
            ' The DDNS control is read back for every target, even when its tab is hidden.
            ctlDDNS.FromCtl()
        End With

        ' The main form adds or removes the RTU1 module only when the device gains or loses one.
        ' Switching between two RTU1 targets runs neither branch; the replacement made above
        ' reaches the main form only through AggiornaModuli.
        If wasRTU1 AndAlso Not mTWS.IsRTU1 Then
            ZNET.modMain.FormMain.EliminaModuloRTU()
        End If

        If Not wasRTU1 AndAlso mTWS.IsRTU1 Then
            ZNET.modMain.FormMain.AggiungiModuloRTU(mTWS.ModuloRTU1)
        End If

        ' The tabs are rebuilt for the possibly new target before the main form refreshes its
        ' modules and tree.
        showTpIO()
        showTpDDNS()
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload

        ZNET.modMain.FormMain.AggiornaModuli()
        ZNET.modMain.FormMain.AggiornaTV()

    End Sub

    ''' <summary>
    ''' All five I/O controls are hidden first, so at most one stays visible. The matching control
    ''' shares the single mTpIO page, which is added if missing, and is re-initialised on mTWS each
    ''' time. Targets without I/O remove the page.
    ''' </summary>
    Private Sub showTpIO()

        ctlTWS4_IO.Visible = False
        ctlZ_PASS2S_2.Visible = False
        ctlR_PASS_S.Visible = False
        ctlZ_TWS4_RT.Visible = False
        ctlZ_PASS2S_RT.Visible = False

        If mTWS.Target = TWS.TargetType.Z_PASS2S_2 Then
            If Not TC.TabPages.Contains(mTpIO) Then TC.TabPages.Add(mTpIO)
            ctlZ_PASS2S_2.Visible = True
            ctlZ_PASS2S_2.Init(mTWS)
        ElseIf mTWS.Target = TWS.TargetType.Z_TWS4_2 Then
            If Not TC.TabPages.Contains(mTpIO) Then TC.TabPages.Add(mTpIO)
            ctlTWS4_IO.Visible = True
            ctlTWS4_IO.Init(mTWS)
        ElseIf mTWS.Target = TWS.TargetType.R_PASS_S Then
            If Not TC.TabPages.Contains(mTpIO) Then TC.TabPages.Add(mTpIO)
            ctlR_PASS_S.Visible = True
            ctlR_PASS_S.Left = 0
            ctlR_PASS_S.Init(mTWS)
        ElseIf mTWS.Target = TWS.TargetType.Z_TWS4_RT Then
            If Not TC.TabPages.Contains(mTpIO) Then TC.TabPages.Add(mTpIO)
            ctlZ_TWS4_RT.Visible = True
            ctlZ_TWS4_RT.Left = 0
            ctlZ_TWS4_RT.Init(mTWS)
        ElseIf mTWS.Target = TWS.TargetType.Z_PASS2S_RT Then
            If Not TC.TabPages.Contains(mTpIO) Then TC.TabPages.Add(mTpIO)
            ctlZ_PASS2S_RT.Visible = True
            ctlZ_PASS2S_RT.Left = 0
            ctlZ_PASS2S_RT.Init(mTWS)
        Else
            If TC.TabPages.Contains(mTpIO) Then TC.TabPages.Remove(mTpIO)
        End If

    End Sub

    Private Sub showTpDDNS()
        If mTWS.IsDDNS Then
            ' The DDNS page is inserted as the second tab, and ctlDDNS is initialised whether or
            ' not the page is shown.
            If Not TC.TabPages.Contains(mTpDDNS) Then TC.TabPages.Insert(1, mTpDDNS)
        Else
            If TC.TabPages.Contains(mTpDDNS) Then TC.TabPages.Remove(mTpDDNS)
        End If
        ctlDDNS.Init(mTWS)
    End Sub

#End Region

#Region "EventHandling"
    ''' <summary>
    ''' OK goes through PerformClick so the same mModificato check as Apply decides whether fromFrm
    ''' runs, then disposes the control.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        btnApplica.PerformClick()
        Dispose()
    End Sub

    ''' <summary>
    ''' Apply writes back only when something changed. Afterwards the Apply button is disabled and
    ''' sending the configuration is enabled.
    ''' </summary>
    Private Sub btnApplica_Click(sender As Object, e As EventArgs) Handles btnApplica.Click
        If mModificato Then
            fromFrm()
            mModificato = False
            btnApplica.Enabled = mModificato
            btnInviaConfig.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Cancel disposes without calling fromFrm. Changes toFrm already made to the model, such as
    ''' cleared file names, remain.
    ''' </summary>
    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        mModificato = False
        Dispose()
    End Sub

    ''' <summary>
    ''' Shared handler for the change events of most editable controls. Only RegExTextBox2 senders
    ''' get an error mark; every sender ends in modifica.
    ''' </summary>
    Private Sub eventiValidazione(sender As Object, e As EventArgs) _
Handles _
    txtUserAdmin.TextChanged, txtPasswordAdmin.TextChanged,
    txtUserUser.TextChanged, txtPasswordUser.TextChanged, txtPasswordFTP.TextChanged, txtUserFTP.TextChanged,
    txtAddress.TextChanged, txtNetmask.TextChanged, txtDNS.TextChanged, txtGateway.TextChanged, txtRedundancyAddress.TextChanged,
    CtlSerial0.TextChanged, CtlSerial1.TextChanged, CtlSerial2.TextChanged, CtlSerial3.TextChanged, txtPPPGprsApn.TextChanged,
    txtPPPUserGprs.TextChanged, txtPPPPasswordGprs.TextChanged, txtTestPing.TextChanged, txtPIN.TextChanged,
    txtStratonPort.TextChanged, txtWatchdogTimeout.TextChanged, txtAddress2.TextChanged, txtNetmask2.TextChanged,
   txtNTPPrimaryServer.TextChanged, txtNTPSecondaryServer.TextChanged, cmbTimeZone.SelectedIndexChanged, chkLogEnable.CheckedChanged, txtUserWebGuest.TextChanged, txtPasswordWebGuest.TextChanged,
    udSlaveAddressTCP.ValueChanged, txtVpnBoxServer.TextChanged, txtVpnBoxPassword.TextChanged, txtVpnBoxTagName.TextChanged,
    txtDhcplFirstAddress.TextChanged, txtDhcplLastAddress.TextChanged, txtDhcpLeaseTime.TextChanged, chkRouterAbilitato.CheckedChanged, chkDNSAbilitato.CheckedChanged,
    CtlPortMapping0.TextChanged, CtlPortMapping1.TextChanged, CtlPortMapping2.TextChanged, CtlPortMapping3.TextChanged, CtlPortMapping4.TextChanged, chkMobileAccess.CheckedChanged,
    txtNpPingTest.TextChanged, txtFtpPort.TextChanged, txtSftpPort.TextChanged, txtWebServerHttpUserPort.TextChanged, txtWebServerHttpsPort.TextChanged,
    txtWebServerPort.TextChanged, cmbModbusWritePeriodic.SelectedIndexChanged, cmbSharedMemorySize.SelectedIndexChanged, chkDiscovery.CheckedChanged, chkSharedMemoryEnabled.CheckedChanged, chkLogFolderShared.CheckedChanged,
    ctlZ_PASS2S_2.TextChanged, ctlTWS4_IO.TextChanged, ctlR_PASS_S.TextChanged, ctlZ_TWS4_RT.TextChanged, ctlZ_PASS2S_RT.TextChanged, ctlDDNS.TextChanged, cmbUpsMode.SelectedIndexChanged

        ' When mEnableEvents is False the handler returns before any validation or modifica call.
        If Not mEnableEvents Then Exit Sub
        If TypeOf (sender) Is RegExTextBox2 Then
            Dim tb As RegExTextBox2 = sender
            If tb.IsValid Then
                ' An empty message removes the error mark from a box that is now valid.
                mEP.SetError(tb, String.Empty)
            Else
                mEP.SetError(tb, tb.GetErrorMessage)
            End If
        End If
        modifica()
    End Sub

    ''' <summary>
    ''' Index 1 disables the FTP port and index 2 the SFTP port; any other index leaves both
    ''' enabled.
    ''' </summary>
    Private Sub cmbFileTransferProtocol_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFileTransferProtocol.SelectedIndexChanged
        If Not mEnableEvents Then Exit Sub
        txtFtpPort.Enabled = (cmbFileTransferProtocol.SelectedIndex <> 1)
        txtSftpPort.Enabled = (cmbFileTransferProtocol.SelectedIndex <> 2)
        modifica()
    End Sub

    ''' <summary>
    ''' Index 1 disables the HTTP and HTTP user ports, and index 2 disables the HTTPS port.
    ''' </summary>
    Private Sub cmbWebServerProtocol_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbWebServerProtocol.SelectedIndexChanged
        If Not mEnableEvents Then Exit Sub
        txtWebServerPort.Enabled = (cmbWebServerProtocol.SelectedIndex <> 1)
        txtWebServerHttpUserPort.Enabled = txtWebServerPort.Enabled
        txtWebServerHttpsPort.Enabled = (cmbWebServerProtocol.SelectedIndex <> 2)
        modifica()
    End Sub

    ''' <summary>
    ''' Collects the serials whose task is MasterModbus and marks every other serial as in range.
    ''' With no serial controls it reports success.
    ''' </summary>
    Private Function isModbusAddressRangeOk() As Boolean
        Dim fr As Integer

        If mCtlSerial Is Nothing Then Return True

        Dim settori As New List(Of ctlSerial)
        For fr = 0 To availableSerials - 1
            If mCtlSerial(fr).Task = TWS.SerialTask.MasterModbus Then
                settori.Add(mCtlSerial(fr))
            Else
                mCtlSerial(fr).SetModbusRangeOK(True)
            End If
        Next

        Select Case settori.Count
            ' With zero or one Modbus master there is nothing to compare, and a single master is
            ' marked as in range.
            Case 0, 1
                'Non servono verifiche
                If settori.Count = 1 Then settori(0).SetModbusRangeOK(True)
                Return True
            Case Else

                Dim esito As Boolean = True
                Dim s1, s2 As ctlSerial

                ' Each pair is compared once, treating the ranges as inclusive. For example, 1–10
                ' against 11–20 passes because 10 < 11, while 1–10 against 5–20 fails. Equal first
                ' addresses always count as an overlap.
                For fr = 0 To settori.Count - 2
                    s1 = settori(fr)
                    For j As Integer = fr + 1 To settori.Count - 1
                        s2 = settori(j)
                        ' Exit For leaves only the inner loop; the check after it then stops the
                        ' outer loop.
                        If s1.FirstSlave = s2.FirstSlave Then esito = False : Exit For
                        If s1.FirstSlave < s2.FirstSlave Then
                            If s1.LastSlave < s2.FirstSlave Then 'OK
                            Else
                                esito = False : Exit For
                            End If
                        Else
                            If s2.LastSlave >= s1.FirstSlave Then esito = False : Exit For
                        End If
                    Next j
                    If Not esito Then Exit For
                Next fr

                ' Every master gets the same result, so one overlapping pair marks all Modbus
                ' master serials as out of range, not just the two that clash.
                For fr = 0 To settori.Count - 1
                    settori(fr).SetModbusRangeOK(esito)
                Next fr

                Return esito

        End Select

    End Function

#End Region


End Class
End Namespace
