Imports Xunit
Imports ZNET

''' <summary>
''' The Online windows of a CPU project on the CPU stand-in (stubs/tws-device), driven through their own buttons:
''' TWS and PLC status, date and time, address.
''' </summary>
Public Class TWSStatoTests

    ''' <summary>A new project of the target pointed at the stand-in (127.0.0.1, its HTTP port, user/123456).</summary>
    Friend Shared Function progetto(ByVal target As TWS.TargetType, ByVal d As DispositivoTWS) As TWS
        Dim t As TWS = PannelloCPUTests.nuovoProgetto(target)
        t.ConnIndirizzoTCP = "127.0.0.1"
        ' Only the HTTP port is set here; the other connection fields that nuovoProgetto filled in
        ' are left as they are.
        t.ConnHttpPort = d.PortaHttp
        t.ConnUser = "user" : t.ConnPassword = "123456"
        ' Both the connection credentials and the web credentials get the same pair that avvia
        ' passes to the device with --utente, so the form matches the device whichever pair it
        ' sends.
        t.ParametriStraton.WebUser = "user" : t.ParametriStraton.WebPassword = "123456"
        Return t
    End Function

    ''' <summary>The stand-in on the given options, tried again while another test holds a fixed port.</summary>
    Friend Shared Function avvia(ByVal opzioni As String) As DispositivoTWS
        ' Up to 30 tries, one second apart, so a test waits about half a minute at most.
        For i As Integer = 1 To 30
            Try
                ' A constructor that throws is caught only while i < 30; on the 30th try the
                ' filter is false and the exception reaches the test.
                Return New DispositivoTWS(opzioni & " --utente user:123456")
            Catch ex As Exception When i < 30
                Threading.Thread.Sleep(1000)
            End Try
        Next
        ' Never reached: each pass of the loop either returns or throws, and the last failure
        ' escapes the filter.
        Return Nothing
    End Function

    ''' <summary>Lets the form's requests run until the condition holds.</summary>
    Friend Shared Sub attendi(ByVal condizione As Func(Of Boolean))
        Dim sw As Stopwatch = Stopwatch.StartNew()
        ' Each pass pumps the message loop so the form's handlers and completions run on this
        ' thread, and gives up after 20 s.
        Do Until condizione() OrElse sw.ElapsedMilliseconds > 20000
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        ' Checked once more so a timeout fails the test here instead of letting it go on.
        Assert.True(condizione())
    End Sub

    Private Shared Function trova(ByVal frm As Form, ByVal nome As String) As Control
        ' Find searches nested containers too; the (0) throws when no control has that name, so a
        ' renamed control fails at the lookup.
        Return frm.Controls.Find(nome, True)(0)
    End Function

    ''' <summary>Clicks the button (Nothing: shows the form) and lets its requests run until the condition holds.</summary>
    Private Shared Sub premi(ByVal frm As Form, ByVal nome As String, ByVal pronto As Func(Of Boolean))
        If nome Is Nothing Then frm.Show() Else DirectCast(trova(frm, nome), Button).PerformClick()
        attendi(pronto)
    End Sub

    <Fact>
    Public Sub StatoTWS5_MostraOperatingEConfiguration_IPulsantiLoSeguono()
        ' HTTP is fixed at port 80 here, which is what avvia's retries cover while another test
        ' holds it.
        Using d As DispositivoTWS = avvia("--http 80 --ftp 0 --modello Z-TWS5")
            Dim t As TWS = progetto(TWS.TargetType.Z_TWS5, d)
            Using frm As New Finestre.frmStatoTWS(t, t.Log)
                ' After the first read the PLC label is never empty again, so for the later clicks
                ' only Refresh being enabled again tells that the requests have ended.
                Dim letti As Func(Of Boolean) = Function() frm.lblPlcStatus.Text <> String.Empty AndAlso trova(frm, "btnRefresh").Enabled
                premi(frm, Nothing, letti)
                Assert.Contains("OPERATING", frm.lblTwsStatus.Text)
                Assert.Contains("RUN", frm.lblPlcStatus.Text)
                ' The device starts OPERATING with the PLC in RUN, so only Stop is enabled; after
                ' the stop below the two buttons swap.
                Assert.False(trova(frm, "btnTwsStart").Enabled)
                Assert.True(trova(frm, "btnTwsStop").Enabled)

                premi(frm, "btnTwsStop", letti)
                Assert.Contains("CONFIGURATION", frm.lblTwsStatus.Text)
                Assert.True(trova(frm, "btnTwsStart").Enabled)
                Assert.False(trova(frm, "btnTwsStop").Enabled)

                premi(frm, "btnPlcStop", letti)
                Assert.Contains("STOP", frm.lblPlcStatus.Text)
                Assert.True(trova(frm, "btnPlcStart").Enabled)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub DataOra_LeggeLOrologio_ImpostaUnOraScrittaELaRilegge()
        Using d As DispositivoTWS = avvia("--http 0 --ftp 0")
            Dim t As TWS = progetto(TWS.TargetType.Z_TWS4, d)
            Using frm As New Finestre.frmDataOra(t, t.Log)
                Dim letta As Control = trova(frm, "lblDataOraLette")
                ' Seconds are left out, so the clock read back still matches after seconds have
                ' passed since it was set.
                Dim formato As String = "dddd, dd MMMM yyyy HH:mm"
                ' The first read is matched on today's date in the app's culture only, since its
                ' time can differ from Now.
                premi(frm, Nothing, Function() frm.Enabled AndAlso letta.Text.StartsWith(Now.ToString("dddd, dd MMMM yyyy", Config.GetCultureInfo())))

                ' VB date literals are month/day, so this is 3 February 2025; the date picker
                ' gives the day and the time picker 9:05:07.
                DirectCast(trova(frm, "dtData"), DateTimePicker).Value = #2/3/2025#
                DirectCast(trova(frm, "dtOra"), DateTimePicker).Value = #2/3/2025 9:05:07 AM#
                premi(frm, "btnSetClock", Function() frm.Enabled)
                ' Waiting for 2025 in the label tells the read after the set apart from the
                ' earlier one.
                premi(frm, "btnGetClock", Function() frm.Enabled AndAlso letta.Text.Contains("2025"))
                Assert.StartsWith(#2/3/2025 9:05:07 AM#.ToString(formato, Config.GetCultureInfo()), letta.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Indirizzo_ZTWS4MostraLeUndiciVoci_ZMINIRTUImpostaERilegge()
        Using d As DispositivoTWS = avvia("--http 0 --ftp 0")
            Dim t4 As TWS = progetto(TWS.TargetType.Z_TWS4, d)
            Using frm As New Finestre.frmCambioIndirizzo4(t4, t4.Log)
                ' The wait ends on the VPN field; the nine other labels are then compared in one
                ' array, and DNS2 is expected empty.
                premi(frm, Nothing, Function() frm.lblVPN.Text = "10.8.0.2")
                Assert.Equal({"127.0.0.1", "255.0.0.0", "127.0.1.1", "127.0.0.254", "127.0.0.53", "", "OFF", "ON", "10.64.64.64"},
                             {frm.lblIndirizzoIP.Text, frm.lblNetmask.Text, frm.lblIndirizzoIP2.Text, frm.lblGateway.Text,
                              frm.lblDNS1.Text, frm.lblDNS2.Text, frm.lblDhcpLan.Text, frm.lblDhcpWan.Text, frm.lblMobile.Text})
            End Using
        End Using
        Using d As DispositivoTWS = avvia("--http 0 --ftp 0 --modello Z-MINIRTU"), tm As New Timer With {.Interval = 200}
            Dim t As TWS = progetto(TWS.TargetType.Z_MINIRTU, d)
            ' the question whether to restart the device is answered No
            AddHandler tm.Tick, Sub() Array.ForEach(Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToArray(), Sub(f) f.DialogResult = DialogResult.No)
            Using frm As New Finestre.frmCambioIndirizzoMini(t, t.Log)
                premi(frm, Nothing, Function() frm.lblNetmask.Text = "255.0.0.0")
                frm.txtIndirizzo.Text = "127.0.0.9" : frm.txtNetmask.Text = "255.255.0.0"
                ' Started only now, so the restart question that Set IP raises is answered No on a
                ' tick that the wait below pumps; every modal form open then gets No.
                tm.Start()
                premi(frm, "btnSetIP", Function() frm.lblNetmask.Text = "255.255.0.0")
                ' Cleared so that the wait below can be met only by a new read of the address.
                frm.lblIndirizzoIP.Text = String.Empty
                premi(frm, "btnGetIP", Function() frm.lblIndirizzoIP.Text = "127.0.0.9")
                Assert.Equal("255.255.0.0", frm.lblNetmask.Text)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' A device that stops answering after a status read: Abort (what stopping a test or closing the window calls)
    ''' breaks the pending read at once, not after the connection's timeout.
    ''' </summary>
    <Fact>
    Public Sub StatoTWS_DispositivoMutoDopoUnaLettura_AbortInterrompeLaRichiesta()
        ' Port 0 lets the system pick a free port, read back from LocalEndpoint when the client is
        ' built.
        Dim srv As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        srv.Start()
        Dim muto As Net.Sockets.TcpClient = Nothing
        ' The first connection gets one fixed HTTP/1.0 reply, ended when the connection closes;
        ' the second connection is accepted and never answered.
        Dim servi As Task = Task.Run(Sub()
                                         Using c As Net.Sockets.TcpClient = srv.AcceptTcpClient()
                                             c.GetStream().Read(New Byte(4095) {}, 0, 4096)
                                             Dim r As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & vbCrLf & "TWS status is NORMAL")
                                             c.GetStream().Write(r, 0, r.Length)
                                         End Using
                                         ' Kept open in muto so the client's read hangs instead of
                                         ' failing on a closed socket.
                                         muto = srv.AcceptTcpClient()      ' the second read gets no reply
                                     End Sub)
        ' The 20000 ms timeout is far above the 5 s wait below, so an end within 5 s comes from
        ' Abort, not from the timeout.
        Dim h As New Http("127.0.0.1", Http.HttpProtocol.Http, CType(srv.LocalEndpoint, Net.IPEndPoint).Port, "user", "123456", 20000)
        Assert.Equal("TWS status is NORMAL", h.readTWSstatus())
        Dim lettura As Task = Task.Run(Sub() h.readTWSstatus())
        ' servi ends only once the second connection is accepted, so the read has started before
        ' Abort is called.
        Assert.True(servi.Wait(10000))
        h.Abort()
        ' WaitAny returns 0 when the read has ended within 5 s and -1 when it has not.
        Assert.Equal(0, Task.WaitAny({lettura}, 5000))
        Assert.True(lettura.IsFaulted)
        ' Releases the silent connection and the listener's port.
        muto.Close()
        srv.Stop()
    End Sub

End Class
