Imports System.Reflection
Imports Xunit

''' <summary>
''' The settings window of a TWS target (frmTWS): it shows the TWS's values, a change enables
''' Apply, Apply writes the values back, and an invalid address is marked and keeps OK off.
''' </summary>
Public Class FrmTWSTests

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
            Assert.False(applica.Enabled)

            frm.txtUser.Text = "operatore"
            frm.chkProfiler2.Checked = True
            frm.udPortaModbusTCP1.Value = 1503
            Assert.True(applica.Enabled)
            Assert.True(frm.Modificato)
            applica.PerformClick()

            Assert.Equal("operatore", t.Sicurezza.User)
            Assert.Equal(7, t.ProfilerFlags)
            Assert.Equal(1503, t.ModbusTCPPort1)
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
            frm.txtSyslogAddress.Text = "300.1.1.1"
            Assert.NotEqual(String.Empty, ep.GetError(frm.txtSyslogAddress))
            Assert.False(frm.btnOK.Enabled)
            Assert.False(frm.DatiOK)

            frm.txtSyslogAddress.Text = "127.0.0.1"
            Assert.Equal(String.Empty, ep.GetError(frm.txtSyslogAddress))
            Assert.True(frm.btnOK.Enabled)
        End Using
    End Sub

End Class
