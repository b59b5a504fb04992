Imports System.IO
Imports Landador.Configurazione
Imports Xunit

''' <summary>INI files and XML settings: what every project load and save rests on.</summary>
Public Class ConfigurazioneTests
    Implements IDisposable

    ''' <summary>
    ''' A unique folder per class instance. xUnit builds a new instance for each test, so each test
    ''' gets its own folder, and Dispose deletes it.
    ''' </summary>
    Private ReadOnly mDir As String = Path.Combine(Path.GetTempPath(), "ldtest_" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(mDir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The recursive delete also removes the files and subfolders the tests wrote.
        Directory.Delete(mDir, True)
    End Sub

    <Fact>
    Public Sub Ini_RoundTrip_KeepsSectionsAndTypes_AndMissingKeysGiveTheDefault()
        Dim file As String = Path.Combine(mDir, "progetto.ini")
        Dim ini As New INI(file)
        ini.Sezione = "Generale"
        ini.ScriviChiave("Versione", "2.5.9.0")
        ' ScriviChiave also takes Integer, Boolean and enum values. LeggiChiave returns a value of
        ' its default's type.
        ini.ScriviChiave("Porta", 502)
        ini.ScriviChiave("Attivo", True)
        ini.ScriviChiave("Stile", DayOfWeek.Friday)
        ini.Sezione = "TWS"
        ini.ScriviChiave("Porta", 21)
        ' Nothing is written to disk until SaveFile, and the second INI sees the values only after
        ' LoadFile.
        ini.SaveFile()

        Dim letto As New INI(file)
        letto.LoadFile()
        ' Section and key names match case-insensitively: "generale" finds Generale, and "porta"
        ' finds Porta.
        letto.Sezione = "generale"
        Assert.Equal("2.5.9.0", letto.LeggiChiave("Versione", String.Empty))
        Assert.Equal(502, letto.LeggiChiave("porta", 0))
        Assert.True(letto.LeggiChiave("Attivo", False))
        ' The enum round-trips: with a DayOfWeek default, the stored text converts back to Friday.
        Assert.Equal(DayOfWeek.Friday, letto.LeggiChiave("Stile", DayOfWeek.Monday))
        Assert.Equal(7, letto.LeggiChiave("Manca", 7))
        ' A value that does not convert to the default's type gives the default.
        Assert.Equal(-1, letto.LeggiChiave("Versione", -1))
        ' Keys belong to their section: Porta is 21 under TWS and 502 under Generale.
        letto.Sezione = "TWS"
        Assert.Equal(21, letto.LeggiChiave("Porta", 0))
        letto.Sezione = "Assente"
        Assert.Equal("x", letto.LeggiChiave("Porta", "x"))

        ' CancellaSezione removes the section with its keys, so reading Porta falls back to the
        ' default 0.
        letto.CancellaSezione("TWS")
        letto.Sezione = "TWS"
        Assert.Equal(0, letto.LeggiChiave("Porta", 0))
    End Sub

    <Fact>
    Public Sub Ini_Contents_IsParsedAndRewritten_WithComments()
        Dim ini As New INI()
        ' Assigning Contents parses the text, and reading it rebuilds the text. Renaming a key by
        ' editing the text therefore works, and the comment line stays first.
        ini.Contents = "; commento" & vbCrLf & "[Serial0]" & vbCrLf & "Baud = 9600" & vbCrLf & "InputIsagraf=1" & vbCrLf
        ini.Contents = ini.Contents.Replace("InputIsagraf", "Input")
        ini.Sezione = "Serial0"
        Assert.Equal(9600, ini.LeggiChiave("Baud", 0))
        Assert.Equal("1", ini.LeggiChiave("Input", ""))
        Assert.StartsWith("; commento", ini.Contents)
        ' CancellaChiave names its section explicitly instead of using the current Sezione.
        ini.CancellaChiave("Serial0", "Baud")
        Assert.Equal(0, ini.LeggiChiave("Baud", 0))
    End Sub

    <Fact>
    Public Sub Settings_Restore_MissingOrBrokenFile_Throws_AndSavedFileRoundTrips()
        Dim missing As String = Path.Combine(mDir, "manca.xml")
        ' A missing file raises FileNotFoundException, while truncated XML raises
        ' InvalidOperationException.
        Assert.Throws(Of FileNotFoundException)(Sub() UserSettingsBase.Restore(Of ProvaSettings)(missing))

        Dim broken As String = Path.Combine(mDir, "rotto.xml")
        File.WriteAllText(broken, "<ProvaSettings><Nome>senza fine")
        Assert.Throws(Of InvalidOperationException)(Sub() UserSettingsBase.Restore(Of ProvaSettings)(broken))

        ' The "sub" folder does not exist yet, so the successful Save shows that it creates the
        ' folder.
        Dim f As String = Path.Combine(mDir, "sub", "ok.xml")
        Dim s As New ProvaSettings(f) With {.Nome = "Z-NET4", .Porta = 502}
        s.Save()
        ' BackupFile is turned on after the first save, so the second save keeps the earlier file
        ' next to it as f & ".bak".
        s.BackupFile = True
        s.Porta = 503
        s.Save()
        Assert.True(File.Exists(f & ".bak"))
        Dim r As ProvaSettings = UserSettingsBase.Restore(Of ProvaSettings)(f)
        Assert.Equal("Z-NET4", r.Nome)
        Assert.Equal(503, r.Porta)
        ' Restore sets File to the path it read from, so the restored object can be saved back in
        ' place.
        Assert.Equal(f, r.File)
    End Sub

    ''' <summary>
    ''' Its public fields Nome and Porta are what Save writes and Restore reads back.
    ''' </summary>
    Public Class ProvaSettings
        Inherits UserSettingsBase
        Public Nome As String
        Public Porta As Integer
        Public Sub New()
        End Sub
        Public Sub New(ByVal file As String)
            MyBase.New(file)
        End Sub
    End Class

End Class
