Imports System.IO
Imports Landador.McLog
Imports Xunit

''' <summary>The application log: each message goes to the file and to the list as the options say.</summary>
Public Class LogTests

    <Fact>
    Public Sub Messages_GoToFileAndList_FilteredByTheOptions()
        Dim file As String = Path.Combine(Path.GetTempPath(), "ldlog_" & Guid.NewGuid().ToString("N") & ".log")
        Try
            ' A container holding the list, as the programs' log panels are.
            Using pannello As New Panel()
                Dim lv As New ListView()
                pannello.Controls.Add(lv)
                Dim log As New Log("Log1", file, pannello)
                log.WriteError("errore di comunicazione")
                log.WriteInfo("progetto aperto")
                log.WriteDati("01 03 00 00")
                log.OrderInverted = True
                log.Scrivi("modulo trovato", TipoLog.Informazione)
                log.Flush()

                Dim righe() As String = IO.File.ReadAllLines(file)
                Assert.Equal(3, righe.Length)
                Assert.Contains("errore di comunicazione", righe(0))
                Assert.Contains("Errore", righe(0))
                ' Frames (Dati) are off by default in both the file and the list.
                Assert.DoesNotContain(righe, Function(r) r.Contains("01 03"))
                Assert.Equal(3, lv.Items.Count)
                ' With the order inverted the newest message comes first.
                Assert.Equal("modulo trovato", lv.Items(0).SubItems(2).Text)

                log.OpzioniLogLV = New OpzioniLog With {.Dati = True}
                log.WriteDati("01 03 00 00")
                Assert.Equal(4, lv.Items.Count)
                log.Cancella()
                Assert.Equal(0, lv.Items.Count)
            End Using
        Finally
            If IO.File.Exists(file) Then IO.File.Delete(file)
        End Try
    End Sub

End Class
