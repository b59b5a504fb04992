Imports ZNET
Namespace ZNET
Friend Module Config
    Private mTabelle As Costanti
    Public ReadOnly Property Tabelle() As Costanti
        Get
            If mTabelle Is Nothing Then readFiles()
            Return mTabelle
        End Get
    End Property

    Private Sub readFiles()
        Dim strm As IO.Stream
        ' Only a culture named exactly "en" loads the English tables; "en-US", "en-GB" and every
        ' other culture load Italian.
        If Threading.Thread.CurrentThread.CurrentUICulture.Name = "en" Then
            strm = Funzioni.GetResourceStream("CostantiEN.xml")
        Else
            strm = Funzioni.GetResourceStream("CostantiIT.xml")
        End If

        mTabelle = New Costanti
        mTabelle.ReadXml(strm)
        strm.Close()
    End Sub

End Module
End Namespace
