Imports Xunit
Imports ZNET

''' <summary>
''' Names checked against the rule type their designers set (CType(4, ...) and CType(11, ...)):
''' a module's export name and a DDNS host name.
''' </summary>
Public Class NomiTests

    ''' <summary>
    ''' Esporta come modulo opens frmNomeTipoModulo empty for a standard module: OK waits for a valid
    ''' name, Pompa1 enables it, a name with a blank or an empty one does not.
    ''' </summary>
    <Fact>
    Public Sub NomeTipoModulo_AccettaPompa1_RifiutaSpazioEVuoto()
        Ambiente.Prepara()
        Using frm As New Finestre.frmNomeTipoModulo(String.Empty)
            frm.Show()
            Application.DoEvents()
            Dim ok As Button = DirectCast(frm.Controls.Find("btnOK", True)(0), Button)
            Assert.False(ok.Enabled)
            frm.txtNome.Text = "Pompa1"
            Assert.True(ok.Enabled)
            frm.txtNome.Text = "a b"
            Assert.False(ok.Enabled)
            frm.txtNome.Text = ""
            Assert.False(ok.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' A Z-PASS2S's DDNS host name (type dyndns.it) is accepted, applied, saved and shown on reopening.
    ''' </summary>
    <Fact>
    Public Sub DDNS_NomeHostApplicatoERiletto()
        Dim t As TWS = PannelloCPUTests.progettoApplicabile(TWS.TargetType.Z_PASS2S)
        Using frm As New Form With {.Width = 1200, .Height = 900}
            Dim ctl As Finestre.ctlTWS4 = PannelloCPUTests.apri(t, frm)
            DirectCast(ctl.ctlDDNS.Controls.Find("cmbDDNS_Type", True)(0), ComboBox).SelectedValue = 1
            ctl.ctlDDNS.Controls.Find("txtDDNS_Hostname", True)(0).Text = "impianto.dyndns.org"
            ctl.ctlDDNS.Controls.Find("txtDDNS_User", True)(0).Text = "impianto"
            ctl.ctlDDNS.Controls.Find("txtDDNS_Password", True)(0).Text = "Segreta1"
            Assert.True(PannelloCPUTests.applica(ctl).Enabled)
            PannelloCPUTests.applica(ctl).PerformClick()
            Dim letto As TWS = PannelloCPUTests.apriInMain(t)
            Assert.Equal("impianto.dyndns.org", letto.ParametriStraton.DDNS_Hostname)
            Dim riaperto As Finestre.ctlTWS4 = PannelloCPUTests.apri(letto, frm)
            Assert.Equal("impianto.dyndns.org", riaperto.ctlDDNS.Controls.Find("txtDDNS_Hostname", True)(0).Text)
        End Using
        modMain.PlcTWS = Nothing
    End Sub

End Class
