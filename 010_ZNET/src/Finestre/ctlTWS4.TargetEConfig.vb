' Validates and drives the TWS4 configuration panel of ctlTWS4. modifica is the central check run
' after edits: it recomputes btnOK and btnApplica from each field's validity, the port rules and
' three subnet checks, and those checks compare IPv4 addresses as unsigned integers built by
' getAddressFromString. Changing the target model reshapes the panel (modem, Ethernet mode, UPS,
' serial ports) while mTWS.Target is briefly swapped to the new model. configFromTWS downloads the
' device configuration into a temporary folder, checks file revisions, loads it into the form or
' the project parameters, and moves the VPN files into the project folder. The IChiusura members
' expose btnOK's state, the modified flag and saving to callers.
Imports Landador.Utils
Imports Landador.Extensions

Namespace Finestre
Partial Public Class ctlTWS4
    Inherits UserControl
    Implements IChiusura

    ''' <summary>
    ''' Central revalidation, also run from the target and Ethernet-mode handlers. It does nothing
    ''' while mEnableEvents is False, so filling the form in code neither marks it modified nor
    ''' touches the buttons. btnOK ends up enabled only when every check below passes, and DatiOK
    ''' reports that value.
    ''' </summary>
    Private Sub modifica()
        If mEnableEvents Then
            If mEnableModifications Then
                mModificato = True
            End If
            ' Fields behind an unchecked option are skipped: with chkNTPEnable cleared, the NTP
            ' server boxes may hold anything. The five port-mapping controls, the DHCP range, the
            ' PIN and the VPN box fields must always be valid.
            btnOK.Enabled = isModbusAddressRangeOk() AndAlso txtUserFTP.IsValid AndAlso txtPasswordFTP.IsValid AndAlso txtUserAdmin.IsValid AndAlso txtPasswordAdmin.IsValid AndAlso _
                    txtUserUser.IsValid AndAlso txtPasswordUser.IsValid AndAlso txtUserWebGuest.IsValid AndAlso txtPasswordWebGuest.IsValid AndAlso txtAddress.IsValid AndAlso txtNetmask.IsValid AndAlso txtGateway.IsValid AndAlso txtDNS.IsValid AndAlso _
                    (Not chkRedundancyEnable.Checked OrElse txtRedundancyAddress.IsValid) AndAlso (Not chkNTPEnable.Checked OrElse (txtNTPPrimaryServer.IsValid AndAlso txtNTPSecondaryServer.IsValid)) AndAlso _
                    (Not chkPPPEnable.Checked OrElse (txtPPPGprsApn.IsValid AndAlso txtPPPUserGprs.IsValid AndAlso txtPPPPasswordGprs.IsValid)) AndAlso _
                    (Not chk2AddressEnable.Checked OrElse (txtAddress2.IsValid AndAlso txtNetmask2.IsValid)) AndAlso
                    (txtPIN.IsValid AndAlso txtDhcplFirstAddress.IsValid AndAlso txtDhcplLastAddress.IsValid AndAlso CtlPortMapping0.IsOK AndAlso CtlPortMapping1.IsOK AndAlso CtlPortMapping2.IsOK AndAlso CtlPortMapping3.IsOK AndAlso CtlPortMapping4.IsOK AndAlso txtTestPing.IsValid AndAlso txtVpnBoxServer.IsValid AndAlso txtVpnBoxPassword.IsValid AndAlso txtVpnBoxTagName.IsValid) AndAlso
                    txtNpPingTest.IsValid
            ' The DDNS panel is validated only when IsDDNS holds. It reads mTWS, so during a
            ' target change it reflects the project's model.
            If mTWS.IsDDNS Then
                btnOK.Enabled = btnOK.Enabled AndAlso ctlDDNS.IsOK
            End If
            ' Error marks on the four VPN file buttons are cleared on every pass, so only the
            ' current VPN check can set one.
            mEP.SetError(btnCertificatoCA, String.Empty)
            mEP.SetError(btnCertificatoClient, String.Empty)
            mEP.SetError(btnChiaveClient, String.Empty)
            mEP.SetError(btnConfigurazione, String.Empty)

            ' With VPN enabled and mode index 0, the configuration file named in ParametriStraton
            ' must exist on disk, otherwise OK stays disabled.
            If cmbVpnMode.SelectedIndex = 0 AndAlso chkVPNEnable.Checked Then
                If Not System.IO.File.Exists(mTWS.ParametriStraton.FileNameVpnConfiguration) Then
                    btnOK.Enabled = False
                    mEP.SetError(btnConfigurazione, "Check the file ovpn.conf")
                End If
            End If

            ' Ports 80 and 21 are refused, and the two ports must differ. For example, web 8080
            ' with Straton 8080 marks both boxes and disables OK, while 8080 with 1200 passes.
            Dim WebServerPort As Integer = Decimal.ToInt32(txtWebServerPort.Value)
            Dim StratonPort As Integer = Decimal.ToInt32(txtStratonPort.Value)
            If WebServerPort = 80 OrElse WebServerPort = 21 OrElse WebServerPort = StratonPort Then
                mEP.SetError(txtWebServerPort, "Bad Web Server Port!")
                btnOK.Enabled = False
            Else
                mEP.SetError(txtWebServerPort, String.Empty)
            End If
            If StratonPort = 80 OrElse StratonPort = 21 OrElse WebServerPort = StratonPort Then
                mEP.SetError(txtStratonPort, "Bad Straton Port!")
                btnOK.Enabled = False
            Else
                mEP.SetError(txtStratonPort, String.Empty)
            End If

            ' The checks are joined with OrElse, so once one fails the later ones are not
            ' evaluated and their error marks keep their previous state.
            If Not checkAddressCompatibility1() OrElse Not checkAddressCompatibility2() OrElse Not checkAddressCompatibility3() Then
                btnOK.Enabled = False
            End If

            ' Checked only once the ping-test address is itself valid; text equal to the DNS box
            ' marks it and disables OK.
            If txtNpPingTest.IsValid Then
                If txtNpPingTest.Text = txtDNS.Text Then
                    mEP.SetError(txtNpPingTest, "Test Ping Address have to be different from DNS address!")
                    btnOK.Enabled = False
                Else
                    mEP.SetError(txtNpPingTest, String.Empty)
                End If
            End If

            ' modifica only switches btnApplica on. If it is already enabled it is left as is; if
            ' it is off, it turns on once the form is valid and modified.
            If Not btnApplica.Enabled Then
                btnApplica.Enabled = btnOK.Enabled AndAlso mModificato
            End If
            ' Any edit disables sending the configuration; modifica never re-enables it.
            btnInviaConfig.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Hides all four serial controls so the target-change code can show just the first
    ''' AvailableSerials of them; mCtlSerial must hold at least four entries.
    ''' </summary>
    Private Sub ResetComVisibility()
        For i As Integer = 0 To 3
            mCtlSerial(i).Visible = False
        Next
    End Sub
    Private Function checkAddressCompatibility1() As Boolean
        'check rangeIPs vs address
        If chkDhcpEnabled.Checked Then
            If txtAddress.IsValid AndAlso txtNetmask.IsValid AndAlso txtDhcplFirstAddress.IsValid AndAlso txtDhcplFirstAddress.Text <> "" AndAlso
                txtDhcplLastAddress.IsValid AndAlso txtDhcplLastAddress.Text <> "" Then


                Dim firstAddressDhcp As UInt32 = getAddressFromString(txtDhcplFirstAddress.Text)
                Dim lastAddressDhcp As UInt32 = getAddressFromString(txtDhcplLastAddress.Text)
                Dim address As UInt32 = getAddressFromString(txtAddress.Text)
                Dim netmask As UInt32 = getAddressFromString(txtNetmask.Text)

                ' The > comparison follows address order because getAddressFromString puts the
                ' first octet in the high byte.
                Dim add_Compatibility1 As Boolean = ((firstAddressDhcp And netmask) = (address And netmask)) AndAlso
                        ((lastAddressDhcp And netmask) = (address And netmask)) AndAlso
                        lastAddressDhcp > firstAddressDhcp

                If add_Compatibility1 Then
                    mEP.SetError(txtDhcplFirstAddress, String.Empty)
                    mEP.SetError(txtDhcplLastAddress, String.Empty)
                Else
                    mEP.SetError(txtDhcplFirstAddress, "Bad IP Address")
                    mEP.SetError(txtDhcplLastAddress, "Bad IP Address")
                End If
                Return add_Compatibility1
            Else
                Return True
            End If
        Else
            ' With DHCP off the range is irrelevant, so marks left by an earlier failure are
            ' cleared.
            mEP.SetError(txtDhcplFirstAddress, String.Empty)
            mEP.SetError(txtDhcplLastAddress, String.Empty)
            Return True
        End If
    End Function
    Private Function checkAddressCompatibility2() As Boolean
        If txtGateway.Enabled AndAlso txtGateway.IsValid AndAlso txtGateway.Text.Length > 0 Then
            Dim gateway As UInt32 = getAddressFromString(txtGateway.Text)

            ' Starts False, so a gateway with no usable address to compare against is reported
            ' bad.
            Dim add_Compatibility2 As Boolean = False
            If txtAddress2.Enabled AndAlso txtAddress2.IsValid AndAlso txtNetmask2.IsValid Then
                Dim address2 As UInt32 = getAddressFromString(txtAddress2.Text)
                Dim netmask2 As UInt32 = getAddressFromString(txtNetmask2.Text)
                add_Compatibility2 = ((gateway And netmask2) = (address2 And netmask2))
            End If
            If Not add_Compatibility2 AndAlso cmbModoEthernet.SelectedIndex = 0 Then
                If txtAddress.Enabled AndAlso txtAddress.IsValid AndAlso txtNetmask.IsValid Then
                    Dim address As UInt32 = getAddressFromString(txtAddress.Text)
                    Dim netmask As UInt32 = getAddressFromString(txtNetmask.Text)
                    add_Compatibility2 = ((gateway And netmask) = (address And netmask))
                End If
            End If

            If add_Compatibility2 Then
                mEP.SetError(txtGateway, String.Empty)
            Else
                mEP.SetError(txtGateway, "Bad IP Address")
            End If
            Return add_Compatibility2
        Else
            mEP.SetError(txtGateway, String.Empty)
            Return True
        End If
    End Function
    Private Function checkAddressCompatibility3() As Boolean
        Dim add_Compatibility3 As Boolean = True
        If txtAddress.Enabled AndAlso txtAddress.IsValid AndAlso txtAddress.Text.Length > 0 AndAlso
            txtNetmask.Enabled AndAlso txtNetmask.IsValid AndAlso txtNetmask.Text.Length > 0 AndAlso
            txtAddress2.Enabled AndAlso txtAddress2.IsValid AndAlso txtAddress2.Text.Length > 0 AndAlso
            txtNetmask2.Enabled AndAlso txtNetmask2.IsValid AndAlso txtNetmask2.Text.Length > 0 Then

            Dim address As UInt32 = getAddressFromString(txtAddress.Text)
            Dim netmask As UInt32 = getAddressFromString(txtNetmask.Text)
            Dim address2 As UInt32 = getAddressFromString(txtAddress2.Text)
            Dim netmask2 As UInt32 = getAddressFromString(txtNetmask2.Text)

            add_Compatibility3 = ((address And netmask) <> (address2 And netmask2))
        End If
        If add_Compatibility3 Then
            mEP.SetError(txtAddress, String.Empty)
            mEP.SetError(txtNetmask, String.Empty)
            mEP.SetError(txtAddress2, String.Empty)
            mEP.SetError(txtNetmask2, String.Empty)
        Else
            mEP.SetError(txtAddress, "Bad IP Address")
            mEP.SetError(txtNetmask, "Bad IP Address")
            mEP.SetError(txtAddress2, "Bad IP Address")
            mEP.SetError(txtNetmask2, "Bad IP Address")
        End If
        Return add_Compatibility3
    End Function

    Private Function getAddressFromString(str As String) As UInt32
        Dim vet() As String = str.Split(CChar("."))
        Dim v(3) As Byte
        For i As Integer = 0 To 3
            v(i) = CByte(vet(i))
        Next
        Array.Reverse(v)
        Return BitConverter.ToUInt32(v, 0)
    End Function

    ''' <summary>
    ''' F1 opens the help topic of the current tab, the same as btnHelp.
    ''' </summary>
    Private Sub frm_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F1 Then
            loadHelp()
        End If
    End Sub

    Private Sub btnHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnHelp.Click
        loadHelp()
    End Sub
    ''' <summary>
    ''' The topic name comes from the selected tab's Tag, so each tab needs a Tag, or ToString
    ''' throws.
    ''' </summary>
    Private Sub loadHelp()
        Config.HTMLHelp.VisualizzaTopic(TC.SelectedTab.Tag.ToString(), Nothing)
    End Sub

    ''' <summary>
    ''' Mirrors btnOK, whose state modifica computes.
    ''' </summary>
    Public ReadOnly Property DatiOK As Boolean Implements IChiusura.DatiOK
        Get
            Return btnOK.Enabled
        End Get
    End Property

    Public Property Modificato As Boolean Implements IChiusura.Modificato
        Get
            Return mModificato
        End Get
        Set(Value As Boolean)
            mModificato = Value
        End Set
    End Property

    ''' <summary>
    ''' Saving goes through the same click handler as the Applica button.
    ''' </summary>
    Public Sub Salva() Implements IChiusura.Salva
        btnApplica.PerformClick()
    End Sub

    ''' <summary>
    ''' Skipped while mEnableEvents is False, so setting the combo in code does not run the model
    ''' switch.
    ''' </summary>
    Private Sub cmbTarget_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbTarget.SelectedIndexChanged
        If mEnableEvents Then
            Dim newTarget As TWS.TargetType = CType(cmbTarget.SelectedValue, TWS.TargetType)
            ' The picture resource name is "Foto_" plus the enum member name, e.g. Foto_R_PASS_S.
            ' A missing resource yields Nothing and the picture box is cleared.
            pbCPU.Image = DirectCast(Risorse.AppRes.ResourceManager.GetObject("Foto_" & newTarget.ToString), System.Drawing.Bitmap)

            ' setPPPSerialPort reads the combo, not mTWS, so it already applies the new model's
            ' modem rules.
            setPPPSerialPort()
            modifica()

            ' setPPPSerialPort and modifica above still see the old mTWS.Target. Only the combo
            ' value is new at that point, so modifica's IsDDNS test reflects the previous model.
            ' Save for the two models confirmed below, the new target is held only while the panel
            ' is set up for it and the project's is then put back, as only Applica (fromFrm) writes it.
            With mTWS
                Dim targetProgetto As TWS.TargetType = .Target
                .Target = newTarget
                ' UPS mode is reset to 0 for every model; only R_PASS_S shows it again.
                .ParametriStraton.UpsMode = 0
                gbUpsMode.Visible = False

                ' Ethernet mode defaults to index 0 and is locked; only the models handled below
                ' unlock it or force index 1.
                cmbModoEthernet.Enabled = False
                cmbModoEthernet.SelectedIndex = 0

                ' These two models change the project itself after confirmation; every other model
                ' only reshapes the panel.
                If newTarget = TWS.TargetType.PA_Mini_102 OrElse newTarget = TWS.TargetType.PA_Micro_103 Then
                    Dim dr As DialogResult = MessageBox.Show(TestiNs.TestiLoc.frmMain.CambioCPU, Res.CommonRes.ZNET_Name, MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                    If dr = Windows.Forms.DialogResult.Yes Then

                        ' Records whether an RTU module existed before, so the module tree can be
                        ' updated by comparing before and after.
                        Dim rtu1 As Boolean = mTWS.IsRTU1
                        With .ParametriStraton
                            'aggiorno i parametri
                            .TimeZone = "1"
                            .PrimaryNTPServer = "193.204.114.232"
                            .SecondaryNTPServer = "193.204.114.233"
                            ' Only a port of exactly 8080 is changed; any other value is kept.
                            If .WebServerPort = 8080 Then .WebServerPort = 80
                        End With
                        'cosi carica le porte seriali corrette
                        ResetComVisibility()
                        ' Moves the first serial to the end of the list, so ports A,B,C become
                        ' B,C,A. The first AvailableSerials entries are then renumbered from 0.
                        Dim serial_RS485 As TWS.SerialTWS = .Serials(0)
                        .Serials.Remove(serial_RS485)
                        .Serials.Add(serial_RS485)
                        Dim i As Integer
                        availableSerials = mTWS.AvailableSerials
                        For i = 0 To availableSerials - 1
                            mCtlSerial(i).Visible = True
                            .Serials(i).Number = i
                        Next
                        'dalla 2.0 viene caricato (o rimosso) il modulo rtu
                        If newTarget = TWS.TargetType.PA_Mini_102 Then
                            ' AggiungiModulo's result replaces ModuloRTU1 for either model, and
                            ' the IsRTU1 comparison below is made after it.
                            .ModuloRTU1 = .AggiungiModulo(TWS.ModuleType.RTU1_102, 0, 0, "")
                        Else
                            .ModuloRTU1 = .AggiungiModulo(TWS.ModuleType.RTU1_103, 0, 0, "")
                        End If
                        ' The project changes made here are not counted as user edits.
                        mModificato = False
                        'se c'era prima e non c'e' piu va eliminato ma non subito perchè sennò i collegamenti si fanno del cavolo
                        If rtu1 AndAlso Not mTWS.IsRTU1 Then
                            FormMain.EliminaModuloRTU()
                        End If
                        If Not rtu1 AndAlso mTWS.IsRTU1 Then
                            FormMain.AggiungiModuloRTU(mTWS.ModuloRTU1)
                        End If
                        FormMain.AggiornaModuli()
                        FormMain.AggiornaTV()
                        ' The panel disposes itself after FormMain has refreshed the modules and
                        ' the tree.
                        MyBase.Dispose()
                    Else
                        cmbTarget.SelectedValue = CInt(.Target)
                    End If
                Else
                    ' These three models are the only ones where the user may choose the Ethernet
                    ' mode.
                    If newTarget = TWS.TargetType.Z_TWS4_2 OrElse newTarget = TWS.TargetType.S6001 OrElse newTarget = TWS.TargetType.Z_PASS2S_2 Then
                        cmbModoEthernet.Enabled = True
                    ElseIf newTarget = TWS.TargetType.R_PASS_S Then
                        gbUpsMode.Visible = True
                        cmbUpsMode.Enabled = True
                        ' UPS mode can be chosen only while the modem combo matches the project's
                        ' ModemAvailable; otherwise it is forced to index 0 and locked, as
                        ' setUpsMode does.
                        If CType(cmbModemAvailable.SelectedValue, Integer) <> .ParametriStraton.ModemAvailable Then
                            cmbUpsMode.SelectedIndex = 0
                            cmbUpsMode.Enabled = False
                        End If
                        ' R_PASS_S and both RT models force Ethernet index 1 (LAN/WAN). Moving
                        ' from index 0 to 1 raises cmbModoEthernet's handler, which forces the
                        ' second address on.
                        cmbModoEthernet.Enabled = False
                        cmbModoEthernet.SelectedIndex = 1
                        cmbModemAvailable.Enabled = True
                        lblModemAvailable.Text = TestiNs.TestiLoc.frmModuli.R_PASS_S_RComm
                        lblPPPEnable.Text = TestiNs.TestiLoc.frmModuli.R_PASS_S_ModemAbilitato
                        lblLogFolderShared.Text = TestiNs.TestiLoc.frmModuli.R_PASS_S_CartellaLogCondivisa
                    ElseIf newTarget = TWS.TargetType.Z_TWS4_RT Then
                        cmbModoEthernet.Enabled = False
                        cmbModoEthernet.SelectedIndex = 1
                        cmbModemAvailable.Enabled = False
                        ' Z_TWS4_RT fixes modem index 1 and Z_PASS2S_RT index 0; setPPPSerialPort
                        ' has already locked the combo for both.
                        cmbModemAvailable.SelectedIndex = 1
                        lblModemAvailable.Text = TestiNs.TestiLoc.frmModuli.PresenzaModem
                        lblLogFolderShared.Text = TestiNs.TestiLoc.Z_TWS4_RT.CartellaLogCondivisa
                    ElseIf newTarget = TWS.TargetType.Z_PASS2S_RT Then
                        cmbModoEthernet.Enabled = False
                        cmbModoEthernet.SelectedIndex = 1
                        cmbModemAvailable.Enabled = False
                        cmbModemAvailable.SelectedIndex = 0
                        lblModemAvailable.Text = TestiNs.TestiLoc.frmModuli.PresenzaModem
                        lblLogFolderShared.Text = TestiNs.TestiLoc.Z_PASS2S_RT.CartellaLogCondivisa
                    End If
                    ' Each non-PA model rebinds the visible serial controls to the project's
                    ' serials while .Target holds the new model, so Init sees the new model.
                    ResetComVisibility()
                    Dim i As Integer
                    availableSerials = mTWS.AvailableSerials
                    For i = 0 To availableSerials - 1
                        mCtlSerial(i).Visible = True
                        Try
                            mCtlSerial(i).Init(.Serials(i))
                        Catch ex As ArgumentOutOfRangeException
                            ' The new model's port lacks the project's mode (MBUS on a Z-TWS4-RT's COM1):
                            ' it shows RS232, as Leggi config does for such a mode, and the project keeps
                            ' its mode, as its target, until Applica writes the one shown.
                            Dim modoProgetto As TWS.ModeSerialTWS = .Serials(i).Mode
                            .Serials(i).Mode = TWS.ModeSerialTWS.RS232
                            mCtlSerial(i).TwsToCtl()
                            .Serials(i).Mode = modoProgetto
                        End Try
                    Next
                    ' showOperator also runs against the new model, before the project's target is
                    ' put back.
                    showOperator(newTarget)
                    .Target = targetProgetto
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Applies the same UPS rule as the target change, using the combo's current target; it does
    ''' nothing for other models.
    ''' </summary>
    Private Sub setUpsMode()
        Dim targetEnum As Integer = CInt(cmbTarget.SelectedValue)
        With mTWS.ParametriStraton
            If targetEnum = TWS.TargetType.R_PASS_S Then
                If CType(cmbModemAvailable.SelectedValue, Integer) <> .ModemAvailable Then
                    cmbUpsMode.SelectedIndex = 0
                    cmbUpsMode.Enabled = False
                Else
                    cmbUpsMode.Enabled = True
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Z_PASS2S, S6001 and Z_PASS2S_2 force modem index 0, and those plus both RT models lock the
    ''' combo. PIN, PPP and network redundancy are usable only with modem index 0; any other index
    ''' clears and disables the PPP and redundancy boxes.
    ''' </summary>
    Private Sub setPPPSerialPort()
        Dim targetEnum As TWS.TargetType = CType(cmbTarget.SelectedValue, TWS.TargetType)
        If targetEnum = TWS.TargetType.Z_PASS2S OrElse targetEnum = TWS.TargetType.S6001 OrElse targetEnum = TWS.TargetType.Z_PASS2S_2 Then
            cmbModemAvailable.SelectedIndex = 0
        End If

        cmbModemAvailable.Enabled = targetEnum <> TWS.TargetType.Z_PASS2S AndAlso targetEnum <> TWS.TargetType.S6001 AndAlso targetEnum <> TWS.TargetType.Z_PASS2S_2 AndAlso
            targetEnum <> TWS.TargetType.Z_TWS4_RT AndAlso targetEnum <> TWS.TargetType.Z_PASS2S_RT

        Dim pppEnabled As Boolean = cmbModemAvailable.SelectedIndex = 0
        txtPIN.Enabled = pppEnabled
        chkPPPEnable.Enabled = pppEnabled
        If Not pppEnabled Then
            chkPPPEnable.Checked = False
            chkNetworkRedundancy.Checked = False
        End If
        chkNetworkRedundancy.Enabled = pppEnabled
    End Sub
    ''' <summary>
    ''' Index 0 gives two independent addresses, with the DHCP client on the first only. Any other
    ''' index shows them as LAN and WAN, forces the second address on and takes its DHCP state from
    ''' the project's DHCP2. modifica runs afterwards because the second address and the gateway
    ''' rule depend on this mode.
    ''' </summary>
    Private Sub cmbModoEthernet_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbModoEthernet.SelectedIndexChanged
        If cmbModoEthernet.SelectedIndex = 0 Then
            gbAddress.Text = TestiNs.TestiLoc.TWS.TWS4Indirizzo1
            gb2Address.Text = TestiNs.TestiLoc.TWS.TWS4Indirizzo2
            chk2AddressEnable.Enabled = True

            chkDhcp1.Visible = True
            chkDhcp2.Checked = False
            chkDhcp2.Enabled = False
        Else
            gbAddress.Text = " LAN"
            gb2Address.Text = " WAN"
            chk2AddressEnable.Enabled = False
            chk2AddressEnable.Checked = True

            chkDhcp1.Visible = False
            chkDhcp1.Checked = False
            chkDhcp2.Enabled = True
            chkDhcp2.Checked = mTWS.ParametriStraton.DHCP2
        End If
        lblDhcp1.Visible = chkDhcp1.Visible
        modifica()
    End Sub


    Private Sub btnInviaConfig_Click(sender As System.Object, e As System.EventArgs) Handles btnInviaConfig.Click
        FormMain.ConfigToTWS()
    End Sub

    Private Sub btnLeggiConfig_Click(sender As System.Object, e As System.EventArgs) Handles btnLeggiConfig.Click
        configFromTWS()
    End Sub
    ''' <summary>
    ''' Reads the device configuration with the project's connection credentials, retrying after a
    ''' password error with credentials asked from the user. With updateUI the files fill the form;
    ''' otherwise they go straight into the project parameters through the ConfigToStraton methods.
    ''' An error or cancel, a cancelled password dialog, or a download other than OK ends the method
    ''' before anything is applied or any VPN file is moved.
    ''' </summary>
    Private Sub configFromTWS(Optional updateUI As Boolean = True)
        Dim needsRestart As Boolean = False

        Dim PlcUser As String = mTWS.ConnUser
        Dim PlcPassword As String = mTWS.ConnPassword

        Dim showUserPasswordForm As Boolean
        Dim tempPath As String
        Dim configPath As String
        Dim vpnPath As String
        ' Each attempt wipes and recreates the temporary __config__ folder and its vpn subfolder,
        ' so files from an earlier read cannot mix in; setup.txt and the other files are later
        ' read from this folder.
        Do
            showUserPasswordForm = False
            tempPath = IO.Path.GetTempPath()
            configPath = tempPath & "__config__"
            If IO.Directory.Exists(configPath) Then
                IO.Directory.Delete(configPath, True)
            End If
            IO.Directory.CreateDirectory(configPath)
            vpnPath = configPath & IO.Path.DirectorySeparatorChar & "vpn"
            IO.Directory.CreateDirectory(vpnPath)

            Config.OperazioniAsincrone.BeginConfigurationFromTWS(PlcUser, PlcPassword)
            If Config.OperazioniAsincrone.ErrorOrCancel Then Exit Sub

            ' needsRestart ends True only for an OK download. GeneralError or any other result
            ' leaves it False and leaves the loop; only ErrPassword repeats.
            If Config.OperazioniAsincrone.DownloadConfigResult = AsyncOp.DownloadConfigEnum.OK Then
                needsRestart = True
            ElseIf Config.OperazioniAsincrone.DownloadConfigResult = AsyncOp.DownloadConfigEnum.GeneralError Then
                needsRestart = False
            ElseIf Config.OperazioniAsincrone.DownloadConfigResult = AsyncOp.DownloadConfigEnum.ErrPassword Then
                showUserPasswordForm = True
            End If
            If showUserPasswordForm Then
                Dim frm As New frmUtentePassword()
                frm.SetForm(PlcUser, PlcPassword, TestiNs.TestiLoc.frmMain.BadUser)
                If frm.ShowDialog() = DialogResult.OK Then
                    PlcUser = frm.User
                    PlcPassword = frm.Password
                Else
                    Exit Sub
                End If
            Else
                Exit Do
            End If
        Loop
        ' The firmware version is fetched separately into fwver.txt in the temp folder, and the
        ' old file is deleted first so a stale version is never shown. A failure here does not
        ' stop the configuration read, and a version shorter than three characters after trimming
        ' is ignored.
        Dim fileVersion As String = tempPath & "fwver.txt"
        If IO.File.Exists(fileVersion) Then
            IO.File.Delete(fileVersion)
        End If
        Config.OperazioniAsincrone.BeginLinuxVerFromTWS(PlcUser, PlcPassword)
        If Not Config.OperazioniAsincrone.ErrorOrCancel Then
            If Config.OperazioniAsincrone.DownloadConfigResult = AsyncOp.DownloadConfigEnum.OK Then
                Dim fwVersion As String = FileUtils.ReadFromFile(fileVersion)
                fwVersion = fwVersion.Trim
                If fwVersion.IsNotEmptyOrWhiteSpace AndAlso fwVersion.Length >= 3 Then
                    With PlcTWS.ParametriStraton
                        .FirmwareRelease = fwVersion
                        If .FirmwareRelease.IsNotEmptyOrWhiteSpace Then
                            gbFwRelease.Visible = True
                            lblFwRelease.Text = .FirmwareRelease
                        Else
                            gbFwRelease.Visible = False
                        End If
                    End With
                End If
                IO.File.Delete(fileVersion)
            End If
        End If

        ' Without a successful configuration download nothing is applied, and the temp folder is
        ' left in place.
        If Not needsRestart Then
            MainLog.WriteInfo(TestiNs.TestiLoc.Common.ImpossibileLeggereConfigurazione) : Exit Sub
        End If
        ' For these three models the expected setup.txt revision is set before the header check
        ' below.
        If mTWS.Target = TWS.TargetType.R_PASS_S OrElse mTWS.Target = TWS.TargetType.Z_TWS4_RT OrElse mTWS.Target = TWS.TargetType.Z_PASS2S_RT Then
            mTWS.ParametriStraton.LinuxSetupTxtVersion = "14"
        End If

        configPath &= IO.Path.DirectorySeparatorChar
        Dim setup As List(Of String) = StratonProperties.DecodeTxt(configPath & "setup.txt")
        Dim setupUser As List(Of String) = StratonProperties.DecodeTxt(configPath & "setupUser.txt")
        Dim mobile_router As List(Of String) = StratonProperties.DecodeTxt(configPath & "mobile_router.txt")
        ' digio_conf is read only for these five models; the others get a single "0" so the header
        ' check passes. An empty file is padded the same way, and ddns_conf follows the same rule.
        Dim digio_conf As New List(Of String)
        If mTWS.Target = TWS.TargetType.R_PASS_S OrElse
            mTWS.Target = TWS.TargetType.Z_PASS2S_2 OrElse
            mTWS.Target = TWS.TargetType.Z_TWS4_RT OrElse
            mTWS.Target = TWS.TargetType.Z_PASS2S_RT OrElse
            mTWS.Target = TWS.TargetType.Z_TWS4_2 Then
            digio_conf = StratonProperties.DecodeTxt(configPath & "digio_conf.txt")
        Else
            digio_conf.Add("0")
        End If
        If digio_conf.Count = 0 Then
            digio_conf.Add("0")
        End If

        Dim ddns_conf As New List(Of String)

        If mTWS.IsDDNS Then
            ddns_conf = StratonProperties.DecodeTxt(configPath & "ddns_conf.txt")
        Else
            ddns_conf.Add("0")
        End If
        If ddns_conf.Count = 0 Then
            ddns_conf.Add("0")
        End If
        ' The first line of each file is its revision: setup must match LinuxSetupTxtVersion,
        ' setupUser "1", mobile_router "2", and digio and ddns "0". Any mismatch asks the user;
        ' declining skips applying but still moves the VPN files at lbl_End.
        If setup(0) <> PlcTWS.ParametriStraton.LinuxSetupTxtVersion OrElse
                setupUser(0) <> "1" OrElse
                mobile_router(0) <> "2" OrElse
                digio_conf(0) <> "0" OrElse
                ddns_conf(0) <> "0" Then
            If MessageBox.Show(TestiNs.TestiLoc.Common.BadConfigurationRevision, Res.CommonRes.ZNET_Name, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) <> Windows.Forms.DialogResult.Yes Then
                GoTo lbl_End
            End If
        End If

        ' Any exception while applying is logged and clears mReadOnce; success sets it. Each
        ' per-model control receives digio_conf only for its own target.
        Try
            If updateUI Then
                configToFrm(setup, setupUser, mobile_router)
                vpnFileToFrm(vpnPath)
                If mTWS.Target = TWS.TargetType.R_PASS_S Then ctlR_PASS_S.ConfigToFrm(digio_conf)
                If mTWS.Target = TWS.TargetType.Z_PASS2S_2 Then ctlZ_PASS2S_2.ConfigToFrm(digio_conf)
                If mTWS.Target = TWS.TargetType.Z_TWS4_2 Then ctlTWS4_IO.ConfigToFrm(digio_conf)
                If mTWS.Target = TWS.TargetType.Z_TWS4_RT Then ctlZ_TWS4_RT.ConfigToFrm(digio_conf)
                If mTWS.Target = TWS.TargetType.Z_PASS2S_RT Then ctlZ_PASS2S_RT.ConfigToFrm(digio_conf)
                If mTWS.IsDDNS Then
                    ctlDDNS.ConfigToFrm(ddns_conf)
                End If
            Else
                configToStraton(setup, setupUser, mobile_router)
                vpnFileToStraton(vpnPath)
                If mTWS.Target = TWS.TargetType.R_PASS_S Then ctlR_PASS_S.ConfigToStraton(digio_conf)
                If mTWS.Target = TWS.TargetType.Z_PASS2S_2 Then ctlZ_PASS2S_2.ConfigToStraton(digio_conf)
                If mTWS.Target = TWS.TargetType.Z_TWS4_2 Then ctlTWS4_IO.ConfigToStraton(digio_conf)
                If mTWS.Target = TWS.TargetType.Z_TWS4_RT Then ctlZ_TWS4_RT.ConfigToStraton(digio_conf)
                If mTWS.Target = TWS.TargetType.Z_PASS2S_RT Then ctlZ_PASS2S_RT.ConfigToStraton(digio_conf)
                If mTWS.IsDDNS Then
                    ctlDDNS.ConfigToStraton(ddns_conf)
                End If
            End If
            MainLog.WriteInfo(TestiNs.TestiLoc.frmMain.ConfLetta)
            mReadOnce = True
        Catch ex As Exception
            MainLog.WriteError(ex.Message)
            mReadOnce = False
        End Try

' The project's vpn folder is replaced outright by the downloaded VPN files, even when the user
' declined the revision warning. Files are moved rather than copied, so the temp folder can then
' be deleted; a failure deleting it is ignored.
lbl_End:
        'devo copiare la configurazione della connessione vpn
        Dim vpnProjPath As String = mTWS.CartellaProgetto & "vpn"
        If IO.Directory.Exists(vpnProjPath) Then
            IO.Directory.Delete(vpnProjPath, True)
        End If
        IO.Directory.CreateDirectory(vpnProjPath)
        Dim files As New List(Of String)
        vpnPath &= IO.Path.DirectorySeparatorChar
        vpnProjPath &= IO.Path.DirectorySeparatorChar
        files.AddRange(IO.Directory.GetFiles(vpnPath))
        For Each s As String In files
            IO.File.Move(s, vpnProjPath & IO.Path.GetFileName(s))
        Next
        Try
            IO.Directory.Delete(configPath, True)
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Returns whether value converts with CBool. On failure, result keeps its previous value,
    ''' since the assignment never happens.
    ''' </summary>
    Private Function getBoolean(value As String, ByRef result As Boolean) As Boolean
        Try
            result = CBool(value)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


End Class
End Namespace
