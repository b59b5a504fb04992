Imports System.IO
Imports Xunit
Imports ZNET
Imports ZNET.Moduli
Imports ZNET.Variabili

''' <summary>A project (TWS) saved to its file and opened again, as the main form saves and opens it.</summary>
Public Class ProgettoTests

    Private Shared Function nuovoLog() As Landador.McLog.Log
        Return New Landador.McLog.Log("ZnetCore.Tests", Path.Combine(Path.GetTempPath(), "znetcore_tests.log"), Nothing)
    End Function

    <Fact>
    Public Sub Progetto_SalvatoERiapertoConModuliEVariabili()
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "znetcore_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(cartella)
        Dim progetto As String = Path.Combine(cartella, "Prova.znet")
        Try
            ' A new project is opened as the main form opens it from the wizard: Leggi with
            ' nuovo = True fills in the default settings.
            Dim t As New TWS(nuovoLog())
            Assert.Equal(TWS.ReadResults.OK, t.Leggi(progetto, True, TWS.TargetType.Z_TWS4))
            t.IndirizzoTCP = "127.0.0.1"
            t.ConnIndirizzoTCP = t.IndirizzoTCP
            Dim ai As Z4AI = DirectCast(t.AggiungiModulo(Config.TipoModulo.Z4AI, 3, 0), Z4AI)
            ai.RaddoppioVelocita = True
            ai.Registri(Z4AI.NReg.FSCALE1).Valore = 10000
            t.AggiungiModulo(Config.TipoModulo.ZDIN, 0, 1)

            Dim v As New Variable
            v.Nome = "Livello"
            v.TipoDato = TipiDatoVar.INT
            v.Descrizione = "Livello vasca"
            v.Enabled = True
            t.Variables.Add(v)

            t.Salva(progetto)

            Dim letto As New TWS(nuovoLog())
            Assert.Equal(TWS.ReadResults.OK, letto.Leggi(progetto, False))
            Assert.Equal(2, letto.Moduli.Count)

            Dim ai2 As Z4AI = letto.Moduli.OfType(Of Z4AI)().Single()
            Assert.Equal(3, ai2.Indirizzo)
            Assert.True(ai2.RaddoppioVelocita)
            Assert.Equal(CShort(10000), ai2.Registri(Z4AI.NReg.FSCALE1).Valore)

            Dim din As ZDIN_1 = letto.Moduli.OfType(Of ZDIN_1)().Single()
            Assert.Equal(1, din.Versione)
            Assert.NotEqual(3, din.Indirizzo)

            Dim v2 As Variable = letto.Variables.GetVariabileFromName("Livello")
            Assert.NotNull(v2)
            Assert.Equal(TipiDatoVar.INT, v2.TipoDato)
            Assert.Equal("Livello vasca", v2.Descrizione)
        Finally
            Try
                Directory.Delete(cartella, True)
            Catch
            End Try
        End Try
    End Sub

    <Fact>
    Public Sub Progetto_FileNonScrivibile_RestaDaSalvare()
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "znetcore_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(cartella)
        Dim progetto As String = Path.Combine(cartella, "Prova.znet")
        Try
            Dim t As New TWS(nuovoLog())
            Assert.Equal(TWS.ReadResults.OK, t.Leggi(progetto, True, TWS.TargetType.Z_TWS4))
            t.Modificato = True
            ' A folder stands where the project file goes, so the file can't be written.
            Directory.CreateDirectory(progetto)
            t.Salva(progetto)
            Assert.True(t.Modificato)
        Finally
            Directory.Delete(cartella, True)
        End Try
    End Sub

    ''' <summary>
    ''' A scaled variable of a file that holds no limits (ISIng, FSIng, ISTec, FSTec) opens with the
    ''' default scale 0..10, also under a culture whose decimal separator is the comma.
    ''' </summary>
    <Fact>
    Public Sub Progetto_VariabileSenzaLimiti_RiapertaConScalaPredefinita()
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "znetcore_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(cartella)
        Dim progetto As String = Path.Combine(cartella, "Prova.znet")
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Try
            ' The program sets this culture when its language is Italian (Config.Init).
            If Config.Costante Is Nothing Then Config.Init(True)
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
            Dim t As New TWS(nuovoLog())
            Assert.Equal(TWS.ReadResults.OK, t.Leggi(progetto, True, TWS.TargetType.Z_TWS4))
            t.Variables.Add(New Variable With {.Nome = "Livello", .TipoDato = TipiDatoVar.INT, .Scaled = True, .Enabled = True})
            t.Salva(progetto)
            Dim righe = File.ReadAllLines(progetto).Where(Function(r) Not Text.RegularExpressions.Regex.IsMatch(r, "^(IS|FS)(Ing|Tec)\d+="))
            File.WriteAllLines(progetto, righe)

            Dim letto As New TWS(nuovoLog())
            Assert.Equal(TWS.ReadResults.OK, letto.Leggi(progetto, False))
            Dim v As Variable = letto.Variables.GetVariabileFromName("Livello")
            Assert.Equal({0.0, 10.0, 0.0, 10.0}, {v.ISIng, v.FSIng, v.ISTec, v.FSTec})
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            Try
                Directory.Delete(cartella, True)
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' A module's bit section that names more bits (NumeroVariabiliBit) than its type has opens with the type's bits and no error.
    ''' </summary>
    <Fact>
    Public Sub Progetto_SezioneBitConPiuBitDelModulo_SiApre()
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "znetcore_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(cartella)
        Dim progetto As String = Path.Combine(cartella, "Prova.znet")
        Try
            Dim t As New TWS(nuovoLog())
            Assert.Equal(TWS.ReadResults.OK, t.Leggi(progetto, True, TWS.TargetType.Z_TWS4))
            Dim bit As Integer = t.AggiungiModulo(Config.TipoModulo.Z10DIN, 1, 0).Bits.Count
            t.Salva(progetto)
            Dim testo As String = Text.RegularExpressions.Regex.Replace(File.ReadAllText(progetto), "(_VariablesBit\]\r?\n)", "$1NumeroVariabiliBit=" & (bit + 4) & vbCrLf)
            File.WriteAllText(progetto, testo)

            Dim registro As String = Path.Combine(cartella, "letto.log")
            Dim letto As New TWS(New Landador.McLog.Log("ZnetCore.Tests", registro, Nothing))
            Assert.Equal(TWS.ReadResults.OK, letto.Leggi(progetto, False))
            Assert.Equal(bit, letto.Moduli.Cast(Of Modulo)().Single(Function(m) m.Tipo = Config.TipoModulo.Z10DIN).Bits.Count)
            ' A module that fails to load is logged, and the load goes on.
            Assert.False(File.Exists(registro) AndAlso File.ReadAllText(registro).Contains("Exception"))
        Finally
            Directory.Delete(cartella, True)
        End Try
    End Sub

End Class
