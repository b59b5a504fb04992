Imports System.IO
Imports System.Reflection
Imports Xunit
Imports ZNET

''' <summary>
''' The CPU panel (Finestre.ctlTWS4) of a TWS4 project, as the main form opens it in its central
''' panel: the combos show the project's values and only an applied change reaches the project.
''' </summary>
Public Class PannelloCPUTests

    Friend Shared Function nuovoProgetto(ByVal target As TWS.TargetType) As TWS
        Ambiente.Prepara()
        If Config.Costante Is Nothing Then Config.Init(True)
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "znetapp_" & System.Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(cartella)
        Dim t As New TWS(New Landador.McLog.Log("ZnetApp.Tests", Path.Combine(cartella, "log.txt"), Nothing))
        Assert.Equal(TWS.ReadResults.OK, t.Leggi(Path.Combine(cartella, "Cpu.znet"), True, target))
        Return t
    End Function

    ''' <summary>
    ''' A new project of the target, saved and reopened as the main form does, whose address stands on the default
    ''' gateway's network, so that Applica can be pressed.
    ''' </summary>
    Friend Shared Function progettoApplicabile(ByVal target As TWS.TargetType) As TWS
        Dim t As TWS = nuovoProgetto(target)
        t.ParametriStraton.IpAddress = "192.168.90.100"
        Return apriInMain(t)
    End Function

    Friend Shared Function apri(ByVal t As TWS, ByVal frm As Form) As Finestre.ctlTWS4
        Return mostra(New Finestre.ctlTWS4(t), frm)
    End Function

    ''' <summary>The Z-MINIRTU panel on a project, shown in a form, as the main form opens it for that target.</summary>
    Friend Shared Function apriMini(ByVal t As TWS, ByVal frm As Form) As Finestre.ctlTWS4_Mini
        Return mostra(New Finestre.ctlTWS4_Mini(t), frm)
    End Function

    ''' <summary>A panel docked in a form that is shown.</summary>
    Private Shared Function mostra(Of C As Control)(ByVal ctl As C, ByVal frm As Form) As C
        ctl.Dock = DockStyle.Fill
        frm.Controls.Add(ctl)
        frm.Show()
        Application.DoEvents()
        Return ctl
    End Function

    ''' <summary>The baud rate a serial port control shows.</summary>
    Private Shared Function baud(ByVal porta As Control) As Object
        Return DirectCast(porta.Controls.Find("cmbBaudrate", True)(0), ComboBox).SelectedItem
    End Function

    Friend Shared Function applica(ByVal ctl As Control) As Button
        Return DirectCast(ctl.Controls.Find("btnApplica", True)(0), Button)
    End Function

    ''' <summary>
    ''' Saves the project and opens its file in a new main form as ZNET.exe does with a .znet on its
    ''' command line (the main form that Applica refreshes); returns the project it then holds.
    ''' </summary>
    Friend Shared Function apriInMain(ByVal t As TWS) As TWS
        t.Salva(t.FileProgetto)
        modMain.Init()
        GetType(Finestre.frmMain).GetMethod("caricaIconeTV", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(modMain.FormMain, Nothing)
        GetType(Finestre.frmMain).GetMethod("apriProgetto", BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(String)}, Nothing).Invoke(modMain.FormMain, {t.FileProgetto})
        GetType(Finestre.frmMain).GetField("mFileProgetto", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(modMain.FormMain, t.FileProgetto)
        Return modMain.PlcTWS
    End Function

    <Fact>
    Public Sub NuovoProgetto_MostraTargetFusoEPorte_AnnullaNonCambiaNulla()
        Dim t As TWS = nuovoProgetto(TWS.TargetType.Z_TWS4)
        Using frm As New Form With {.Width = 1200, .Height = 900}
            Dim ctl As Finestre.ctlTWS4 = apri(t, frm)
            Assert.Equal(CInt(TWS.TargetType.Z_TWS4), ctl.cmbTarget.SelectedValue)
            Assert.Equal("24", ctl.cmbTimeZone.SelectedValue)
            Assert.Equal(4096, ctl.cmbSharedMemorySize.SelectedValue)
            Assert.Equal(t.Serials(0).BaudRate.ToString, baud(ctl.CtlSerial0))
            Assert.False(applica(ctl).Enabled)

            ctl.btnAnnulla.PerformClick()
            Assert.Equal(TWS.TargetType.Z_TWS4, t.Target)
            Assert.Equal("24", t.ParametriStraton.TimeZone)
        End Using
    End Sub

    ''' <summary>
    ''' A Z-PASS2S-1 has no serial ports, so the panel opens without filling them; moving to a
    ''' Z-TWS4 shows three, filled from the project, which Applica then reads. Until then the
    ''' project keeps its target.
    ''' </summary>
    <Fact>
    Public Sub CambioTarget_PorteMostrateSonoRiempite()
        Dim t As TWS = nuovoProgetto(TWS.TargetType.Z_PASS2S_1)
        Using frm As New Form With {.Width = 1200, .Height = 900}
            Dim ctl As Finestre.ctlTWS4 = apri(t, frm)
            ctl.cmbTarget.SelectedValue = CInt(TWS.TargetType.Z_TWS4)
            Application.DoEvents()
            Assert.Equal(TWS.TargetType.Z_PASS2S_1, t.Target)
            Assert.Equal(t.Serials(2).BaudRate.ToString, baud(ctl.CtlSerial2))
            Assert.True(applica(ctl).Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' The Z-MINIRTU panel (Finestre.ctlTWS4_Mini, as the main form opens it for that target) shows
    ''' the stored GMT offset; a changed zone is applied, saved and shown again on reopening.
    ''' </summary>
    <Fact>
    Public Sub MiniRTU_FusoOrarioMostratoApplicatoERiletto()
        Dim t As TWS = apriInMain(nuovoProgetto(TWS.TargetType.Z_MINIRTU))
        Using frm As New Form With {.Width = 1200, .Height = 900}
            Dim ctl As Finestre.ctlTWS4_Mini = apriMini(t, frm)
            Assert.Equal(Of Object)(1, ctl.cmbTimeZone.SelectedValue)
            ctl.cmbTimeZone.SelectedValue = 3
            applica(ctl).PerformClick()
            Dim letto As TWS = apriInMain(t)
            Assert.Equal("3", letto.ParametriStraton.TimeZone)
            Dim riaperto As New Finestre.ctlTWS4_Mini(letto)
            frm.Controls.Add(riaperto)
            Application.DoEvents()
            Assert.Equal(Of Object)(3, riaperto.cmbTimeZone.SelectedValue)
        End Using
        modMain.PlcTWS = Nothing
    End Sub

    ''' <summary>
    ''' The Z-MINIRTU panel's pages scroll, as the other CPU panels' do, and a serial port stands at its full
    ''' size, its baud rate inside its frame; a baud rate and retries set there are applied, saved and shown
    ''' again on reopening.
    ''' </summary>
    <Fact>
    Public Sub MiniRTU_PortaSerialeIntera_BaudERitentativiTornano()
        Dim t As TWS = apriInMain(nuovoProgetto(TWS.TargetType.Z_MINIRTU))
        Using frm As New Form With {.Width = 1200, .Height = 900}
            Dim ctl As Finestre.ctlTWS4_Mini = apriMini(t, frm)
            Assert.All(ctl.TC.TabPages.Cast(Of TabPage), Sub(p) Assert.True(p.AutoScroll, p.Name))
            ctl.TC.SelectedTab = ctl.TC.TabPages("tpSerial")
            Application.DoEvents()
            Dim baudrate = DirectCast(ctl.CtlSerial1.Controls.Find("cmbBaudrate", True)(0), ComboBox)
            Assert.InRange(baudrate.Bottom, 0, baudrate.Parent.ClientSize.Height)
            DirectCast(ctl.CtlSerial1.Controls.Find("cmbTask", True)(0), ComboBox).SelectedIndex = 1
            baudrate.SelectedItem = "9600"
            DirectCast(ctl.CtlSerial1.Controls.Find("udRetry", True)(0), NumericUpDown).Value = 3
            applica(ctl).PerformClick()
            Dim riaperto As New Finestre.ctlTWS4_Mini(apriInMain(t))
            frm.Controls.Add(riaperto)
            Application.DoEvents()
            Assert.Equal("9600", baud(riaperto.CtlSerial1))
            Assert.Equal(3D, DirectCast(riaperto.CtlSerial1.Controls.Find("udRetry", True)(0), NumericUpDown).Value)
        End Using
        modMain.PlcTWS = Nothing
    End Sub

    ''' <summary>
    ''' A serial port of the CPU panel, filled by its code: the timeout, task and last slave boxes each have
    ''' at their left, on their row, a label that names them.
    ''' </summary>
    <Fact>
    Public Sub PortaSeriale_TimeoutTaskUltimoSlave_HannoLaDidascalia()
        Using frm As New Form With {.Width = 1200, .Height = 900}
            Dim porta As Control = apri(nuovoProgetto(TWS.TargetType.Z_TWS4), frm).CtlSerial0
            Dim caselle() As String = {"txtTimeout", "cmbTask", "udLastSlave"}
            Dim nomi() As String = {"Timeout", "Task", "Last slave"}
            For i As Integer = 0 To caselle.Length - 1
                Dim box As Control = porta.Controls.Find(caselle(i), True)(0)
                Dim riga = box.Parent.Controls.OfType(Of Label)().Where(Function(l) Math.Abs(l.Top - box.Top) <= 6 AndAlso l.Right <= box.Left)
                Assert.Equal(nomi(i), Assert.Single(riga).Text)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' A Z-TWS4 keeps its PPP serial port (3 by default, its modem free to choose) and a Z-PASS2S
    ''' its 2 (locked to the first row, with its DDNS type shown) through an Applica of another
    ''' change, the save and the reopening.
    ''' </summary>
    <Theory>
    <InlineData(TWS.TargetType.Z_TWS4, 3)>
    <InlineData(TWS.TargetType.Z_PASS2S, 2)>
    Public Sub PortaPPPNonToccataSopravviveApplica(ByVal target As TWS.TargetType, ByVal porta As Integer)
        Dim t As TWS = progettoApplicabile(target)
        Assert.Equal(porta, t.ParametriStraton.ModemAvailable)
        Using frm As New Form With {.Width = 1200, .Height = 900}
            Dim ctl As Finestre.ctlTWS4 = apri(t, frm)
            ctl.cmbTimeZone.SelectedValue = "25"
            applica(ctl).PerformClick()
            Dim letto As TWS = apriInMain(t)
            Assert.Equal("25", letto.ParametriStraton.TimeZone)
            Assert.Equal(porta, letto.ParametriStraton.ModemAvailable)
        End Using
        modMain.PlcTWS = Nothing
    End Sub

    ''' <summary>
    ''' The I/O page of a Z-PASS2S-2 and of a Z-TWS4-2 shows the saved security level (3, not the first row), which an
    ''' Applica of another change keeps.
    ''' </summary>
    <Theory>
    <InlineData(TWS.TargetType.Z_PASS2S_2, "ctlZ_PASS2S_2")>
    <InlineData(TWS.TargetType.Z_TWS4_2, "ctlTWS4_IO")>
    Public Sub LivelloSicurezzaIONonToccatoSopravviveApplica(ByVal target As TWS.TargetType, ByVal pagina As String)
        Dim t As TWS = nuovoProgetto(target)
        t.ParametriStraton.IpAddress = "192.168.90.100"
        Dim io As Object = t.ModuloRTU1
        io.SettingSicurezza = 3
        t = apriInMain(t)
        Using frm As New Form With {.Width = 1200, .Height = 900}
            Dim ctl As Finestre.ctlTWS4 = apri(t, frm)
            Dim livello As Control = ctl.Controls.Find(pagina, True)(0).Controls.Find("cmbSettingSicurezza", True)(0)
            Assert.Equal(3, CInt(DirectCast(livello, ComboBox).SelectedValue))
            ctl.cmbTimeZone.SelectedValue = "25"
            applica(ctl).PerformClick()
            io = t.ModuloRTU1
            Assert.Equal(3, CInt(io.SettingSicurezza))
        End Using
        modMain.PlcTWS = Nothing
    End Sub

    ''' <summary>
    ''' A Z-PASS2S's DDNS type no-ip.com, chosen by its name, is applied and saved as the number of the
    ''' device's list (DDNS_Type and row #1 of ddns_conf.txt: 3), and shown again on reopening.
    ''' </summary>
    <Fact>
    Public Sub DDNS_TipoNoIpScrittoComeTreERiletto()
        Dim t As TWS = progettoApplicabile(TWS.TargetType.Z_PASS2S)
        Using frm As New Form With {.Width = 1200, .Height = 900}
            Dim ctl As Finestre.ctlTWS4 = apri(t, frm)
            Dim tipo As ComboBox = DirectCast(ctl.ctlDDNS.Controls.Find("cmbDDNS_Type", True)(0), ComboBox)
            tipo.SelectedIndex = tipo.FindStringExact("no-ip.com")
            ctl.ctlDDNS.Controls.Find("txtDDNS_Hostname", True)(0).Text = "impianto.no-ip.com"
            ctl.ctlDDNS.Controls.Find("txtDDNS_User", True)(0).Text = "impianto"
            ctl.ctlDDNS.Controls.Find("txtDDNS_Password", True)(0).Text = "Segreta1"
            applica(ctl).PerformClick()
            Dim letto As TWS = apriInMain(t)
            Assert.Contains("DDNS_Type=3", File.ReadAllLines(t.FileProgetto))
            Assert.StartsWith("3 ", File.ReadAllLines(Path.Combine(t.CartellaProgetto, "ddns_conf.txt"))(1))
            Dim riaperto As ComboBox = DirectCast(apri(letto, frm).ctlDDNS.Controls.Find("cmbDDNS_Type", True)(0), ComboBox)
            Assert.Equal("no-ip.com", riaperto.Text)
        End Using
        modMain.PlcTWS = Nothing
    End Sub

    ''' <summary>
    ''' File > Nuovo for a Z-MINIRTU: the wizard shows it pgSetting4, and the user, password, address,
    ''' timeouts and baud rate typed there reach the saved project, whose CPU panel can then apply.
    ''' </summary>
    <Fact>
    Public Sub MiniRTU_ValoriDelWizardNelProgetto()
        Ambiente.Prepara()
        modMain.Init()
        GetType(Finestre.frmMain).GetMethod("caricaIconeTV", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(modMain.FormMain, Nothing)
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "znetapp_" & System.Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(cartella)
        Dim pagina As Control = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim wiz = Application.OpenForms.OfType(Of Finestre.frmNuovoProgettoWiz).FirstOrDefault
                If wiz Is Nothing OrElse Not wiz.Visible Then Return
                timer.Stop()
                Dim avanti As Button = DirectCast(wiz.wizard.Controls.Find("btnNext", True)(0), Button)
                wiz.txtNomeProgetto.Text = "Mini"
                wiz.lblCartellaProgetti.Text = cartella
                wiz.btnProjectCPU.PerformClick()
                wiz.btnStraton.PerformClick()
                wiz.cmbTarget.SelectedValue = CInt(TWS.TargetType.Z_MINIRTU)
                avanti.PerformClick()
                pagina = wiz.wizard.CurrentPage
                wiz.txtIndirizzoTCP4.Text = "127.0.0.5"
                wiz.txtTimeoutTCP4.Text = "4000"
                wiz.txtUser4.Text = "utente"
                wiz.txtPassword4.Text = "segreta"
                wiz.cmbBaudRate4.SelectedItem = "19200"
                wiz.txtTimeout4.Text = "700"
                avanti.PerformClick()
                wiz.btnProgettoVuoto.PerformClick()
            End Sub
        timer.Start()
        modMain.FormMain.miFileNuovo.PerformClick()
        Assert.Equal("pgSetting4", pagina.Name)

        Dim t As TWS = apriInMain(modMain.PlcTWS)
        Assert.Equal(TWS.TargetType.Z_MINIRTU, t.Target)
        Assert.Equal("utente", t.ConnUser)
        Assert.Equal("segreta", t.ConnPassword)
        Assert.Equal("utente", t.ParametriStraton.WebRootUser)
        Assert.Equal("127.0.0.5", t.IndirizzoTCP)
        Assert.Equal(4000, t.TimeoutTCP)
        Assert.Equal(19200, t.Serials(1).BaudRate)
        Assert.Equal(700, t.Serials(1).RequestTimeout)
        Using frm As New Form With {.Width = 1200, .Height = 900}
            Dim ctl As Finestre.ctlTWS4_Mini = apriMini(t, frm)
            ctl.cmbTimeZone.SelectedValue = 3
            Assert.True(applica(ctl).Enabled)
        End Using
        modMain.PlcTWS = Nothing
    End Sub

    ''' <summary>
    ''' A new project's serial ports hold no retry (RequestNtry 0); a baud rate changed on the first and
    ''' applied leaves the retries of every port at 0 through the save and the reopening.
    ''' </summary>
    <Fact>
    Public Sub RitentativiNonToccatiSopravvivonoApplica()
        Dim t As TWS = progettoApplicabile(TWS.TargetType.Z_TWS4)
        Using frm As New Form With {.Width = 1200, .Height = 900}
            Dim ctl As Finestre.ctlTWS4 = apri(t, frm)
            DirectCast(ctl.CtlSerial0.Controls.Find("cmbBaudrate", True)(0), ComboBox).SelectedItem = "19200"
            applica(ctl).PerformClick()
            Dim letto As TWS = apriInMain(t)
            Assert.Equal(19200, letto.Serials(0).BaudRate)
            Assert.All(letto.Serials, Sub(s) Assert.Equal(0, s.RequestNtry))
        End Using
        modMain.PlcTWS = Nothing
    End Sub

    ''' <summary>
    ''' A project whose time zone is none of the list's (as a configuration read from the unit may hold) is applied
    ''' whole: the NTP server typed is taken, the time zone stays as it was.
    ''' </summary>
    <Fact>
    Public Sub FusoOrarioFuoriElenco_ApplicaScriveIlResto()
        Dim t As TWS = progettoApplicabile(TWS.TargetType.Z_TWS4)
        t.ParametriStraton.TimeZone = "99"
        Using frm As New Form With {.Width = 1200, .Height = 900}
            Dim ctl As Finestre.ctlTWS4 = apri(t, frm)
            ctl.Controls.Find("txtNTPPrimaryServer", True)(0).Text = "10.0.0.1"
            applica(ctl).PerformClick()
            Assert.Equal("10.0.0.1", t.ParametriStraton.PrimaryNTPServer)
            Assert.Equal("99", t.ParametriStraton.TimeZone)
        End Using
        modMain.PlcTWS = Nothing
    End Sub

    ''' <summary>
    ''' A Z-TWS4 moved to a Z-TWS4-RT and applied: the main form's module strip gains the button of
    ''' its RTU module, and closing the project (as File > Esci does) throws nothing.
    ''' </summary>
    <Fact>
    Public Sub CambioTargetRT_PulsanteRTUNellaStriscia_ChiusuraSenzaEccezioni()
        Dim t As TWS = progettoApplicabile(TWS.TargetType.Z_TWS4)
        applicaTargetRT(t)
        Assert.NotNull(t.ModuloRTU1)
        Assert.Contains(t.ModuloRTU1, modMain.FormMain.pnlAlto.Controls.OfType(Of Controlli.ButtonModulo).Select(Function(p) p.Modulo))
        t.Modificato = False
        Assert.True(GetType(Finestre.frmMain).GetMethod("chiudiProgetto", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(modMain.FormMain, Nothing))
    End Sub

    ''' <summary>The project's CPU panel, its Target moved to a Z-TWS4-RT and applied.</summary>
    Private Shared Sub applicaTargetRT(ByVal t As TWS)
        Using frm As New Form With {.Width = 1200, .Height = 900}
            Dim ctl As Finestre.ctlTWS4 = apri(t, frm)
            ctl.cmbTarget.SelectedValue = CInt(TWS.TargetType.Z_TWS4_RT)
            applica(ctl).PerformClick()
        End Using
    End Sub

    ''' <summary>
    ''' A Z-TWS4 whose COM1 is MBUS, with a Z4AI, moved to a Z-TWS4-RT, whose COM1 offers RS485 and RS232 only, and
    ''' applied: saved and reopened, it holds the new target, its RTU module and the Z4AI, and its CPU panel opens
    ''' with COM1 on one of the new model's modes.
    ''' </summary>
    <Fact>
    Public Sub CambioTargetRT_Com1MBUS_SalvatoConModuli_PannelloSiRiapre()
        Dim t As TWS = progettoApplicabile(TWS.TargetType.Z_TWS4)
        t.Serials(0).Mode = TWS.ModeSerialTWS.USB
        t.AggiungiModulo(Config.TipoModulo.Z4AI, 3, 0)
        t = apriInMain(t)
        applicaTargetRT(t)
        Dim letto As TWS = apriInMain(t)
        Assert.Equal(TWS.TargetType.Z_TWS4_RT, letto.Target)
        Assert.NotNull(letto.ModuloRTU1)
        Assert.Contains(letto.Moduli.Cast(Of Moduli.Modulo), Function(m) m.Tipo = Config.TipoModulo.Z4AI)
        Using frm As New Form With {.Width = 1200, .Height = 900}
            Dim modo As ComboBox = DirectCast(apri(letto, frm).CtlSerial0.Controls.Find("cmbMode", True)(0), ComboBox)
            Assert.Equal({"RS485", "RS232"}, modo.Items.Cast(Of String))
            Assert.InRange(modo.SelectedIndex, 0, 1)
        End Using
        modMain.PlcTWS = Nothing
    End Sub

    ''' <summary>
    ''' An R-PASS-S takes its WAN address from DHCP: a static DNS mode applied there is shown again on reopening, its
    ''' DNS box open, and another edit applied there keeps it in the project.
    ''' </summary>
    <Fact>
    Public Sub DnsStaticoConDhcpSulWan_Riletto()
        Dim t As TWS = progettoApplicabile(TWS.TargetType.R_PASS_S)
        Using frm As New Form With {.Width = 1200, .Height = 900}
            Dim ctl As Finestre.ctlTWS4 = apri(t, frm)
            ctl.cmbDnsMode.SelectedIndex = 0
            ctl.txtDNS.Text = "1.1.1.1"
            applica(ctl).PerformClick()
            Dim letto As TWS = apriInMain(t)
            Assert.Contains("DnsMode=0", File.ReadAllLines(t.FileProgetto))
            Dim riaperto As Finestre.ctlTWS4 = apri(letto, frm)
            Assert.Equal(0, riaperto.cmbDnsMode.SelectedIndex)
            Assert.True(riaperto.txtDNS.Enabled)
            riaperto.txtAddress.Text = "192.168.90.101"
            applica(riaperto).PerformClick()
            Assert.Equal("192.168.90.101", letto.ParametriStraton.IpAddress)
            Assert.Equal(StratonProperties.DnsModeType.Static, letto.ParametriStraton.DnsMode)
        End Using
        modMain.PlcTWS = Nothing
    End Sub

End Class
