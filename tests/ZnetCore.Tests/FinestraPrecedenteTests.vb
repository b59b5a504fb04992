Imports System.IO
Imports Xunit
Imports ZNET
Imports ZNET.Moduli

''' <summary>
''' The project members the older main window prints and imports with: the alarms of a send group in
''' the report, and the modules a Codesys import leaves in the project.
''' </summary>
Public Class FinestraPrecedenteTests

    Private Shared Function progetto() As TWS
        If Config.Costante Is Nothing Then Config.Init(True)
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "znetcore_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(cartella)
        Dim t As New TWS(New Landador.McLog.Log("ZnetCore.Tests", Path.Combine(cartella, "log.txt"), Nothing))
        Assert.Equal(TWS.ReadResults.OK, t.Leggi(Path.Combine(cartella, "Old.znet"), True, TWS.TargetType.Z_TWS4))
        Return t
    End Function

    ''' <summary>
    ''' Report group i lists the enabled alarms sent with group i + 1; a disabled alarm, another group
    ''' and a group outside 0..7 give none.
    ''' </summary>
    <Fact>
    Public Sub StampaAllarmiDigitali_SoloGliAbilitatiDelGruppo()
        Dim t As TWS = progetto()
        t.AllarmiStd.Add(New AllarmeDigitale With {.Nome = "A", .Enabled = True, .InvioGruppo = 1})
        t.AllarmiStd.Add(New AllarmeDigitale With {.Nome = "B", .Enabled = False, .InvioGruppo = 1})
        t.AllarmiStd.Add(New AllarmeDigitale With {.Nome = "C", .Enabled = True, .InvioGruppo = 2})
        Dim gruppo0 As ArrayList = t.StampaAllarmiDigitali(0)
        Assert.Equal(1, gruppo0.Count)
        Assert.Equal("A", DirectCast(gruppo0(0), AllarmeDigitale).Nome)
        Assert.Equal("C", DirectCast(t.StampaAllarmiDigitali(1)(0), AllarmeDigitale).Nome)
        Assert.Empty(t.StampaAllarmiDigitali(8))
    End Sub

    ''' <summary>
    ''' A Codesys import keeps a module the import lists at the same address with the same type, drops
    ''' the ones it doesn't list and adds the new ones, in the import's order.
    ''' </summary>
    <Fact>
    Public Sub ImportConfiguration_TieneIModuliUgualiESostituisceGliAltri()
        Dim t As TWS = progetto()
        Dim ai As Modulo = t.AggiungiModulo(Config.TipoModulo.Z4AI, 3, 0)
        t.AggiungiModulo(Config.TipoModulo.ZDIN, 5, 0)
        Dim importati As New List(Of Modulo)
        Dim nuovo As Modulo = Config.ImpostazioniModuli.GetNewModulo(Config.TipoModulo.ZDOUT, 0)
        nuovo.Indirizzo = 7
        importati.Add(nuovo)
        Dim stesso As Modulo = Config.ImpostazioniModuli.GetNewModulo(Config.TipoModulo.Z4AI, 0)
        stesso.Indirizzo = 3
        importati.Add(stesso)
        t.ImportConfiguration(importati)
        Assert.Equal(2, t.Moduli.Count)
        Assert.Same(nuovo, t.Moduli(0))
        Assert.Same(ai, t.Moduli(1))
    End Sub

End Class
