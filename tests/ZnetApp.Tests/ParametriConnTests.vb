Imports Xunit
Imports ZNET

''' <summary>
''' Progetto > Parametri di connessione of a Z-MINIRTU (the form the Z-TWS5 shares): the address typed in the box
''' that "Indirizzo IP" captions is the project's after OK and File > Salva; one that is no IPv4 address (127.0.0.300)
''' leaves OK grey.
''' </summary>
Public Class ParametriConnTests

    <Fact>
    Public Sub IndirizzoIP_SalvatoERiletto()
        Dim t As TWS = PannelloCPUTests.nuovoProgetto(TWS.TargetType.Z_MINIRTU)
        t.ConnIndirizzoTCP = "127.0.0.1"
        t = PannelloCPUTests.apriInMain(t)
        Dim okNonValido As Boolean = True
        TWSFileTests.quando(Of Finestre.frmParametriConn)(
            Sub(frm)
                Dim box As Control = TWSFileTests.accanto(frm, "Indirizzo IP")
                Dim ok As Button = DirectCast(frm.Controls.Find("btnOK", True)(0), Button)
                If box IsNot Nothing Then box.Text = "127.0.0.300" : okNonValido = ok.Enabled : box.Text = "127.0.0.5"
                ok.PerformClick()
            End Sub)
        modMain.FormMain.miProgettoParametriDiConnessione.PerformClick()
        modMain.FormMain.miFileSalva.PerformClick()
        modMain.PlcTWS = Nothing
        Dim l As New TWS(t.Log)
        Assert.Equal(TWS.ReadResults.OK, l.Leggi(t.FileProgetto, False))
        Assert.Equal("127.0.0.5", l.ConnIndirizzoTCP)
        Assert.False(okNonValido)
    End Sub

End Class
