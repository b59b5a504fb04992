Imports System.IO
Imports System.Reflection
Imports Xunit
Imports ZNET

''' <summary>
''' The CPU panel (Finestre.ctlTWS5) of a Z-TWS5 project, as the main form opens it: its four serial
''' ports show the project's, and an applied edit of one survives the save and the reopening, with the
''' untouched time zone (13 by default) kept.
''' </summary>
Public Class PannelloTWS5Tests

    <Fact>
    Public Sub NuovoProgetto_BaudRateDellaQuartaPorta_ApplicatoSalvatoERiletto()
        Ambiente.Prepara()
        modMain.Init()
        ' Applica refreshes the main form's tree, which needs the form's icons.
        GetType(Finestre.frmMain).GetMethod("caricaIconeTV", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(modMain.FormMain, Nothing)
        Dim file As String = Path.Combine(Path.GetTempPath(), "znetapp_" & System.Guid.NewGuid.ToString("N") & ".znet")
        Dim t As New TWS(modMain.MainLog)
        Assert.Equal(TWS.ReadResults.OK, t.Leggi(file, True, TWS.TargetType.Z_TWS5))
        modMain.PlcTWS = t
        Using frm As New Form With {.Width = 1200, .Height = 900}
            Dim ctl As New Finestre.ctlTWS5(t) With {.Dock = DockStyle.Fill}
            frm.Controls.Add(ctl)
            frm.Show()
            Application.DoEvents()
            Dim baud = DirectCast(ctl.CtlSerial3.Controls.Find("cmbBaudrate", True)(0), ComboBox)
            Assert.Equal(t.Serials(3).BaudRate.ToString, baud.SelectedItem)
            baud.SelectedItem = "9600"
            DirectCast(ctl.Controls.Find("btnApplica", True)(0), Button).PerformClick()
        End Using
        Assert.Equal(9600, t.Serials(3).BaudRate)
        t.Salva(file)

        Dim letto As New TWS(modMain.MainLog)
        Assert.Equal(TWS.ReadResults.OK, letto.Leggi(file, False))
        Assert.Equal(TWS.TargetType.Z_TWS5, letto.Target)
        Assert.Equal(9600, letto.Serials(3).BaudRate)
        Assert.Equal(13, letto.ParametriTws5.TimeZone)
    End Sub

    ''' <summary>
    ''' The VPN group: each file's button stands on the row of the file's caption and of the box that shows
    ''' its name.
    ''' </summary>
    <Fact>
    Public Sub VPN_OgniPulsanteSullaRigaDelSuoFile()
        Using frm As New Form With {.Width = 1200, .Height = 900}
            Dim ctl As New Finestre.ctlTWS5(PannelloCPUTests.nuovoProgetto(TWS.TargetType.Z_TWS5)) With {.Dock = DockStyle.Fill}
            frm.Controls.Add(ctl)
            frm.Show()
            Application.DoEvents()
            For Each f As String In {"ChiaveClient", "CertificatoClient", "CertificatoCA"}
                Dim riga As Integer = ctl.Controls.Find("lbl" & f, True)(0).Top
                Assert.InRange(ctl.Controls.Find("btn" & f, True)(0).Top, riga - 6, riga + 6)
                Assert.InRange(ctl.Controls.Find("lbl" & f & "Lbl", True)(0).Top, riga - 6, riga + 6)
            Next
        End Using
    End Sub

End Class
