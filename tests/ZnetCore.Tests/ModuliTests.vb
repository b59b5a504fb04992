Imports System.IO
Imports Xunit
Imports ZNET
Imports ZNET.Moduli

''' <summary>
''' Register maps, EEPROM flags and INI persistence of the modules, built as the program builds
''' them: from the module catalogue through Impostazioni.GetNewModulo, into a project.
''' </summary>
Public Class ModuliTests

    ''' <summary>
    ''' Builds the Z4AI through the catalogue path that ModuliPrecedentiTests.nuovo uses, so each
    ''' test starts from a module added to a fresh project at address 0, version 0.
    ''' </summary>
    Private Shared Function nuovoZ4AI() As Z4AI
        Return DirectCast(ModuliPrecedentiTests.nuovo(Config.TipoModulo.Z4AI), Z4AI)
    End Function

    <Fact>
    Public Sub Catalogo_Z4AI_MappaRegistri()
        Dim m As Z4AI = nuovoZ4AI()
        Assert.Equal(Config.TipoModulo.Z4AI, CType(m.Tipo, Config.TipoModulo))
        Assert.Equal(24, m.Registri.Count)
        Assert.Equal("EPRFLG", m.Registri(Z4AI.NReg.EPRFLG).Nome)
        Assert.Equal("STATUS", m.Registri(Z4AI.NReg.STATUS).Nome)
        ' Configuration registers are BAUDR..ISCALE4; the identification and the live values are not.
        Assert.False(m.Registri(Z4AI.NReg.MTYPEVERS).EEprom)
        ' BAUDR and ISCALE4 are the two ends of the EEPROM range; the registers checked around
        ' them must stay out of it.
        Assert.True(m.Registri(Z4AI.NReg.BAUDR).EEprom)
        Assert.True(m.Registri(Z4AI.NReg.ISCALE4).EEprom)
        Assert.False(m.Registri(Z4AI.NReg.STATUS).EEprom)
        Assert.False(m.Registri(Z4AI.NReg.UCH4).EEprom)
    End Sub

    <Fact>
    Public Sub Z4AI_RaddoppioVelocitaImpostaSoloIlBit1DiEprflg()
        Dim m As Z4AI = nuovoZ4AI()
        ' Keeps every register value from before the flag change, so the loop after it can show
        ' that no other register moved.
        Dim prima(m.Registri.Count - 1) As Short
        For i As Integer = 0 To m.Registri.Count - 1
            prima(i) = m.Registri(i).Valore
        Next
        m.RaddoppioVelocita = True
        ' Bit 1 is mask 2: if EPRFLG held 0 before, it must now hold 2.
        Assert.Equal(CShort(prima(Z4AI.NReg.EPRFLG) Or 2), m.Registri(Z4AI.NReg.EPRFLG).Valore)
        For i As Integer = 0 To m.Registri.Count - 1
            If i <> Z4AI.NReg.EPRFLG Then Assert.Equal(prima(i), m.Registri(i).Valore)
        Next
        ' The other serial flags read false because setting bit 1 left their bits as the catalogue
        ' had them.
        Assert.False(m.RitardoRisposta)
        Assert.False(m.ParityAttiva)
        m.RaddoppioVelocita = False
        ' Clearing the flag gives back the exact earlier value, so the setter touches only bit 1.
        Assert.Equal(prima(Z4AI.NReg.EPRFLG), m.Registri(Z4AI.NReg.EPRFLG).Valore)
    End Sub

    <Fact>
    Public Sub Z4AI_BitDellaSerialeDistinti()
        Dim m As Z4AI = nuovoZ4AI()
        m.RitardoRisposta = True
        m.ParityAttiva = True
        m.ParityDispari = True
        ' The three flags set bits 2, 3 and 4 (4 + 8 + 16 = 28 = &H1C); the exact match also means
        ' the catalogue starts EPRFLG with those bits clear, and bit 1 stays clear.
        Assert.Equal(CShort(&H1C), m.Registri(Z4AI.NReg.EPRFLG).Valore)
        Assert.False(m.RaddoppioVelocita)
    End Sub

    <Fact>
    Public Sub Z4AI_ConfigurazioneSalvataERicaricataUguale()
        Dim m As Z4AI = nuovoZ4AI()
        m.Indirizzo = 5
        m.RaddoppioVelocita = True
        m.ParityAttiva = True
        m.Registri(Z4AI.NReg.FSCALE2).Valore = 20000
        m.Registri(Z4AI.NReg.ISCALE3).Valore = -1500
        m.Registri(Z4AI.NReg.INFILT4).Valore = 7
        ' A live value is not configuration and is not saved.
        m.Registri(Z4AI.NReg.UCH1).Valore = 1234

        ' A new GUID per run keeps tests from sharing a file, and the Finally deletes it even when
        ' an assert fails.
        Dim percorso As String = Path.Combine(Path.GetTempPath(), "znetcore_" & Guid.NewGuid.ToString("N") & ".ini")
        Try
            Dim ini As New Landador.Configurazione.INI(percorso)
            m.Salva(ini, "Modulo1")
            ' The file is written by SaveFile; the second INI reads it through LoadFile before
            ' Carica.
            ini.SaveFile()

            Dim letto As Z4AI = nuovoZ4AI()
            Dim ini2 As New Landador.Configurazione.INI(percorso)
            ini2.LoadFile()
            letto.Carica(ini2, "Modulo1")
            Assert.Equal(5, letto.Indirizzo)
            For i As Integer = 0 To m.Registri.Count - 1
                ' Only EEPROM registers are compared, since those are the configuration that is
                ' saved.
                If m.Registri(i).EEprom Then Assert.Equal(m.Registri(i).Valore, letto.Registri(i).Valore)
            Next
            Assert.True(letto.RaddoppioVelocita)
            Assert.True(letto.ParityAttiva)
            ' ParityDispari was never set, so it must come back false.
            Assert.False(letto.ParityDispari)
            ' UCH1 keeps the fresh module's 0, because the 1234 written earlier was not saved.
            Assert.Equal(CShort(0), letto.Registri(Z4AI.NReg.UCH1).Valore)
        Finally
            If File.Exists(percorso) Then File.Delete(percorso)
        End Try
    End Sub

    ''' <summary>The PID times go up to 3600 s, stored in tenths (36000) in their 16-bit registers.</summary>
    <Fact>
    Public Sub ZDAQPID_TempiIntegraleEDerivativoFinoA3600s()
        Dim m As ZDAQPID = DirectCast(ModuliPrecedentiTests.nuovo(Config.TipoModulo.ZDAQPID), ZDAQPID)
        ' 3600 s is 36000 tenths, beyond the signed 16-bit limit of 32767; 3276.8 is 32768 tenths,
        ' the first value past it.
        m.IntegralTime = 3600
        m.DerivativeTime = 3276.8F
        Assert.Equal(3600.0F, m.IntegralTime)
        Assert.Equal(3276.8F, m.DerivativeTime)
    End Sub

    ''' <summary>A clone of a Codesys channel declares the channel's bit variables as the channel does.</summary>
    <Fact>
    Public Sub CanaleCodesys_Clonato_DichiaraIBit()
        Dim c As New Codesys._CHANNEL With {._COMMENT = "DI", .CHANNEL_TYPE = Codesys.CHANNEL_TYPE.W, .ADDRESS = 4, .Variable = New Variabili.Variable With {.TipoDato = Variabili.TipiDatoVar.UINT}}
        c.Bits.Add(New Variabili.VariableBit With {.Nome = "DI_1", .Bit = 1})
        ' DI_1 reaches the clone's VariablesIO only if Clone carries the Bits list over.
        Assert.Contains("DI_1", c.Clone().VariablesIO)
    End Sub

End Class
