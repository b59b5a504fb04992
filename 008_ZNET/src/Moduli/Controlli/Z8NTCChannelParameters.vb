' Holds three decimal values and an integer channel number, which SaveToFile writes as JSON and
' LoadFromFile reads back.
Imports Newtonsoft.Json

Namespace Moduli.Controlli
Public Class Z8NTCChannelParameters
    Public Property A As Decimal
    Public Property B As Decimal
    Public Property C As Decimal
    Public Property CH As Integer

    Sub SaveToFile(filename As String)
        Dim json As String = JsonConvert.SerializeObject(Me)
        ' WriteAllText replaces any existing file at that path.
        IO.File.WriteAllText(filename, json)
    End Sub

    Public Shared Function LoadFromFile(filename As String) As Z8NTCChannelParameters
        Dim json As String = IO.File.ReadAllText(filename)
        ' Properties missing from the JSON keep their default of zero.
        Return JsonConvert.DeserializeObject(Of Z8NTCChannelParameters)(json)
    End Function

    Public Sub New()

    End Sub
End Class
End Namespace
