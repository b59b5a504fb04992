Option Explicit On
Imports System.IO
Imports Landador
Imports Landador.Extensions
Imports ZNET.TestiNs
Namespace Finestre
Partial Public Class ctlTWS4
    Inherits System.Windows.Forms.UserControl
    Implements IChiusura

#Region "lettura file"

    ''' <summary>
    ''' Copies the VPN files found in vpnFolder to the paths held by mTWS.ParametriStraton and shows
    ''' the chosen names in the labels. Search order is configuration, first .crt as CA, next .crt
    ''' as client, .key, then one leftover file. A file not found clears its label, but an earlier
    ''' copy at its target path stays in place.
    ''' </summary>
    Private Sub vpnFileToFrm(vpnFolder As String)
        ' With VPN unchecked nothing is copied and the labels keep their current text.
        If chkVPNEnable.Checked Then
            vpnFolder &= Path.DirectorySeparatorChar
            Dim listaFile As New List(Of String)()
            ' Directory.GetFiles without a search pattern lists only the files directly in the
            ' folder, not in subfolders, and throws if the folder does not exist, which this
            ' method does not catch. Copying the result into a list lets each matched file be
            ' removed before the next search.
            listaFile.AddRange(Directory.GetFiles(vpnFolder))
            Dim filename As String = String.Empty
            ' For the certificates, the key and the extra file, the bare name is assigned through
            ' pVpn before the matching FileName* property is read as the copy target. The
            ' configuration target is read without assigning any name.
            Dim pVpn As StratonProperties = mTWS.ParametriStraton
            ' flag records whether the current search matched. It drives both the label text and
            ' the removal from listaFile, so it is reset before each search.
            Dim flag As Boolean = False
            For Each filename In listaFile
                ' EndsWith here is case-sensitive, so "OVPN.CONF" or ".CRT" does not match. Any
                ' name ending in "ovpn.conf", such as "client.ovpn.conf", does.
                If filename.EndsWith("ovpn.conf") Then
                    ' File.Copy without the overwrite argument throws if the target exists, so any
                    ' previous file at that path is deleted first.
                    If File.Exists(pVpn.FileNameVpnConfiguration) Then
                        File.Delete(pVpn.FileNameVpnConfiguration)
                    End If
                    ' Only the content is copied to the target path; the source file in vpnFolder
                    ' stays where it is.
                    File.Copy(filename, pVpn.FileNameVpnConfiguration)
                    flag = True
                    ' Exit For stops at the first match in enumeration order. With two names
                    ' ending in "ovpn.conf", the second is not copied here and stays in listaFile,
                    ' so it can still become the extra file.
                    Exit For
                End If
            Next
            If flag Then
                ' The label shows the fixed text "ovpn.conf", not the name of the file that
                ' matched.
                lblConfigurazione.Text = "ovpn.conf"
                ' The For Each reuses the outer variable, so after Exit For filename still holds
                ' the matched path. Removing it keeps the later searches from picking the same
                ' file. With no match, flag is False and nothing is removed, even though filename
                ' then holds the last path enumerated.
                listaFile.Remove(filename)
            Else
                lblConfigurazione.Text = String.Empty
            End If

            ' Without this reset, a configuration match would make a failed certificate search
            ' look successful: the label would show the old FileCaCert and the last enumerated
            ' path would be removed from listaFile.
            flag = False
            ' Directory.GetFiles does not guarantee any order. When the folder holds two .crt
            ' files, that order decides which becomes the CA certificate and which the client
            ' certificate.
            For Each filename In listaFile
                ' The first remaining path ending in ".crt", in enumeration order, becomes the CA
                ' certificate.
                If filename.EndsWith(".crt") Then
                    ' Path.GetFileName keeps only the name without its folder, so a full path
                    ' ending in "ca.crt" is stored as "ca.crt". That name is also what the label
                    ' shows.
                    pVpn.FileCaCert = Path.GetFileName(filename)
                    If File.Exists(pVpn.FileNameCaCertificate) Then
                        File.Delete(pVpn.FileNameCaCertificate)
                    End If
                    File.Copy(filename, pVpn.FileNameCaCertificate)
                    flag = True
                    Exit For
                End If
            Next
            If flag Then
                ' Unlike the configuration label, this one shows the stored file name.
                lblCertificatoCA.Text = pVpn.FileCaCert
                ' Removing the CA file is what lets the next loop find a second ".crt". With
                ' "a.crt" and "b.crt" enumerated in that order, a.crt becomes the CA and b.crt the
                ' client certificate. With only one .crt, the client search finds nothing and its
                ' label is cleared.
                listaFile.Remove(filename)
            Else
                lblCertificatoCA.Text = String.Empty
            End If

            ' Cleared again so the client search reports only its own match.
            flag = False
            For Each filename In listaFile
                ' Same suffix test as the CA search, but on the list without the CA file, so it
                ' takes the second ".crt" in enumeration order.
                If filename.EndsWith(".crt") Then
                    pVpn.FileClientCert = Path.GetFileName(filename)
                    If File.Exists(pVpn.FileNameClientCertificate) Then
                        File.Delete(pVpn.FileNameClientCertificate)
                    End If
                    File.Copy(filename, pVpn.FileNameClientCertificate)
                    flag = True
                    Exit For
                End If
            Next
            If flag Then
                ' Shows the name just stored through pVpn.FileClientCert.
                lblCertificatoClient.Text = pVpn.FileClientCert
                listaFile.Remove(filename)
            Else
                lblCertificatoClient.Text = String.Empty
            End If

            flag = False
            For Each filename In listaFile
                ' The first ".key" in enumeration order is taken. A second ".key" stays in
                ' listaFile and can become the extra file below.
                If filename.EndsWith(".key") Then
                    pVpn.FileClientKey = Path.GetFileName(filename)
                    If File.Exists(pVpn.FileNameClientKey) Then
                        File.Delete(pVpn.FileNameClientKey)
                    End If
                    File.Copy(filename, pVpn.FileNameClientKey)
                    flag = True
                    Exit For
                End If
            Next
            If flag Then
                lblChiaveClient.Text = pVpn.FileClientKey
                ' Removed so the key file is not taken again as the extra file.
                listaFile.Remove(filename)
            Else
                lblChiaveClient.Text = String.Empty
            End If

            ' Whatever is left after the four searches is taken as the extra file, but only its
            ' first entry. Any further files in the folder are neither copied nor shown.
            If listaFile.Count > 0 Then
                ' After the removals, index 0 is the first unmatched file in enumeration order,
                ' whatever its extension, even a third ".crt" or a second ".key". For example, a
                ' folder with ovpn.conf, a.crt, b.crt, c.key and notes.txt leaves only notes.txt,
                ' which becomes the extra file.
                filename = listaFile(0)
                pVpn.FileAggiuntivo = Path.GetFileName(filename)
                If File.Exists(pVpn.FileNameAggiuntivo) Then
                    File.Delete(pVpn.FileNameAggiuntivo)
                End If
                File.Copy(filename, pVpn.FileNameAggiuntivo)
                lblFileAggiuntivo.Text = pVpn.FileAggiuntivo
            Else
                lblFileAggiuntivo.Text = String.Empty
            End If

            ' modifica runs whenever the VPN box is checked, whether or not any file matched. With
            ' VPN unchecked it is not called at all.
            modifica()
            ' Only the local variable is cleared; mTWS.ParametriStraton itself is not set to
            ' Nothing.
            pVpn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same file selection and copying as vpnFileToFrm, without touching the labels.
    ''' </summary>
    Private Sub vpnFileToStraton(vpnFolder As String)
        ' As in vpnFileToFrm, an unchecked VPN box means nothing is read or copied.
        If chkVPNEnable.Checked Then
            ' Folder handling is the same as in vpnFileToFrm: the separator stays local to this
            ' call, and a missing folder throws.
            vpnFolder &= Path.DirectorySeparatorChar
            Dim listaFile As New List(Of String)()
            listaFile.AddRange(Directory.GetFiles(vpnFolder))
            Dim filename As String = String.Empty
            ' No flag is needed here because each match is removed inside its own loop and no
            ' label is updated.
            Dim pVpn As StratonProperties = mTWS.ParametriStraton
            For Each filename In listaFile
                If filename.EndsWith("ovpn.conf") Then
                    If File.Exists(pVpn.FileNameVpnConfiguration) Then
                        File.Delete(pVpn.FileNameVpnConfiguration)
                    End If
                    ' Only the content is copied; the source stays in vpnFolder.
                    File.Copy(filename, pVpn.FileNameVpnConfiguration)
                    ' Removing from listaFile inside its own For Each is only allowed because Exit
                    ' For follows at once. Another pass of the loop after Remove would throw
                    ' InvalidOperationException. The same holds for the three loops below.
                    listaFile.Remove(filename)
                    Exit For
                End If
            Next

            ' This search sees the list without the configuration file, and the next one sees it
            ' without the CA file. So with two ".crt" files, the first enumerated becomes the CA
            ' certificate and the second the client certificate.
            For Each filename In listaFile
                If filename.EndsWith(".crt") Then
                    pVpn.FileCaCert = Path.GetFileName(filename)
                    If File.Exists(pVpn.FileNameCaCertificate) Then
                        File.Delete(pVpn.FileNameCaCertificate)
                    End If
                    File.Copy(filename, pVpn.FileNameCaCertificate)
                    listaFile.Remove(filename)
                    Exit For
                End If
            Next

            ' If no ".crt" is left, this loop finds nothing and whatever already sits at the
            ' client certificate target is left as it was.
            For Each filename In listaFile
                If filename.EndsWith(".crt") Then
                    pVpn.FileClientCert = Path.GetFileName(filename)
                    If File.Exists(pVpn.FileNameClientCertificate) Then
                        File.Delete(pVpn.FileNameClientCertificate)
                    End If
                    File.Copy(filename, pVpn.FileNameClientCertificate)
                    listaFile.Remove(filename)
                    Exit For
                End If
            Next

            ' The first ".key" in enumeration order is taken. Any further ".key" stays in the
            ' list.
            For Each filename In listaFile
                If filename.EndsWith(".key") Then
                    pVpn.FileClientKey = Path.GetFileName(filename)
                    If File.Exists(pVpn.FileNameClientKey) Then
                        File.Delete(pVpn.FileNameClientKey)
                    End If
                    File.Copy(filename, pVpn.FileNameClientKey)
                    listaFile.Remove(filename)
                    Exit For
                End If
            Next

            ' As in vpnFileToFrm, only the first leftover file is copied as the extra file; any
            ' others are ignored.
            If listaFile.Count > 0 Then
                filename = listaFile(0)
                pVpn.FileAggiuntivo = Path.GetFileName(filename)
                If File.Exists(pVpn.FileNameAggiuntivo) Then
                    File.Delete(pVpn.FileNameAggiuntivo)
                End If
                File.Copy(filename, pVpn.FileNameAggiuntivo)
            End If

            ' modifica is called here too whenever the VPN box is checked, matched files or not.
            modifica()
            pVpn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Each list is positional: the index in the list is the field number, so a missing or extra
    ''' line shifts every later field. Indexes with no Case, such as 0, 7, 11, 24, 25 and 41 in
    ''' righeSetup, are skipped. A line that fails to parse leaves the control's current value
    ''' untouched. Empty lists change nothing.
    ''' </summary>
    Private Sub configToFrm(righeSetup As List(Of String), righeSetupUser As List(Of String), mobileRouter As List(Of String))
        ' campo is the zero-based position in the current list and selects the field in each
        ' Select Case.
        Dim campo As Integer
        Dim riga As String = Nothing
        Dim flag As Boolean
        ' valore is shared by every integer field. A failed TryParse sets it to 0, but each branch
        ' uses it only after a successful parse.
        Dim valore As Integer

        ' Field 36 has no Case in the loop below, so it is applied only here. Any integer other
        ' than 2, such as "0" or "1", selects index 0; a non-numeric line leaves the selection as
        ' it was.
        If (righeSetup.Count > 36) Then
            riga = righeSetup(36)
            If Integer.TryParse(riga, valore) Then
                If valore = 2 Then
                    cmbVpnMode.SelectedIndex = 1
                Else
                    cmbVpnMode.SelectedIndex = 0
                End If
            End If
        End If
        ' Modalità ethernet: its handler sets DHCP 2 from the project, so it comes before line 46.
        If (righeSetup.Count > 48) AndAlso Integer.TryParse(righeSetup(48), valore) Then
            ' Field 48 also has no Case in the loop, so it is set here once, before field 26 reads
            ' cmbModoEthernet.SelectedIndex. AndAlso skips the parse and the index access when the
            ' list has 48 lines or fewer. A value past the last item throws and falls back to
            ' index 0, while "-1" is accepted by SelectedIndex and clears the selection.
            Try
                cmbModoEthernet.SelectedIndex = valore
            Catch ex As Exception
                cmbModoEthernet.SelectedIndex = 0
            End Try
        End If
        ' Fields 36 and 48 fall into Case Else here because they were already applied above.
        For campo = 0 To righeSetup.Count - 1
            riga = righeSetup(campo)
            Select Case campo
                Case 1
                    ' Text fields take the line as it is, with no trimming or checks, so an empty
                    ' line clears the box.
                    txtAddress.Text = riga
                Case 2
                    txtNetmask.Text = riga
                Case 3
                    txtGateway.Text = riga
                Case 4
                    txtDNS.Text = riga
                Case 5
                    txtUserAdmin.Text = riga
                Case 6
                    txtPasswordAdmin.Text = riga
                Case 8
                    Dim port As Integer
                    If Integer.TryParse(riga, port) Then
                        ' A non-numeric port leaves txtStratonPort unchanged. The same holds for
                        ' every SetValue field below.
                        txtStratonPort.SetValue(port)
                    End If
                Case 9
                    ' When getBoolean returns False the checkbox is left as it was. Every flag
                    ' below follows the same pattern.
                    If (getBoolean(riga, flag)) Then
                        chkRedundancyEnable.Checked = flag
                    End If
                Case 10
                    txtRedundancyAddress.Text = riga
                Case 12
                    If (getBoolean(riga, flag)) Then
                        chkNTPEnable.Checked = flag
                    End If
                Case 13
                    txtNTPPrimaryServer.Text = riga
                Case 14
                    txtNTPSecondaryServer.Text = riga
                Case 15
                    ' The time zone is matched by value, not by position, so the line has to equal
                    ' one of the combo's values.
                    cmbTimeZone.SelectedValue = riga
                Case 16
                    txtUserFTP.Text = riga
                Case 17
                    txtPasswordFTP.Text = riga
                Case 18
                    If (getBoolean(riga, flag)) Then
                        chkPPPEnable.Checked = flag
                    End If
                Case 19
                    If (Integer.TryParse(riga, valore)) Then
                        ' The modem is also matched by value, as an Integer, unlike the
                        ' index-based combos further down.
                        cmbModemAvailable.SelectedValue = valore
                    End If
                Case 20
                    txtPPPGprsApn.Text = riga
                Case 21
                    txtPPPUserGprs.Text = riga
                Case 22
                    txtPPPPasswordGprs.Text = riga
                Case 23
                    If (getBoolean(riga, flag)) Then
                        ' vpnFileToFrm and vpnFileToStraton copy nothing while this box is
                        ' unchecked, so the value loaded here decides whether those methods take
                        ' any VPN files.
                        chkVPNEnable.Checked = flag
                    End If
                Case 26
                    If (getBoolean(riga, flag)) Then
                        ' In LAN/WAN the second address stays on, as the mode's handler set it.
                        chk2AddressEnable.Checked = flag OrElse cmbModoEthernet.SelectedIndex <> 0
                    End If
                Case 27
                    txtAddress2.Text = riga
                Case 28
                    txtNetmask2.Text = riga
                Case 29
                    If (getBoolean(riga, flag)) Then
                        chkWatchdog.Checked = flag
                    End If
                Case 30
                    Dim val As Integer
                    If (Integer.TryParse(riga, val)) Then
                        txtWatchdogTimeout.SetValue(val)
                    End If
                Case 31
                    If (getBoolean(riga, flag)) Then
                        chkLogEnable.Checked = flag
                    End If
                Case 32
                    txtPIN.Text = riga
                Case 33
                    If (Integer.TryParse(riga, valore)) Then
                        txtWebServerPort.SetValue(valore)
                    End If
                Case 34
                    If (getBoolean(riga, flag)) Then
                        chkNetworkRedundancy.Checked = flag
                    End If
                Case 35
                    txtNpPingTest.Text = riga
                Case 37
                    If (getBoolean(riga, flag)) Then
                        chkVpnBoxEnable.Checked = flag
                    End If
                Case 38
                    txtVpnBoxServer.Text = riga
                Case 39
                    txtVpnBoxPassword.Text = riga
                Case 40
                    txtVpnBoxTagName.Text = riga
                Case 42
                    ' Field 42 is a ping target separate from field 35 and goes to its own text
                    ' box.
                    txtTestPing.Text = riga
                Case 43
                    If (Integer.TryParse(riga, valore)) Then
                        Try
                            ' Setting SelectedIndex outside the item range throws
                            ' ArgumentOutOfRangeException, and the catch falls back to the first
                            ' entry. The other combos below follow the same pattern.
                            cmbPPPAutenticazione.SelectedIndex = valore
                        Catch ex As Exception
                            cmbPPPAutenticazione.SelectedIndex = 0
                        End Try
                    End If
                Case 44 'LogFolderShared
                    If (getBoolean(riga, flag)) Then
                        chkLogFolderShared.Checked = flag
                    End If
                Case 45 'Dhcp1
                    If (getBoolean(riga, flag)) Then
                        chkDhcp1.Checked = flag
                    End If
                Case 46 'Dhcp2
                    If (getBoolean(riga, flag)) Then
                        chkDhcp2.Checked = flag
                    End If
                Case 47 'Discovery
                    If (getBoolean(riga, flag)) Then
                        chkDiscovery.Checked = flag
                    End If
                Case 49 'Modalità Dns
                    If (Integer.TryParse(riga, valore)) Then
                        Try
                            cmbDnsMode.SelectedIndex = valore
                        Catch ex As Exception
                            cmbDnsMode.SelectedIndex = 0
                        End Try
                    End If
                Case 50 'Selezione Seriale
                    ' The serial mode is set on CtlSerial0's mode combo, not on a combo of this
                    ' form.
                    With CtlSerial0.cmbMode
                        If (Integer.TryParse(riga, valore)) Then
                            Try
                                ' The file numbers the modes as the list does (0 RS485, 1 RS232,
                                ' 2 USB/MBUS). A 2 where the list holds two modes (a Z-TWS4-RT's)
                                ' throws, and the Catch selects index 1 (RS232 there); other numbers
                                ' leave the selection unchanged.
                                Select Case valore
                                    Case 0
                                        .SelectedIndex = 0
                                    Case 1
                                        .SelectedIndex = 1
                                    Case 2
                                        .SelectedIndex = 2
                                End Select
                            Catch ex As Exception
                                .SelectedIndex = 1
                            End Try
                        End If
                    End With
                Case 51 'ApnMode
                    ' ApnMode is a boolean in the file but a combo here: True selects index 1 and
                    ' False index 0. An unreadable line leaves the combo unchanged.
                    If (getBoolean(riga, flag)) Then
                        If (flag) Then
                            cmbApnMode.SelectedIndex = 1
                        Else
                            cmbApnMode.SelectedIndex = 0
                        End If
                    End If
                Case 52 'WebServerProtocol
                    With cmbWebServerProtocol
                        If (Integer.TryParse(riga, valore)) Then
                            Try
                                .SelectedIndex = valore
                            Catch ex As Exception
                                .SelectedIndex = 0
                            End Try
                        End If
                    End With
                Case 53 'WebServerHttpUserPort
                    If Integer.TryParse(riga, valore) Then
                        txtWebServerHttpUserPort.SetValue(valore)
                    End If
                Case 54 'WebServerHttpsPort
                    If Integer.TryParse(riga, valore) Then
                        txtWebServerHttpsPort.SetValue(valore)
                    End If
                Case 55 'FileTransferProtocol
                    With cmbFileTransferProtocol
                        If (Integer.TryParse(riga, valore)) Then
                            Try
                                .SelectedIndex = valore
                            Catch ex As Exception
                                .SelectedIndex = 0
                            End Try
                        End If
                    End With
                Case 56 'FtpPort
                    If Integer.TryParse(riga, valore) Then
                        txtFtpPort.SetValue(valore)
                    End If
                Case 57 'SFtpPort
                    If Integer.TryParse(riga, valore) Then
                        txtSftpPort.SetValue(valore)
                    End If
                Case 58 'Operator mode
                    If Integer.TryParse(riga, valore) Then
                        Select Case valore
                            ' valore is compared with the numeric values of the enumeration
                            ' members. The box shows text from TestiLoc.TWS, not the number
                            ' itself.
                            Case ZNET.Operator.OperatorMode.Manuale
                                txtOperatorMode.Text = TestiLoc.TWS.OperatorModeManuale
                            Case ZNET.Operator.OperatorMode.ManAuto
                                txtOperatorMode.Text = TestiLoc.TWS.OperatorModeManAuto
                            ' Any value other than Manuale or ManAuto, including numbers outside
                            ' the enumeration, shows the Auto text.
                            Case Else
                                txtOperatorMode.Text = TestiLoc.TWS.OperatorModeAuto
                        End Select
                    End If
                Case 59 'Operator name
                    txtOperatorName.Text = riga
                Case 60 'UPS mode
                    If Integer.TryParse(riga, valore) Then
                        Try
                            cmbUpsMode.SelectedIndex = valore
                        Catch ex As Exception
                            cmbUpsMode.SelectedIndex = 0
                        End Try
                    End If

                Case Else

            End Select
        Next

        ' Called once after all setup lines are applied, even when righeSetup is empty.
        showOperator(mTWS.Target)

        ' Only positions 1 to 4 of the user list are used; position 0 and anything past 4 are
        ' skipped. A list shorter than five lines leaves the later boxes unchanged.
        For campo = 0 To righeSetupUser.Count - 1
            riga = righeSetupUser(campo)
            Select Case campo
                Case 1
                    txtUserUser.Text = riga
                Case 2
                    txtPasswordUser.Text = riga
                Case 3
                    txtUserWebGuest.Text = riga
                Case 4
                    txtPasswordWebGuest.Text = riga
                Case Else

            End Select
        Next

        ' The mobile router list is positional too. Positions 0, 7, 12, 17, 22 and 27 have no Case
        ' and are skipped.
        For campo = 0 To mobileRouter.Count - 1
            riga = mobileRouter(campo)
            Select Case campo
                Case 1
                    If (getBoolean(riga, flag)) Then
                        chkDNSAbilitato.Checked = flag
                    End If
                Case 2
                    If (getBoolean(riga, flag)) Then
                        chkDhcpEnabled.Checked = flag
                    End If
                Case 3
                    txtDhcplFirstAddress.Text = riga
                Case 4
                    txtDhcplLastAddress.Text = riga
                Case 5
                    If Integer.TryParse(riga, valore) Then
                        txtDhcpLeaseTime.SetValue(valore)
                    End If
                Case 6, 11, 16, 21, 26
                    ' Positions 6 to 30 form five blocks of five fields, one block per
                    ' port-mapping row, and integer division picks the row. Position 6 gives
                    ' (6-6)\5 = 0, 16 gives 10\5 = 2, and 26 gives 20\5 = 4, so mCtlPortMapping
                    ' has to hold at least five entries.
                    Dim ind As Integer = (campo - 6) \ 5
                    With mCtlPortMapping(ind)
                        If Integer.TryParse(riga, valore) Then
                            ' Protocol is clamped to 0..2, so "-1" selects 0 and "7" selects 2.
                            If valore < 0 Then
                                valore = 0
                            End If
                            If valore > 2 Then
                                valore = 2
                            End If
                            .cmbProtocol.SelectedIndex = valore
                        End If
                    End With
                Case 8, 13, 18, 23, 28
                    ' The same formula picks the row for the external port. Position 13 gives
                    ' (13-6)\5 = 1, the second row.
                    Dim ind As Integer = (campo - 6) \ 5
                    ' The external port is copied as text with no range check, whereas
                    ' configToStraton keeps only values that parse as UShort.
                    mCtlPortMapping(ind).txtExternalPort.Text = riga
                Case 9, 14, 19, 24, 29
                    Dim ind As Integer = (campo - 6) \ 5
                    mCtlPortMapping(ind).txtIndirizzoIpServer.Text = riga
                Case 10, 15, 20, 25, 30
                    Dim ind As Integer = (campo - 6) \ 5
                    ' Position 30 gives (30-6)\5 = 4, the last of the five rows.
                    mCtlPortMapping(ind).txtInternalPort.Text = riga
                Case 31
                    If (getBoolean(riga, flag)) Then
                        chkRouterAbilitato.Checked = flag
                    End If
                Case 32
                    If (getBoolean(riga, flag)) Then
                        chkVpnLanAccess.Checked = flag
                    End If
                Case 33
                    If (getBoolean(riga, flag)) Then
                        chkMobileAccess.Checked = flag
                    End If

                Case 34
                    Integer.TryParse(riga, valore)
                Case Else

            End Select
        Next
    End Sub

#End Region

#Region "salvataggio su file"


    ''' <summary>
    ''' Applies the same positional lines straight to mTWS.ParametriStraton instead of the form. A
    ''' property whose line is missing, or fails to parse, keeps its previous value.
    ''' </summary>
    Private Sub configToStraton(righeSetup As List(Of String), righeSetupUser As List(Of String), mobileRouter As List(Of String))
        Dim campo As Integer
        Dim riga As String
        Dim flag As Boolean
        Dim valore As Integer
        ' valoreUShort holds the forwarding-rule port numbers, which are stored as UShort.
        Dim valoreUShort As UShort

        ' Every assignment below goes through this reference to mTWS.ParametriStraton. No form
        ' control is read or written here.
        Dim pStratonProperty As StratonProperties = mTWS.ParametriStraton

        ' Unlike configToFrm, fields 36 and 48 are handled inside this loop, in list order. No Try
        ' blocks are needed here because no combo index is set.
        For campo = 0 To righeSetup.Count - 1
            riga = righeSetup(campo)
            Select Case campo
                Case 1
                    pStratonProperty.IpAddress = riga
                Case 2
                    pStratonProperty.IpMask = riga
                Case 3
                    pStratonProperty.Gateway = riga
                Case 4
                    pStratonProperty.Dns = riga
                Case 5
                    pStratonProperty.WebRootUser = riga
                Case 6
                    pStratonProperty.WebRootPassword = riga
                Case 8
                    If (Integer.TryParse(riga, valore)) Then
                        ' StratonPort takes any integer that parses; this method applies no range
                        ' check.
                        pStratonProperty.StratonPort = valore
                    End If
                Case 9
                    If (getBoolean(riga, flag)) Then
                        pStratonProperty.Redundancy = flag
                    End If
                Case 10
                    pStratonProperty.RedundancyIp = riga
                Case 12
                    If (getBoolean(riga, flag)) Then
                        pStratonProperty.NTP = flag
                    End If
                Case 13
                    pStratonProperty.PrimaryNTPServer = riga
                Case 14
                    pStratonProperty.SecondaryNTPServer = riga
                Case 15
                    ' TimeZone stores the raw line, which configToFrm instead matches against the
                    ' combo's values.
                    pStratonProperty.TimeZone = riga
                Case 16
                    pStratonProperty.FtpUser = riga
                Case 17
                    pStratonProperty.FtpPassword = riga
                Case 18
                    If (getBoolean(riga, flag)) Then
                        pStratonProperty.PPP = flag
                    End If
                Case 19
                    If (Integer.TryParse(riga, valore)) Then
                        ' ModemAvailable stores the parsed integer directly.
                        pStratonProperty.ModemAvailable = valore
                    End If
                Case 20
                    pStratonProperty.GprsApn = riga
                Case 21
                    pStratonProperty.GprsUser = riga
                Case 22
                    pStratonProperty.GprsPassword = riga
                Case 23
                    If (getBoolean(riga, flag)) Then
                        pStratonProperty.VPN = flag
                    End If
                Case 26
                    If (getBoolean(riga, flag)) Then
                        pStratonProperty.IpAddress2ON = flag
                    End If
                Case 27
                    pStratonProperty.IpAddress2 = riga
                Case 28
                    pStratonProperty.IpMask2 = riga
                Case 29
                    If (getBoolean(riga, flag)) Then
                        pStratonProperty.Watchdog = flag
                    End If
                Case 30
                    If (Integer.TryParse(riga, valore)) Then
                        pStratonProperty.WatchdogTimeout = valore
                    End If
                Case 31
                    If (getBoolean(riga, flag)) Then
                        pStratonProperty.Log = flag
                    End If
                Case 32
                    pStratonProperty.PIN = riga
                Case 33
                    If (Integer.TryParse(riga, valore)) Then
                        pStratonProperty.WebServerPort = valore
                    End If
                Case 34
                    If (getBoolean(riga, flag)) Then
                        pStratonProperty.NetworkRedundancy = flag
                    End If
                Case 35
                    pStratonProperty.NpTestPing = riga
                Case 36
                    If (Integer.TryParse(riga, valore)) Then
                        If (valore = 2) Then
                            ' Same rule as in the form: only 2 means VpnBox, and every other
                            ' integer means OpenVpn.
                            pStratonProperty.VpnMode = StratonProperties.VpnModeType.VpnBox
                        Else
                            pStratonProperty.VpnMode = StratonProperties.VpnModeType.OpenVpn
                        End If
                    End If
                Case 37
                    If (getBoolean(riga, flag)) Then
                        pStratonProperty.VpnBox = flag
                    End If
                Case 38
                    pStratonProperty.VpnBoxServer = riga
                Case 39
                    pStratonProperty.VpnBoxPassword = riga
                Case 40
                    pStratonProperty.VpnBoxTagName = riga
                Case 42
                    pStratonProperty.TestPing = riga
                Case 43
                    If (Integer.TryParse(riga, valore)) Then
                        ' PppAutentication keeps the integer as read, whereas the form falls back
                        ' to index 0 when the value is out of range.
                        pStratonProperty.PppAutentication = valore
                    End If
                Case 44 'LogFolderShared
                    If (getBoolean(riga, flag)) Then
                        pStratonProperty.LogFolderShared = flag
                    End If
                Case 45 'Dhcp1
                    If (getBoolean(riga, flag)) Then
                        pStratonProperty.DHCP = flag
                    End If
                Case 46 'Dhcp2
                    If (getBoolean(riga, flag)) Then
                        pStratonProperty.DHCP2 = flag
                    End If
                Case 47 'Discovery
                    If (getBoolean(riga, flag)) Then
                        pStratonProperty.ModificaDaDiscovery = flag
                    End If
                Case 48 'Modalità ethernet
                    If (Integer.TryParse(riga, valore)) Then
                        ' CType from Integer to an enumeration does not check that the value is
                        ' defined, so "7" is stored as 7 even if no member has that value. The
                        ' form falls back to index 0 instead.
                        pStratonProperty.EthernetMode = CType(valore, StratonProperties.EthernetModeType)
                    End If
                Case 49 'Modalità Dns
                    If (Integer.TryParse(riga, valore)) Then
                        ' The DNS mode uses the same unchecked enumeration cast.
                        pStratonProperty.DnsMode = CType(valore, StratonProperties.DnsModeType)
                    End If
                Case 50 'Selezione Seriale
                    If (Integer.TryParse(riga, valore)) Then
                        ' 0 sets Serials(1).Number, 1
                        ' sets Serials(0).Number and 2 sets Serials(2).Number, each to the value
                        ' read; for example, "0" sets Serials(1).Number to 0. Other numbers change
                        ' nothing.
                        Select Case valore
                            Case 0
                                mTWS.Serials(1).Number = valore
                            Case 1
                                mTWS.Serials(0).Number = valore
                            Case 2
                                mTWS.Serials(2).Number = valore
                        End Select
                    End If
                Case 51 'ApnMode
                    If (getBoolean(riga, flag)) Then
                        ' The flag is stored directly, where the form maps it to combo index 1 or
                        ' 0.
                        pStratonProperty.ApnModeManual = flag
                    End If
                Case 52 'WebServerProtocol
                    If Integer.TryParse(riga, valore) Then
                        ' The same unchecked cast applies here and to FileTransferProtocol below.
                        pStratonProperty.WebServerProtocol = CType(valore, StratonProperties.WebServerProtocolType)
                    End If
                Case 53 'WebServerHttpUserPort
                    If Integer.TryParse(riga, valore) Then
                        pStratonProperty.WebServerHttpUserPort = valore
                    End If
                Case 54 'WebServerHttpsPort
                    If Integer.TryParse(riga, valore) Then
                        pStratonProperty.WebServerHttpsPort = valore
                    End If
                Case 55 'FileTransferProtocol
                    If Integer.TryParse(riga, valore) Then
                        pStratonProperty.FileTransferProtocol = CType(valore, StratonProperties.FileTransferProtocolType)
                    End If
                Case 56 'FtpPort
                    If Integer.TryParse(riga, valore) Then
                        pStratonProperty.FtpPort = valore
                    End If
                Case 57 'SFtpPort
                    If Integer.TryParse(riga, valore) Then
                        pStratonProperty.SftpPort = valore
                    End If
                Case 58 'Operator mode
                    If Integer.TryParse(riga, valore) Then
                        ' OperatorMode keeps the raw integer. Only the form turns it into text,
                        ' showing Auto for unknown values.
                        pStratonProperty.OperatorMode = valore
                    End If
                Case 59 'Operator name
                    pStratonProperty.OperatorName = riga
                Case 60 'UPS mode
                    ' UpsMode keeps the raw integer, with no fallback to 0 as the form's combo
                    ' has.
                    If Integer.TryParse(riga, valore) Then
                        pStratonProperty.UpsMode = valore
                    End If

                Case Else

            End Select
        Next

        For campo = 0 To righeSetupUser.Count - 1
            riga = righeSetupUser(campo)
            Select Case campo
                Case 1
                    pStratonProperty.WebUser = riga
                Case 2
                    pStratonProperty.WebPassword = riga
                Case 3
                    pStratonProperty.WebUserGuest = riga
                Case 4
                    pStratonProperty.WebPasswordGuest = riga
                Case Else

            End Select
        Next

        ' Positions 0, 7, 12, 17, 22 and 27 have no Case and are skipped, as in the form.
        For campo = 0 To mobileRouter.Count - 1
            riga = mobileRouter(campo)
            Select Case campo
                Case 1
                    If (getBoolean(riga, flag)) Then
                        pStratonProperty.DnsServer = flag
                    End If
                Case 2
                    If (getBoolean(riga, flag)) Then
                        pStratonProperty.DhcpServer = flag
                    End If
                Case 3
                    pStratonProperty.DhcpFirstAddress = riga
                Case 4
                    pStratonProperty.DhcpLastAddress = riga
                Case 5
                    If Integer.TryParse(riga, valore) Then
                        pStratonProperty.DhcpLeaseTime = valore
                    End If
                Case 6, 11, 16, 21, 26
                    ' Same block mapping as in configToFrm: positions 6, 11, 16, 21 and 26 give
                    ' rules 0 to 4, so ForwardingRule has to hold at least five rules.
                    Dim ind As Integer = (campo - 6) \ 5
                    If Integer.TryParse(riga, valore) Then
                        If valore < 0 Then
                            valore = 0
                        End If
                        If valore > 2 Then
                            valore = 2
                        End If
                        ' After the clamp the cast always receives 0, 1 or 2. For example, "-3"
                        ' becomes 0 and "5" becomes 2.
                        pStratonProperty.ForwardingRule(ind).Protocol = CType(valore, ForwardingRule.ForwardingRuleProtocol)
                    End If
                Case 8, 13, 18, 23, 28
                    Dim ind As Integer = (campo - 6) \ 5
                    ' UShort.TryParse rejects negative values and anything above 65535, so the
                    ' rule's port keeps its previous value. The same applies to the internal port
                    ' below.
                    If UShort.TryParse(riga, valoreUShort) Then
                        pStratonProperty.ForwardingRule(ind).ExternalPort = valoreUShort
                    End If
                Case 9, 14, 19, 24, 29
                    Dim ind As Integer = (campo - 6) \ 5
                    ' The server address is stored as the raw line, with no format check.
                    pStratonProperty.ForwardingRule(ind).ServerIpAddress = riga
                Case 10, 15, 20, 25, 30
                    Dim ind As Integer = (campo - 6) \ 5
                    If UShort.TryParse(riga, valoreUShort) Then
                        pStratonProperty.ForwardingRule(ind).InternalPort = valoreUShort
                    End If
                Case 31
                    If (getBoolean(riga, flag)) Then
                        pStratonProperty.Router = flag
                    End If
                Case 32
                    If (getBoolean(riga, flag)) Then
                        pStratonProperty.VpnLanAccess = flag
                    End If
                Case 33
                    If (getBoolean(riga, flag)) Then
                        pStratonProperty.MobileAccess = flag
                    End If

                Case 34
                    Integer.TryParse(riga, valore)
                Case Else

            End Select
        Next

        ' Only the local reference is cleared; the properties set above stay on
        ' mTWS.ParametriStraton.
        pStratonProperty = Nothing
    End Sub

#End Region

End Class
End Namespace
