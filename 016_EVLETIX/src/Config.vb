''' <summary>
''' Loads a Costanti dataset from an embedded XML resource the first time Tabelle is read and caches
''' it for later reads. readFiles uses the GetResourceStream helper and chooses the resource file
''' from the UI culture.
''' </summary>
Friend Module Config
    Dim mTabelle As Costanti
    Public ReadOnly Property Tabelle() As Costanti
        Get
            If mTabelle Is Nothing Then readFiles()
            Return mTabelle
        End Get
    End Property

    Private Sub readFiles()

        Dim s As System.IO.Stream

        ' Any English culture ("en", "en-US", "en-GB", ...) gets English; every other culture gets Italian.
        If System.Threading.Thread.CurrentThread.CurrentUICulture.TwoLetterISOLanguageName = "en" Then
            s = GetResourceStream("CostantiEN.xml")
        Else
            s = GetResourceStream("CostantiIT.xml")
        End If
        mTabelle = New Costanti
        mTabelle.ReadXml(s)
        s.Close()
    End Sub
End Module
