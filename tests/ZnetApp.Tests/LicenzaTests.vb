Imports Xunit

''' <summary>
''' The licence stays closed without a key: no dongle library, no registration.
''' </summary>
Public Class LicenzaTests

    <Fact>
    Public Sub SenzaChiave_LicenzaNonValida()
        Ambiente.Prepara()
        ZNET.Config.SoftwareLicence = False
        Assert.False(ZNET.modMain.LicenzaOK())
        Assert.False(ZNET.modMain.LicenzaIEC_OK())

        ZNET.Config.SoftwareLicence = True
        Assert.False(ZNET.modMain.LicenzaOK())
        Assert.False(ZNET.modMain.LicenzaIEC_OK())
        ZNET.Config.SoftwareLicence = False
    End Sub

    ''' <summary>
    ''' A made-up registration code registers nothing, and the check fails.
    ''' </summary>
    <Fact>
    Public Sub CodiceRegistrazioneInventato_NonRegistra()
        Dim l As New ZNET.LicenzaSW
        l.Utente = "ROSSI"
        l.Register("ABCD-EFGH-JKLM-NPQR-STUV-WXYZ-2345-6789")
        Assert.False(l.IsLicenced)
        Assert.False(l.CheckLicense(0))
    End Sub

End Class
