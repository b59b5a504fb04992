Imports System.Data.OleDb

Namespace ZNET
Partial Public Class Project

#Region "File dati"
    ''' <summary>
    ''' Creates the empty Access file of a new recording in the project's download folder, named
    ''' after the record file name and the start time (e.g. Recording_20130412_083000.mdb), keeps its
    ''' path for the report and the chart, and returns a closed connection to it. The file is made
    ''' through ADOX, which comes with the Jet engine.
    ''' </summary>
    Private Function creaFileDati() As OleDbConnection
        Dim cartella As String = mDR.CartellaDownload
        IO.Directory.CreateDirectory(cartella)
        mNomeFileMDB = IO.Path.Combine(cartella, mDR.NomeFileRec & "_" & Now.ToString("yyyyMMdd_HHmmss") & ".mdb")

        Dim catalogo As Object = CreateObject("ADOX.Catalog")
        catalogo.Create(FunzioniDB.GetConnectionString(mNomeFileMDB))
        catalogo.ActiveConnection.Close()

        Return New OleDbConnection(FunzioniDB.GetConnectionString(mNomeFileMDB))
    End Function
#End Region

End Class
End Namespace
