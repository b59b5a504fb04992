Imports System.Reflection
Imports Xunit

''' <summary>
''' The settings window of a TWS target (frmTWS): it shows the TWS's values, a change enables
''' Apply, Apply writes the values back, and an invalid address is marked and keeps OK off.
''' </summary>
Public Class FrmTWSTests

    ''' <summary>
    ''' Gives a fresh TWS values that differ from the defaults, so the tests can tell shown values
    ''' from defaults. ProfilerFlags 5 is 1 + 4, which the first test expects as chkProfiler1 and
    ''' chkProfiler3 ticked and chkProfiler2 clear; so profiler 1, 2 and 3 stand for bits 1, 2 and
    ''' 4.
    ''' </summary>
    Private Shared Function nuovoTWS() As ZNET.TWS
        Ambiente.Prepara()
        Dim t As New ZNET.TWS(New Landador.McLog.Log("ZnetApp.Tests", IO.Path.Combine(IO.Path.GetTempPath(), "znetapp_tests.log"), Nothing))
        t.IndirizzoTCP = "127.0.0.1"
        t.TimeoutTCP = 3000
        t.Sicurezza.User = "admin"
        t.ModbusTCPPort1 = 1502
        t.ProfilerFlags = 5
        t.PPP.Abilitazione = True
        t.PPP.Netmask = "255.255.255.0"
        t.PPP.Nome = "tws"
        Return t
    End Function

    ''' <summary>A member the form keeps non-public (Apply is Protected, the ErrorProvider private).</summary>
    Private Shared Function membro(Of T)(ByVal frm As ZNET.frmTWS, ByVal nome As String) As T
        ' Looks first for a non-public instance property, because a control declared WithEvents in
        ' VB is a property, and then for a field with the same flags. If neither exists, GetField
        ' returns Nothing and GetValue throws; a member of another type makes DirectCast throw.
        Dim f As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        Dim p As PropertyInfo = GetType(ZNET.frmTWS).GetProperty(nome, f)
        If p IsNot Nothing Then Return DirectCast(p.GetValue(frm), T)
        Return DirectCast(GetType(ZNET.frmTWS).GetField(nome, f).GetValue(frm), T)
    End Function

    <Fact>
    Public Sub Apertura_MostraIValori_ApplicaLiRiscriveNelTWS()
        Dim t As ZNET.TWS = nuovoTWS()
        Using frm As New ZNET.frmTWS(t)
            frm.Show()
            Assert.Equal("admin", frm.txtUser.Text)
            Assert.Equal(1502D, frm.udPortaModbusTCP1.Value)
            Assert.True(frm.chkProfiler1.Checked AndAlso frm.chkProfiler3.Checked AndAlso Not frm.chkProfiler2.Checked)
            Assert.True(frm.chkAbilitazionePPP.Checked)
            Dim applica As Button = membro(Of Button)(frm, "btnApplica")
            ' Apply starts disabled, because nothing has been changed since the form loaded the
            ' TWS.
            Assert.False(applica.Enabled)

            frm.txtUser.Text = "operatore"
            frm.chkProfiler2.Checked = True
            frm.udPortaModbusTCP1.Value = 1503
            Assert.True(applica.Enabled)
            Assert.True(frm.Modificato)
            ' Apply writes the edits into t while the form stays open, so the asserts below read
            ' the object itself.
            applica.PerformClick()

            Assert.Equal("operatore", t.Sicurezza.User)
            ' 7 is the starting 5 with the second profiler's bit 2 added.
            Assert.Equal(7, t.ProfilerFlags)
            Assert.Equal(1503, t.ModbusTCPPort1)
            ' Apply also clears the form's modified flag, and with it the pending-change state
            ' that enabled the button.
            Assert.False(frm.Modificato)
        End Using
    End Sub

    <Fact>
    Public Sub IndirizzoNonValido_MostraLErrore_DisabilitaOK()
        Dim t As ZNET.TWS = nuovoTWS()
        Using frm As New ZNET.frmTWS(t)
            frm.Show()
            Dim ep As ErrorProvider = membro(Of ErrorProvider)(frm, "mEP")
            frm.chkIsSyslog.Checked = True
            ' 300 is out of the 0–255 range of an IPv4 octet, so the address is invalid.
            frm.txtSyslogAddress.Text = "300.1.1.1"
            Assert.NotEqual(String.Empty, ep.GetError(frm.txtSyslogAddress))
            Assert.False(frm.btnOK.Enabled)
            ' An invalid address is reported three ways: the ErrorProvider text, a disabled OK and
            ' a false DatiOK.
            Assert.False(frm.DatiOK)

            frm.txtSyslogAddress.Text = "127.0.0.1"
            Assert.Equal(String.Empty, ep.GetError(frm.txtSyslogAddress))
            Assert.True(frm.btnOK.Enabled)

            ' Con il syslog spento l'indirizzo non conta, né per OK né per l'errore.
            frm.txtSyslogAddress.Text = "300.1.1.1"
            ' The invalid text is entered while syslog is still ticked, so it is the unticking
            ' itself that must clear the error already set.
            frm.chkIsSyslog.Checked = False
            Assert.Equal(String.Empty, ep.GetError(frm.txtSyslogAddress))
            Assert.True(frm.btnOK.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' Quanto Applica scrive nel TWS di un progetto TWS4 (utenti, profiler, Modbus TCP, PPP con un
    ''' secret, tunnel) si salva con il progetto e torna quando lo si riapre.
    ''' </summary>
    <Fact>
    Public Sub Applica_SalvaERiapri_IValoriTornano()
        Ambiente.Prepara()
        ' Each run gets its own GUID folder, so parallel or repeated runs never share a project
        ' file.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "ZnetApp.Tests." & Guid.NewGuid.ToString("N"), "Tws.znet")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(file))
        Dim log As New Landador.McLog.Log("ZnetApp.Tests", IO.Path.Combine(IO.Path.GetTempPath(), "znetapp_tests.log"), Nothing)
        Dim t As New ZNET.TWS(log)
        ' The file does not exist yet; reading with True and a target still returns OK and starts
        ' a new Z_TWS4_2 project in t.
        Assert.Equal(ZNET.TWS.ReadResults.OK, t.Leggi(file, True, ZNET.TWS.TargetType.Z_TWS4_2))
        Using frm As New ZNET.frmTWS(t)
            frm.Show()
            frm.txtUser.Text = "operatore"
            frm.txtPasswordSys.Text = "pw4"
            frm.chkProfiler2.Checked = True
            frm.chkEnableModbusTCP2.Checked = True
            frm.udPortaModbusTCP2.Value = 1503
            frm.chkAbilitazionePPP.Checked = True
            frm.txtPPPNome.Text = "tws4"
            frm.TC.SelectedTab = frm.tpPPP
            ' A PPP secret is added in three steps: Nuovo, then its fields, then Aggiorna to store
            ' it. The single secret expected after reopening shows that this sequence gives
            ' exactly one entry.
            membro(Of Button)(frm, "btnNuovoSec").PerformClick()
            frm.txtPPPUtente.Text = "remoto"
            frm.txtPPPPassword.Text = "segreto"
            frm.txtPPPInd.Text = "10.0.0.20"
            membro(Of Button)(frm, "btnAggiornaSec").PerformClick()
            frm.ctlTWSNetwork.txtTunnelName.Text = "tun1"
            frm.ctlTWSNetwork.txtTunnelAddress.Text = "127.0.0.1"
            frm.ctlTWSNetwork.chkTunnelEnable.Checked = True
            ' Apply runs before the Using ends, because t is saved only after the form is disposed
            ' and must already hold every value.
            membro(Of Button)(frm, "btnApplica").PerformClick()
        End Using
        t.Salva(file)

        ' A second TWS reads the file with False, so every value checked below comes from disk and
        ' not from the object the form edited.
        Dim l As New ZNET.TWS(log)
        Assert.Equal(ZNET.TWS.ReadResults.OK, l.Leggi(file, False))
        Assert.Equal("operatore", l.Sicurezza.User)
        Assert.Equal("pw4", l.Sicurezza.PasswordSys)
        ' Only chkProfiler2 was ticked on a new project, so of the three bits only 2 is set.
        Assert.Equal(2, l.ProfilerFlags)
        Assert.True(l.EnableModbusTCP2)
        Assert.Equal(1503, l.ModbusTCPPort2)
        Assert.True(l.PPP.Abilitazione)
        Assert.Equal("tws4", l.PPP.Nome)
        Dim s As ZNET.TWS.SecretsPPP = Assert.Single(l.Secrets.Cast(Of ZNET.TWS.SecretsPPP)())
        ' The three fields are joined into one string, so a failure shows all of them at once.
        Assert.Equal("remoto segreto 10.0.0.20", s.Utente & " " & s.Password & " " & s.Indirizzo)
        Assert.True(l.TunnelEnabled)
        Assert.Equal("tun1", l.TunnelName)
    End Sub

    ''' <summary>Un progetto Z-TWS4 nuovo, salvato come lo crea il programma.</summary>
    Private Shared Function progettoTWS4(ByVal log As Landador.McLog.Log) As String
        ' Reading with True creates a new Z_TWS4 project, and saving it at once leaves a file that
        ' callers can read with False like an existing project.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "ZnetApp.Tests." & Guid.NewGuid.ToString("N"), "Tws.znet")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(file))
        Dim t As New ZNET.TWS(log)
        Assert.Equal(ZNET.TWS.ReadResults.OK, t.Leggi(file, True, ZNET.TWS.TargetType.Z_TWS4))
        t.Salva(file)
        Return file
    End Function

    ''' <summary>
    ''' I valori della scheda Hardware (dimensioni dei log, campionamento, buffer e file, intervallo
    ''' di salvataggio, flag dei log FTP e WEB) si salvano con il progetto e la finestra li mostra
    ''' di nuovo quando lo si riapre.
    ''' </summary>
    <Fact>
    Public Sub Hardware_SalvaERiapri_IValoriTornano()
        Ambiente.Prepara()
        Dim log As New Landador.McLog.Log("ZnetApp.Tests", IO.Path.Combine(IO.Path.GetTempPath(), "znetapp_tests.log"), Nothing)
        Dim file As String = progettoTWS4(log)
        Dim t As New ZNET.TWS(log)
        Assert.Equal(ZNET.TWS.ReadResults.OK, t.Leggi(file, False))
        Using frm As New ZNET.frmTWS(t)
            frm.Show()
            ' Boxes and values are paired by index, and every value is distinct, so swapping two
            ' fields on save or load would fail the joined comparison below.
            Dim caselle() As TextBox = {frm.txtFileLog, frm.txtFileLogFTP, frm.txtFileLogWEB, frm.txtSampleTime, frm.txtBufferSize, frm.txtFileSize, frm.txtIntervalloSalvataggio}
            Dim valori() As String = {"1111", "2222", "3333", "44", "555", "666", "77"}
            For i As Integer = 0 To caselle.Length - 1
                caselle(i).Text = valori(i)
            Next
            ' Flags 1, 2 and 4 are ticked for both the FTP and the WEB log, which covers each
            ' checkbox of both groups.
            For Each c As CheckBox In {frm.chkFTPFlag1, frm.chkFTPFlag2, frm.chkFTPFlag4, frm.chkWEBFlag1, frm.chkWEBFlag2, frm.chkWEBFlag4}
                c.Checked = True
            Next
            ' Here OK, not Apply, is what writes the values into t before it is saved.
            frm.btnOK.PerformClick()
        End Using
        t.Salva(file)

        Dim l As New ZNET.TWS(log)
        Assert.Equal(ZNET.TWS.ReadResults.OK, l.Leggi(file, False))
        Using frm As New ZNET.frmTWS(l)
            frm.Show()
            Assert.Equal("1111 2222 3333 44 555 666 77", String.Join(" ", frm.txtFileLog.Text, frm.txtFileLogFTP.Text, frm.txtFileLogWEB.Text, _
                frm.txtSampleTime.Text, frm.txtBufferSize.Text, frm.txtFileSize.Text, frm.txtIntervalloSalvataggio.Text))
            ' The checkbox name is the failure message, so a failing assert names the flag that
            ' was lost.
            Assert.All({frm.chkFTPFlag1, frm.chkFTPFlag2, frm.chkFTPFlag4, frm.chkWEBFlag1, frm.chkWEBFlag2, frm.chkWEBFlag4}, Sub(c) Assert.True(c.Checked, c.Name))
        End Using
    End Sub

    ''' <summary>
    ''' Il modem scelto nella scheda PPP, dall'elenco fornito con il programma, dà le stringhe di
    ''' inizializzazione e di disconnessione, che si salvano con il progetto e tornano riaprendolo.
    ''' </summary>
    <Fact>
    Public Sub Modem_Scelto_DaLeStringhePPP_CheTornano()
        Ambiente.Prepara()
        Dim log As New Landador.McLog.Log("ZnetApp.Tests", IO.Path.Combine(IO.Path.GetTempPath(), "znetapp_tests.log"), Nothing)
        Dim file As String = progettoTWS4(log)
        Dim t As New ZNET.TWS(log)
        Assert.Equal(ZNET.TWS.ReadResults.OK, t.Leggi(file, False))
        Dim init, disconnect As String
        Using frm As New ZNET.frmTWS(t)
            frm.Show()
            frm.TC.SelectedTab = frm.tpPPP
            frm.chkAbilitazionePPP.Checked = True
            frm.txtPPPNome.Text = "tws4"
            ' This guards the next line: setting SelectedIndex 1 on a shorter list would throw
            ' instead of failing with this message.
            Assert.True(frm.cmbModem.Items.Count > 1, "l'elenco dei modem è vuoto")
            frm.cmbModem.SelectedIndex = 1
            ' Choosing a modem fills both strings. They are kept so that, after reopening, they
            ' can be compared with exactly what was filled in, not with fixed text.
            init = frm.txtPPInit.Text
            disconnect = frm.txtPPPDisconnect.Text
            Assert.StartsWith("AT", init)
            Assert.NotEqual(String.Empty, disconnect)
            frm.btnOK.PerformClick()
        End Using
        t.Salva(file)

        Dim l As New ZNET.TWS(log)
        Assert.Equal(ZNET.TWS.ReadResults.OK, l.Leggi(file, False))
        ' A new form over the reloaded TWS must show the saved strings again.
        Using frm As New ZNET.frmTWS(l)
            frm.Show()
            Assert.Equal(init, frm.txtPPInit.Text)
            Assert.Equal(disconnect, frm.txtPPPDisconnect.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Il target scelto in cmbTarget di un progetto Z-TWS4 si applica con OK, e il progetto si salva e
    ''' si riapre con esso.
    ''' </summary>
    <Fact>
    Public Sub CambioTarget_OKSalvaERiapri_IlTargetTorna()
        Ambiente.Prepara()
        Dim log As New Landador.McLog.Log("ZnetApp.Tests", IO.Path.Combine(IO.Path.GetTempPath(), "znetapp_tests.log"), Nothing)
        Dim file As String = progettoTWS4(log)
        Dim t As New ZNET.TWS(log)
        Assert.Equal(ZNET.TWS.ReadResults.OK, t.Leggi(file, False))
        Using frm As New ZNET.frmTWS(t)
            frm.Show()
            ' The target is set as an Integer; SelectedValue matches the list's values with
            ' Equals, and a boxed enum would not equal a boxed Integer value.
            frm.cmbTarget.SelectedValue = CInt(ZNET.TWS.TargetType.Z_TWS4_2)
            frm.btnOK.PerformClick()
        End Using
        t.Salva(file)

        Dim l As New ZNET.TWS(log)
        Assert.Equal(ZNET.TWS.ReadResults.OK, l.Leggi(file, False))
        ' The target is checked on the reloaded TWS, so it must have gone from the combo through
        ' OK into t and then through Salva.
        Assert.Equal(ZNET.TWS.TargetType.Z_TWS4_2, l.Target)
    End Sub

End Class
