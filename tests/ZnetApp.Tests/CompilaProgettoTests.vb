Imports System.IO
Imports System.Xml
Imports Xunit
Imports ZNET
Imports ZNET.Variabili

''' <summary>
''' Online > Compila progetto of a TWS4 project, as the main form runs it (miOnlineCompilaProgetto), on the Straton
''' workbench's batch tool of stubs/Straton, which PathStraton points at.
''' </summary>
Public Class CompilaProgettoTests

    ''' <summary>The folder of the K5B.exe stand-in, named as the workbench's install folder.</summary>
    Friend Shared Function cartellaStraton() As String
        Dim d As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do While d IsNot Nothing
            Dim p As String = Path.Combine(d.FullName, "stubs", "Straton", "bin", "Debug", "STRATON 12.0")
            If File.Exists(Path.Combine(p, "K5B.exe")) Then Return p
            d = d.Parent
        Loop
        Throw New FileNotFoundException("K5B.exe")
    End Function

    ''' <summary>
    ''' Runs <paramref name="prova"/> on a Z-TWS4 project with shared memory, a PLC variable and an enabled variable
    ''' of a Z4AI module, opened in the main form, with PathStraton at the stand-in's folder.
    ''' </summary>
    Private Shared Sub suProgetto(ByVal prova As Action(Of TWS))
        Dim t As TWS = PannelloCPUTests.nuovoProgetto(TWS.TargetType.Z_TWS4)
        t.ParametriStraton.SharedMemoryEnabled = True
        t.Variables.Add(livello())
        Dim ingresso As Variable = t.AggiungiModulo(Config.TipoModulo.Z4AI, 3, 0).Variables(0)
        ingresso.Enabled = True
        ingresso.Nome = "Pompa"
        imposta("PathStraton", cartellaStraton())
        Try
            prova(apri(t))
        Finally
            imposta("PathStraton", String.Empty)
            modMain.PlcTWS = Nothing
        End Try
    End Sub

    ''' <summary>A path of the settings file (PathStraton, PathCodesys), which the main form reads as it starts.</summary>
    Friend Shared Sub imposta(ByVal chiave As String, ByVal percorso As String)
        Dim ini As New Landador.Configurazione.INI(Config.FileImpostazioni)
        ini.LoadFile()
        ini.Sezione = Config.sezImpostazioni
        ini.ScriviChiave(chiave, percorso)
        ini.SaveFile()
    End Sub

    ''' <summary>The project opened in the main form, as from its command line, whose compile menu the settings enable.</summary>
    Friend Shared Function apri(ByVal t As TWS) As TWS
        t = PannelloCPUTests.apriInMain(t)
        ' shown, as the program is (a Z-TWS5's compile shows it): its Load opens the file its command line
        ' names, here the test runner's, so the project is opened again; its Shown checks for no update
        Config.CheckUpdate = False
        modMain.FormMain.Show()
        GetType(Finestre.frmMain).GetMethod("apriProgetto", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {GetType(String)}, Nothing).Invoke(modMain.FormMain, {t.FileProgetto})
        GetType(Finestre.frmMain).GetField("mFileProgetto", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(modMain.FormMain, t.FileProgetto)
        Return modMain.PlcTWS
    End Function

    Private Shared Function livello() As Variable
        Return New Variable With {.Nome = "Livello", .TipoDato = TipiDatoVar.INT, .Enabled = True, .IsOPC = True}
    End Function

    Private Shared Function compila(ByVal t As TWS) As XmlDocument
        modMain.FormMain.miOnlineCompilaProgetto.PerformClick()
        Dim doc As New XmlDocument
        doc.Load(Path.Combine(t.CartellaProgetto, "Straton.xml"))
        Return doc
    End Function

    Private Shared Function nomi(ByVal doc As XmlDocument, ByVal xpath As String) As List(Of String)
        Return doc.SelectNodes(xpath).Cast(Of XmlNode).Select(Function(n) n.Value).ToList()
    End Function

    ''' <summary>
    ''' The compile exports the workspace, fills Straton.xml with the project's variables (and the shared memory's
    ''' ZNET_VARIABLES group), merges it back and builds Appli.xti; shm.csv lists the variables. A second compile
    ''' after the PLC variable is renamed carries the new name, not the old one.
    ''' </summary>
    <Fact>
    Public Sub CompilaProgetto_VariabiliInStratonXmlShmEAppli_RinominaSegue()
        suProgetto(
            Sub(t)
                Dim doc As XmlDocument = compila(t)
                For Each percorso In {"K5project/variables/*/var/@name", "K5project/fieldbus/K5BusShm2/fieldbusmaster/fieldbusslave[@DESC='ZNET_VARIABLES']/*/@NAME"}
                    Assert.Contains("Livello", nomi(doc, percorso))
                    Assert.Contains("Pompa", nomi(doc, percorso))
                Next
                Dim csv As String = File.ReadAllText(Path.Combine(t.CartellaProgetto, "shm.csv"))
                Assert.Contains("""Livello""", csv)
                Assert.Contains("""Pompa""", csv)
                Dim xti As String = Path.Combine(t.CartellaProgetto, t.NomeProgetto, "Appli.xti")
                Assert.Contains("Livello", File.ReadAllText(xti))

                t.Variables(0).Nome = "Quota"
                doc = compila(t)
                Assert.Contains("Quota", nomi(doc, "K5project/variables/*/var/@name"))
                Assert.DoesNotContain("Livello", nomi(doc, "K5project/variables/*/var/@name"))
                Assert.Contains("Quota", File.ReadAllText(xti))
            End Sub)
    End Sub

    ''' <summary>
    ''' With telecontrol on (Progetto > Telecontrollo, which compiles at once), the next compile replaces the locals the
    ''' first one added to the workspace's main program, so main declares its cycle counter once and the build passes.
    ''' </summary>
    <Fact>
    Public Sub CompilaProgettoTelecontrollo_DueVolte_LocaliDiMainUnaVolta()
        suProgetto(
            Sub(t)
                modMain.FormMain.miProgettoTelecontrollo.PerformClick()
                Dim xti As String = Path.Combine(t.CartellaProgetto, t.NomeProgetto, "Appli.xti")
                Assert.True(File.Exists(xti))
                File.Delete(xti)
                Dim doc As XmlDocument = compila(t)
                Assert.Single(nomi(doc, "K5project/programs/pou[@name='main']/*/var[@name='_ZNET_Ciclo']/@name"))
                Assert.True(File.Exists(xti))
            End Sub)
    End Sub

    ''' <summary>
    ''' A module variable enabled under the PLC variable's name stops the compile before its first step, with the
    ''' program's own message that names both: nothing is exported.
    ''' </summary>
    <Fact>
    Public Sub CompilaProgetto_NomeDoppio_SiFermaColMessaggio()
        suProgetto(
            Sub(t)
                t.Moduli(0).Variables(0).Nome = "Livello"
                modMain.FormMain.miOnlineCompilaProgetto.PerformClick()
                modMain.MainLog.Flush()
                Dim log As String = File.ReadAllText(Config.FileLog)
                Assert.Contains(TestiNs.TestiLoc.Common.VariabiliDuplicate, log)
                Assert.Contains("- Livello) - (", log)
                Assert.False(File.Exists(Path.Combine(t.CartellaProgetto, "Straton.xml")))
                Assert.False(Directory.Exists(Path.Combine(t.CartellaProgetto, t.NomeProgetto)))
            End Sub)
    End Sub

    ''' <summary>
    ''' A Z-TWS5 project's compile, with no Codesys running (PathCodesys names a program that exits at once), writes
    ''' its files from the Codesys project template beside the program: the project, the JMobile files, the
    ''' configuration and variables to import, with the PLC variable.
    ''' </summary>
    <Fact>
    Public Sub CompilaProgettoTWS5_ScriveIFileDaImportare()
        Dim t As TWS = PannelloCPUTests.nuovoProgetto(TWS.TargetType.Z_TWS5)
        t.Variables.Add(livello())
        imposta("PathCodesys", "/bin/true")
        Try
            t = apri(t)
            modMain.FormMain.miOnlineCompilaProgetto.PerformClick()
            Dim variabili As String = Path.Combine(t.CartellaProgetto, "Import", "ZNET_VARIABLES_PLC.EXP")
            Dim sw As Stopwatch = Stopwatch.StartNew()
            Do Until File.Exists(Path.Combine(t.CartellaProgetto, "JMobile", "Tags.xml")) OrElse sw.ElapsedMilliseconds > 10000
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
            Assert.True(File.Exists(t.ParametriTws5.FileProgettoCodesys))
            Assert.True(File.Exists(Path.Combine(t.CartellaProgetto, "JMobile", "protocols.xml")))
            ' Each fork of the gateway's configuration names a map that the file defines.
            Assert.Contains("map map1" & vbCrLf, File.ReadAllText(Path.Combine(t.CartellaProgetto, "JMobile", "zGateway.cfg")))
            Assert.Contains("Livello", File.ReadAllText(variabili))
        Finally
            imposta("PathCodesys", String.Empty)
            modMain.PlcTWS = Nothing
        End Try
    End Sub

End Class
