Imports System.IO
Imports Xunit
Imports ZNET

''' <summary>
''' Online > Config to TWS and the CPU page's Leggi config, from the main form on the CPU stand-in
''' (stubs/tws-device) that each test starts: the files reach the device, a restart makes them its
''' configuration, and a wrong password brings up the user/password dialog.
''' </summary>
Public Class TWSConfigTests

    ''' <summary>
    ''' Runs prova on a new project of the target, pointed at the stand-in (127.0.0.1, its ports, its
    ''' user with the password given) and opened in the main form, with the Straton path that enables
    ''' the menu set to the K5B.exe stand-in.
    ''' </summary>
    Private Shared Sub suProgetto(ByVal target As TWS.TargetType, ByVal d As DispositivoTWS, ByVal password As String, ByVal prova As Action(Of TWS))
        Dim t As TWS = PannelloCPUTests.nuovoProgetto(target)
        t.ParametriStraton.IpAddress = "192.168.90.100"
        t.ConnIndirizzoTCP = "127.0.0.1"
        t.ConnFtpPort = d.PortaFtp
        t.ConnHttpPort = d.PortaHttp
        t.ParametriStraton.WebServerPort = d.PortaHttp
        t.ConnPassword = password
        CompilaProgettoTests.imposta("PathStraton", CompilaProgettoTests.cartellaStraton())
        Try
            prova(CompilaProgettoTests.apri(t))
        Finally
            CompilaProgettoTests.imposta("PathStraton", String.Empty)
            modMain.FormMain.Close()
            modMain.PlcTWS = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Runs azione while a timer answers the dialogs it opens: Yes to a message box and to the
    ''' device's project properties, the user and password given to the user/password dialog.
    ''' Returns the names of the dialogs answered, in order.
    ''' </summary>
    Private Shared Function rispondendo(ByVal azione As Action, Optional ByVal utente As String = Nothing, Optional ByVal password As String = Nothing) As List(Of String)
        Dim aperte As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If Not f.Visible OrElse f.Tag Is timer Then Continue For
                    Dim up = TryCast(f, Finestre.frmUtentePassword)
                    If up IsNot Nothing Then
                        up.Controls.Find("txtNomeUtente", True)(0).Text = utente
                        up.Controls.Find("txtPassword", True)(0).Text = password
                    End If
                    If up IsNot Nothing OrElse TypeOf f Is Finestre.frmProprietaProgetti Then
                        f.Tag = timer
                        aperte.Add(f.GetType().Name)
                        Dim ok As Button = DirectCast(f.Controls.Find("btnOK", True)(0), Button)
                        f.BeginInvoke(Sub() ok.PerformClick())
                    ElseIf f.GetType().Name = "MessageBoxForm" Then
                        f.Tag = timer
                        aperte.Add(f.GetType().Name)
                        f.BeginInvoke(Sub() f.DialogResult = DialogResult.Yes)
                    End If
                Next
            End Sub
        timer.Start()
        Try
            azione()
        Finally
            timer.Dispose()
        End Try
        Return aperte
    End Function

    ''' <summary>
    ''' Config to TWS sends the project's files to /log/conf/ and restarts the device, which takes them as its
    ''' configuration, there set to LAN/WAN with DHCP on the WAN and the DNS from DHCP; Leggi config on the CPU page
    ''' then shows the address sent, and Applica and Salva keep its time zone (24) and these, and COM1 in RS485 (the new
    ''' project's, sent as 0 in line 50); a second send shows the device's project properties for confirmation.
    ''' </summary>
    Private Shared Sub inviaELeggi(ByVal d As DispositivoTWS, ByVal t As TWS)
        Assert.Equal({"MessageBoxForm"}, rispondendo(Sub() modMain.FormMain.miOnlineConfigToTWS.PerformClick()))
        Dim conf As String = Path.Combine(d.Radice, "log", "conf")
        Assert.True(File.Exists(Path.Combine(conf, "CONFIG.znet")))
        Assert.False(File.Exists(Path.Combine(conf, "reconf_pending")))
        Dim setup As String = Path.Combine(d.Radice, "home", "config", "setup.txt")
        Assert.Equal(File.ReadAllText(Path.Combine(t.CartellaProgetto, "setup.txt")), File.ReadAllText(setup))
        File.WriteAllText(setup, Text.RegularExpressions.Regex.Replace(File.ReadAllText(setup), "^\d+(?= *#4[689] -)", "1", Text.RegularExpressions.RegexOptions.Multiline))
        Using frm As New Form With {.Width = 1200, .Height = 900}
            Dim ctl As Finestre.ctlTWS4 = PannelloCPUTests.apri(t, frm)
            ctl.txtAddress.Text = "10.1.2.3"
            rispondendo(Sub() DirectCast(ctl.Controls.Find("btnLeggiConfig", True)(0), Button).PerformClick())
            Assert.Equal("192.168.90.100", ctl.txtAddress.Text)
            PannelloCPUTests.applica(ctl).PerformClick()
            modMain.FormMain.miFileSalva.PerformClick()
            Dim attesi() As String = {"TimeZone=24", "EthernetMode=1", "DHCP2=True", "DnsMode=1"}
            Assert.Equal(attesi, attesi.Intersect(File.ReadAllLines(t.FileProgetto)))
            Assert.Matches("(?m)^\[Serial0\][^\[]*^Mode=0\r?$", File.ReadAllText(t.FileProgetto))
        End Using
        Assert.Equal({"frmProprietaProgetti"}, rispondendo(Sub() modMain.FormMain.miOnlineConfigToTWS.PerformClick()))
    End Sub

    ''' <summary>
    ''' Z-TWS4 over FTP: Config to TWS, Leggi config and a second send (inviaELeggi).
    ''' </summary>
    <Fact>
    Public Sub ConfigToTWS_Riavvio_LeggiConfigMostraQuelloInviato()
        ' the users of a new Z-TWS4 project: HTTP user/user, FTP user/123456
        Using d As New DispositivoTWS("--http 0 --ftp 0 --utente user:user --ftp-utente user:123456")
            suProgetto(TWS.TargetType.Z_TWS4, d, "123456",
                Sub(t)
                    inviaELeggi(d, t)
                End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' Z-MINIRTU: with a wrong password the device refuses the reading of its configuration and the
    ''' user/password dialog comes up; with the right one typed there, the files are sent over HTTP,
    ''' the shared memory's from the compile that comes first.
    ''' </summary>
    <Fact>
    Public Sub ConfigToTWS_PasswordErrata_ChiedeUtenteEPassword()
        Using d As New DispositivoTWS("--http 0 --ftp 0 --utente admin:admin")
            suProgetto(TWS.TargetType.Z_MINIRTU, d, "sbagliata",
                Sub(t)
                    Dim aperte = rispondendo(Sub() modMain.FormMain.miOnlineConfigToTWS.PerformClick(), "admin", "admin")
                    Assert.Equal({"frmUtentePassword", "MessageBoxForm"}, aperte)
                    Assert.Equal(File.ReadAllBytes(Path.Combine(t.CartellaProgetto, "setup.txt")), File.ReadAllBytes(Path.Combine(d.Radice, "setup.txt")))
                    Assert.True(File.Exists(Path.Combine(d.Radice, "CONFIG.znet")))
                    Assert.True(File.Exists(Path.Combine(d.Radice, "shm.csv")))
                End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' Z-TWS5: the first Config to TWS finds no ZNET project on the device and puts the one beside
    ''' ZNET.exe in /workspace/ZnetProject, which system.xml then names, with the configuration files
    ''' and the dial-up options; a second send shows the device's project properties.
    ''' </summary>
    <Fact>
    Public Sub ConfigToTWS_TWS5_ProgettoEFileSulDispositivo()
        Using d As DispositivoTWS = TWSStatoTests.avvia("--http 80 --ftp 0 --modello Z-TWS5 --utente admin:admin --ftp-utente admin:admin")
            CompilaProgettoTests.imposta("PathCodesys", "/bin/true")
            Try
                suProgetto(TWS.TargetType.Z_TWS5, d, "admin",
                    Sub(t)
                        Assert.Empty(rispondendo(Sub() modMain.FormMain.miOnlineConfigToTWS.PerformClick()))
                        Dim progetto As String = Path.Combine(d.Radice, "workspace", "ZnetProject")
                        Assert.True(File.Exists(Path.Combine(progetto, "ZnetProject.jpr")))
                        Assert.True(File.Exists(Path.Combine(progetto, "config", "zGateway.cfg")))
                        Assert.True(File.Exists(Path.Combine(d.Radice, "config", "dialupoptions.xml")))
                        Assert.Contains("workspace\ZnetProject", File.ReadAllText(Path.Combine(d.Radice, "config", "system.xml")))
                        Assert.Equal({"frmProprietaProgetti"}, rispondendo(Sub() modMain.FormMain.miOnlineConfigToTWS.PerformClick()))
                    End Sub)
            Finally
                CompilaProgettoTests.imposta("PathCodesys", String.Empty)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Progetto > Parametri di connessione, answered by a timer: address 127.0.0.1, the stand-in's SFTP port, the
    ''' user and password given, then OK.
    ''' </summary>
    Private Shared Sub parametriSftp(ByVal d As DispositivoTWS, ByVal utente As String, ByVal password As String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim f = Application.OpenForms.OfType(Of Finestre.frmParametriConn4).FirstOrDefault()
                If f Is Nothing OrElse Not f.Visible Then Return
                timer.Stop()
                f.Controls.Find("cmbIndirizzo", True)(0).Text = "127.0.0.1"
                DirectCast(f.Controls.Find("txtFtpPort", True)(0), NumericUpDown).Value = d.PortaSftp
                f.Controls.Find("txtUser", True)(0).Text = utente
                f.Controls.Find("txtPassword", True)(0).Text = password
                Dim ok As Button = DirectCast(f.Controls.Find("btnOK", True)(0), Button)
                f.BeginInvoke(Sub() ok.PerformClick())
            End Sub
        timer.Start()
        Try
            modMain.FormMain.miProgettoParametriDiConnessione.PerformClick()
        Finally
            timer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Z-TWS4-RT, over SFTP (the target's protocol) set in Progetto > Parametri di connessione: Config to TWS sends the
    ''' project's files to /log/conf/ and the restart makes them the device's configuration in /home/config; Leggi
    ''' config, which has the cyber-secured device open it, shows the address sent, and a second send shows the device's
    ''' project properties. The device takes the connection's user over HTTP too, and the web user for the restart.
    ''' </summary>
    <Fact>
    Public Sub ConfigToTWS_Sftp_FileInConfEDopoIlRiavvioInHomeConfig()
        Using d As New DispositivoTWS("--http 0 --ftp 0 --sftp 0 --modello Z-TWS4-RT --utente user:user --utente user:123456 --ftp-utente user:123456")
            suProgetto(TWS.TargetType.Z_TWS4_RT, d, "123456",
                Sub(t)
                    parametriSftp(d, "user", "123456")
                    Assert.Equal(TWS.FtpProtocol.Sftp, t.ConnFtpProtocol)
                    Assert.Equal(d.PortaSftp, t.ConnFtpPort)
                    inviaELeggi(d, t)
                End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' Z-TWS4-RT over SFTP: with a wrong password the device refuses the login that reads its configuration and the
    ''' user/password dialog comes up; with the right one typed there, the files are sent.
    ''' </summary>
    <Fact>
    Public Sub ConfigToTWS_Sftp_PasswordErrata_ChiedeUtenteEPassword()
        Using d As New DispositivoTWS("--http 0 --ftp 0 --sftp 0 --modello Z-TWS4-RT --utente user:user --utente user:123456 --ftp-utente user:123456")
            suProgetto(TWS.TargetType.Z_TWS4_RT, d, "123456",
                Sub(t)
                    parametriSftp(d, "user", "sbagliata")
                    Assert.Equal({"frmUtentePassword", "MessageBoxForm"}, rispondendo(Sub() modMain.FormMain.miOnlineConfigToTWS.PerformClick(), "user", "123456"))
                    Assert.True(File.Exists(Path.Combine(d.Radice, "home", "config", "setup.txt")))
                End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' Z-TWS4-RT over SFTP whose SFTP password is not the project's: Leggi config opens the reading of the
    ''' cyber-secured device's configuration, the login is refused, and by the time the user/password dialog
    ''' comes up (cancelled here) the device has been told to stop the reading (/data/znet_conf is gone).
    ''' </summary>
    <Fact>
    Public Sub LeggiConfig_Sftp_PasswordErrata_FermaLaLettura()
        Using d As New DispositivoTWS("--http 0 --ftp 0 --sftp 0 --modello Z-TWS4-RT --utente user:123456 --ftp-utente user:segreta")
            suProgetto(TWS.TargetType.Z_TWS4_RT, d, "123456",
                Sub(t)
                    parametriSftp(d, "user", "123456")
                    Dim aperta As Boolean? = Nothing
                    Dim timer As New Timer With {.Interval = 100}
                    AddHandler timer.Tick,
                        Sub()
                            Dim f = Application.OpenForms.OfType(Of Finestre.frmUtentePassword).FirstOrDefault()
                            If f Is Nothing OrElse Not f.Visible Then Return
                            timer.Stop()
                            aperta = Directory.Exists(Path.Combine(d.Radice, "data", "znet_conf"))
                            f.BeginInvoke(Sub() f.DialogResult = DialogResult.Cancel)
                        End Sub
                    Using frm As New Form With {.Width = 1200, .Height = 900}
                        Dim ctl As Finestre.ctlTWS4 = PannelloCPUTests.apri(t, frm)
                        timer.Start()
                        DirectCast(ctl.Controls.Find("btnLeggiConfig", True)(0), Button).PerformClick()
                        timer.Dispose()
                    End Using
                    modMain.FormMain.miFileSalva.PerformClick()
                    Assert.Equal(False, aperta)
                End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' File > Chiudi on a modified project whose file can't be written (a folder stands in its place): Yes to the
    ''' save prompt leaves the project open and still modified.
    ''' </summary>
    <Fact>
    Public Sub Chiudi_SalvataggioFallito_ProgettoRestaAperto()
        Dim t As TWS = PannelloCPUTests.progettoApplicabile(TWS.TargetType.Z_TWS4)
        Try
            t.Modificato = True
            File.Delete(t.FileProgetto)
            Directory.CreateDirectory(t.FileProgetto)
            Assert.Equal({"MessageBoxForm"}, rispondendo(Sub() modMain.FormMain.miFileChiudi.PerformClick()))
            Assert.Same(t, modMain.PlcTWS)
            Assert.True(t.Modificato)
        Finally
            t.Modificato = False
            modMain.FormMain.Close()
            modMain.PlcTWS = Nothing
        End Try
    End Sub

End Class
