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
        ' Any English culture ("en", "en-US", "en-GB", ...) loads the English tables; every
        ' other culture loads Italian.
        If Threading.Thread.CurrentThread.CurrentUICulture.TwoLetterISOLanguageName = "en" Then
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
