Imports System.IO
Imports Xunit

''' <summary>
''' ZNETConsole.exe's main form: a project opened from File > Progetti recenti lists its DataRecorder files, each row
''' with its own Apri button on the grid.
''' </summary>
Public Class ConsoleTests

    ''' <summary>
    ''' A project with two .zdr files, opened, closed with File > Chiudi and opened again: Chiudi takes every button
    ''' off the grid, and the reopened grid holds one button per row, whose row names that row's file.
    ''' </summary>
    <Fact>
    Public Sub ChiudiERiapri_OgniRigaHaIlSuoPulsanteApri()
        Ambiente.Prepara()
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "znetconsole_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(cartella)
        For Each nome As String In {"Impianto.znet", "Serbatoio1.zdr", "Serbatoio2.zdr"}
            File.WriteAllText(Path.Combine(cartella, nome), "")
        Next
        Dim ini As New Landador.Configurazione.INI(ZNET.Config.FileImpostazioni)
        ini.LoadFile()
        ini.Sezione = "FileRecenti"
        ini.ScriviChiave("FileRec0", Path.Combine(cartella, "Impianto.znet"))
        ini.SaveFile()

        Using frm As New ZNET.Finestre.frmMainConsole()
            frm.Show()
            Dim miFile As ToolStripMenuItem = CType(frm.Controls.OfType(Of MenuStrip)().Single().Items("miFile"), ToolStripMenuItem)
            Dim recenti As ToolStripMenuItem = CType(miFile.DropDownItems("miFileProgettiRecenti"), ToolStripMenuItem)
            Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = CType(frm.Controls.Find("grid", True)(0), C1.Win.C1FlexGrid.C1FlexGrid)
            recenti.DropDownItems(0).PerformClick()
            Assert.Equal(2, grid.Controls.OfType(Of Button)().Count())

            miFile.DropDownItems("miFileChiudi").PerformClick()
            Assert.Empty(grid.Controls.OfType(Of Button)())

            recenti.DropDownItems(0).PerformClick()
            Dim righe = grid.Controls.OfType(Of Button)().Select(Function(b) CInt(b.Tag)).OrderBy(Function(r) r)
            Assert.Equal({1, 2}, righe)
            Assert.Equal(Path.Combine(cartella, grid.GetData(2, 1).ToString() & ".zdr"), grid.GetUserData(2, 1))
        End Using
        Directory.Delete(cartella, True)
    End Sub

End Class
