Imports System.IO
Imports Xunit
Imports ZNET

''' <summary>The pump rotation of a project (TWS.RotazionePompe), saved with the project and opened again.</summary>
Public Class RotazionePompeTests

    <Fact>
    Public Sub Rotazione_OttoPompe_SoglieDiOgniPompaSalvateERilette()
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "znetcore_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(cartella)
        Dim progetto As String = Path.Combine(cartella, "Pompe.znet")
        Dim l As New Landador.McLog.Log("ZnetCore.Tests", Path.Combine(cartella, "test.log"), Nothing)
        Try
            Dim t As New TWS(l)
            Assert.Equal(TWS.ReadResults.OK, t.Leggi(progetto, True, TWS.TargetType.Z_TWS4))
            With t.RotazionePompe
                .Abilitazione = True
                .NumeroPompe = 8
                .TipoAlgoritmo = RotazionePompe.EnumTipoAlgoritmo.Priorita
                ' As frmRotazionePompe keeps them: pump n starts at ON(n) and stops at OFF(n - 1).
                For n As Integer = 1 To 8
                    .SoglieAnalogicheON(n) = "LIV_ON" & n
                    .SoglieAnalogicheOFF(n - 1) = "LIV_OFF" & n
                    .SoglieDigitaliON(n) = "DIG_ON" & n
                Next
            End With
            t.Salva(progetto)

            Dim letto As New TWS(l)
            Assert.Equal(TWS.ReadResults.OK, letto.Leggi(progetto, False))
            With letto.RotazionePompe
                Assert.Equal(8, .NumeroPompe)
                Assert.Equal(RotazionePompe.EnumTipoAlgoritmo.Priorita, .TipoAlgoritmo)
                For n As Integer = 1 To 8
                    Assert.Equal("LIV_ON" & n, .SoglieAnalogicheON(n))
                    Assert.Equal("LIV_OFF" & n, .SoglieAnalogicheOFF(n - 1))
                    Assert.Equal("DIG_ON" & n, .SoglieDigitaliON(n))
                Next
                Assert.NotNull(.GetPompa(7))
            End With
        Finally
            Directory.Delete(cartella, True)
        End Try
    End Sub

End Class
